<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FiltreSimples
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxChamp = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxValeur = New System.Windows.Forms.ComboBox()
        Me.ButtonRechercher = New System.Windows.Forms.Button()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Champ :"
        '
        'ComboBoxChamp
        '
        Me.ComboBoxChamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChamp.FormattingEnabled = True
        Me.ComboBoxChamp.Items.AddRange(New Object() {"Titre", "Genre", "Réalisateur", "Public", "Support", "Année", "Possession", "Vu"})
        Me.ComboBoxChamp.Location = New System.Drawing.Point(90, 20)
        Me.ComboBoxChamp.Name = "ComboBoxChamp"
        Me.ComboBoxChamp.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxChamp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Valeur :"
        '
        'ComboBoxValeur
        '
        Me.ComboBoxValeur.FormattingEnabled = True
        Me.ComboBoxValeur.Location = New System.Drawing.Point(90, 55)
        Me.ComboBoxValeur.Name = "ComboBoxValeur"
        Me.ComboBoxValeur.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxValeur.TabIndex = 3
        '
        'ButtonRechercher
        '
        Me.ButtonRechercher.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonRechercher.Location = New System.Drawing.Point(90, 100)
        Me.ButtonRechercher.Name = "ButtonRechercher"
        Me.ButtonRechercher.Size = New System.Drawing.Size(95, 28)
        Me.ButtonRechercher.TabIndex = 4
        Me.ButtonRechercher.Text = "Rechercher"
        Me.ButtonRechercher.UseVisualStyleBackColor = True
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnuler.Location = New System.Drawing.Point(195, 100)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(95, 28)
        Me.ButtonAnnuler.TabIndex = 5
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.UseVisualStyleBackColor = True
        '
        'FiltreSimples
        '
        Me.AcceptButton = Me.ButtonRechercher
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonAnnuler
        Me.ClientSize = New System.Drawing.Size(314, 147)
        Me.Controls.Add(Me.ButtonAnnuler)
        Me.Controls.Add(Me.ButtonRechercher)
        Me.Controls.Add(Me.ComboBoxValeur)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxChamp)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FiltreSimples"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recherche simple"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxChamp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxValeur As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonRechercher As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnuler As System.Windows.Forms.Button
End Class
