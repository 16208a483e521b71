<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Options_Impression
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
        Me.GroupBoxOrientation = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPortrait = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPaysage = New System.Windows.Forms.RadioButton()
        Me.LabelPolice = New System.Windows.Forms.Label()
        Me.NumericUpDownPolice = New System.Windows.Forms.NumericUpDown()
        Me.LabelTitre = New System.Windows.Forms.Label()
        Me.TextBoxTitre = New System.Windows.Forms.TextBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        Me.GroupBoxOrientation.SuspendLayout()
        CType(Me.NumericUpDownPolice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxOrientation
        '
        Me.GroupBoxOrientation.Controls.Add(Me.RadioButtonPortrait)
        Me.GroupBoxOrientation.Controls.Add(Me.RadioButtonPaysage)
        Me.GroupBoxOrientation.Location = New System.Drawing.Point(15, 12)
        Me.GroupBoxOrientation.Name = "GroupBoxOrientation"
        Me.GroupBoxOrientation.Size = New System.Drawing.Size(330, 55)
        Me.GroupBoxOrientation.TabIndex = 0
        Me.GroupBoxOrientation.TabStop = False
        Me.GroupBoxOrientation.Text = "Orientation"
        '
        'RadioButtonPortrait
        '
        Me.RadioButtonPortrait.AutoSize = True
        Me.RadioButtonPortrait.Checked = True
        Me.RadioButtonPortrait.Location = New System.Drawing.Point(20, 22)
        Me.RadioButtonPortrait.Name = "RadioButtonPortrait"
        Me.RadioButtonPortrait.Size = New System.Drawing.Size(70, 21)
        Me.RadioButtonPortrait.TabIndex = 0
        Me.RadioButtonPortrait.TabStop = True
        Me.RadioButtonPortrait.Text = "Portrait"
        '
        'RadioButtonPaysage
        '
        Me.RadioButtonPaysage.AutoSize = True
        Me.RadioButtonPaysage.Location = New System.Drawing.Point(170, 22)
        Me.RadioButtonPaysage.Name = "RadioButtonPaysage"
        Me.RadioButtonPaysage.Size = New System.Drawing.Size(80, 21)
        Me.RadioButtonPaysage.TabIndex = 1
        Me.RadioButtonPaysage.Text = "Paysage"
        '
        'LabelPolice
        '
        Me.LabelPolice.AutoSize = True
        Me.LabelPolice.Location = New System.Drawing.Point(15, 84)
        Me.LabelPolice.Name = "LabelPolice"
        Me.LabelPolice.Size = New System.Drawing.Size(150, 17)
        Me.LabelPolice.TabIndex = 1
        Me.LabelPolice.Text = "Taille de la police :"
        '
        'NumericUpDownPolice
        '
        Me.NumericUpDownPolice.DecimalPlaces = 1
        Me.NumericUpDownPolice.Location = New System.Drawing.Point(185, 82)
        Me.NumericUpDownPolice.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDownPolice.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownPolice.Name = "NumericUpDownPolice"
        Me.NumericUpDownPolice.Size = New System.Drawing.Size(70, 22)
        Me.NumericUpDownPolice.TabIndex = 2
        Me.NumericUpDownPolice.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'LabelTitre
        '
        Me.LabelTitre.AutoSize = True
        Me.LabelTitre.Location = New System.Drawing.Point(15, 120)
        Me.LabelTitre.Name = "LabelTitre"
        Me.LabelTitre.Size = New System.Drawing.Size(150, 17)
        Me.LabelTitre.TabIndex = 3
        Me.LabelTitre.Text = "Titre de l'impression :"
        '
        'TextBoxTitre
        '
        Me.TextBoxTitre.Location = New System.Drawing.Point(15, 142)
        Me.TextBoxTitre.Name = "TextBoxTitre"
        Me.TextBoxTitre.Size = New System.Drawing.Size(330, 22)
        Me.TextBoxTitre.TabIndex = 4
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(125, 185)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(105, 30)
        Me.ButtonOK.TabIndex = 5
        Me.ButtonOK.Text = "Imprimer"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnuler.Location = New System.Drawing.Point(240, 185)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(105, 30)
        Me.ButtonAnnuler.TabIndex = 6
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.UseVisualStyleBackColor = True
        '
        'Options_Impression
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonAnnuler
        Me.ClientSize = New System.Drawing.Size(360, 230)
        Me.Controls.Add(Me.GroupBoxOrientation)
        Me.Controls.Add(Me.LabelPolice)
        Me.Controls.Add(Me.NumericUpDownPolice)
        Me.Controls.Add(Me.LabelTitre)
        Me.Controls.Add(Me.TextBoxTitre)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonAnnuler)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options_Impression"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impression du tableau"
        Me.GroupBoxOrientation.ResumeLayout(False)
        Me.GroupBoxOrientation.PerformLayout()
        CType(Me.NumericUpDownPolice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBoxOrientation As GroupBox
    Friend WithEvents RadioButtonPortrait As RadioButton
    Friend WithEvents RadioButtonPaysage As RadioButton
    Friend WithEvents LabelPolice As Label
    Friend WithEvents NumericUpDownPolice As NumericUpDown
    Friend WithEvents LabelTitre As Label
    Friend WithEvents TextBoxTitre As TextBox
    Friend WithEvents ButtonOK As Button
    Friend WithEvents ButtonAnnuler As Button
End Class
