<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ProgressionImport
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
        Me.LabelEtat = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.LabelPourcent = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelEtat
        '
        Me.LabelEtat.Location = New System.Drawing.Point(12, 15)
        Me.LabelEtat.Name = "LabelEtat"
        Me.LabelEtat.Size = New System.Drawing.Size(400, 20)
        Me.LabelEtat.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 45)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(340, 23)
        Me.ProgressBar1.TabIndex = 1
        '
        'LabelPourcent
        '
        Me.LabelPourcent.Location = New System.Drawing.Point(358, 48)
        Me.LabelPourcent.Name = "LabelPourcent"
        Me.LabelPourcent.Size = New System.Drawing.Size(54, 20)
        Me.LabelPourcent.TabIndex = 2
        Me.LabelPourcent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ProgressionImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 85)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelPourcent)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.LabelEtat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ProgressionImport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importation en cours"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelEtat As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents LabelPourcent As Label
End Class
