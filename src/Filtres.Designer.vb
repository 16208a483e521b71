<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Filtres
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
        Me.TextBoxPays = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxPossession = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxGenre = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxAppreciation = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxAnnee = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxVu = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxActeurs = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxSupport = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxRealisateur = New System.Windows.Forms.TextBox()
        Me.ButtonRechercher = New System.Windows.Forms.Button()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pays"
        '
        'TextBoxPays
        '
        Me.TextBoxPays.Location = New System.Drawing.Point(130, 20)
        Me.TextBoxPays.Name = "TextBoxPays"
        Me.TextBoxPays.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxPays.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Possession"
        '
        'ComboBoxPossession
        '
        Me.ComboBoxPossession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPossession.FormattingEnabled = True
        Me.ComboBoxPossession.Items.AddRange(New Object() {"Indifférent", "Oui", "Non"})
        Me.ComboBoxPossession.Location = New System.Drawing.Point(130, 52)
        Me.ComboBoxPossession.Name = "ComboBoxPossession"
        Me.ComboBoxPossession.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxPossession.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Genre"
        '
        'TextBoxGenre
        '
        Me.TextBoxGenre.Location = New System.Drawing.Point(130, 84)
        Me.TextBoxGenre.Name = "TextBoxGenre"
        Me.TextBoxGenre.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxGenre.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Appréciation"
        '
        'TextBoxAppreciation
        '
        Me.TextBoxAppreciation.Location = New System.Drawing.Point(130, 116)
        Me.TextBoxAppreciation.Name = "TextBoxAppreciation"
        Me.TextBoxAppreciation.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxAppreciation.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Année de sortie"
        '
        'TextBoxAnnee
        '
        Me.TextBoxAnnee.Location = New System.Drawing.Point(130, 148)
        Me.TextBoxAnnee.Name = "TextBoxAnnee"
        Me.TextBoxAnnee.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxAnnee.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Vu"
        '
        'ComboBoxVu
        '
        Me.ComboBoxVu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVu.FormattingEnabled = True
        Me.ComboBoxVu.Items.AddRange(New Object() {"Indifférent", "Oui", "Non"})
        Me.ComboBoxVu.Location = New System.Drawing.Point(130, 180)
        Me.ComboBoxVu.Name = "ComboBoxVu"
        Me.ComboBoxVu.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxVu.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 215)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Acteurs"
        '
        'TextBoxActeurs
        '
        Me.TextBoxActeurs.Location = New System.Drawing.Point(130, 212)
        Me.TextBoxActeurs.Name = "TextBoxActeurs"
        Me.TextBoxActeurs.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxActeurs.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Type de support"
        '
        'TextBoxSupport
        '
        Me.TextBoxSupport.Location = New System.Drawing.Point(130, 244)
        Me.TextBoxSupport.Name = "TextBoxSupport"
        Me.TextBoxSupport.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxSupport.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 279)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Réalisateur(s)"
        '
        'TextBoxRealisateur
        '
        Me.TextBoxRealisateur.Location = New System.Drawing.Point(130, 276)
        Me.TextBoxRealisateur.Name = "TextBoxRealisateur"
        Me.TextBoxRealisateur.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxRealisateur.TabIndex = 17
        '
        'ButtonRechercher
        '
        Me.ButtonRechercher.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonRechercher.Location = New System.Drawing.Point(130, 318)
        Me.ButtonRechercher.Name = "ButtonRechercher"
        Me.ButtonRechercher.Size = New System.Drawing.Size(95, 28)
        Me.ButtonRechercher.TabIndex = 18
        Me.ButtonRechercher.Text = "Rechercher"
        Me.ButtonRechercher.UseVisualStyleBackColor = True
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnuler.Location = New System.Drawing.Point(235, 318)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(95, 28)
        Me.ButtonAnnuler.TabIndex = 19
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.UseVisualStyleBackColor = True
        '
        'Filtres
        '
        Me.AcceptButton = Me.ButtonRechercher
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonAnnuler
        Me.ClientSize = New System.Drawing.Size(354, 366)
        Me.Controls.Add(Me.ButtonAnnuler)
        Me.Controls.Add(Me.ButtonRechercher)
        Me.Controls.Add(Me.TextBoxRealisateur)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBoxSupport)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxActeurs)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxVu)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxAnnee)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxAppreciation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxGenre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxPossession)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxPays)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Filtres"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recherche multicritère"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPays As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPossession As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxGenre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAppreciation As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAnnee As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVu As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxActeurs As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupport As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRealisateur As System.Windows.Forms.TextBox
    Friend WithEvents ButtonRechercher As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnuler As System.Windows.Forms.Button
End Class
