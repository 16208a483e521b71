<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Recap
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
        Me.PanelHaut = New System.Windows.Forms.Panel()
        Me.ButtonMoins = New System.Windows.Forms.Button()
        Me.ButtonPlus = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelHaut.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHaut
        '
        Me.PanelHaut.Controls.Add(Me.Label1)
        Me.PanelHaut.Controls.Add(Me.ButtonPlus)
        Me.PanelHaut.Controls.Add(Me.ButtonMoins)
        Me.PanelHaut.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHaut.Location = New System.Drawing.Point(0, 0)
        Me.PanelHaut.Name = "PanelHaut"
        Me.PanelHaut.Size = New System.Drawing.Size(884, 36)
        Me.PanelHaut.TabIndex = 0
        '
        'ButtonMoins
        '
        Me.ButtonMoins.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonMoins.Location = New System.Drawing.Point(8, 4)
        Me.ButtonMoins.Name = "ButtonMoins"
        Me.ButtonMoins.Size = New System.Drawing.Size(36, 28)
        Me.ButtonMoins.TabIndex = 0
        Me.ButtonMoins.Text = "-"
        Me.ButtonMoins.UseVisualStyleBackColor = True
        '
        'ButtonPlus
        '
        Me.ButtonPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonPlus.Location = New System.Drawing.Point(50, 4)
        Me.ButtonPlus.Name = "ButtonPlus"
        Me.ButtonPlus.Size = New System.Drawing.Size(36, 28)
        Me.ButtonPlus.TabIndex = 1
        Me.ButtonPlus.Text = "+"
        Me.ButtonPlus.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(100, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Cliquez sur une affiche pour afficher sa fiche"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 36)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(884, 575)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'Recap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 611)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.PanelHaut)
        Me.Name = "Recap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Affiches"
        Me.PanelHaut.ResumeLayout(False)
        Me.PanelHaut.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelHaut As System.Windows.Forms.Panel
    Friend WithEvents ButtonMoins As System.Windows.Forms.Button
    Friend WithEvents ButtonPlus As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
