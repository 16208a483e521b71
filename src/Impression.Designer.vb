<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Impression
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
        Me.GroupBoxFiches = New System.Windows.Forms.GroupBox()
        Me.RadioButtonFiche = New System.Windows.Forms.RadioButton()
        Me.RadioButtonToutes = New System.Windows.Forms.RadioButton()
        Me.ButtonApercu = New System.Windows.Forms.Button()
        Me.ButtonImprimer = New System.Windows.Forms.Button()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        Me.GroupBoxFiches.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxFiches
        '
        Me.GroupBoxFiches.Controls.Add(Me.RadioButtonFiche)
        Me.GroupBoxFiches.Controls.Add(Me.RadioButtonToutes)
        Me.GroupBoxFiches.Location = New System.Drawing.Point(15, 12)
        Me.GroupBoxFiches.Name = "GroupBoxFiches"
        Me.GroupBoxFiches.Size = New System.Drawing.Size(345, 85)
        Me.GroupBoxFiches.TabIndex = 0
        Me.GroupBoxFiches.TabStop = False
        Me.GroupBoxFiches.Text = "Fiches à imprimer"
        '
        'RadioButtonFiche
        '
        Me.RadioButtonFiche.AutoSize = True
        Me.RadioButtonFiche.Checked = True
        Me.RadioButtonFiche.Location = New System.Drawing.Point(20, 24)
        Me.RadioButtonFiche.Name = "RadioButtonFiche"
        Me.RadioButtonFiche.Size = New System.Drawing.Size(130, 21)
        Me.RadioButtonFiche.TabIndex = 0
        Me.RadioButtonFiche.TabStop = True
        Me.RadioButtonFiche.Text = "La fiche courante"
        '
        'RadioButtonToutes
        '
        Me.RadioButtonToutes.AutoSize = True
        Me.RadioButtonToutes.Location = New System.Drawing.Point(20, 52)
        Me.RadioButtonToutes.Name = "RadioButtonToutes"
        Me.RadioButtonToutes.Size = New System.Drawing.Size(250, 21)
        Me.RadioButtonToutes.TabIndex = 1
        Me.RadioButtonToutes.Text = "Toutes les fiches affichées dans le tableau"
        '
        'ButtonApercu
        '
        Me.ButtonApercu.Location = New System.Drawing.Point(15, 112)
        Me.ButtonApercu.Name = "ButtonApercu"
        Me.ButtonApercu.Size = New System.Drawing.Size(110, 30)
        Me.ButtonApercu.TabIndex = 1
        Me.ButtonApercu.Text = "Aperçu"
        Me.ButtonApercu.UseVisualStyleBackColor = True
        '
        'ButtonImprimer
        '
        Me.ButtonImprimer.Location = New System.Drawing.Point(132, 112)
        Me.ButtonImprimer.Name = "ButtonImprimer"
        Me.ButtonImprimer.Size = New System.Drawing.Size(110, 30)
        Me.ButtonImprimer.TabIndex = 2
        Me.ButtonImprimer.Text = "Imprimer"
        Me.ButtonImprimer.UseVisualStyleBackColor = True
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnuler.Location = New System.Drawing.Point(250, 112)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(110, 30)
        Me.ButtonAnnuler.TabIndex = 3
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.UseVisualStyleBackColor = True
        '
        'Impression
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonAnnuler
        Me.ClientSize = New System.Drawing.Size(375, 157)
        Me.Controls.Add(Me.GroupBoxFiches)
        Me.Controls.Add(Me.ButtonApercu)
        Me.Controls.Add(Me.ButtonImprimer)
        Me.Controls.Add(Me.ButtonAnnuler)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Impression"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impression des fiches"
        Me.GroupBoxFiches.ResumeLayout(False)
        Me.GroupBoxFiches.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxFiches As GroupBox
    Friend WithEvents RadioButtonFiche As RadioButton
    Friend WithEvents RadioButtonToutes As RadioButton
    Friend WithEvents ButtonApercu As Button
    Friend WithEvents ButtonImprimer As Button
    Friend WithEvents ButtonAnnuler As Button
End Class
