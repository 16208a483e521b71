Partial Class Accueil
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxCollecCourante As System.Windows.Forms.TextBox
    Friend WithEvents SequenceBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SequenceTableAdapter As Collec.MonnaieDBDataSetTableAdapters.SequenceTableAdapter
    Friend WithEvents NameNuméro_Fiche As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouvelleCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OuvrirUneCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SupprimerUneCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RéinitialiserLaBaseDeDonnéeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        RECHARGER_PAYS = False
        RECHARGER_DEVISE = False
        RECHARGER_CATEGORIE = False
        RECHARGER_ETAT = False
        RECHARGER_COULEUR = False
        RECHARGER_MATIERE = False
        CHAMPS_FILTRE = "Afficher tout"
        CHAMPS_FILTRE_RECAP = "Afficher tout"
        VALEUR_FILTRE_RECAP = ""
        COLONNES_A_EXPORTER = New Boolean(50) {}
        STATUT2 = 0
        FLAG_SUP_ADD = False
        DERNIERE_RECHERCHE = ""
        FrmNAV = New frm_Navigateur()
        REDESSINER = False
        DRAG_COLONNE = False
        AR = ""
        AC = ""
        DEMARRAGE = True
        VCOMP = False
        SAVE_IMAGE = False
        LIAISON_IMAGE = True
        ENCREATION = False
        CACHERLABELJOURSPRET = False
        NBENVOI = 0
        VERSION_COURANTE = "4.20"
        LANCEUNIQUE = 0
        WINDOWS_STATE = 0
        RESTAURE_EXIT = False
        NB_CLOSE = 0
        ORIGINE_LANCRECAP = ""
        webClient = New System.Net.WebClient()
        TEST_BLOCAGE_CONN = False
        CHAINE_CONNECTEUR = ""
        STRINGSORT = ""
        RESETSORT = True
        COULEUR = New String(9) {}
        CHECK_COULEUR = New Boolean(9) {}
        PROPOSER_OUVRIR_COLLECTION = False
        ORDRE_EXCEL = New Integer(50) {}
        NNN = 0
        NEW_VERSION = ""
        FrmRecap = New Recap()
        ORIGINE_MENU_CONTEXTUEL = False
        DEJA_COMPACTEE = False
        LAB1 = ""
        LAB2 = ""
        InitializeComponent()
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents CHAPITRECOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FRANCELOISIRSCOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmazoncomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxCommentaires As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAacheter As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPrété As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxDatePret As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ReversDataGridViewImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Qtite2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiametreOLDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PoidOLDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Possession2DataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Percee2DataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ValeurEstiméeOLDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PossessionOLDDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PerceeOLDDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PrixAchatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonEditer As System.Windows.Forms.Button
    Friend WithEvents txtLien As System.Windows.Forms.Label
    Friend WithEvents SaisieManuelleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDepuisInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxChemin As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
