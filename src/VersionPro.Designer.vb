<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VersionPro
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VersionPro))
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.LabelPourcent = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.SuspendLayout()
    '
    'Button1
    '
    Me.Button1.AccessibleDescription = "Présentation de Mes Livres Pro"
    Me.Button1.AccessibleName = "Présentation de Mes Livres Pro"
    Me.Button1.BackColor = System.Drawing.Color.White
    Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
    Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Button1.Location = New System.Drawing.Point(33, 27)
    Me.Button1.Margin = New System.Windows.Forms.Padding(4)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(302, 50)
    Me.Button1.TabIndex = 10
    Me.Button1.Text = "    Présentation"
    Me.ToolTip1.SetToolTip(Me.Button1, "Présentation sur internet")
    Me.Button1.UseVisualStyleBackColor = False
    '
    'Button2
    '
    Me.Button2.AccessibleDescription = "Essayer Mes Livres Pro"
    Me.Button2.AccessibleName = "Essayer Mes Livres Pro"
    Me.Button2.BackColor = System.Drawing.Color.White
    Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button2.ForeColor = System.Drawing.Color.Black
    Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
    Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Button2.Location = New System.Drawing.Point(32, 103)
    Me.Button2.Margin = New System.Windows.Forms.Padding(4)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(303, 50)
    Me.Button2.TabIndex = 1
    Me.Button2.Text = "Essayer Ma Vidéothèque Pro"
    Me.ToolTip1.SetToolTip(Me.Button2, "Essayer gratuitement avec transfert automatique des données  (la version Standard " &
        "et vos données seront conservées)")
    Me.Button2.UseVisualStyleBackColor = False
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(33, 205)
    Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(302, 28)
    Me.ProgressBar1.TabIndex = 4
    Me.ProgressBar1.Visible = False
    '
    'LabelPourcent
    '
    Me.LabelPourcent.AutoSize = True
    Me.LabelPourcent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelPourcent.Location = New System.Drawing.Point(30, 184)
    Me.LabelPourcent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LabelPourcent.Name = "LabelPourcent"
    Me.LabelPourcent.Size = New System.Drawing.Size(30, 16)
    Me.LabelPourcent.TabIndex = 5
    Me.LabelPourcent.Text = "0 %"
    Me.LabelPourcent.Visible = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(92, 184)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(233, 16)
    Me.Label1.TabIndex = 6
    Me.Label1.Text = "Téléchargement Ma Vidéothèque Pro"
    Me.Label1.Visible = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.DarkRed
    Me.Label2.Location = New System.Drawing.Point(30, 269)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(293, 32)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "A fin du téléchargement cliquez 4 fois sur " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Suivant] pour terminer l'i" &
        "nstallation"
    Me.Label2.Visible = False
    '
    'ToolTip1
    '
    Me.ToolTip1.AutoPopDelay = 8000
    Me.ToolTip1.InitialDelay = 500
    Me.ToolTip1.IsBalloon = True
    Me.ToolTip1.ReshowDelay = 100
    '
    'VersionPro
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.LemonChiffon
    Me.ClientSize = New System.Drawing.Size(366, 180)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ProgressBar1)
    Me.Controls.Add(Me.LabelPourcent)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.Button1)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "VersionPro"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Essayer gratuitement la version Pro"
    Me.ResumeLayout(False)
    Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents LabelPourcent As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
