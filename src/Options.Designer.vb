<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Options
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPagePersonnaliser = New System.Windows.Forms.TabPage()
        Me.TabPageParametres = New System.Windows.Forms.TabPage()
        Me.TabPageDefaut = New System.Windows.Forms.TabPage()
        Me.TabPageLibelles = New System.Windows.Forms.TabPage()
        Me.TabPageTheme = New System.Windows.Forms.TabPage()
        Me.LabelColonnes = New System.Windows.Forms.Label()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.GroupBoxAffiche = New System.Windows.Forms.GroupBox()
        Me.RadioButtonTailleReelle = New System.Windows.Forms.RadioButton()
        Me.RadioButtonZoom = New System.Windows.Forms.RadioButton()
        Me.CheckBoxBordure = New System.Windows.Forms.CheckBox()
        Me.LabelFond = New System.Windows.Forms.Label()
        Me.ComboBoxFond = New System.Windows.Forms.ComboBox()
        Me.LabelHauteur = New System.Windows.Forms.Label()
        Me.TextBoxHauteur = New System.Windows.Forms.TextBox()
        Me.LabelLargeur = New System.Windows.Forms.Label()
        Me.TextBoxLargeur = New System.Windows.Forms.TextBox()
        Me.LabelCalculee = New System.Windows.Forms.Label()
        Me.LabelDevise = New System.Windows.Forms.Label()
        Me.ComboBoxDevise = New System.Windows.Forms.ComboBox()
        Me.LabelDefaut = New System.Windows.Forms.Label()
        Me.CheckBoxPossession = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAVoir = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDateDuJour = New System.Windows.Forms.CheckBox()
        Me.LabelExemplaires = New System.Windows.Forms.Label()
        Me.TextBoxExemplaires = New System.Windows.Forms.TextBox()
        Me.LabelParticularite = New System.Windows.Forms.Label()
        Me.TextBoxParticularite = New System.Windows.Forms.TextBox()
        Me.LabelSupport = New System.Windows.Forms.Label()
        Me.ComboBoxSupport = New System.Windows.Forms.ComboBox()
        Me.LabelVide = New System.Windows.Forms.Label()
        Me.LabelLibelles = New System.Windows.Forms.Label()
        Me.LabelLib1 = New System.Windows.Forms.Label()
        Me.TextBoxLib1 = New System.Windows.Forms.TextBox()
        Me.LabelLib2 = New System.Windows.Forms.Label()
        Me.TextBoxLib2 = New System.Windows.Forms.TextBox()
        Me.LabelLib3 = New System.Windows.Forms.Label()
        Me.TextBoxLib3 = New System.Windows.Forms.TextBox()
        Me.LabelLib4 = New System.Windows.Forms.Label()
        Me.TextBoxLib4 = New System.Windows.Forms.TextBox()
        Me.LabelLib5 = New System.Windows.Forms.Label()
        Me.TextBoxLib5 = New System.Windows.Forms.TextBox()
        Me.LabelLib6 = New System.Windows.Forms.Label()
        Me.TextBoxLib6 = New System.Windows.Forms.TextBox()
        Me.LabelLib7 = New System.Windows.Forms.Label()
        Me.TextBoxLib7 = New System.Windows.Forms.TextBox()
        Me.LabelLib8 = New System.Windows.Forms.Label()
        Me.TextBoxLib8 = New System.Windows.Forms.TextBox()
        Me.LabelTheme = New System.Windows.Forms.Label()
        Me.ComboBoxTheme = New System.Windows.Forms.ComboBox()
        Me.GroupBoxCouleurs = New System.Windows.Forms.GroupBox()
        Me.CheckBoxCouleur1 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur1 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur2 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur2 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur3 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur3 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur4 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur4 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur5 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur5 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur6 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur6 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur7 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur7 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur8 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur8 = New System.Windows.Forms.Button()
        Me.CheckBoxCouleur9 = New System.Windows.Forms.CheckBox()
        Me.ButtonCouleur9 = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPagePersonnaliser.SuspendLayout()
        Me.TabPageParametres.SuspendLayout()
        Me.TabPageDefaut.SuspendLayout()
        Me.TabPageLibelles.SuspendLayout()
        Me.TabPageTheme.SuspendLayout()
        Me.GroupBoxAffiche.SuspendLayout()
        Me.GroupBoxCouleurs.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPagePersonnaliser)
        Me.TabControl1.Controls.Add(Me.TabPageParametres)
        Me.TabControl1.Controls.Add(Me.TabPageDefaut)
        Me.TabControl1.Controls.Add(Me.TabPageLibelles)
        Me.TabControl1.Controls.Add(Me.TabPageTheme)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(536, 352)
        Me.TabControl1.TabIndex = 0
        '
        'TabPagePersonnaliser
        '
        Me.TabPagePersonnaliser.Controls.Add(Me.LabelColonnes)
        Me.TabPagePersonnaliser.Controls.Add(Me.CheckedListBox1)
        Me.TabPagePersonnaliser.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePersonnaliser.Name = "TabPagePersonnaliser"
        Me.TabPagePersonnaliser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePersonnaliser.Size = New System.Drawing.Size(528, 326)
        Me.TabPagePersonnaliser.Text = "Personnaliser"
        Me.TabPagePersonnaliser.UseVisualStyleBackColor = True
        '
        'TabPageParametres
        '
        Me.TabPageParametres.Controls.Add(Me.GroupBoxAffiche)
        Me.TabPageParametres.Controls.Add(Me.LabelDevise)
        Me.TabPageParametres.Controls.Add(Me.ComboBoxDevise)
        Me.TabPageParametres.Location = New System.Drawing.Point(4, 22)
        Me.TabPageParametres.Name = "TabPageParametres"
        Me.TabPageParametres.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageParametres.Size = New System.Drawing.Size(528, 326)
        Me.TabPageParametres.Text = "Paramètres"
        Me.TabPageParametres.UseVisualStyleBackColor = True
        '
        'TabPageDefaut
        '
        Me.TabPageDefaut.Controls.Add(Me.LabelDefaut)
        Me.TabPageDefaut.Controls.Add(Me.CheckBoxPossession)
        Me.TabPageDefaut.Controls.Add(Me.CheckBoxAVoir)
        Me.TabPageDefaut.Controls.Add(Me.CheckBoxDateDuJour)
        Me.TabPageDefaut.Controls.Add(Me.LabelExemplaires)
        Me.TabPageDefaut.Controls.Add(Me.TextBoxExemplaires)
        Me.TabPageDefaut.Controls.Add(Me.LabelParticularite)
        Me.TabPageDefaut.Controls.Add(Me.TextBoxParticularite)
        Me.TabPageDefaut.Controls.Add(Me.LabelSupport)
        Me.TabPageDefaut.Controls.Add(Me.ComboBoxSupport)
        Me.TabPageDefaut.Controls.Add(Me.LabelVide)
        Me.TabPageDefaut.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDefaut.Name = "TabPageDefaut"
        Me.TabPageDefaut.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDefaut.Size = New System.Drawing.Size(528, 326)
        Me.TabPageDefaut.Text = "Valeurs par défaut"
        Me.TabPageDefaut.UseVisualStyleBackColor = True
        '
        'TabPageLibelles
        '
        Me.TabPageLibelles.Controls.Add(Me.LabelLibelles)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib1)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib1)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib2)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib2)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib3)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib3)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib4)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib4)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib5)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib5)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib6)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib6)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib7)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib7)
        Me.TabPageLibelles.Controls.Add(Me.LabelLib8)
        Me.TabPageLibelles.Controls.Add(Me.TextBoxLib8)
        Me.TabPageLibelles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageLibelles.Name = "TabPageLibelles"
        Me.TabPageLibelles.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLibelles.Size = New System.Drawing.Size(528, 326)
        Me.TabPageLibelles.Text = "Libellés personnalisés"
        Me.TabPageLibelles.UseVisualStyleBackColor = True
        '
        'TabPageTheme
        '
        Me.TabPageTheme.Controls.Add(Me.LabelTheme)
        Me.TabPageTheme.Controls.Add(Me.ComboBoxTheme)
        Me.TabPageTheme.Controls.Add(Me.GroupBoxCouleurs)
        Me.TabPageTheme.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTheme.Name = "TabPageTheme"
        Me.TabPageTheme.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTheme.Size = New System.Drawing.Size(528, 326)
        Me.TabPageTheme.Text = "Thèmes / Couleurs"
        Me.TabPageTheme.UseVisualStyleBackColor = True
        '
        'LabelColonnes
        '
        Me.LabelColonnes.AutoSize = True
        Me.LabelColonnes.Location = New System.Drawing.Point(12, 10)
        Me.LabelColonnes.Name = "LabelColonnes"
        Me.LabelColonnes.Text = "Colonnes de la liste et champs de la fiche affichés :"
        Me.LabelColonnes.TabIndex = 1
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.ColumnWidth = 165
        Me.CheckedListBox1.Location = New System.Drawing.Point(12, 32)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(504, 280)
        Me.CheckedListBox1.TabIndex = 2
        '
        'GroupBoxAffiche
        '
        Me.GroupBoxAffiche.Controls.Add(Me.RadioButtonTailleReelle)
        Me.GroupBoxAffiche.Controls.Add(Me.RadioButtonZoom)
        Me.GroupBoxAffiche.Controls.Add(Me.CheckBoxBordure)
        Me.GroupBoxAffiche.Controls.Add(Me.LabelFond)
        Me.GroupBoxAffiche.Controls.Add(Me.ComboBoxFond)
        Me.GroupBoxAffiche.Controls.Add(Me.LabelHauteur)
        Me.GroupBoxAffiche.Controls.Add(Me.TextBoxHauteur)
        Me.GroupBoxAffiche.Controls.Add(Me.LabelLargeur)
        Me.GroupBoxAffiche.Controls.Add(Me.TextBoxLargeur)
        Me.GroupBoxAffiche.Controls.Add(Me.LabelCalculee)
        Me.GroupBoxAffiche.Location = New System.Drawing.Point(12, 10)
        Me.GroupBoxAffiche.Name = "GroupBoxAffiche"
        Me.GroupBoxAffiche.Size = New System.Drawing.Size(504, 200)
        Me.GroupBoxAffiche.Text = "Affiche"
        Me.GroupBoxAffiche.TabIndex = 3
        '
        'RadioButtonTailleReelle
        '
        Me.RadioButtonTailleReelle.AutoSize = True
        Me.RadioButtonTailleReelle.Location = New System.Drawing.Point(16, 24)
        Me.RadioButtonTailleReelle.Name = "RadioButtonTailleReelle"
        Me.RadioButtonTailleReelle.Text = "Taille réelle, centrée"
        Me.RadioButtonTailleReelle.TabIndex = 4
        '
        'RadioButtonZoom
        '
        Me.RadioButtonZoom.AutoSize = True
        Me.RadioButtonZoom.Location = New System.Drawing.Point(16, 50)
        Me.RadioButtonZoom.Name = "RadioButtonZoom"
        Me.RadioButtonZoom.Text = "Ajustée au cadre"
        Me.RadioButtonZoom.TabIndex = 5
        '
        'CheckBoxBordure
        '
        Me.CheckBoxBordure.AutoSize = True
        Me.CheckBoxBordure.Location = New System.Drawing.Point(16, 80)
        Me.CheckBoxBordure.Name = "CheckBoxBordure"
        Me.CheckBoxBordure.Text = "Bordure noire"
        Me.CheckBoxBordure.TabIndex = 6
        '
        'LabelFond
        '
        Me.LabelFond.AutoSize = True
        Me.LabelFond.Location = New System.Drawing.Point(16, 115)
        Me.LabelFond.Name = "LabelFond"
        Me.LabelFond.Text = "Fond :"
        Me.LabelFond.TabIndex = 7
        '
        'ComboBoxFond
        '
        Me.ComboBoxFond.Items.AddRange(New Object() {"Transparent", "Noir", "Gris", "Blanc"})
        Me.ComboBoxFond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFond.Location = New System.Drawing.Point(110, 112)
        Me.ComboBoxFond.Name = "ComboBoxFond"
        Me.ComboBoxFond.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxFond.TabIndex = 8
        '
        'LabelHauteur
        '
        Me.LabelHauteur.AutoSize = True
        Me.LabelHauteur.Location = New System.Drawing.Point(16, 147)
        Me.LabelHauteur.Name = "LabelHauteur"
        Me.LabelHauteur.Text = "Hauteur :"
        Me.LabelHauteur.TabIndex = 9
        '
        'TextBoxHauteur
        '
        Me.TextBoxHauteur.Location = New System.Drawing.Point(110, 144)
        Me.TextBoxHauteur.Name = "TextBoxHauteur"
        Me.TextBoxHauteur.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxHauteur.TabIndex = 10
        '
        'LabelLargeur
        '
        Me.LabelLargeur.AutoSize = True
        Me.LabelLargeur.Location = New System.Drawing.Point(200, 147)
        Me.LabelLargeur.Name = "LabelLargeur"
        Me.LabelLargeur.Text = "Largeur :"
        Me.LabelLargeur.TabIndex = 11
        '
        'TextBoxLargeur
        '
        Me.TextBoxLargeur.Location = New System.Drawing.Point(260, 144)
        Me.TextBoxLargeur.Name = "TextBoxLargeur"
        Me.TextBoxLargeur.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxLargeur.TabIndex = 12
        '
        'LabelCalculee
        '
        Me.LabelCalculee.AutoSize = True
        Me.LabelCalculee.Location = New System.Drawing.Point(16, 174)
        Me.LabelCalculee.Name = "LabelCalculee"
        Me.LabelCalculee.Text = "Vide : taille calculée selon l'écran."
        Me.LabelCalculee.TabIndex = 13
        '
        'LabelDevise
        '
        Me.LabelDevise.AutoSize = True
        Me.LabelDevise.Location = New System.Drawing.Point(12, 229)
        Me.LabelDevise.Name = "LabelDevise"
        Me.LabelDevise.Text = "Symbole monétaire des totaux :"
        Me.LabelDevise.TabIndex = 14
        '
        'ComboBoxDevise
        '
        Me.ComboBoxDevise.Items.AddRange(New Object() {"€", "$", "£", "CHF"})
        Me.ComboBoxDevise.Location = New System.Drawing.Point(190, 226)
        Me.ComboBoxDevise.Name = "ComboBoxDevise"
        Me.ComboBoxDevise.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxDevise.TabIndex = 15
        '
        'LabelDefaut
        '
        Me.LabelDefaut.AutoSize = True
        Me.LabelDefaut.Location = New System.Drawing.Point(12, 10)
        Me.LabelDefaut.Name = "LabelDefaut"
        Me.LabelDefaut.Text = "Valeurs d'une nouvelle fiche :"
        Me.LabelDefaut.TabIndex = 16
        '
        'CheckBoxPossession
        '
        Me.CheckBoxPossession.AutoSize = True
        Me.CheckBoxPossession.Location = New System.Drawing.Point(16, 40)
        Me.CheckBoxPossession.Name = "CheckBoxPossession"
        Me.CheckBoxPossession.Text = "Possédé"
        Me.CheckBoxPossession.TabIndex = 17
        '
        'CheckBoxAVoir
        '
        Me.CheckBoxAVoir.AutoSize = True
        Me.CheckBoxAVoir.Location = New System.Drawing.Point(16, 66)
        Me.CheckBoxAVoir.Name = "CheckBoxAVoir"
        Me.CheckBoxAVoir.Text = "A voir"
        Me.CheckBoxAVoir.TabIndex = 18
        '
        'CheckBoxDateDuJour
        '
        Me.CheckBoxDateDuJour.AutoSize = True
        Me.CheckBoxDateDuJour.Location = New System.Drawing.Point(16, 92)
        Me.CheckBoxDateDuJour.Name = "CheckBoxDateDuJour"
        Me.CheckBoxDateDuJour.Text = "Date d'acquisition : date du jour"
        Me.CheckBoxDateDuJour.TabIndex = 19
        '
        'LabelExemplaires
        '
        Me.LabelExemplaires.AutoSize = True
        Me.LabelExemplaires.Location = New System.Drawing.Point(16, 129)
        Me.LabelExemplaires.Name = "LabelExemplaires"
        Me.LabelExemplaires.Text = "Nombre d'exemplaires :"
        Me.LabelExemplaires.TabIndex = 20
        '
        'TextBoxExemplaires
        '
        Me.TextBoxExemplaires.Location = New System.Drawing.Point(160, 126)
        Me.TextBoxExemplaires.Name = "TextBoxExemplaires"
        Me.TextBoxExemplaires.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxExemplaires.TabIndex = 21
        '
        'LabelParticularite
        '
        Me.LabelParticularite.AutoSize = True
        Me.LabelParticularite.Location = New System.Drawing.Point(16, 161)
        Me.LabelParticularite.Name = "LabelParticularite"
        Me.LabelParticularite.Text = "Particularité :"
        Me.LabelParticularite.TabIndex = 22
        '
        'TextBoxParticularite
        '
        Me.TextBoxParticularite.Location = New System.Drawing.Point(160, 158)
        Me.TextBoxParticularite.Name = "TextBoxParticularite"
        Me.TextBoxParticularite.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxParticularite.TabIndex = 23
        '
        'LabelSupport
        '
        Me.LabelSupport.AutoSize = True
        Me.LabelSupport.Location = New System.Drawing.Point(16, 193)
        Me.LabelSupport.Name = "LabelSupport"
        Me.LabelSupport.Text = "Type de support :"
        Me.LabelSupport.TabIndex = 24
        '
        'ComboBoxSupport
        '
        Me.ComboBoxSupport.Location = New System.Drawing.Point(160, 190)
        Me.ComboBoxSupport.Name = "ComboBoxSupport"
        Me.ComboBoxSupport.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxSupport.TabIndex = 25
        '
        'LabelVide
        '
        Me.LabelVide.AutoSize = True
        Me.LabelVide.Location = New System.Drawing.Point(12, 230)
        Me.LabelVide.Name = "LabelVide"
        Me.LabelVide.Text = "Champ vide : pas de valeur par défaut."
        Me.LabelVide.TabIndex = 26
        '
        'LabelLibelles
        '
        Me.LabelLibelles.AutoSize = True
        Me.LabelLibelles.Location = New System.Drawing.Point(12, 10)
        Me.LabelLibelles.Name = "LabelLibelles"
        Me.LabelLibelles.Text = "Libellé à afficher à la place du libellé standard (vide : libellé standard) :"
        Me.LabelLibelles.TabIndex = 27
        '
        'LabelLib1
        '
        Me.LabelLib1.AutoSize = True
        Me.LabelLib1.Location = New System.Drawing.Point(16, 43)
        Me.LabelLib1.Name = "LabelLib1"
        Me.LabelLib1.Text = "Pays :"
        Me.LabelLib1.TabIndex = 28
        '
        'TextBoxLib1
        '
        Me.TextBoxLib1.Location = New System.Drawing.Point(160, 40)
        Me.TextBoxLib1.Name = "TextBoxLib1"
        Me.TextBoxLib1.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib1.TabIndex = 29
        '
        'LabelLib2
        '
        Me.LabelLib2.AutoSize = True
        Me.LabelLib2.Location = New System.Drawing.Point(16, 73)
        Me.LabelLib2.Name = "LabelLib2"
        Me.LabelLib2.Text = "Appréciation :"
        Me.LabelLib2.TabIndex = 30
        '
        'TextBoxLib2
        '
        Me.TextBoxLib2.Location = New System.Drawing.Point(160, 70)
        Me.TextBoxLib2.Name = "TextBoxLib2"
        Me.TextBoxLib2.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib2.TabIndex = 31
        '
        'LabelLib3
        '
        Me.LabelLib3.AutoSize = True
        Me.LabelLib3.Location = New System.Drawing.Point(16, 103)
        Me.LabelLib3.Name = "LabelLib3"
        Me.LabelLib3.Text = "Date Acquisition :"
        Me.LabelLib3.TabIndex = 32
        '
        'TextBoxLib3
        '
        Me.TextBoxLib3.Location = New System.Drawing.Point(160, 100)
        Me.TextBoxLib3.Name = "TextBoxLib3"
        Me.TextBoxLib3.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib3.TabIndex = 33
        '
        'LabelLib4
        '
        Me.LabelLib4.AutoSize = True
        Me.LabelLib4.Location = New System.Drawing.Point(16, 133)
        Me.LabelLib4.Name = "LabelLib4"
        Me.LabelLib4.Text = "Notes perso. :"
        Me.LabelLib4.TabIndex = 34
        '
        'TextBoxLib4
        '
        Me.TextBoxLib4.Location = New System.Drawing.Point(160, 130)
        Me.TextBoxLib4.Name = "TextBoxLib4"
        Me.TextBoxLib4.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib4.TabIndex = 35
        '
        'LabelLib5
        '
        Me.LabelLib5.AutoSize = True
        Me.LabelLib5.Location = New System.Drawing.Point(16, 163)
        Me.LabelLib5.Name = "LabelLib5"
        Me.LabelLib5.Text = "Récompense(s) :"
        Me.LabelLib5.TabIndex = 36
        '
        'TextBoxLib5
        '
        Me.TextBoxLib5.Location = New System.Drawing.Point(160, 160)
        Me.TextBoxLib5.Name = "TextBoxLib5"
        Me.TextBoxLib5.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib5.TabIndex = 37
        '
        'LabelLib6
        '
        Me.LabelLib6.AutoSize = True
        Me.LabelLib6.Location = New System.Drawing.Point(16, 193)
        Me.LabelLib6.Name = "LabelLib6"
        Me.LabelLib6.Text = "A voir :"
        Me.LabelLib6.TabIndex = 38
        '
        'TextBoxLib6
        '
        Me.TextBoxLib6.Location = New System.Drawing.Point(160, 190)
        Me.TextBoxLib6.Name = "TextBoxLib6"
        Me.TextBoxLib6.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib6.TabIndex = 39
        '
        'LabelLib7
        '
        Me.LabelLib7.AutoSize = True
        Me.LabelLib7.Location = New System.Drawing.Point(16, 223)
        Me.LabelLib7.Name = "LabelLib7"
        Me.LabelLib7.Text = "Particularité :"
        Me.LabelLib7.TabIndex = 40
        '
        'TextBoxLib7
        '
        Me.TextBoxLib7.Location = New System.Drawing.Point(160, 220)
        Me.TextBoxLib7.Name = "TextBoxLib7"
        Me.TextBoxLib7.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib7.TabIndex = 41
        '
        'LabelLib8
        '
        Me.LabelLib8.AutoSize = True
        Me.LabelLib8.Location = New System.Drawing.Point(16, 253)
        Me.LabelLib8.Name = "LabelLib8"
        Me.LabelLib8.Text = "Scénariste :"
        Me.LabelLib8.TabIndex = 42
        '
        'TextBoxLib8
        '
        Me.TextBoxLib8.Location = New System.Drawing.Point(160, 250)
        Me.TextBoxLib8.Name = "TextBoxLib8"
        Me.TextBoxLib8.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxLib8.TabIndex = 43
        '
        'LabelTheme
        '
        Me.LabelTheme.AutoSize = True
        Me.LabelTheme.Location = New System.Drawing.Point(12, 14)
        Me.LabelTheme.Name = "LabelTheme"
        Me.LabelTheme.Text = "Thème :"
        Me.LabelTheme.TabIndex = 44
        '
        'ComboBoxTheme
        '
        Me.ComboBoxTheme.Items.AddRange(New Object() {"Gris", "Kaki", "Jaune pâle", "Blanc et bordeaux", "Blanc et bleu", "Sombre", "Ivoire", "Bleu ciel", "Vert"})
        Me.ComboBoxTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTheme.Location = New System.Drawing.Point(80, 11)
        Me.ComboBoxTheme.Name = "ComboBoxTheme"
        Me.ComboBoxTheme.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxTheme.TabIndex = 45
        '
        'GroupBoxCouleurs
        '
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur1)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur1)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur2)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur2)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur3)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur3)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur4)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur4)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur5)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur5)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur6)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur6)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur7)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur7)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur8)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur8)
        Me.GroupBoxCouleurs.Controls.Add(Me.CheckBoxCouleur9)
        Me.GroupBoxCouleurs.Controls.Add(Me.ButtonCouleur9)
        Me.GroupBoxCouleurs.Location = New System.Drawing.Point(12, 44)
        Me.GroupBoxCouleurs.Name = "GroupBoxCouleurs"
        Me.GroupBoxCouleurs.Size = New System.Drawing.Size(504, 262)
        Me.GroupBoxCouleurs.Text = "Couleurs personnalisées (cochées : remplacent celles du thème)"
        Me.GroupBoxCouleurs.TabIndex = 46
        '
        'CheckBoxCouleur1
        '
        Me.CheckBoxCouleur1.AutoSize = True
        Me.CheckBoxCouleur1.Location = New System.Drawing.Point(16, 24)
        Me.CheckBoxCouleur1.Name = "CheckBoxCouleur1"
        Me.CheckBoxCouleur1.Text = "Fond de la fenêtre"
        Me.CheckBoxCouleur1.TabIndex = 47
        '
        'ButtonCouleur1
        '
        Me.ButtonCouleur1.Location = New System.Drawing.Point(260, 21)
        Me.ButtonCouleur1.Name = "ButtonCouleur1"
        Me.ButtonCouleur1.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur1.UseVisualStyleBackColor = False
        Me.ButtonCouleur1.TabIndex = 48
        '
        'CheckBoxCouleur2
        '
        Me.CheckBoxCouleur2.AutoSize = True
        Me.CheckBoxCouleur2.Location = New System.Drawing.Point(16, 49)
        Me.CheckBoxCouleur2.Name = "CheckBoxCouleur2"
        Me.CheckBoxCouleur2.Text = "Libellés"
        Me.CheckBoxCouleur2.TabIndex = 49
        '
        'ButtonCouleur2
        '
        Me.ButtonCouleur2.Location = New System.Drawing.Point(260, 46)
        Me.ButtonCouleur2.Name = "ButtonCouleur2"
        Me.ButtonCouleur2.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur2.UseVisualStyleBackColor = False
        Me.ButtonCouleur2.TabIndex = 50
        '
        'CheckBoxCouleur3
        '
        Me.CheckBoxCouleur3.AutoSize = True
        Me.CheckBoxCouleur3.Location = New System.Drawing.Point(16, 74)
        Me.CheckBoxCouleur3.Name = "CheckBoxCouleur3"
        Me.CheckBoxCouleur3.Text = "Fond des champs"
        Me.CheckBoxCouleur3.TabIndex = 51
        '
        'ButtonCouleur3
        '
        Me.ButtonCouleur3.Location = New System.Drawing.Point(260, 71)
        Me.ButtonCouleur3.Name = "ButtonCouleur3"
        Me.ButtonCouleur3.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur3.UseVisualStyleBackColor = False
        Me.ButtonCouleur3.TabIndex = 52
        '
        'CheckBoxCouleur4
        '
        Me.CheckBoxCouleur4.AutoSize = True
        Me.CheckBoxCouleur4.Location = New System.Drawing.Point(16, 99)
        Me.CheckBoxCouleur4.Name = "CheckBoxCouleur4"
        Me.CheckBoxCouleur4.Text = "Texte des champs"
        Me.CheckBoxCouleur4.TabIndex = 53
        '
        'ButtonCouleur4
        '
        Me.ButtonCouleur4.Location = New System.Drawing.Point(260, 96)
        Me.ButtonCouleur4.Name = "ButtonCouleur4"
        Me.ButtonCouleur4.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur4.UseVisualStyleBackColor = False
        Me.ButtonCouleur4.TabIndex = 54
        '
        'CheckBoxCouleur5
        '
        Me.CheckBoxCouleur5.AutoSize = True
        Me.CheckBoxCouleur5.Location = New System.Drawing.Point(16, 124)
        Me.CheckBoxCouleur5.Name = "CheckBoxCouleur5"
        Me.CheckBoxCouleur5.Text = "Fond des lignes"
        Me.CheckBoxCouleur5.TabIndex = 55
        '
        'ButtonCouleur5
        '
        Me.ButtonCouleur5.Location = New System.Drawing.Point(260, 121)
        Me.ButtonCouleur5.Name = "ButtonCouleur5"
        Me.ButtonCouleur5.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur5.UseVisualStyleBackColor = False
        Me.ButtonCouleur5.TabIndex = 56
        '
        'CheckBoxCouleur6
        '
        Me.CheckBoxCouleur6.AutoSize = True
        Me.CheckBoxCouleur6.Location = New System.Drawing.Point(16, 149)
        Me.CheckBoxCouleur6.Name = "CheckBoxCouleur6"
        Me.CheckBoxCouleur6.Text = "Texte des lignes"
        Me.CheckBoxCouleur6.TabIndex = 57
        '
        'ButtonCouleur6
        '
        Me.ButtonCouleur6.Location = New System.Drawing.Point(260, 146)
        Me.ButtonCouleur6.Name = "ButtonCouleur6"
        Me.ButtonCouleur6.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur6.UseVisualStyleBackColor = False
        Me.ButtonCouleur6.TabIndex = 58
        '
        'CheckBoxCouleur7
        '
        Me.CheckBoxCouleur7.AutoSize = True
        Me.CheckBoxCouleur7.Location = New System.Drawing.Point(16, 174)
        Me.CheckBoxCouleur7.Name = "CheckBoxCouleur7"
        Me.CheckBoxCouleur7.Text = "Fond des lignes alternées"
        Me.CheckBoxCouleur7.TabIndex = 59
        '
        'ButtonCouleur7
        '
        Me.ButtonCouleur7.Location = New System.Drawing.Point(260, 171)
        Me.ButtonCouleur7.Name = "ButtonCouleur7"
        Me.ButtonCouleur7.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur7.UseVisualStyleBackColor = False
        Me.ButtonCouleur7.TabIndex = 60
        '
        'CheckBoxCouleur8
        '
        Me.CheckBoxCouleur8.AutoSize = True
        Me.CheckBoxCouleur8.Location = New System.Drawing.Point(16, 199)
        Me.CheckBoxCouleur8.Name = "CheckBoxCouleur8"
        Me.CheckBoxCouleur8.Text = "Texte des lignes alternées"
        Me.CheckBoxCouleur8.TabIndex = 61
        '
        'ButtonCouleur8
        '
        Me.ButtonCouleur8.Location = New System.Drawing.Point(260, 196)
        Me.ButtonCouleur8.Name = "ButtonCouleur8"
        Me.ButtonCouleur8.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur8.UseVisualStyleBackColor = False
        Me.ButtonCouleur8.TabIndex = 62
        '
        'CheckBoxCouleur9
        '
        Me.CheckBoxCouleur9.AutoSize = True
        Me.CheckBoxCouleur9.Location = New System.Drawing.Point(16, 224)
        Me.CheckBoxCouleur9.Name = "CheckBoxCouleur9"
        Me.CheckBoxCouleur9.Text = "Quadrillage"
        Me.CheckBoxCouleur9.TabIndex = 63
        '
        'ButtonCouleur9
        '
        Me.ButtonCouleur9.Location = New System.Drawing.Point(260, 221)
        Me.ButtonCouleur9.Name = "ButtonCouleur9"
        Me.ButtonCouleur9.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCouleur9.UseVisualStyleBackColor = False
        Me.ButtonCouleur9.TabIndex = 64
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(372, 376)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(85, 28)
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.TabIndex = 65
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnuler.Location = New System.Drawing.Point(463, 376)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(85, 28)
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.TabIndex = 66
        '
        'Options
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonAnnuler
        Me.ClientSize = New System.Drawing.Size(560, 416)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonAnnuler)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.GroupBoxCouleurs.ResumeLayout(False)
        Me.GroupBoxCouleurs.PerformLayout()
        Me.GroupBoxAffiche.ResumeLayout(False)
        Me.GroupBoxAffiche.PerformLayout()
        Me.TabPageTheme.ResumeLayout(False)
        Me.TabPageTheme.PerformLayout()
        Me.TabPageLibelles.ResumeLayout(False)
        Me.TabPageLibelles.PerformLayout()
        Me.TabPageDefaut.ResumeLayout(False)
        Me.TabPageDefaut.PerformLayout()
        Me.TabPageParametres.ResumeLayout(False)
        Me.TabPageParametres.PerformLayout()
        Me.TabPagePersonnaliser.ResumeLayout(False)
        Me.TabPagePersonnaliser.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPagePersonnaliser As TabPage
    Friend WithEvents TabPageParametres As TabPage
    Friend WithEvents TabPageDefaut As TabPage
    Friend WithEvents TabPageLibelles As TabPage
    Friend WithEvents TabPageTheme As TabPage
    Friend WithEvents LabelColonnes As Label
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents GroupBoxAffiche As GroupBox
    Friend WithEvents RadioButtonTailleReelle As RadioButton
    Friend WithEvents RadioButtonZoom As RadioButton
    Friend WithEvents CheckBoxBordure As CheckBox
    Friend WithEvents LabelFond As Label
    Friend WithEvents ComboBoxFond As ComboBox
    Friend WithEvents LabelHauteur As Label
    Friend WithEvents TextBoxHauteur As TextBox
    Friend WithEvents LabelLargeur As Label
    Friend WithEvents TextBoxLargeur As TextBox
    Friend WithEvents LabelCalculee As Label
    Friend WithEvents LabelDevise As Label
    Friend WithEvents ComboBoxDevise As ComboBox
    Friend WithEvents LabelDefaut As Label
    Friend WithEvents CheckBoxPossession As CheckBox
    Friend WithEvents CheckBoxAVoir As CheckBox
    Friend WithEvents CheckBoxDateDuJour As CheckBox
    Friend WithEvents LabelExemplaires As Label
    Friend WithEvents TextBoxExemplaires As TextBox
    Friend WithEvents LabelParticularite As Label
    Friend WithEvents TextBoxParticularite As TextBox
    Friend WithEvents LabelSupport As Label
    Friend WithEvents ComboBoxSupport As ComboBox
    Friend WithEvents LabelVide As Label
    Friend WithEvents LabelLibelles As Label
    Friend WithEvents LabelLib1 As Label
    Friend WithEvents TextBoxLib1 As TextBox
    Friend WithEvents LabelLib2 As Label
    Friend WithEvents TextBoxLib2 As TextBox
    Friend WithEvents LabelLib3 As Label
    Friend WithEvents TextBoxLib3 As TextBox
    Friend WithEvents LabelLib4 As Label
    Friend WithEvents TextBoxLib4 As TextBox
    Friend WithEvents LabelLib5 As Label
    Friend WithEvents TextBoxLib5 As TextBox
    Friend WithEvents LabelLib6 As Label
    Friend WithEvents TextBoxLib6 As TextBox
    Friend WithEvents LabelLib7 As Label
    Friend WithEvents TextBoxLib7 As TextBox
    Friend WithEvents LabelLib8 As Label
    Friend WithEvents TextBoxLib8 As TextBox
    Friend WithEvents LabelTheme As Label
    Friend WithEvents ComboBoxTheme As ComboBox
    Friend WithEvents GroupBoxCouleurs As GroupBox
    Friend WithEvents CheckBoxCouleur1 As CheckBox
    Friend WithEvents ButtonCouleur1 As Button
    Friend WithEvents CheckBoxCouleur2 As CheckBox
    Friend WithEvents ButtonCouleur2 As Button
    Friend WithEvents CheckBoxCouleur3 As CheckBox
    Friend WithEvents ButtonCouleur3 As Button
    Friend WithEvents CheckBoxCouleur4 As CheckBox
    Friend WithEvents ButtonCouleur4 As Button
    Friend WithEvents CheckBoxCouleur5 As CheckBox
    Friend WithEvents ButtonCouleur5 As Button
    Friend WithEvents CheckBoxCouleur6 As CheckBox
    Friend WithEvents ButtonCouleur6 As Button
    Friend WithEvents CheckBoxCouleur7 As CheckBox
    Friend WithEvents ButtonCouleur7 As Button
    Friend WithEvents CheckBoxCouleur8 As CheckBox
    Friend WithEvents ButtonCouleur8 As Button
    Friend WithEvents CheckBoxCouleur9 As CheckBox
    Friend WithEvents ButtonCouleur9 As Button
    Friend WithEvents ButtonOK As Button
    Friend WithEvents ButtonAnnuler As Button
    Friend WithEvents ColorDialog1 As ColorDialog
End Class
