<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Commander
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
        Me.ButtonCommander = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonInformations = New System.Windows.Forms.Button()
        Me.ButtonFermer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 60)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "La version complète n'a pas de limite d'évaluation : vous y enregistrez autant de" &
    " fiches que vous le souhaitez (la version d'évaluation est limitée à 35 fiches)."
        '
        'ButtonCommander
        '
        Me.ButtonCommander.BackColor = System.Drawing.Color.White
        Me.ButtonCommander.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCommander.Location = New System.Drawing.Point(23, 80)
        Me.ButtonCommander.Name = "ButtonCommander"
        Me.ButtonCommander.Size = New System.Drawing.Size(397, 45)
        Me.ButtonCommander.TabIndex = 1
        Me.ButtonCommander.Text = "Commander la version complète"
        Me.ButtonCommander.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 60)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Envoyez-nous les informations de déverrouillage de ce poste : le code d'activation" &
    " reçu en retour se saisit dans Commander > Déverrouillage."
        '
        'ButtonInformations
        '
        Me.ButtonInformations.BackColor = System.Drawing.Color.White
        Me.ButtonInformations.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonInformations.Location = New System.Drawing.Point(23, 205)
        Me.ButtonInformations.Name = "ButtonInformations"
        Me.ButtonInformations.Size = New System.Drawing.Size(397, 45)
        Me.ButtonInformations.TabIndex = 3
        Me.ButtonInformations.Text = "Envoyer les informations de déverrouillage"
        Me.ButtonInformations.UseVisualStyleBackColor = False
        '
        'ButtonFermer
        '
        Me.ButtonFermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonFermer.Location = New System.Drawing.Point(320, 265)
        Me.ButtonFermer.Name = "ButtonFermer"
        Me.ButtonFermer.Size = New System.Drawing.Size(100, 30)
        Me.ButtonFermer.TabIndex = 4
        Me.ButtonFermer.Text = "Fermer"
        Me.ButtonFermer.UseVisualStyleBackColor = True
        '
        'Commander
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.CancelButton = Me.ButtonFermer
        Me.ClientSize = New System.Drawing.Size(443, 310)
        Me.Controls.Add(Me.ButtonFermer)
        Me.Controls.Add(Me.ButtonInformations)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonCommander)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Commander"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Commander la version complète"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonCommander As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonInformations As Button
    Friend WithEvents ButtonFermer As Button
End Class
