<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Secours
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
    Me.ButtonRestaurer = New System.Windows.Forms.Button()
    Me.ButtonReparer = New System.Windows.Forms.Button()
    Me.ButtonVider = New System.Windows.Forms.Button()
    Me.ButtonContinuer = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(20, 16)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(380, 58)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "La base de données n'a pas pu être lue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Choisissez comment la réparer, ou continuez sans la réparer."
    '
    'ButtonRestaurer
    '
    Me.ButtonRestaurer.Location = New System.Drawing.Point(60, 84)
    Me.ButtonRestaurer.Name = "ButtonRestaurer"
    Me.ButtonRestaurer.Size = New System.Drawing.Size(300, 36)
    Me.ButtonRestaurer.TabIndex = 1
    Me.ButtonRestaurer.Text = "Restaurer une sauvegarde"
    Me.ButtonRestaurer.UseVisualStyleBackColor = True
    '
    'ButtonReparer
    '
    Me.ButtonReparer.Location = New System.Drawing.Point(60, 128)
    Me.ButtonReparer.Name = "ButtonReparer"
    Me.ButtonReparer.Size = New System.Drawing.Size(300, 36)
    Me.ButtonReparer.TabIndex = 2
    Me.ButtonReparer.Text = "Compacter et réparer la base"
    Me.ButtonReparer.UseVisualStyleBackColor = True
    '
    'ButtonVider
    '
    Me.ButtonVider.Location = New System.Drawing.Point(60, 172)
    Me.ButtonVider.Name = "ButtonVider"
    Me.ButtonVider.Size = New System.Drawing.Size(300, 36)
    Me.ButtonVider.TabIndex = 3
    Me.ButtonVider.Text = "Repartir d'une base vide"
    Me.ButtonVider.UseVisualStyleBackColor = True
    '
    'ButtonContinuer
    '
    Me.ButtonContinuer.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.ButtonContinuer.Location = New System.Drawing.Point(60, 226)
    Me.ButtonContinuer.Name = "ButtonContinuer"
    Me.ButtonContinuer.Size = New System.Drawing.Size(300, 36)
    Me.ButtonContinuer.TabIndex = 4
    Me.ButtonContinuer.Text = "Continuer sans réparer"
    Me.ButtonContinuer.UseVisualStyleBackColor = True
    '
    'Secours
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.LemonChiffon
    Me.CancelButton = Me.ButtonContinuer
    Me.ClientSize = New System.Drawing.Size(420, 280)
    Me.Controls.Add(Me.ButtonContinuer)
    Me.Controls.Add(Me.ButtonVider)
    Me.Controls.Add(Me.ButtonReparer)
    Me.Controls.Add(Me.ButtonRestaurer)
    Me.Controls.Add(Me.Label1)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Secours"
    Me.ShowIcon = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Erreur de lecture de la base de données"
    Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonRestaurer As Button
    Friend WithEvents ButtonReparer As Button
    Friend WithEvents ButtonVider As Button
    Friend WithEvents ButtonContinuer As Button
End Class
