<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Options_Excel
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
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.CheckBoxImages = New System.Windows.Forms.CheckBox()
        Me.LabelHauteur = New System.Windows.Forms.Label()
        Me.NumericUpDownHauteur = New System.Windows.Forms.NumericUpDown()
        Me.ButtonExporter = New System.Windows.Forms.Button()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        CType(Me.NumericUpDownHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Colonnes à exporter, dans cet ordre :"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(15, 32)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(260, 304)
        Me.CheckedListBox1.TabIndex = 1
        '
        'CheckBoxImages
        '
        Me.CheckBoxImages.AutoSize = True
        Me.CheckBoxImages.Location = New System.Drawing.Point(15, 348)
        Me.CheckBoxImages.Name = "CheckBoxImages"
        Me.CheckBoxImages.Size = New System.Drawing.Size(130, 17)
        Me.CheckBoxImages.TabIndex = 2
        Me.CheckBoxImages.Text = "Exporter les affiches"
        Me.CheckBoxImages.UseVisualStyleBackColor = True
        '
        'LabelHauteur
        '
        Me.LabelHauteur.AutoSize = True
        Me.LabelHauteur.Location = New System.Drawing.Point(32, 375)
        Me.LabelHauteur.Name = "LabelHauteur"
        Me.LabelHauteur.Size = New System.Drawing.Size(150, 13)
        Me.LabelHauteur.TabIndex = 3
        Me.LabelHauteur.Text = "Hauteur des affiches (points) :"
        '
        'NumericUpDownHauteur
        '
        Me.NumericUpDownHauteur.Location = New System.Drawing.Point(205, 372)
        Me.NumericUpDownHauteur.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NumericUpDownHauteur.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDownHauteur.Name = "NumericUpDownHauteur"
        Me.NumericUpDownHauteur.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDownHauteur.TabIndex = 4
        Me.NumericUpDownHauteur.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ButtonExporter
        '
        Me.ButtonExporter.Location = New System.Drawing.Point(119, 408)
        Me.ButtonExporter.Name = "ButtonExporter"
        Me.ButtonExporter.Size = New System.Drawing.Size(75, 25)
        Me.ButtonExporter.TabIndex = 5
        Me.ButtonExporter.Text = "Exporter"
        Me.ButtonExporter.UseVisualStyleBackColor = True
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnuler.Location = New System.Drawing.Point(200, 408)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(75, 25)
        Me.ButtonAnnuler.TabIndex = 6
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.UseVisualStyleBackColor = True
        '
        'Options_Excel
        '
        Me.AcceptButton = Me.ButtonExporter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonAnnuler
        Me.ClientSize = New System.Drawing.Size(290, 445)
        Me.Controls.Add(Me.ButtonAnnuler)
        Me.Controls.Add(Me.ButtonExporter)
        Me.Controls.Add(Me.NumericUpDownHauteur)
        Me.Controls.Add(Me.LabelHauteur)
        Me.Controls.Add(Me.CheckBoxImages)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options_Excel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Exporter"
        CType(Me.NumericUpDownHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents CheckBoxImages As CheckBox
    Friend WithEvents LabelHauteur As Label
    Friend WithEvents NumericUpDownHauteur As NumericUpDown
    Friend WithEvents ButtonExporter As Button
    Friend WithEvents ButtonAnnuler As Button
End Class
