<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Sauvegarde
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TextBoxDossier = New System.Windows.Forms.TextBox()
    Me.ButtonDossier = New System.Windows.Forms.Button()
    Me.ButtonSauvegarder = New System.Windows.Forms.Button()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.ListBoxSauvegardes = New System.Windows.Forms.ListBox()
    Me.ButtonFichier = New System.Windows.Forms.Button()
    Me.ButtonRestaurer = New System.Windows.Forms.Button()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
    Me.TabControl1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    Me.SuspendLayout()
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabControl1.Location = New System.Drawing.Point(0, 0)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(484, 281)
    Me.TabControl1.TabIndex = 0
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.Label1)
    Me.TabPage1.Controls.Add(Me.TextBoxDossier)
    Me.TabPage1.Controls.Add(Me.ButtonDossier)
    Me.TabPage1.Controls.Add(Me.ButtonSauvegarder)
    Me.TabPage1.Location = New System.Drawing.Point(4, 25)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(476, 252)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "Sauvegarder"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(16, 20)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(440, 40)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "La fiche en cours est enregistrée puis une copie de la base de données, datée du jour et de l'heure, est placée dans le dossier :"
    '
    'TextBoxDossier
    '
    Me.TextBoxDossier.Location = New System.Drawing.Point(19, 70)
    Me.TextBoxDossier.Name = "TextBoxDossier"
    Me.TextBoxDossier.ReadOnly = True
    Me.TextBoxDossier.Size = New System.Drawing.Size(330, 22)
    Me.TextBoxDossier.TabIndex = 1
    '
    'ButtonDossier
    '
    Me.ButtonDossier.Location = New System.Drawing.Point(356, 68)
    Me.ButtonDossier.Name = "ButtonDossier"
    Me.ButtonDossier.Size = New System.Drawing.Size(100, 27)
    Me.ButtonDossier.TabIndex = 2
    Me.ButtonDossier.Text = "Parcourir..."
    Me.ButtonDossier.UseVisualStyleBackColor = True
    '
    'ButtonSauvegarder
    '
    Me.ButtonSauvegarder.Location = New System.Drawing.Point(156, 170)
    Me.ButtonSauvegarder.Name = "ButtonSauvegarder"
    Me.ButtonSauvegarder.Size = New System.Drawing.Size(160, 40)
    Me.ButtonSauvegarder.TabIndex = 3
    Me.ButtonSauvegarder.Text = "Sauvegarder"
    Me.ButtonSauvegarder.UseVisualStyleBackColor = True
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.Label2)
    Me.TabPage2.Controls.Add(Me.ListBoxSauvegardes)
    Me.TabPage2.Controls.Add(Me.ButtonFichier)
    Me.TabPage2.Controls.Add(Me.ButtonRestaurer)
    Me.TabPage2.Controls.Add(Me.Label3)
    Me.TabPage2.Location = New System.Drawing.Point(4, 25)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage2.Size = New System.Drawing.Size(476, 252)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Restaurer"
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(16, 12)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(160, 16)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Sauvegardes disponibles :"
    '
    'ListBoxSauvegardes
    '
    Me.ListBoxSauvegardes.ItemHeight = 16
    Me.ListBoxSauvegardes.Location = New System.Drawing.Point(19, 34)
    Me.ListBoxSauvegardes.Name = "ListBoxSauvegardes"
    Me.ListBoxSauvegardes.Size = New System.Drawing.Size(437, 132)
    Me.ListBoxSauvegardes.TabIndex = 1
    '
    'ButtonFichier
    '
    Me.ButtonFichier.Location = New System.Drawing.Point(19, 210)
    Me.ButtonFichier.Name = "ButtonFichier"
    Me.ButtonFichier.Size = New System.Drawing.Size(150, 32)
    Me.ButtonFichier.TabIndex = 2
    Me.ButtonFichier.Text = "Autre fichier..."
    Me.ButtonFichier.UseVisualStyleBackColor = True
    '
    'ButtonRestaurer
    '
    Me.ButtonRestaurer.Location = New System.Drawing.Point(306, 210)
    Me.ButtonRestaurer.Name = "ButtonRestaurer"
    Me.ButtonRestaurer.Size = New System.Drawing.Size(150, 32)
    Me.ButtonRestaurer.TabIndex = 3
    Me.ButtonRestaurer.Text = "Restaurer"
    Me.ButtonRestaurer.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.ForeColor = System.Drawing.Color.DarkRed
    Me.Label3.Location = New System.Drawing.Point(16, 172)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(440, 34)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "Les données actuelles seront remplacées par celles de la sauvegarde choisie, puis le logiciel redémarrera."
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.Filter = "Sauvegardes (*.mdb)|*.mdb"
    Me.OpenFileDialog1.Title = "Choisir une sauvegarde à restaurer"
    '
    'Sauvegarde
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(484, 281)
    Me.Controls.Add(Me.TabControl1)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Sauvegarde"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Sauvegarde et restauration de la base de données"
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.TabPage1.PerformLayout()
    Me.TabPage2.ResumeLayout(False)
    Me.TabPage2.PerformLayout()
    Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxDossier As TextBox
    Friend WithEvents ButtonDossier As Button
    Friend WithEvents ButtonSauvegarder As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents ListBoxSauvegardes As ListBox
    Friend WithEvents ButtonFichier As Button
    Friend WithEvents ButtonRestaurer As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
