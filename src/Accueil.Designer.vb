Partial Class Accueil
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim IDLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Accueil))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PaysLabel = New System.Windows.Forms.Label()
        Me.DevisesLabel = New System.Windows.Forms.Label()
        Me.MatièreLabel = New System.Windows.Forms.Label()
        Me.EpoqueLabel = New System.Windows.Forms.Label()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MenuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NouveauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaisieManuelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDepuisInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SupprimerFicheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnregistrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopierDansLaBibliothèqueCouranteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DéplacerDansUneAutreVidéothèqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenuméroterLaFicheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToutRenuméroterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AperçuAvantImpressionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImporterDepuisExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NouvelleCollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.OuvrirUneCollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenommerUneVidéothèqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerUneCollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiseÀJourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonnaliserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValeursParDéfautToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibéllésPersonnalisésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltresParDéfautToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrationDesDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaysToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatièreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CouleurToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatégorieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeviseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AffichesEnMosaïqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableauRécapitulatifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExporterVersExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExporterVersExcelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExporterVersOpenOfficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GénérerFichierImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.CompacterLaBaseDeDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SQLQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechercherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParChampsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltresCumulatifsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.RéappliquerDerniereRechercheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RéappliquerDerniertriMulticolonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AfficherToutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommanderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DéverrouillageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportTechniqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SommaireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuestionsFréquentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VérifierNouvelleVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MaVidéothèqueProToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÀproposdeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonnaieBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.MonnaieBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MonnaieDBDataSet = New Collec.MonnaieDBDataSet()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripSplitButton()
        Me.CHAPITRECOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRANCELOISIRSCOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncyclocineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmazoncomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MonnaieBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.PaysComboBox = New System.Windows.Forms.ComboBox()
        Me.PaysBindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DevisesComboBox = New System.Windows.Forms.ComboBox()
        Me.DevisesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MatièreComboBox = New System.Windows.Forms.ComboBox()
        Me.MatièreBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CouleurComboBox = New System.Windows.Forms.ComboBox()
        Me.CouleurBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.MonnaieDataGridView = New System.Windows.Forms.DataGridView()
        Me.Num = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Realisateur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Genre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Année = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Appréciation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nationalite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acteurs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scenariste = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitreOriginal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Duree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Classification = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recompense = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Particularité = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeSupport = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Possession = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DateAcquisition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nbexemplaires = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aacheter = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Prété = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PreteA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreteLe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chemin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommPerso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Résumé = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DevisesBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PaysBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.AversPictureBox = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollerLimageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerLimageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TextBoxCollecCourante = New System.Windows.Forms.TextBox()
        Me.ButtonEditer = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureSite = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button_Sup_Image = New System.Windows.Forms.Button()
        Me.BtAvers = New System.Windows.Forms.Button()
        Me.Button_Paste = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DateBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MonnaieTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
        Me.PaysBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PaysTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.PaysTableAdapter()
        Me.DevisesTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.DevisesTableAdapter()
        Me.MatièreTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.MatièreTableAdapter()
        Me.CouleurTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.CouleurTableAdapter()
        Me.DateTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.DateTableAdapter()
        Me.MyPrintDocument = New DocumentImpression()
        Me.QuantitéTextBox = New System.Windows.Forms.TextBox()
        Me.txtBoxPosition = New System.Windows.Forms.TextBox()
        Me.txtboxRangee = New System.Windows.Forms.TextBox()
        Me.TxtBoxPage = New System.Windows.Forms.TextBox()
        Me.txtboxPoid = New System.Windows.Forms.TextBox()
        Me.TxtboxDiametre = New System.Windows.Forms.TextBox()
        Me.CheckBoxPossession = New System.Windows.Forms.CheckBox()
        Me.CategorieBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EtatBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CheckBoxPercee = New System.Windows.Forms.CheckBox()
        Me.CategorieTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.CategorieTableAdapter()
        Me.EtatTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.EtatTableAdapter()
        Me.TextBoxClasseur = New System.Windows.Forms.TextBox()
        Me.ComboBoxCategorie = New System.Windows.Forms.ComboBox()
        Me.TextBoxParticularite = New System.Windows.Forms.TextBox()
        Me.TextBoxGraveur = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TxtBoxDateAcq = New System.Windows.Forms.TextBox()
        Me.ValeurEstimeeTextBox = New System.Windows.Forms.TextBox()
        Me.ValTot = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsUserConnecte = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripNbTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripNbPossede = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTbTotalCollection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripNewVersionDispo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtboxNbTirages = New System.Windows.Forms.TextBox()
        Me.SequenceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SequenceTableAdapter = New Collec.MonnaieDBDataSetTableAdapters.SequenceTableAdapter()
        Me.TextBoxCommentaires = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBoxAacheter = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPrété = New System.Windows.Forms.CheckBox()
        Me.TextBoxDatePret = New System.Windows.Forms.TextBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtLien = New System.Windows.Forms.Label()
        Me.TextBoxChemin = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxRecompense = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelJoursPret = New System.Windows.Forms.Label()
        Me.TextBoxEtat = New System.Windows.Forms.TextBox()
        Me.LabelAfficherTout = New System.Windows.Forms.Label()
        Me.psd = New System.Windows.Forms.PageSetupDialog()
        Me.pDoc = New DocumentImpression()
        Me.pPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SupprimerTSMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripSeparator()
        Me.DupliquerTSMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeplacerTSMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransfererTSMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.RechercherLafficheSurIntrenetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechercherLimageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        IDLabel = New System.Windows.Forms.Label()
        Me.MenuPrincipal.SuspendLayout()
        CType(Me.MonnaieBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MonnaieBindingNavigator.SuspendLayout()
        CType(Me.MonnaieBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonnaieDBDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaysBindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DevisesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MatièreBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CouleurBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonnaieDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DevisesBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaysBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AversPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaysBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorieBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EtatBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SequenceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'IDLabel
        '
        IDLabel.AutoSize = True
        IDLabel.BackColor = System.Drawing.Color.Transparent
        IDLabel.ForeColor = System.Drawing.Color.Blue
        IDLabel.Location = New System.Drawing.Point(5, 81)
        IDLabel.Name = "IDLabel"
        IDLabel.Size = New System.Drawing.Size(73, 13)
        IDLabel.TabIndex = 5
        IDLabel.Text = "Numéro Fiche"
        IDLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PaysLabel
        '
        Me.PaysLabel.AutoSize = True
        Me.PaysLabel.BackColor = System.Drawing.Color.Transparent
        Me.PaysLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PaysLabel.Location = New System.Drawing.Point(440, 340)
        Me.PaysLabel.Name = "PaysLabel"
        Me.PaysLabel.Size = New System.Drawing.Size(36, 13)
        Me.PaysLabel.TabIndex = 7
        Me.PaysLabel.Text = "Public"
        '
        'DevisesLabel
        '
        Me.DevisesLabel.AutoSize = True
        Me.DevisesLabel.BackColor = System.Drawing.Color.Transparent
        Me.DevisesLabel.ForeColor = System.Drawing.Color.Maroon
        Me.DevisesLabel.Location = New System.Drawing.Point(11, 86)
        Me.DevisesLabel.Name = "DevisesLabel"
        Me.DevisesLabel.Size = New System.Drawing.Size(44, 13)
        Me.DevisesLabel.TabIndex = 9
        Me.DevisesLabel.Text = "Prété à "
        Me.DevisesLabel.Visible = False
        '
        'MatièreLabel
        '
        Me.MatièreLabel.AutoSize = True
        Me.MatièreLabel.BackColor = System.Drawing.Color.Transparent
        Me.MatièreLabel.ForeColor = System.Drawing.Color.Blue
        Me.MatièreLabel.Location = New System.Drawing.Point(441, 169)
        Me.MatièreLabel.Name = "MatièreLabel"
        Me.MatièreLabel.Size = New System.Drawing.Size(36, 13)
        Me.MatièreLabel.TabIndex = 17
        Me.MatièreLabel.Text = "Genre"
        '
        'EpoqueLabel
        '
        Me.EpoqueLabel.AutoSize = True
        Me.EpoqueLabel.BackColor = System.Drawing.Color.Transparent
        Me.EpoqueLabel.ForeColor = System.Drawing.Color.Blue
        Me.EpoqueLabel.Location = New System.Drawing.Point(699, 339)
        Me.EpoqueLabel.Name = "EpoqueLabel"
        Me.EpoqueLabel.Size = New System.Drawing.Size(66, 13)
        Me.EpoqueLabel.TabIndex = 19
        Me.EpoqueLabel.Text = "Appréciation"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.BackColor = System.Drawing.Color.Transparent
        Me.NotesLabel.ForeColor = System.Drawing.Color.Blue
        Me.NotesLabel.Location = New System.Drawing.Point(221, 216)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(46, 13)
        Me.NotesLabel.TabIndex = 21
        Me.NotesLabel.Text = "Résumé"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(700, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "Année de sortie"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(364, 385)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 103
        Me.Label10.Text = "Scénariste"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(222, 340)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 101
        Me.Label9.Text = "Durée"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(222, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Réalisateur(s)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(354, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Acteurs"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(828, 124)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "Type de support"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(700, 171)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 110
        Me.Label13.Text = "Date d'acquisition"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(219, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "Titre"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(222, 385)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 114
        Me.Label15.Text = "Pays"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(292, 341)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 117
        Me.Label16.Text = "Particularité"
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.BackColor = System.Drawing.SystemColors.Menu
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.CollectionToolStripMenuItem, Me.MiseÀJourToolStripMenuItem, Me.ToolStripMenuItem1, Me.RechercherToolStripMenuItem, Me.CommanderToolStripMenuItem, Me.AideToolStripMenuItem})
        Me.MenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.Size = New System.Drawing.Size(1014, 24)
        Me.MenuPrincipal.TabIndex = 0
        Me.MenuPrincipal.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.AccessibleDescription = "Fiche"
        Me.FichierToolStripMenuItem.AccessibleName = "Fiche"
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NouveauToolStripMenuItem, Me.toolStripSeparator, Me.SupprimerFicheToolStripMenuItem, Me.EnregistrerToolStripMenuItem, Me.CopierToolStripMenuItem, Me.toolStripSeparator1, Me.RenuméroterLaFicheToolStripMenuItem, Me.ToutRenuméroterToolStripMenuItem, Me.ToolStripMenuItem10, Me.AperçuAvantImpressionToolStripMenuItem, Me.ImprimerToolStripMenuItem, Me.ToolStripMenuItem3, Me.ImporterDepuisExcelToolStripMenuItem, Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem, Me.ToolStripMenuItem14, Me.QuitterToolStripMenuItem})
        Me.FichierToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.FichierToolStripMenuItem.Text = "&Fiche"
        '
        'NouveauToolStripMenuItem
        '
        Me.NouveauToolStripMenuItem.AccessibleDescription = "Nouvelle fiche"
        Me.NouveauToolStripMenuItem.AccessibleName = "Nouvelle fiche"
        Me.NouveauToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaisieManuelleToolStripMenuItem, Me.ImportDepuisInternetToolStripMenuItem})
        Me.NouveauToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NouveauToolStripMenuItem.Image = CType(resources.GetObject("NouveauToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NouveauToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NouveauToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NouveauToolStripMenuItem.Name = "NouveauToolStripMenuItem"
        Me.NouveauToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.NouveauToolStripMenuItem.Text = "&Nouvelle Fiche"
        '
        'SaisieManuelleToolStripMenuItem
        '
        Me.SaisieManuelleToolStripMenuItem.AccessibleDescription = "Saisir manuellement"
        Me.SaisieManuelleToolStripMenuItem.AccessibleName = "Saisir manuellement"
        Me.SaisieManuelleToolStripMenuItem.Image = CType(resources.GetObject("SaisieManuelleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaisieManuelleToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaisieManuelleToolStripMenuItem.Name = "SaisieManuelleToolStripMenuItem"
        Me.SaisieManuelleToolStripMenuItem.Size = New System.Drawing.Size(216, 36)
        Me.SaisieManuelleToolStripMenuItem.Text = "Saisir manuellement"
        '
        'ImportDepuisInternetToolStripMenuItem
        '
        Me.ImportDepuisInternetToolStripMenuItem.AccessibleDescription = "Import Depuis Internet"
        Me.ImportDepuisInternetToolStripMenuItem.AccessibleName = "Import Depuis Internet"
        Me.ImportDepuisInternetToolStripMenuItem.Image = CType(resources.GetObject("ImportDepuisInternetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportDepuisInternetToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportDepuisInternetToolStripMenuItem.Name = "ImportDepuisInternetToolStripMenuItem"
        Me.ImportDepuisInternetToolStripMenuItem.Size = New System.Drawing.Size(216, 36)
        Me.ImportDepuisInternetToolStripMenuItem.Text = "Importer depuis Internet"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(261, 6)
        '
        'SupprimerFicheToolStripMenuItem
        '
        Me.SupprimerFicheToolStripMenuItem.AccessibleDescription = "Supprimer Fiche"
        Me.SupprimerFicheToolStripMenuItem.AccessibleName = "SupprimerFiche"
        Me.SupprimerFicheToolStripMenuItem.Image = CType(resources.GetObject("SupprimerFicheToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupprimerFicheToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SupprimerFicheToolStripMenuItem.Name = "SupprimerFicheToolStripMenuItem"
        Me.SupprimerFicheToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.SupprimerFicheToolStripMenuItem.Text = "&Supprimer Fiche"
        '
        'EnregistrerToolStripMenuItem
        '
        Me.EnregistrerToolStripMenuItem.AccessibleDescription = "Enregistrer Fiche"
        Me.EnregistrerToolStripMenuItem.AccessibleName = "Enregistrer Fiche"
        Me.EnregistrerToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnregistrerToolStripMenuItem.Image = CType(resources.GetObject("EnregistrerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EnregistrerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EnregistrerToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EnregistrerToolStripMenuItem.Name = "EnregistrerToolStripMenuItem"
        Me.EnregistrerToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.EnregistrerToolStripMenuItem.Text = "&Enregistrer la fiche"
        '
        'CopierToolStripMenuItem
        '
        Me.CopierToolStripMenuItem.AccessibleDescription = "Copier Fiche"
        Me.CopierToolStripMenuItem.AccessibleName = "Copier Fiche"
        Me.CopierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopierDansLaBibliothèqueCouranteToolStripMenuItem, Me.DéplacerDansUneAutreVidéothèqueToolStripMenuItem})
        Me.CopierToolStripMenuItem.Image = CType(resources.GetObject("CopierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopierToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CopierToolStripMenuItem.Name = "CopierToolStripMenuItem"
        Me.CopierToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.CopierToolStripMenuItem.Text = "&Copier la fiche"
        '
        'CopierDansLaBibliothèqueCouranteToolStripMenuItem
        '
        Me.CopierDansLaBibliothèqueCouranteToolStripMenuItem.Name = "CopierDansLaBibliothèqueCouranteToolStripMenuItem"
        Me.CopierDansLaBibliothèqueCouranteToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.CopierDansLaBibliothèqueCouranteToolStripMenuItem.Text = "Copier dans la vidéothèque courante"
        '
        'DéplacerDansUneAutreVidéothèqueToolStripMenuItem
        '
        Me.DéplacerDansUneAutreVidéothèqueToolStripMenuItem.Name = "DéplacerDansUneAutreVidéothèqueToolStripMenuItem"
        Me.DéplacerDansUneAutreVidéothèqueToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.DéplacerDansUneAutreVidéothèqueToolStripMenuItem.Text = "Déplacer dans une autre vidéothèque"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(261, 6)
        '
        'RenuméroterLaFicheToolStripMenuItem
        '
        Me.RenuméroterLaFicheToolStripMenuItem.AccessibleDescription = "Déplacer la fiche"
        Me.RenuméroterLaFicheToolStripMenuItem.AccessibleName = "Déplacer la fiche"
        Me.RenuméroterLaFicheToolStripMenuItem.Image = CType(resources.GetObject("RenuméroterLaFicheToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RenuméroterLaFicheToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RenuméroterLaFicheToolStripMenuItem.Name = "RenuméroterLaFicheToolStripMenuItem"
        Me.RenuméroterLaFicheToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.RenuméroterLaFicheToolStripMenuItem.Text = "&Déplacer la fiche"
        '
        'ToutRenuméroterToolStripMenuItem
        '
        Me.ToutRenuméroterToolStripMenuItem.AccessibleDescription = "Classer par titre alphabétique"
        Me.ToutRenuméroterToolStripMenuItem.AccessibleName = "Classer par titre alphabétique"
        Me.ToutRenuméroterToolStripMenuItem.Image = CType(resources.GetObject("ToutRenuméroterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ToutRenuméroterToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToutRenuméroterToolStripMenuItem.Name = "ToutRenuméroterToolStripMenuItem"
        Me.ToutRenuméroterToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.ToutRenuméroterToolStripMenuItem.Text = "Tout renuméroter"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(261, 6)
        '
        'AperçuAvantImpressionToolStripMenuItem
        '
        Me.AperçuAvantImpressionToolStripMenuItem.AccessibleDescription = "Aperçu Avant Impression"
        Me.AperçuAvantImpressionToolStripMenuItem.AccessibleName = "Aperçu Avant Impression"
        Me.AperçuAvantImpressionToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AperçuAvantImpressionToolStripMenuItem.Image = CType(resources.GetObject("AperçuAvantImpressionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AperçuAvantImpressionToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AperçuAvantImpressionToolStripMenuItem.Name = "AperçuAvantImpressionToolStripMenuItem"
        Me.AperçuAvantImpressionToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.AperçuAvantImpressionToolStripMenuItem.Text = "&Aperçu avant impression"
        '
        'ImprimerToolStripMenuItem
        '
        Me.ImprimerToolStripMenuItem.AccessibleDescription = "Imprimer le tableau"
        Me.ImprimerToolStripMenuItem.AccessibleName = "Imprimer le tableau"
        Me.ImprimerToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImprimerToolStripMenuItem.Image = CType(resources.GetObject("ImprimerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImprimerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImprimerToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimerToolStripMenuItem.Name = "ImprimerToolStripMenuItem"
        Me.ImprimerToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.ImprimerToolStripMenuItem.Text = "&Imprimer le tableau"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(261, 6)
        '
        'ImporterDepuisExcelToolStripMenuItem
        '
        Me.ImporterDepuisExcelToolStripMenuItem.AccessibleDescription = "Importer depuis Excel"
        Me.ImporterDepuisExcelToolStripMenuItem.AccessibleName = "Importer depuis Excel"
        Me.ImporterDepuisExcelToolStripMenuItem.Image = CType(resources.GetObject("ImporterDepuisExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImporterDepuisExcelToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImporterDepuisExcelToolStripMenuItem.Name = "ImporterDepuisExcelToolStripMenuItem"
        Me.ImporterDepuisExcelToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.ImporterDepuisExcelToolStripMenuItem.Text = "Importer depuis &Excel"
        '
        'ImporterDepuisOpenOfficeCalcToolStripMenuItem
        '
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.AccessibleDescription = "Importer depuis Open Office Calc"
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.AccessibleName = "Importer depuis Open Office Calc"
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.Image = CType(resources.GetObject("ImporterDepuisOpenOfficeCalcToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.Name = "ImporterDepuisOpenOfficeCalcToolStripMenuItem"
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.ImporterDepuisOpenOfficeCalcToolStripMenuItem.Text = "Importer depuis &OpenOffice Calc"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(261, 6)
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.AccessibleDescription = "Quitter"
        Me.QuitterToolStripMenuItem.AccessibleName = "Quitter"
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(264, 38)
        Me.QuitterToolStripMenuItem.Text = "&Quitter"
        '
        'CollectionToolStripMenuItem
        '
        Me.CollectionToolStripMenuItem.AccessibleDescription = "vidéothèque"
        Me.CollectionToolStripMenuItem.AccessibleName = "vidéothèque"
        Me.CollectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NouvelleCollectionToolStripMenuItem, Me.ToolStripMenuItem9, Me.OuvrirUneCollectionToolStripMenuItem, Me.ToolStripMenuItem7, Me.RenommerUneVidéothèqueToolStripMenuItem, Me.SupprimerUneCollectionToolStripMenuItem, Me.ToolStripMenuItem8, Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem})
        Me.CollectionToolStripMenuItem.Name = "CollectionToolStripMenuItem"
        Me.CollectionToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.CollectionToolStripMenuItem.Text = "&Vidéothèque"
        '
        'NouvelleCollectionToolStripMenuItem
        '
        Me.NouvelleCollectionToolStripMenuItem.AccessibleDescription = "nouvelle vidéothèque"
        Me.NouvelleCollectionToolStripMenuItem.AccessibleName = "nouvelle vidéothèque"
        Me.NouvelleCollectionToolStripMenuItem.Image = CType(resources.GetObject("NouvelleCollectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NouvelleCollectionToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NouvelleCollectionToolStripMenuItem.Name = "NouvelleCollectionToolStripMenuItem"
        Me.NouvelleCollectionToolStripMenuItem.Size = New System.Drawing.Size(248, 34)
        Me.NouvelleCollectionToolStripMenuItem.Text = "&Nouvelle vidéothèque"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(245, 6)
        '
        'OuvrirUneCollectionToolStripMenuItem
        '
        Me.OuvrirUneCollectionToolStripMenuItem.AccessibleDescription = "ouvrir une vidéothèque"
        Me.OuvrirUneCollectionToolStripMenuItem.AccessibleName = "ouvrir une vidéothèque"
        Me.OuvrirUneCollectionToolStripMenuItem.Image = CType(resources.GetObject("OuvrirUneCollectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OuvrirUneCollectionToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OuvrirUneCollectionToolStripMenuItem.Name = "OuvrirUneCollectionToolStripMenuItem"
        Me.OuvrirUneCollectionToolStripMenuItem.Size = New System.Drawing.Size(248, 34)
        Me.OuvrirUneCollectionToolStripMenuItem.Text = "&Ouvrir une vidéothèque"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(245, 6)
        '
        'RenommerUneVidéothèqueToolStripMenuItem
        '
        Me.RenommerUneVidéothèqueToolStripMenuItem.Image = CType(resources.GetObject("RenommerUneVidéothèqueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RenommerUneVidéothèqueToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RenommerUneVidéothèqueToolStripMenuItem.Name = "RenommerUneVidéothèqueToolStripMenuItem"
        Me.RenommerUneVidéothèqueToolStripMenuItem.Size = New System.Drawing.Size(248, 34)
        Me.RenommerUneVidéothèqueToolStripMenuItem.Text = "Renommer une vidéothèque"
        '
        'SupprimerUneCollectionToolStripMenuItem
        '
        Me.SupprimerUneCollectionToolStripMenuItem.AccessibleDescription = "Supprimer une vidéothèque"
        Me.SupprimerUneCollectionToolStripMenuItem.AccessibleName = "Supprimer une vidéothèque"
        Me.SupprimerUneCollectionToolStripMenuItem.Image = CType(resources.GetObject("SupprimerUneCollectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupprimerUneCollectionToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SupprimerUneCollectionToolStripMenuItem.Name = "SupprimerUneCollectionToolStripMenuItem"
        Me.SupprimerUneCollectionToolStripMenuItem.Size = New System.Drawing.Size(248, 34)
        Me.SupprimerUneCollectionToolStripMenuItem.Text = "&Supprimer une vidéothèque"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(245, 6)
        '
        'RéinitialiserLaBaseDeDonnéeToolStripMenuItem
        '
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.AccessibleDescription = "Réinitialiser La Base De Données"
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.AccessibleName = "Réinitialiser La Base De Données"
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.Image = CType(resources.GetObject("RéinitialiserLaBaseDeDonnéeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.Name = "RéinitialiserLaBaseDeDonnéeToolStripMenuItem"
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.Size = New System.Drawing.Size(248, 34)
        Me.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.Text = "&Réinitialiser la base de données"
        '
        'MiseÀJourToolStripMenuItem
        '
        Me.MiseÀJourToolStripMenuItem.AccessibleDescription = "Options"
        Me.MiseÀJourToolStripMenuItem.AccessibleName = "Options"
        Me.MiseÀJourToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PersonnaliserToolStripMenuItem, Me.ParametresToolStripMenuItem, Me.ValeursParDéfautToolStripMenuItem, Me.LibéllésPersonnalisésToolStripMenuItem, Me.FiltresParDéfautToolStripMenuItem, Me.AdministrationDesDonnéesToolStripMenuItem})
        Me.MiseÀJourToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MiseÀJourToolStripMenuItem.Name = "MiseÀJourToolStripMenuItem"
        Me.MiseÀJourToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.MiseÀJourToolStripMenuItem.Text = "O&ptions"
        '
        'PersonnaliserToolStripMenuItem
        '
        Me.PersonnaliserToolStripMenuItem.AccessibleDescription = "Personnaliser"
        Me.PersonnaliserToolStripMenuItem.AccessibleName = "Personnaliser"
        Me.PersonnaliserToolStripMenuItem.Image = CType(resources.GetObject("PersonnaliserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PersonnaliserToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PersonnaliserToolStripMenuItem.Name = "PersonnaliserToolStripMenuItem"
        Me.PersonnaliserToolStripMenuItem.Size = New System.Drawing.Size(238, 38)
        Me.PersonnaliserToolStripMenuItem.Text = "&Personnaliser"
        '
        'ParametresToolStripMenuItem
        '
        Me.ParametresToolStripMenuItem.AccessibleDescription = "Paramètres"
        Me.ParametresToolStripMenuItem.AccessibleName = "Paramètres"
        Me.ParametresToolStripMenuItem.Image = CType(resources.GetObject("ParametresToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ParametresToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ParametresToolStripMenuItem.Name = "ParametresToolStripMenuItem"
        Me.ParametresToolStripMenuItem.Size = New System.Drawing.Size(238, 38)
        Me.ParametresToolStripMenuItem.Text = "P&aramètres"
        '
        'ValeursParDéfautToolStripMenuItem
        '
        Me.ValeursParDéfautToolStripMenuItem.AccessibleDescription = "Valeurs Par Défaut"
        Me.ValeursParDéfautToolStripMenuItem.AccessibleName = "Valeurs Par Défaut"
        Me.ValeursParDéfautToolStripMenuItem.Image = CType(resources.GetObject("ValeursParDéfautToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ValeursParDéfautToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ValeursParDéfautToolStripMenuItem.Name = "ValeursParDéfautToolStripMenuItem"
        Me.ValeursParDéfautToolStripMenuItem.Size = New System.Drawing.Size(238, 38)
        Me.ValeursParDéfautToolStripMenuItem.Text = "&Valeurs par défaut"
        '
        'LibéllésPersonnalisésToolStripMenuItem
        '
        Me.LibéllésPersonnalisésToolStripMenuItem.AccessibleDescription = "Libéllés Personnalisés"
        Me.LibéllésPersonnalisésToolStripMenuItem.AccessibleName = "Libéllés Personnalisés"
        Me.LibéllésPersonnalisésToolStripMenuItem.Image = CType(resources.GetObject("LibéllésPersonnalisésToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LibéllésPersonnalisésToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LibéllésPersonnalisésToolStripMenuItem.Name = "LibéllésPersonnalisésToolStripMenuItem"
        Me.LibéllésPersonnalisésToolStripMenuItem.Size = New System.Drawing.Size(238, 38)
        Me.LibéllésPersonnalisésToolStripMenuItem.Text = "&Libellés personnalisés"
        '
        'FiltresParDéfautToolStripMenuItem
        '
        Me.FiltresParDéfautToolStripMenuItem.AccessibleDescription = "Couleurs"
        Me.FiltresParDéfautToolStripMenuItem.AccessibleName = "Couleurs"
        Me.FiltresParDéfautToolStripMenuItem.Image = CType(resources.GetObject("FiltresParDéfautToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FiltresParDéfautToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FiltresParDéfautToolStripMenuItem.Name = "FiltresParDéfautToolStripMenuItem"
        Me.FiltresParDéfautToolStripMenuItem.Size = New System.Drawing.Size(238, 38)
        Me.FiltresParDéfautToolStripMenuItem.Text = "&Thèmes / Couleurs"
        '
        'AdministrationDesDonnéesToolStripMenuItem
        '
        Me.AdministrationDesDonnéesToolStripMenuItem.AccessibleDescription = "Administration Des Données"
        Me.AdministrationDesDonnéesToolStripMenuItem.AccessibleName = "Administration Des Données"
        Me.AdministrationDesDonnéesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PaysToolStripMenuItem1, Me.MatièreToolStripMenuItem1, Me.CouleurToolStripMenuItem1, Me.CatégorieToolStripMenuItem, Me.DeviseToolStripMenuItem1})
        Me.AdministrationDesDonnéesToolStripMenuItem.Image = CType(resources.GetObject("AdministrationDesDonnéesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdministrationDesDonnéesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AdministrationDesDonnéesToolStripMenuItem.Name = "AdministrationDesDonnéesToolStripMenuItem"
        Me.AdministrationDesDonnéesToolStripMenuItem.Size = New System.Drawing.Size(238, 38)
        Me.AdministrationDesDonnéesToolStripMenuItem.Text = "A&dministration des données"
        '
        'PaysToolStripMenuItem1
        '
        Me.PaysToolStripMenuItem1.AccessibleDescription = "Classifications"
        Me.PaysToolStripMenuItem1.AccessibleName = "Classifications"
        Me.PaysToolStripMenuItem1.Name = "PaysToolStripMenuItem1"
        Me.PaysToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.PaysToolStripMenuItem1.Text = "Classifications"
        '
        'MatièreToolStripMenuItem1
        '
        Me.MatièreToolStripMenuItem1.AccessibleDescription = "Genres"
        Me.MatièreToolStripMenuItem1.AccessibleName = "Genres"
        Me.MatièreToolStripMenuItem1.Name = "MatièreToolStripMenuItem1"
        Me.MatièreToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.MatièreToolStripMenuItem1.Text = "Genres"
        '
        'CouleurToolStripMenuItem1
        '
        Me.CouleurToolStripMenuItem1.AccessibleDescription = "Appréciations"
        Me.CouleurToolStripMenuItem1.AccessibleName = "Appréciations"
        Me.CouleurToolStripMenuItem1.Name = "CouleurToolStripMenuItem1"
        Me.CouleurToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.CouleurToolStripMenuItem1.Text = "Appréciations"
        '
        'CatégorieToolStripMenuItem
        '
        Me.CatégorieToolStripMenuItem.AccessibleDescription = "Types de support"
        Me.CatégorieToolStripMenuItem.AccessibleName = "Types de support"
        Me.CatégorieToolStripMenuItem.Name = "CatégorieToolStripMenuItem"
        Me.CatégorieToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CatégorieToolStripMenuItem.Text = "Types Support"
        '
        'DeviseToolStripMenuItem1
        '
        Me.DeviseToolStripMenuItem1.AccessibleDescription = "Emprunteurs"
        Me.DeviseToolStripMenuItem1.AccessibleName = "Emprunteurs"
        Me.DeviseToolStripMenuItem1.Name = "DeviseToolStripMenuItem1"
        Me.DeviseToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.DeviseToolStripMenuItem1.Text = "Emprunteurs"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AccessibleDescription = "outils"
        Me.ToolStripMenuItem1.AccessibleName = "outils"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AffichesEnMosaïqueToolStripMenuItem, Me.TableauRécapitulatifToolStripMenuItem, Me.ToolStripMenuItem4, Me.ExporterVersExcelToolStripMenuItem, Me.ToolStripMenuItem2, Me.GénérerFichierImageToolStripMenuItem, Me.ToolStripMenuItem15, Me.CompacterLaBaseDeDonnéesToolStripMenuItem, Me.ToolStripMenuItem18, Me.RestaurerLaBaseDeDonnéeToolStripMenuItem, Me.SQLQueryToolStripMenuItem})
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripMenuItem1.Text = "&Outils"
        '
        'AffichesEnMosaïqueToolStripMenuItem
        '
        Me.AffichesEnMosaïqueToolStripMenuItem.Image = CType(resources.GetObject("AffichesEnMosaïqueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AffichesEnMosaïqueToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AffichesEnMosaïqueToolStripMenuItem.Name = "AffichesEnMosaïqueToolStripMenuItem"
        Me.AffichesEnMosaïqueToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.AffichesEnMosaïqueToolStripMenuItem.Text = "&Affiches en mosaïque"
        '
        'TableauRécapitulatifToolStripMenuItem
        '
        Me.TableauRécapitulatifToolStripMenuItem.AccessibleDescription = "Aperçu affiches"
        Me.TableauRécapitulatifToolStripMenuItem.AccessibleName = "Aperçu affiches"
        Me.TableauRécapitulatifToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TableauRécapitulatifToolStripMenuItem.Image = CType(resources.GetObject("TableauRécapitulatifToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TableauRécapitulatifToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TableauRécapitulatifToolStripMenuItem.Name = "TableauRécapitulatifToolStripMenuItem"
        Me.TableauRécapitulatifToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.TableauRécapitulatifToolStripMenuItem.Text = "Affiches par &ligne "
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(256, 6)
        '
        'ExporterVersExcelToolStripMenuItem
        '
        Me.ExporterVersExcelToolStripMenuItem.AccessibleDescription = "Exporter Vers Excel ou Open Office"
        Me.ExporterVersExcelToolStripMenuItem.AccessibleName = "Exporter Vers Excel ou Open Office"
        Me.ExporterVersExcelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExporterVersExcelToolStripMenuItem1, Me.ExporterVersOpenOfficeToolStripMenuItem})
        Me.ExporterVersExcelToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExporterVersExcelToolStripMenuItem.Image = CType(resources.GetObject("ExporterVersExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExporterVersExcelToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExporterVersExcelToolStripMenuItem.Name = "ExporterVersExcelToolStripMenuItem"
        Me.ExporterVersExcelToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.ExporterVersExcelToolStripMenuItem.Text = "&Export"
        '
        'ExporterVersExcelToolStripMenuItem1
        '
        Me.ExporterVersExcelToolStripMenuItem1.AccessibleDescription = "Exporter Vers Excel"
        Me.ExporterVersExcelToolStripMenuItem1.AccessibleName = "Exporter Vers Excel"
        Me.ExporterVersExcelToolStripMenuItem1.Name = "ExporterVersExcelToolStripMenuItem1"
        Me.ExporterVersExcelToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.ExporterVersExcelToolStripMenuItem1.Text = "Exporter vers &excel"
        '
        'ExporterVersOpenOfficeToolStripMenuItem
        '
        Me.ExporterVersOpenOfficeToolStripMenuItem.AccessibleDescription = "Exporter Vers Open Office"
        Me.ExporterVersOpenOfficeToolStripMenuItem.AccessibleName = "Exporter Vers Open Office"
        Me.ExporterVersOpenOfficeToolStripMenuItem.Name = "ExporterVersOpenOfficeToolStripMenuItem"
        Me.ExporterVersOpenOfficeToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ExporterVersOpenOfficeToolStripMenuItem.Text = "Exporter vers Open &Office"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(256, 6)
        '
        'GénérerFichierImageToolStripMenuItem
        '
        Me.GénérerFichierImageToolStripMenuItem.Image = CType(resources.GetObject("GénérerFichierImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GénérerFichierImageToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GénérerFichierImageToolStripMenuItem.Name = "GénérerFichierImageToolStripMenuItem"
        Me.GénérerFichierImageToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.GénérerFichierImageToolStripMenuItem.Text = "&Générer fichier image"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(256, 6)
        '
        'CompacterLaBaseDeDonnéesToolStripMenuItem
        '
        Me.CompacterLaBaseDeDonnéesToolStripMenuItem.Image = CType(resources.GetObject("CompacterLaBaseDeDonnéesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CompacterLaBaseDeDonnéesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CompacterLaBaseDeDonnéesToolStripMenuItem.Name = "CompacterLaBaseDeDonnéesToolStripMenuItem"
        Me.CompacterLaBaseDeDonnéesToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.CompacterLaBaseDeDonnéesToolStripMenuItem.Text = "Compacter la base de données"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(256, 6)
        '
        'RestaurerLaBaseDeDonnéeToolStripMenuItem
        '
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.AccessibleDescription = "Restaurer La Base De Données"
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.AccessibleName = "Restaurer La Base De Données"
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.Image = CType(resources.GetObject("RestaurerLaBaseDeDonnéeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.Name = "RestaurerLaBaseDeDonnéeToolStripMenuItem"
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.RestaurerLaBaseDeDonnéeToolStripMenuItem.Text = "&Restaurer la base de données"
        '
        'SQLQueryToolStripMenuItem
        '
        Me.SQLQueryToolStripMenuItem.AccessibleDescription = "Sauvegarder la base de données"
        Me.SQLQueryToolStripMenuItem.AccessibleName = "Sauvegarder la base de données"
        Me.SQLQueryToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SQLQueryToolStripMenuItem.Image = CType(resources.GetObject("SQLQueryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SQLQueryToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SQLQueryToolStripMenuItem.Name = "SQLQueryToolStripMenuItem"
        Me.SQLQueryToolStripMenuItem.Size = New System.Drawing.Size(259, 38)
        Me.SQLQueryToolStripMenuItem.Text = "&Sauvegarder la base de données"
        '
        'RechercherToolStripMenuItem
        '
        Me.RechercherToolStripMenuItem.AccessibleDescription = "rechercher"
        Me.RechercherToolStripMenuItem.AccessibleName = "rechercher"
        Me.RechercherToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParChampsToolStripMenuItem, Me.FiltresCumulatifsToolStripMenuItem, Me.ToolStripMenuItem17, Me.RéappliquerDerniereRechercheToolStripMenuItem, Me.RéappliquerDerniertriMulticolonneToolStripMenuItem, Me.AfficherToutToolStripMenuItem})
        Me.RechercherToolStripMenuItem.Name = "RechercherToolStripMenuItem"
        Me.RechercherToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.RechercherToolStripMenuItem.Text = "&Rechercher"
        '
        'ParChampsToolStripMenuItem
        '
        Me.ParChampsToolStripMenuItem.AccessibleDescription = "recherche simple"
        Me.ParChampsToolStripMenuItem.AccessibleName = "recherche simple"
        Me.ParChampsToolStripMenuItem.Image = CType(resources.GetObject("ParChampsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ParChampsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ParChampsToolStripMenuItem.Name = "ParChampsToolStripMenuItem"
        Me.ParChampsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ParChampsToolStripMenuItem.Size = New System.Drawing.Size(279, 36)
        Me.ParChampsToolStripMenuItem.Text = "Recherche &simple"
        '
        'FiltresCumulatifsToolStripMenuItem
        '
        Me.FiltresCumulatifsToolStripMenuItem.AccessibleDescription = "recherche multi-critère"
        Me.FiltresCumulatifsToolStripMenuItem.AccessibleName = "recherche multi-critère"
        Me.FiltresCumulatifsToolStripMenuItem.Image = CType(resources.GetObject("FiltresCumulatifsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FiltresCumulatifsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FiltresCumulatifsToolStripMenuItem.Name = "FiltresCumulatifsToolStripMenuItem"
        Me.FiltresCumulatifsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.FiltresCumulatifsToolStripMenuItem.Size = New System.Drawing.Size(279, 36)
        Me.FiltresCumulatifsToolStripMenuItem.Text = "Recherche &Multicritère"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(276, 6)
        '
        'RéappliquerDerniereRechercheToolStripMenuItem
        '
        Me.RéappliquerDerniereRechercheToolStripMenuItem.AccessibleDescription = "Réappliquer Derniere Recherche"
        Me.RéappliquerDerniereRechercheToolStripMenuItem.AccessibleName = "Réappliquer Derniere Recherche"
        Me.RéappliquerDerniereRechercheToolStripMenuItem.Image = CType(resources.GetObject("RéappliquerDerniereRechercheToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RéappliquerDerniereRechercheToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RéappliquerDerniereRechercheToolStripMenuItem.Name = "RéappliquerDerniereRechercheToolStripMenuItem"
        Me.RéappliquerDerniereRechercheToolStripMenuItem.Size = New System.Drawing.Size(279, 36)
        Me.RéappliquerDerniereRechercheToolStripMenuItem.Text = "&Réappliquer derniere recherche"
        '
        'RéappliquerDerniertriMulticolonneToolStripMenuItem
        '
        Me.RéappliquerDerniertriMulticolonneToolStripMenuItem.Image = CType(resources.GetObject("RéappliquerDerniertriMulticolonneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RéappliquerDerniertriMulticolonneToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RéappliquerDerniertriMulticolonneToolStripMenuItem.Name = "RéappliquerDerniertriMulticolonneToolStripMenuItem"
        Me.RéappliquerDerniertriMulticolonneToolStripMenuItem.Size = New System.Drawing.Size(279, 36)
        Me.RéappliquerDerniertriMulticolonneToolStripMenuItem.Text = "Réappliquer dernier &tri multicolonne"
        '
        'AfficherToutToolStripMenuItem
        '
        Me.AfficherToutToolStripMenuItem.AccessibleDescription = "Afficher Tout"
        Me.AfficherToutToolStripMenuItem.AccessibleName = "Afficher Tout "
        Me.AfficherToutToolStripMenuItem.Image = CType(resources.GetObject("AfficherToutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AfficherToutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AfficherToutToolStripMenuItem.Name = "AfficherToutToolStripMenuItem"
        Me.AfficherToutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.AfficherToutToolStripMenuItem.Size = New System.Drawing.Size(279, 36)
        Me.AfficherToutToolStripMenuItem.Text = "&Afficher tout"
        '
        'CommanderToolStripMenuItem
        '
        Me.CommanderToolStripMenuItem.AccessibleDescription = "Commander"
        Me.CommanderToolStripMenuItem.AccessibleName = "Commander"
        Me.CommanderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.DéverrouillageToolStripMenuItem, Me.SupportTechniqueToolStripMenuItem})
        Me.CommanderToolStripMenuItem.Name = "CommanderToolStripMenuItem"
        Me.CommanderToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.CommanderToolStripMenuItem.Text = "&Commander"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.AccessibleDescription = "Version complète"
        Me.ToolStripMenuItem5.AccessibleName = "Version complète"
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(198, 38)
        Me.ToolStripMenuItem5.Text = "&Version complète"
        '
        'DéverrouillageToolStripMenuItem
        '
        Me.DéverrouillageToolStripMenuItem.AccessibleDescription = "Déverrouillage"
        Me.DéverrouillageToolStripMenuItem.AccessibleName = "Déverrouillage"
        Me.DéverrouillageToolStripMenuItem.Image = CType(resources.GetObject("DéverrouillageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DéverrouillageToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DéverrouillageToolStripMenuItem.Name = "DéverrouillageToolStripMenuItem"
        Me.DéverrouillageToolStripMenuItem.Size = New System.Drawing.Size(198, 38)
        Me.DéverrouillageToolStripMenuItem.Text = "&Déverrouillage"
        '
        'SupportTechniqueToolStripMenuItem
        '
        Me.SupportTechniqueToolStripMenuItem.AccessibleDescription = "Question au support par email"
        Me.SupportTechniqueToolStripMenuItem.AccessibleName = "Question au support par email"
        Me.SupportTechniqueToolStripMenuItem.Image = CType(resources.GetObject("SupportTechniqueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupportTechniqueToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SupportTechniqueToolStripMenuItem.Name = "SupportTechniqueToolStripMenuItem"
        Me.SupportTechniqueToolStripMenuItem.Size = New System.Drawing.Size(198, 38)
        Me.SupportTechniqueToolStripMenuItem.Text = "&Question au support"
        Me.SupportTechniqueToolStripMenuItem.Visible = False
        '
        'AideToolStripMenuItem
        '
        Me.AideToolStripMenuItem.AccessibleDescription = "Aide"
        Me.AideToolStripMenuItem.AccessibleName = "Aide"
        Me.AideToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SommaireToolStripMenuItem, Me.ToolStripMenuItem19, Me.QuestionsFréquentesToolStripMenuItem, Me.ToolStripMenuItem6, Me.VérifierNouvelleVersionToolStripMenuItem, Me.ToolStripMenuItem13, Me.MaVidéothèqueProToolStripMenuItem, Me.ToolStripMenuItem16, Me.ÀproposdeToolStripMenuItem})
        Me.AideToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AideToolStripMenuItem.Name = "AideToolStripMenuItem"
        Me.AideToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.AideToolStripMenuItem.Text = "&Aide"
        '
        'SommaireToolStripMenuItem
        '
        Me.SommaireToolStripMenuItem.AccessibleDescription = "Sommaire"
        Me.SommaireToolStripMenuItem.AccessibleName = "Sommaire"
        Me.SommaireToolStripMenuItem.Image = CType(resources.GetObject("SommaireToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SommaireToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SommaireToolStripMenuItem.Name = "SommaireToolStripMenuItem"
        Me.SommaireToolStripMenuItem.Size = New System.Drawing.Size(213, 36)
        Me.SommaireToolStripMenuItem.Text = "&Sommaire"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(210, 6)
        '
        'QuestionsFréquentesToolStripMenuItem
        '
        Me.QuestionsFréquentesToolStripMenuItem.Image = CType(resources.GetObject("QuestionsFréquentesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuestionsFréquentesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.QuestionsFréquentesToolStripMenuItem.Name = "QuestionsFréquentesToolStripMenuItem"
        Me.QuestionsFréquentesToolStripMenuItem.Size = New System.Drawing.Size(213, 36)
        Me.QuestionsFréquentesToolStripMenuItem.Text = "Questions fréquentes"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(210, 6)
        '
        'VérifierNouvelleVersionToolStripMenuItem
        '
        Me.VérifierNouvelleVersionToolStripMenuItem.AccessibleDescription = "Vérifier la disponibilité d'une nouvelle version"
        Me.VérifierNouvelleVersionToolStripMenuItem.AccessibleName = "Vérifier la disponibilité d'une nouvelle version"
        Me.VérifierNouvelleVersionToolStripMenuItem.Image = CType(resources.GetObject("VérifierNouvelleVersionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VérifierNouvelleVersionToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VérifierNouvelleVersionToolStripMenuItem.Name = "VérifierNouvelleVersionToolStripMenuItem"
        Me.VérifierNouvelleVersionToolStripMenuItem.Size = New System.Drawing.Size(213, 36)
        Me.VérifierNouvelleVersionToolStripMenuItem.Text = "&Vérifier nouvelle version"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(210, 6)
        '
        'MaVidéothèqueProToolStripMenuItem
        '
        Me.MaVidéothèqueProToolStripMenuItem.Image = CType(resources.GetObject("MaVidéothèqueProToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MaVidéothèqueProToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MaVidéothèqueProToolStripMenuItem.Name = "MaVidéothèqueProToolStripMenuItem"
        Me.MaVidéothèqueProToolStripMenuItem.Size = New System.Drawing.Size(213, 36)
        Me.MaVidéothèqueProToolStripMenuItem.Text = "&Essayer l'édition Pro"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(210, 6)
        '
        'ÀproposdeToolStripMenuItem
        '
        Me.ÀproposdeToolStripMenuItem.AccessibleDescription = "À propos"
        Me.ÀproposdeToolStripMenuItem.AccessibleName = "À propos"
        Me.ÀproposdeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ÀproposdeToolStripMenuItem.Image = CType(resources.GetObject("ÀproposdeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÀproposdeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ÀproposdeToolStripMenuItem.Name = "ÀproposdeToolStripMenuItem"
        Me.ÀproposdeToolStripMenuItem.Size = New System.Drawing.Size(213, 36)
        Me.ÀproposdeToolStripMenuItem.Text = "&A propos"
        '
        'MonnaieBindingNavigator
        '
        Me.MonnaieBindingNavigator.AddNewItem = Nothing
        Me.MonnaieBindingNavigator.BindingSource = Me.MonnaieBindingSource
        Me.MonnaieBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.MonnaieBindingNavigator.DeleteItem = Nothing
        Me.MonnaieBindingNavigator.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.MonnaieBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.ToolStripButton10, Me.ToolStripSeparator2, Me.BindingNavigatorAddNewItem, Me.ToolStripSeparator3, Me.BindingNavigatorDeleteItem, Me.ToolStripSeparator4, Me.MonnaieBindingNavigatorSaveItem, Me.ToolStripSeparator5, Me.ToolStripButton1, Me.ToolStripButton7, Me.ToolStripButton12, Me.ToolStripSplitButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.MonnaieBindingNavigator.Location = New System.Drawing.Point(0, 24)
        Me.MonnaieBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.MonnaieBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.MonnaieBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.MonnaieBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.MonnaieBindingNavigator.Name = "MonnaieBindingNavigator"
        Me.MonnaieBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.MonnaieBindingNavigator.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MonnaieBindingNavigator.Size = New System.Drawing.Size(1014, 47)
        Me.MonnaieBindingNavigator.TabIndex = 3
        Me.MonnaieBindingNavigator.Text = "BindingNavigator1"
        '
        'MonnaieBindingSource
        '
        Me.MonnaieBindingSource.DataMember = "Monnaie"
        Me.MonnaieBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'MonnaieDBDataSet
        '
        Me.MonnaieDBDataSet.DataSetName = "MonnaieDBDataSet"
        Me.MonnaieDBDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.AccessibleDescription = "Nombre total de fiches"
        Me.BindingNavigatorCountItem.AccessibleName = "Nombre total de fiches"
        Me.BindingNavigatorCountItem.BackColor = System.Drawing.Color.Transparent
        Me.BindingNavigatorCountItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(37, 44)
        Me.BindingNavigatorCountItem.Text = "de {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total de fiches"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.AccessibleDescription = "Atteindre la première fiche"
        Me.BindingNavigatorMoveFirstItem.AccessibleName = "Atteindre la première fiche"
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(44, 44)
        Me.BindingNavigatorMoveFirstItem.Text = "Atteindre la première fiche"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.AccessibleDescription = "Fiche précédente"
        Me.BindingNavigatorMovePreviousItem.AccessibleName = "Fiche précédente"
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(44, 44)
        Me.BindingNavigatorMovePreviousItem.Text = "Fiche précédente"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 47)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleDescription = "Position de la fiche courante"
        Me.BindingNavigatorPositionItem.AccessibleName = "Position de la fiche courante"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Position de la fiche courante"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 47)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.AccessibleDescription = "Fiche suivante"
        Me.BindingNavigatorMoveNextItem.AccessibleName = "Fiche suivante"
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(44, 44)
        Me.BindingNavigatorMoveNextItem.Text = "Fiche suivante"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.AccessibleDescription = "Atteindre la dernière fiche"
        Me.BindingNavigatorMoveLastItem.AccessibleName = "Atteindre la dernière fiche"
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(44, 44)
        Me.BindingNavigatorMoveLastItem.Text = "Atteindre la dernière fiche"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 47)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.AccessibleDescription = "Importer un film depuis internet"
        Me.ToolStripButton10.AccessibleName = "Importer un film depuis internet"
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(39, 44)
        Me.ToolStripButton10.Text = "Importer un film depuis internet"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 47)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.AccessibleDescription = "Creer une fiche"
        Me.BindingNavigatorAddNewItem.AccessibleName = "Creer une fiche"
        Me.BindingNavigatorAddNewItem.BackColor = System.Drawing.Color.Transparent
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CHAPITRECOMToolStripMenuItem, Me.FRANCELOISIRSCOMToolStripMenuItem, Me.EncyclocineToolStripMenuItem, Me.AmazoncomToolStripMenuItem})
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(42, 44)
        Me.BindingNavigatorAddNewItem.Text = "Creer une fiche"
        Me.BindingNavigatorAddNewItem.ToolTipText = "Creer une fiche"
        '
        'CHAPITRECOMToolStripMenuItem
        '
        Me.CHAPITRECOMToolStripMenuItem.AccessibleDescription = "Cinéfil point com"
        Me.CHAPITRECOMToolStripMenuItem.AccessibleName = "Cinéfil point com"
        Me.CHAPITRECOMToolStripMenuItem.Image = CType(resources.GetObject("CHAPITRECOMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CHAPITRECOMToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CHAPITRECOMToolStripMenuItem.Name = "CHAPITRECOMToolStripMenuItem"
        Me.CHAPITRECOMToolStripMenuItem.Size = New System.Drawing.Size(254, 38)
        Me.CHAPITRECOMToolStripMenuItem.Text = "Cinefil.com"
        '
        'FRANCELOISIRSCOMToolStripMenuItem
        '
        Me.FRANCELOISIRSCOMToolStripMenuItem.AccessibleDescription = "Allociné point com"
        Me.FRANCELOISIRSCOMToolStripMenuItem.AccessibleName = "Allociné point com"
        Me.FRANCELOISIRSCOMToolStripMenuItem.Image = CType(resources.GetObject("FRANCELOISIRSCOMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FRANCELOISIRSCOMToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FRANCELOISIRSCOMToolStripMenuItem.Name = "FRANCELOISIRSCOMToolStripMenuItem"
        Me.FRANCELOISIRSCOMToolStripMenuItem.Size = New System.Drawing.Size(254, 38)
        Me.FRANCELOISIRSCOMToolStripMenuItem.Text = "Allocine.com"
        '
        'EncyclocineToolStripMenuItem
        '
        Me.EncyclocineToolStripMenuItem.Image = CType(resources.GetObject("EncyclocineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EncyclocineToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EncyclocineToolStripMenuItem.Name = "EncyclocineToolStripMenuItem"
        Me.EncyclocineToolStripMenuItem.Size = New System.Drawing.Size(254, 38)
        Me.EncyclocineToolStripMenuItem.Text = "Encyclocine"
        '
        'AmazoncomToolStripMenuItem
        '
        Me.AmazoncomToolStripMenuItem.AccessibleDescription = "Movies Covers point com"
        Me.AmazoncomToolStripMenuItem.AccessibleName = "Movies Covers point com"
        Me.AmazoncomToolStripMenuItem.Image = CType(resources.GetObject("AmazoncomToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AmazoncomToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AmazoncomToolStripMenuItem.Name = "AmazoncomToolStripMenuItem"
        Me.AmazoncomToolStripMenuItem.Size = New System.Drawing.Size(254, 38)
        Me.AmazoncomToolStripMenuItem.Text = "MovieCovers.com"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 47)
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.AccessibleDescription = "Supprimer la fiche"
        Me.BindingNavigatorDeleteItem.AccessibleName = "Supprimer la fiche"
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(28, 44)
        Me.BindingNavigatorDeleteItem.Text = "Supprimer les fiches sélectionnées"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 47)
        '
        'MonnaieBindingNavigatorSaveItem
        '
        Me.MonnaieBindingNavigatorSaveItem.AccessibleDescription = "Enregistrer la fiche"
        Me.MonnaieBindingNavigatorSaveItem.AccessibleName = "Enregistrer la fiche"
        Me.MonnaieBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MonnaieBindingNavigatorSaveItem.Image = CType(resources.GetObject("MonnaieBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.MonnaieBindingNavigatorSaveItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MonnaieBindingNavigatorSaveItem.Name = "MonnaieBindingNavigatorSaveItem"
        Me.MonnaieBindingNavigatorSaveItem.Size = New System.Drawing.Size(28, 44)
        Me.MonnaieBindingNavigatorSaveItem.Text = "Enregistrer la fiche"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 47)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AccessibleDescription = "Copier la fiche"
        Me.ToolStripButton1.AccessibleName = "Copier la fiche"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(29, 44)
        Me.ToolStripButton1.Text = "Copier la fiche"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AccessibleDescription = "Aide"
        Me.ToolStripButton7.AccessibleName = "Aide"
        Me.ToolStripButton7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(29, 44)
        Me.ToolStripButton7.Text = "Aide"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AccessibleDescription = "Aperçu affiches"
        Me.ToolStripButton12.AccessibleName = "Aperçu affiches"
        Me.ToolStripButton12.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(42, 44)
        Me.ToolStripButton12.Text = "Imprimer"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.AccessibleDescription = "Exporter vers Excel"
        Me.ToolStripSplitButton1.AccessibleName = "Exporter vers Excel"
        Me.ToolStripSplitButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.ToolStripMenuItem12})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Margin = New System.Windows.Forms.Padding(0, 1, 2, 2)
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(48, 44)
        Me.ToolStripSplitButton1.Text = "Exporter vers Excel"
        Me.ToolStripSplitButton1.ToolTipText = "Exporter vers Excel ou Open Office"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.AccessibleDescription = "Exporter vers excel"
        Me.ToolStripMenuItem11.AccessibleName = "Exporter vers excel"
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem11.Text = "Exporter vers &Excel"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem12.Text = "Exporter vers Open &Office calc"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AccessibleDescription = "Modifier les options"
        Me.ToolStripButton2.AccessibleName = "Modifier les options"
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(39, 44)
        Me.ToolStripButton2.Text = "Modifier les options"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AccessibleDescription = "Recherche Multicritère"
        Me.ToolStripButton3.AccessibleName = "Recherche Multicritère"
        Me.ToolStripButton3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(43, 44)
        Me.ToolStripButton3.Text = "Recherche Multicritère"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AccessibleDescription = "Recherche simple"
        Me.ToolStripButton5.AccessibleName = "Recherche simple"
        Me.ToolStripButton5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(43, 44)
        Me.ToolStripButton5.Text = "Recherche simple"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AccessibleDescription = "Aperçu affiches"
        Me.ToolStripButton6.AccessibleName = "Aperçu affiches"
        Me.ToolStripButton6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(48, 44)
        Me.ToolStripButton6.Text = "Aperçu affiches"
        '
        'IDTextBox
        '
        Me.IDTextBox.AccessibleDescription = "Numéro fiche"
        Me.IDTextBox.AccessibleName = "Numéro fiche"
        Me.IDTextBox.BackColor = System.Drawing.Color.PeachPuff
        Me.IDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Seq", True))
        Me.IDTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.IDTextBox.Location = New System.Drawing.Point(7, 96)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.ReadOnly = True
        Me.IDTextBox.Size = New System.Drawing.Size(70, 20)
        Me.IDTextBox.TabIndex = 0
        Me.IDTextBox.TabStop = False
        '
        'PaysComboBox
        '
        Me.PaysComboBox.AccessibleDescription = "Public"
        Me.PaysComboBox.AccessibleName = "Public"
        Me.PaysComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PaysComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PaysComboBox.BackColor = System.Drawing.Color.Moccasin
        Me.PaysComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.MonnaieBindingSource, "Pays", True))
        Me.PaysComboBox.DataSource = Me.PaysBindingSource2
        Me.PaysComboBox.DisplayMember = "Pays"
        Me.PaysComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaysComboBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PaysComboBox.FormattingEnabled = True
        Me.PaysComboBox.Location = New System.Drawing.Point(441, 356)
        Me.PaysComboBox.MaxLength = 200
        Me.PaysComboBox.Name = "PaysComboBox"
        Me.PaysComboBox.Size = New System.Drawing.Size(187, 24)
        Me.PaysComboBox.TabIndex = 10
        Me.PaysComboBox.ValueMember = "Pays"
        '
        'PaysBindingSource2
        '
        Me.PaysBindingSource2.DataMember = "Pays"
        Me.PaysBindingSource2.DataSource = Me.MonnaieDBDataSet
        '
        'DevisesComboBox
        '
        Me.DevisesComboBox.AccessibleDescription = "Prété à"
        Me.DevisesComboBox.AccessibleName = "Prété à"
        Me.DevisesComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.DevisesComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.DevisesComboBox.BackColor = System.Drawing.Color.Moccasin
        Me.DevisesComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.MonnaieBindingSource, "Devises", True))
        Me.DevisesComboBox.DataSource = Me.DevisesBindingSource
        Me.DevisesComboBox.DisplayMember = "Devises"
        Me.DevisesComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DevisesComboBox.ForeColor = System.Drawing.Color.Firebrick
        Me.DevisesComboBox.FormattingEnabled = True
        Me.DevisesComboBox.Location = New System.Drawing.Point(10, 102)
        Me.DevisesComboBox.MaxLength = 50
        Me.DevisesComboBox.Name = "DevisesComboBox"
        Me.DevisesComboBox.Size = New System.Drawing.Size(140, 24)
        Me.DevisesComboBox.TabIndex = 24
        Me.DevisesComboBox.TabStop = False
        Me.DevisesComboBox.ValueMember = "Devises"
        '
        'DevisesBindingSource
        '
        Me.DevisesBindingSource.DataMember = "Devises"
        Me.DevisesBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'MatièreComboBox
        '
        Me.MatièreComboBox.AccessibleDescription = "Genre"
        Me.MatièreComboBox.AccessibleName = "Genre"
        Me.MatièreComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.MatièreComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.MatièreComboBox.BackColor = System.Drawing.Color.Moccasin
        Me.MatièreComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.MonnaieBindingSource, "Matière", True))
        Me.MatièreComboBox.DataSource = Me.MatièreBindingSource
        Me.MatièreComboBox.DisplayMember = "Matière"
        Me.MatièreComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatièreComboBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MatièreComboBox.FormattingEnabled = True
        Me.MatièreComboBox.Location = New System.Drawing.Point(441, 185)
        Me.MatièreComboBox.MaxLength = 200
        Me.MatièreComboBox.Name = "MatièreComboBox"
        Me.MatièreComboBox.Size = New System.Drawing.Size(213, 24)
        Me.MatièreComboBox.TabIndex = 5
        Me.MatièreComboBox.ValueMember = "Matière"
        '
        'MatièreBindingSource
        '
        Me.MatièreBindingSource.DataMember = "Matière"
        Me.MatièreBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'CouleurComboBox
        '
        Me.CouleurComboBox.AccessibleDescription = "Appréciation"
        Me.CouleurComboBox.AccessibleName = "Appréciation"
        Me.CouleurComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CouleurComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CouleurComboBox.BackColor = System.Drawing.Color.Moccasin
        Me.CouleurComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.MonnaieBindingSource, "Epoque", True))
        Me.CouleurComboBox.DataSource = Me.CouleurBindingSource
        Me.CouleurComboBox.DisplayMember = "Couleur"
        Me.CouleurComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CouleurComboBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CouleurComboBox.FormattingEnabled = True
        Me.CouleurComboBox.Location = New System.Drawing.Point(702, 355)
        Me.CouleurComboBox.MaxLength = 50
        Me.CouleurComboBox.Name = "CouleurComboBox"
        Me.CouleurComboBox.Size = New System.Drawing.Size(287, 24)
        Me.CouleurComboBox.TabIndex = 25
        Me.CouleurComboBox.ValueMember = "Couleur"
        '
        'CouleurBindingSource
        '
        Me.CouleurBindingSource.DataMember = "Couleur"
        Me.CouleurBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'NotesTextBox
        '
        Me.NotesTextBox.AccessibleDescription = "Résumé"
        Me.NotesTextBox.AccessibleName = "Résumé"
        Me.NotesTextBox.BackColor = System.Drawing.Color.Moccasin
        Me.NotesTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Notes", True))
        Me.NotesTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NotesTextBox.Location = New System.Drawing.Point(222, 233)
        Me.NotesTextBox.MaxLength = 4000
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesTextBox.Size = New System.Drawing.Size(432, 101)
        Me.NotesTextBox.TabIndex = 7
        '
        'MonnaieDataGridView
        '
        Me.MonnaieDataGridView.AccessibleDescription = "Liste des films"
        Me.MonnaieDataGridView.AccessibleName = "Liste des films"
        Me.MonnaieDataGridView.AllowUserToAddRows = False
        Me.MonnaieDataGridView.AllowUserToDeleteRows = False
        Me.MonnaieDataGridView.AllowUserToOrderColumns = True
        Me.MonnaieDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LemonChiffon
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        Me.MonnaieDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.MonnaieDataGridView.AutoGenerateColumns = False
        Me.MonnaieDataGridView.BackgroundColor = System.Drawing.Color.White
        Me.MonnaieDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MonnaieDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Moccasin
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MonnaieDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.MonnaieDataGridView.ColumnHeadersHeight = 32
        Me.MonnaieDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.MonnaieDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Num, Me.Titre, Me.Lu, Me.Realisateur, Me.Genre, Me.Année, Me.Appréciation, Me.Nationalite, Me.Acteurs, Me.Scenariste, Me.TitreOriginal, Me.Duree, Me.Classification, Me.Recompense, Me.Particularité, Me.TypeSupport, Me.Possession, Me.DateAcquisition, Me.Prix, Me.Nbexemplaires, Me.Aacheter, Me.Prété, Me.PreteA, Me.PreteLe, Me.Chemin, Me.Lien, Me.CommPerso, Me.Résumé})
        Me.MonnaieDataGridView.ContextMenuStrip = Me.ContextMenuStrip2
        Me.MonnaieDataGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.MonnaieDataGridView.DataSource = Me.MonnaieBindingSource
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MonnaieDataGridView.DefaultCellStyle = DataGridViewCellStyle3
        Me.MonnaieDataGridView.GridColor = System.Drawing.Color.Tan
        Me.MonnaieDataGridView.Location = New System.Drawing.Point(1, 431)
        Me.MonnaieDataGridView.Name = "MonnaieDataGridView"
        Me.MonnaieDataGridView.ReadOnly = True
        Me.MonnaieDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Moccasin
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MonnaieDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.MonnaieDataGridView.RowHeadersWidth = 20
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Moccasin
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.MonnaieDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.MonnaieDataGridView.Size = New System.Drawing.Size(1003, 232)
        Me.MonnaieDataGridView.StandardTab = True
        Me.MonnaieDataGridView.TabIndex = 37
        '
        'Num
        '
        Me.Num.DataPropertyName = "Seq"
        Me.Num.Frozen = True
        Me.Num.HeaderText = "Num"
        Me.Num.Name = "Num"
        Me.Num.ReadOnly = True
        Me.Num.Width = 35
        '
        'Titre
        '
        Me.Titre.DataPropertyName = "Particularite"
        Me.Titre.HeaderText = "Titre"
        Me.Titre.MinimumWidth = 200
        Me.Titre.Name = "Titre"
        Me.Titre.ReadOnly = True
        Me.Titre.Width = 200
        '
        'Lu
        '
        Me.Lu.DataPropertyName = "Percee"
        Me.Lu.HeaderText = "Vu"
        Me.Lu.Name = "Lu"
        Me.Lu.ReadOnly = True
        Me.Lu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Lu.Width = 50
        '
        'Realisateur
        '
        Me.Realisateur.DataPropertyName = "Diametre"
        Me.Realisateur.HeaderText = "Réalisateur"
        Me.Realisateur.Name = "Realisateur"
        Me.Realisateur.ReadOnly = True
        Me.Realisateur.Width = 140
        '
        'Genre
        '
        Me.Genre.DataPropertyName = "Matière"
        Me.Genre.HeaderText = "Genre"
        Me.Genre.Name = "Genre"
        Me.Genre.ReadOnly = True
        Me.Genre.Width = 120
        '
        'Année
        '
        Me.Année.DataPropertyName = "Année"
        Me.Année.HeaderText = "Année de sortie"
        Me.Année.Name = "Année"
        Me.Année.ReadOnly = True
        Me.Année.Width = 50
        '
        'Appréciation
        '
        Me.Appréciation.DataPropertyName = "Epoque"
        Me.Appréciation.HeaderText = "Appréciation"
        Me.Appréciation.Name = "Appréciation"
        Me.Appréciation.ReadOnly = True
        Me.Appréciation.Width = 95
        '
        'Nationalite
        '
        Me.Nationalite.DataPropertyName = "Etat"
        Me.Nationalite.HeaderText = "Pays"
        Me.Nationalite.Name = "Nationalite"
        Me.Nationalite.ReadOnly = True
        Me.Nationalite.Width = 160
        '
        'Acteurs
        '
        Me.Acteurs.DataPropertyName = "NbTirage"
        Me.Acteurs.HeaderText = "Acteur(s)"
        Me.Acteurs.Name = "Acteurs"
        Me.Acteurs.ReadOnly = True
        Me.Acteurs.Width = 280
        '
        'Scenariste
        '
        Me.Scenariste.DataPropertyName = "Rangee"
        Me.Scenariste.HeaderText = "Scénariste"
        Me.Scenariste.Name = "Scenariste"
        Me.Scenariste.ReadOnly = True
        Me.Scenariste.Width = 120
        '
        'TitreOriginal
        '
        Me.TitreOriginal.DataPropertyName = "Classeur"
        Me.TitreOriginal.HeaderText = "Titre original"
        Me.TitreOriginal.Name = "TitreOriginal"
        Me.TitreOriginal.ReadOnly = True
        Me.TitreOriginal.Width = 200
        '
        'Duree
        '
        Me.Duree.DataPropertyName = "Page"
        Me.Duree.HeaderText = "Durée"
        Me.Duree.Name = "Duree"
        Me.Duree.ReadOnly = True
        Me.Duree.Width = 70
        '
        'Classification
        '
        Me.Classification.DataPropertyName = "Pays"
        Me.Classification.HeaderText = "Public"
        Me.Classification.Name = "Classification"
        Me.Classification.ReadOnly = True
        Me.Classification.Width = 150
        '
        'Recompense
        '
        Me.Recompense.DataPropertyName = "Perso5"
        Me.Recompense.HeaderText = "Récompense(s)"
        Me.Recompense.Name = "Recompense"
        Me.Recompense.ReadOnly = True
        Me.Recompense.Width = 150
        '
        'Particularité
        '
        Me.Particularité.DataPropertyName = "Graveur"
        Me.Particularité.HeaderText = "Particularité"
        Me.Particularité.Name = "Particularité"
        Me.Particularité.ReadOnly = True
        Me.Particularité.Width = 150
        '
        'TypeSupport
        '
        Me.TypeSupport.DataPropertyName = "Categorie"
        Me.TypeSupport.HeaderText = "Type de support"
        Me.TypeSupport.Name = "TypeSupport"
        Me.TypeSupport.ReadOnly = True
        Me.TypeSupport.Width = 140
        '
        'Possession
        '
        Me.Possession.DataPropertyName = "Possession"
        Me.Possession.HeaderText = "Possession"
        Me.Possession.Name = "Possession"
        Me.Possession.ReadOnly = True
        Me.Possession.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Possession.Width = 80
        '
        'DateAcquisition
        '
        Me.DateAcquisition.DataPropertyName = "DateAcquisition"
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DateAcquisition.DefaultCellStyle = DataGridViewCellStyle6
        Me.DateAcquisition.HeaderText = "Date acquisition"
        Me.DateAcquisition.Name = "DateAcquisition"
        Me.DateAcquisition.ReadOnly = True
        '
        'Prix
        '
        Me.Prix.DataPropertyName = "Valeur estimée"
        Me.Prix.HeaderText = "Prix"
        Me.Prix.Name = "Prix"
        Me.Prix.ReadOnly = True
        Me.Prix.Width = 50
        '
        'Nbexemplaires
        '
        Me.Nbexemplaires.DataPropertyName = "Qtite"
        Me.Nbexemplaires.HeaderText = "Nb exemplaires"
        Me.Nbexemplaires.Name = "Nbexemplaires"
        Me.Nbexemplaires.ReadOnly = True
        Me.Nbexemplaires.Width = 80
        '
        'Aacheter
        '
        Me.Aacheter.DataPropertyName = "Aacheter"
        Me.Aacheter.HeaderText = "à voir"
        Me.Aacheter.Name = "Aacheter"
        Me.Aacheter.ReadOnly = True
        Me.Aacheter.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Aacheter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Aacheter.Width = 50
        '
        'Prété
        '
        Me.Prété.DataPropertyName = "Prété"
        Me.Prété.HeaderText = "Prêté"
        Me.Prété.Name = "Prété"
        Me.Prété.ReadOnly = True
        Me.Prété.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Prété.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Prété.Width = 50
        '
        'PreteA
        '
        Me.PreteA.DataPropertyName = "Devises"
        Me.PreteA.HeaderText = "Prêté à"
        Me.PreteA.Name = "PreteA"
        Me.PreteA.ReadOnly = True
        Me.PreteA.Width = 170
        '
        'PreteLe
        '
        Me.PreteLe.DataPropertyName = "PrétéLe"
        Me.PreteLe.HeaderText = "Date du prêt"
        Me.PreteLe.Name = "PreteLe"
        Me.PreteLe.ReadOnly = True
        '
        'Chemin
        '
        Me.Chemin.DataPropertyName = "Chemin"
        Me.Chemin.HeaderText = "Chemin"
        Me.Chemin.Name = "Chemin"
        Me.Chemin.ReadOnly = True
        Me.Chemin.Width = 150
        '
        'Lien
        '
        Me.Lien.DataPropertyName = "Poid"
        Me.Lien.HeaderText = "Lien"
        Me.Lien.Name = "Lien"
        Me.Lien.ReadOnly = True
        Me.Lien.Width = 150
        '
        'CommPerso
        '
        Me.CommPerso.DataPropertyName = "CommPerso"
        Me.CommPerso.HeaderText = "Notes perso."
        Me.CommPerso.Name = "CommPerso"
        Me.CommPerso.ReadOnly = True
        Me.CommPerso.Width = 150
        '
        'Résumé
        '
        Me.Résumé.DataPropertyName = "Notes"
        Me.Résumé.HeaderText = "Résumé"
        Me.Résumé.Name = "Résumé"
        Me.Résumé.ReadOnly = True
        Me.Résumé.Width = 150
        '
        'DevisesBindingSource1
        '
        Me.DevisesBindingSource1.DataMember = "Devises"
        Me.DevisesBindingSource1.DataSource = Me.MonnaieDBDataSet
        '
        'PaysBindingSource1
        '
        Me.PaysBindingSource1.DataMember = "Pays"
        Me.PaysBindingSource1.DataSource = Me.MonnaieDBDataSet
        '
        'AversPictureBox
        '
        Me.AversPictureBox.BackColor = System.Drawing.Color.Silver
        Me.AversPictureBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AversPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.AversPictureBox.DataBindings.Add(New System.Windows.Forms.Binding("Image", Me.MonnaieBindingSource, "Avers", True))
        Me.AversPictureBox.Location = New System.Drawing.Point(44, 139)
        Me.AversPictureBox.Name = "AversPictureBox"
        Me.AversPictureBox.Size = New System.Drawing.Size(171, 205)
        Me.AversPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AversPictureBox.TabIndex = 46
        Me.AversPictureBox.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem24, Me.CollerLimageToolStripMenuItem, Me.SupprimerLimageToolStripMenuItem, Me.RechercherLimageToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 114)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.AccessibleDescription = "copier"
        Me.ToolStripMenuItem24.AccessibleName = "copier"
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem24.Text = "Copier l'image"
        '
        'CollerLimageToolStripMenuItem
        '
        Me.CollerLimageToolStripMenuItem.Name = "CollerLimageToolStripMenuItem"
        Me.CollerLimageToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CollerLimageToolStripMenuItem.Text = "Coller l'image"
        '
        'SupprimerLimageToolStripMenuItem
        '
        Me.SupprimerLimageToolStripMenuItem.Name = "SupprimerLimageToolStripMenuItem"
        Me.SupprimerLimageToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SupprimerLimageToolStripMenuItem.Text = "Supprimer l'image"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(2, 417)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Cliquez sur l'entête d'une colonne pour trier"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Button6
        '
        Me.Button6.AccessibleDescription = "Ajouter ou supprimer des classifications"
        Me.Button6.AccessibleName = "Ajouter ou supprimer des classifications"
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(630, 356)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(25, 21)
        Me.Button6.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.Button6, "Ajouter ou supprimer des classifications")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AccessibleDescription = "Ajouter ou supprimer des emprunteurs"
        Me.Button2.AccessibleName = "Ajouter ou supprimer des emprunteurs"
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(147, 102)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 21)
        Me.Button2.TabIndex = 25
        Me.Button2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button2, "Ajouter ou supprimer des éléments")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.AccessibleDescription = "Ajouter ou supprimer des types de supports"
        Me.Button9.AccessibleName = "Ajouter ou supprimer des types de supports"
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(991, 140)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(25, 21)
        Me.Button9.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Button9, "Ajouter ou supprimer des types de support")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.AccessibleDescription = "Ajouter ou supprimer des appréciations"
        Me.Button11.AccessibleName = "Ajouter ou supprimer des appréciations"
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(991, 355)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(25, 21)
        Me.Button11.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Button11, "Ajouter ou supprimer des appréciations")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.AccessibleDescription = "Ajouter ou supprimer des genres"
        Me.Button12.AccessibleName = "Ajouter ou supprimer des genres"
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(656, 185)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(25, 21)
        Me.Button12.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Button12, "Ajouter ou supprimer des genres")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'TextBoxCollecCourante
        '
        Me.TextBoxCollecCourante.AccessibleDescription = "Nom de la collection en cours"
        Me.TextBoxCollecCourante.AccessibleName = "Nom de la collection en cours"
        Me.TextBoxCollecCourante.BackColor = System.Drawing.Color.DimGray
        Me.TextBoxCollecCourante.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxCollecCourante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxCollecCourante.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "COL_TYPE", True))
        Me.TextBoxCollecCourante.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCollecCourante.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxCollecCourante.Location = New System.Drawing.Point(515, 23)
        Me.TextBoxCollecCourante.MinimumSize = New System.Drawing.Size(0, 18)
        Me.TextBoxCollecCourante.Name = "TextBoxCollecCourante"
        Me.TextBoxCollecCourante.ReadOnly = True
        Me.TextBoxCollecCourante.Size = New System.Drawing.Size(192, 15)
        Me.TextBoxCollecCourante.TabIndex = 35
        Me.TextBoxCollecCourante.Text = "Sample"
        Me.TextBoxCollecCourante.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBoxCollecCourante, "Cliquez pour charger une autre vidéothèque")
        '
        'ButtonEditer
        '
        Me.ButtonEditer.AccessibleDescription = "Editer le lien ou chemin"
        Me.ButtonEditer.AccessibleName = "Editer le lien ou chemin"
        Me.ButtonEditer.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonEditer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonEditer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEditer.ForeColor = System.Drawing.Color.Blue
        Me.ButtonEditer.Location = New System.Drawing.Point(7, 391)
        Me.ButtonEditer.Name = "ButtonEditer"
        Me.ButtonEditer.Size = New System.Drawing.Size(22, 18)
        Me.ButtonEditer.TabIndex = 33
        Me.ButtonEditer.Text = "+"
        Me.ToolTip1.SetToolTip(Me.ButtonEditer, "Editer lien ou chemin local")
        Me.ButtonEditer.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AccessibleDescription = "Prêter / Retour de prêt"
        Me.Button4.AccessibleName = "Prêter / Retour de prêt"
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Blue
        Me.Button4.Location = New System.Drawing.Point(831, 93)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(79, 26)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Prêter"
        Me.ToolTip1.SetToolTip(Me.Button4, "Prêter ou retourner un film")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AccessibleDescription = "Visionner le film"
        Me.Button5.AccessibleName = "Visionner le film"
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(985, 397)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(33, 30)
        Me.Button5.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.Button5, "Visionner le film")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureSite
        '
        Me.PictureSite.AccessibleDescription = "Site de l'éditeur"
        Me.PictureSite.AccessibleName = "Site de l'éditeur"
        Me.PictureSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureSite.Image = CType(resources.GetObject("PictureSite.Image"), System.Drawing.Image)
        Me.PictureSite.Location = New System.Drawing.Point(6, 306)
        Me.PictureSite.Name = "PictureSite"
        Me.PictureSite.Size = New System.Drawing.Size(29, 29)
        Me.PictureSite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureSite.TabIndex = 162
        Me.PictureSite.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureSite, "Site de l'éditeur")
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 257)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(19, 19)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 171
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Agrandir")
        Me.PictureBox1.Visible = False
        '
        'Button_Sup_Image
        '
        Me.Button_Sup_Image.AccessibleDescription = "Supprimer image"
        Me.Button_Sup_Image.AccessibleName = "Supprimer image"
        Me.Button_Sup_Image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Sup_Image.Image = CType(resources.GetObject("Button_Sup_Image.Image"), System.Drawing.Image)
        Me.Button_Sup_Image.Location = New System.Drawing.Point(5, 213)
        Me.Button_Sup_Image.Name = "Button_Sup_Image"
        Me.Button_Sup_Image.Size = New System.Drawing.Size(30, 30)
        Me.Button_Sup_Image.TabIndex = 175
        Me.ToolTip1.SetToolTip(Me.Button_Sup_Image, "Supprimer l'image")
        Me.Button_Sup_Image.UseVisualStyleBackColor = True
        '
        'BtAvers
        '
        Me.BtAvers.AccessibleDescription = "Charger image de l'affiche"
        Me.BtAvers.AccessibleName = "Charger image de l'affiche"
        Me.BtAvers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtAvers.Image = CType(resources.GetObject("BtAvers.Image"), System.Drawing.Image)
        Me.BtAvers.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtAvers.Location = New System.Drawing.Point(5, 139)
        Me.BtAvers.Name = "BtAvers"
        Me.BtAvers.Size = New System.Drawing.Size(30, 30)
        Me.BtAvers.TabIndex = 173
        Me.ToolTip1.SetToolTip(Me.BtAvers, "Charger une image depuis le disque-dur")
        Me.BtAvers.UseVisualStyleBackColor = True
        '
        'Button_Paste
        '
        Me.Button_Paste.AccessibleDescription = "Coller une image"
        Me.Button_Paste.AccessibleName = "Coller une image"
        Me.Button_Paste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Paste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Paste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Paste.Image = CType(resources.GetObject("Button_Paste.Image"), System.Drawing.Image)
        Me.Button_Paste.Location = New System.Drawing.Point(5, 176)
        Me.Button_Paste.Name = "Button_Paste"
        Me.Button_Paste.Size = New System.Drawing.Size(30, 30)
        Me.Button_Paste.TabIndex = 174
        Me.ToolTip1.SetToolTip(Me.Button_Paste, "Coller une image")
        Me.Button_Paste.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.AccessibleDescription = "Charger un fichier vidéo"
        Me.Button3.AccessibleName = "Charger un fichier vidéo"
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(702, 399)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 28)
        Me.Button3.TabIndex = 176
        Me.ToolTip1.SetToolTip(Me.Button3, "Charger un fichier vidéo")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'DateBindingSource
        '
        Me.DateBindingSource.DataMember = "Date"
        Me.DateBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'MonnaieTableAdapter
        '
        Me.MonnaieTableAdapter.ClearBeforeFill = True
        '
        'PaysBindingSource
        '
        Me.PaysBindingSource.DataMember = "Pays"
        Me.PaysBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'PaysTableAdapter
        '
        Me.PaysTableAdapter.ClearBeforeFill = True
        '
        'DevisesTableAdapter
        '
        Me.DevisesTableAdapter.ClearBeforeFill = True
        '
        'MatièreTableAdapter
        '
        Me.MatièreTableAdapter.ClearBeforeFill = True
        '
        'CouleurTableAdapter
        '
        Me.CouleurTableAdapter.ClearBeforeFill = True
        '
        'DateTableAdapter
        '
        Me.DateTableAdapter.ClearBeforeFill = True
        '
        'QuantitéTextBox
        '
        Me.QuantitéTextBox.AccessibleDescription = "nombre d'exemplaires"
        Me.QuantitéTextBox.AccessibleName = "nombre d'exemplaires"
        Me.QuantitéTextBox.BackColor = System.Drawing.Color.Moccasin
        Me.QuantitéTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Qtite", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, ""))
        Me.QuantitéTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantitéTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.QuantitéTextBox.Location = New System.Drawing.Point(917, 187)
        Me.QuantitéTextBox.MaxLength = 4
        Me.QuantitéTextBox.Name = "QuantitéTextBox"
        Me.QuantitéTextBox.Size = New System.Drawing.Size(72, 22)
        Me.QuantitéTextBox.TabIndex = 23
        '
        'txtBoxPosition
        '
        Me.txtBoxPosition.AccessibleDescription = "année de sortie"
        Me.txtBoxPosition.AccessibleName = "année de sortie"
        Me.txtBoxPosition.BackColor = System.Drawing.Color.Moccasin
        Me.txtBoxPosition.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Année", True))
        Me.txtBoxPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoxPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBoxPosition.Location = New System.Drawing.Point(703, 96)
        Me.txtBoxPosition.MaxLength = 50
        Me.txtBoxPosition.Name = "txtBoxPosition"
        Me.txtBoxPosition.Size = New System.Drawing.Size(108, 22)
        Me.txtBoxPosition.TabIndex = 15
        '
        'txtboxRangee
        '
        Me.txtboxRangee.AccessibleDescription = "Scénariste"
        Me.txtboxRangee.AccessibleName = "Scénariste"
        Me.txtboxRangee.BackColor = System.Drawing.Color.Moccasin
        Me.txtboxRangee.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Rangee", True))
        Me.txtboxRangee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxRangee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtboxRangee.Location = New System.Drawing.Point(366, 401)
        Me.txtboxRangee.MaxLength = 200
        Me.txtboxRangee.Name = "txtboxRangee"
        Me.txtboxRangee.Size = New System.Drawing.Size(130, 22)
        Me.txtboxRangee.TabIndex = 13
        '
        'TxtBoxPage
        '
        Me.TxtBoxPage.AccessibleDescription = "Durée"
        Me.TxtBoxPage.AccessibleName = "Durée"
        Me.TxtBoxPage.BackColor = System.Drawing.Color.Moccasin
        Me.TxtBoxPage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Page", True))
        Me.TxtBoxPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBoxPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtBoxPage.Location = New System.Drawing.Point(223, 357)
        Me.TxtBoxPage.MaxLength = 50
        Me.TxtBoxPage.Name = "TxtBoxPage"
        Me.TxtBoxPage.Size = New System.Drawing.Size(62, 22)
        Me.TxtBoxPage.TabIndex = 8
        '
        'txtboxPoid
        '
        Me.txtboxPoid.AccessibleDescription = "Lien hypertexte"
        Me.txtboxPoid.AccessibleName = "Lien hypertexte"
        Me.txtboxPoid.BackColor = System.Drawing.Color.Moccasin
        Me.txtboxPoid.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Poid", True))
        Me.txtboxPoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxPoid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtboxPoid.Location = New System.Drawing.Point(31, 389)
        Me.txtboxPoid.MaxLength = 255
        Me.txtboxPoid.Name = "txtboxPoid"
        Me.txtboxPoid.Size = New System.Drawing.Size(175, 22)
        Me.txtboxPoid.TabIndex = 34
        Me.txtboxPoid.Text = "aa"
        Me.txtboxPoid.Visible = False
        '
        'TxtboxDiametre
        '
        Me.TxtboxDiametre.AccessibleDescription = "Réalisateur"
        Me.TxtboxDiametre.AccessibleName = "Réalisateur"
        Me.TxtboxDiametre.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtboxDiametre.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Diametre", True))
        Me.TxtboxDiametre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtboxDiametre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtboxDiametre.Location = New System.Drawing.Point(223, 140)
        Me.TxtboxDiametre.MaxLength = 200
        Me.TxtboxDiametre.Name = "TxtboxDiametre"
        Me.TxtboxDiametre.Size = New System.Drawing.Size(128, 22)
        Me.TxtboxDiametre.TabIndex = 2
        '
        'CheckBoxPossession
        '
        Me.CheckBoxPossession.AccessibleDescription = "Possession"
        Me.CheckBoxPossession.AccessibleName = "Possession"
        Me.CheckBoxPossession.AutoSize = True
        Me.CheckBoxPossession.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxPossession.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.MonnaieBindingSource, "Possession", True))
        Me.CheckBoxPossession.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.MonnaieBindingSource, "Possession", True))
        Me.CheckBoxPossession.Location = New System.Drawing.Point(705, 146)
        Me.CheckBoxPossession.Name = "CheckBoxPossession"
        Me.CheckBoxPossession.Size = New System.Drawing.Size(79, 17)
        Me.CheckBoxPossession.TabIndex = 18
        Me.CheckBoxPossession.Text = "Possession"
        Me.CheckBoxPossession.UseVisualStyleBackColor = False
        '
        'CategorieBindingSource
        '
        Me.CategorieBindingSource.DataMember = "Categorie"
        Me.CategorieBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'EtatBindingSource
        '
        Me.EtatBindingSource.DataMember = "Etat"
        Me.EtatBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'CheckBoxPercee
        '
        Me.CheckBoxPercee.AccessibleDescription = "film vu"
        Me.CheckBoxPercee.AccessibleName = "film vu"
        Me.CheckBoxPercee.AutoSize = True
        Me.CheckBoxPercee.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxPercee.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.MonnaieBindingSource, "Percee", True))
        Me.CheckBoxPercee.Location = New System.Drawing.Point(705, 126)
        Me.CheckBoxPercee.Name = "CheckBoxPercee"
        Me.CheckBoxPercee.Size = New System.Drawing.Size(39, 17)
        Me.CheckBoxPercee.TabIndex = 17
        Me.CheckBoxPercee.Text = "Vu"
        Me.CheckBoxPercee.UseVisualStyleBackColor = False
        '
        'CategorieTableAdapter
        '
        Me.CategorieTableAdapter.ClearBeforeFill = True
        '
        'EtatTableAdapter
        '
        Me.EtatTableAdapter.ClearBeforeFill = True
        '
        'TextBoxClasseur
        '
        Me.TextBoxClasseur.AccessibleDescription = "Titre original"
        Me.TextBoxClasseur.AccessibleName = "Titre original"
        Me.TextBoxClasseur.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxClasseur.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Classeur", True))
        Me.TextBoxClasseur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxClasseur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxClasseur.Location = New System.Drawing.Point(222, 186)
        Me.TextBoxClasseur.MaxLength = 200
        Me.TextBoxClasseur.Name = "TextBoxClasseur"
        Me.TextBoxClasseur.Size = New System.Drawing.Size(211, 22)
        Me.TextBoxClasseur.TabIndex = 4
        '
        'ComboBoxCategorie
        '
        Me.ComboBoxCategorie.AccessibleDescription = "Type de Support"
        Me.ComboBoxCategorie.AccessibleName = "Type de Support"
        Me.ComboBoxCategorie.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxCategorie.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCategorie.BackColor = System.Drawing.Color.Moccasin
        Me.ComboBoxCategorie.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.MonnaieBindingSource, "Categorie", True))
        Me.ComboBoxCategorie.DataSource = Me.CategorieBindingSource
        Me.ComboBoxCategorie.DisplayMember = "Categorie"
        Me.ComboBoxCategorie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCategorie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboBoxCategorie.FormattingEnabled = True
        Me.ComboBoxCategorie.Location = New System.Drawing.Point(833, 140)
        Me.ComboBoxCategorie.MaxLength = 200
        Me.ComboBoxCategorie.Name = "ComboBoxCategorie"
        Me.ComboBoxCategorie.Size = New System.Drawing.Size(156, 24)
        Me.ComboBoxCategorie.TabIndex = 19
        Me.ComboBoxCategorie.ValueMember = "Categorie"
        '
        'TextBoxParticularite
        '
        Me.TextBoxParticularite.AccessibleDescription = "Titre du film"
        Me.TextBoxParticularite.AccessibleName = "Titre du film"
        Me.TextBoxParticularite.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.TextBoxParticularite.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Particularite", True))
        Me.TextBoxParticularite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxParticularite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxParticularite.Location = New System.Drawing.Point(222, 96)
        Me.TextBoxParticularite.MaxLength = 200
        Me.TextBoxParticularite.Name = "TextBoxParticularite"
        Me.TextBoxParticularite.Size = New System.Drawing.Size(432, 22)
        Me.TextBoxParticularite.TabIndex = 1
        '
        'TextBoxGraveur
        '
        Me.TextBoxGraveur.AccessibleDescription = "Particularité"
        Me.TextBoxGraveur.AccessibleName = "Particularité"
        Me.TextBoxGraveur.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxGraveur.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Graveur", True))
        Me.TextBoxGraveur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGraveur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxGraveur.Location = New System.Drawing.Point(292, 357)
        Me.TextBoxGraveur.MaxLength = 50
        Me.TextBoxGraveur.Name = "TextBoxGraveur"
        Me.TextBoxGraveur.Size = New System.Drawing.Size(142, 22)
        Me.TextBoxGraveur.TabIndex = 9
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.CustomFormat = "ddMMyyyy"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(797, 187)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(19, 22)
        Me.DateTimePicker1.TabIndex = 18
        Me.DateTimePicker1.Value = New Date(2007, 11, 1, 0, 0, 0, 0)
        '
        'TxtBoxDateAcq
        '
        Me.TxtBoxDateAcq.AccessibleDescription = "Date d'acquisition"
        Me.TxtBoxDateAcq.AccessibleName = "Date d'acquisition"
        Me.TxtBoxDateAcq.BackColor = System.Drawing.Color.Moccasin
        Me.TxtBoxDateAcq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "DateAcquisition", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "", "d"))
        Me.TxtBoxDateAcq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBoxDateAcq.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtBoxDateAcq.Location = New System.Drawing.Point(702, 187)
        Me.TxtBoxDateAcq.Name = "TxtBoxDateAcq"
        Me.TxtBoxDateAcq.Size = New System.Drawing.Size(97, 22)
        Me.TxtBoxDateAcq.TabIndex = 21
        '
        'ValeurEstimeeTextBox
        '
        Me.ValeurEstimeeTextBox.AccessibleDescription = "prix"
        Me.ValeurEstimeeTextBox.AccessibleName = "prix"
        Me.ValeurEstimeeTextBox.BackColor = System.Drawing.Color.Moccasin
        Me.ValeurEstimeeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Valeur estimée", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, ""))
        Me.ValeurEstimeeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValeurEstimeeTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ValeurEstimeeTextBox.Location = New System.Drawing.Point(833, 187)
        Me.ValeurEstimeeTextBox.MaxLength = 10
        Me.ValeurEstimeeTextBox.Name = "ValeurEstimeeTextBox"
        Me.ValeurEstimeeTextBox.Size = New System.Drawing.Size(77, 22)
        Me.ValeurEstimeeTextBox.TabIndex = 22
        '
        'ValTot
        '
        Me.ValTot.ForeColor = System.Drawing.Color.Blue
        Me.ValTot.Name = "ValTot"
        Me.ValTot.Size = New System.Drawing.Size(0, 18)
        '
        'TsUserConnecte
        '
        Me.TsUserConnecte.ForeColor = System.Drawing.Color.Blue
        Me.TsUserConnecte.Name = "TsUserConnecte"
        Me.TsUserConnecte.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(101, 18)
        Me.ToolStripStatusLabel5.Text = "Nombre de lignes"
        '
        'ToolStripNbTotal
        '
        Me.ToolStripNbTotal.ForeColor = System.Drawing.Color.MediumBlue
        Me.ToolStripNbTotal.Name = "ToolStripNbTotal"
        Me.ToolStripNbTotal.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(116, 18)
        Me.ToolStripStatusLabel7.Text = "Nb exemplaires total"
        '
        'ToolStripNbPossede
        '
        Me.ToolStripNbPossede.ForeColor = System.Drawing.Color.MediumBlue
        Me.ToolStripNbPossede.Name = "ToolStripNbPossede"
        Me.ToolStripNbPossede.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(139, 18)
        Me.ToolStripStatusLabel2.Text = "Valeur de la liste affichée "
        '
        'ToolStripTbTotalCollection
        '
        Me.ToolStripTbTotalCollection.ForeColor = System.Drawing.Color.MediumBlue
        Me.ToolStripTbTotalCollection.Name = "ToolStripTbTotalCollection"
        Me.ToolStripTbTotalCollection.Size = New System.Drawing.Size(0, 18)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValTot, Me.TsUserConnecte, Me.ToolStripStatusLabel5, Me.ToolStripNbTotal, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripNbPossede, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel2, Me.ToolStripTbTotalCollection, Me.ToolStripStatusLabel8, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton4, Me.ToolStripStatusLabel1, Me.ToolStripNewVersionDispo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 670)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1014, 23)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 2
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.ToolStripButton8.Size = New System.Drawing.Size(47, 20)
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.ToolStripButton9.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.ToolStripButton4.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripStatusLabel1.Text = "|"
        Me.ToolStripStatusLabel1.Visible = False
        '
        'ToolStripNewVersionDispo
        '
        Me.ToolStripNewVersionDispo.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripNewVersionDispo.IsLink = True
        Me.ToolStripNewVersionDispo.LinkColor = System.Drawing.Color.DarkGreen
        Me.ToolStripNewVersionDispo.Name = "ToolStripNewVersionDispo"
        Me.ToolStripNewVersionDispo.Size = New System.Drawing.Size(166, 18)
        Me.ToolStripNewVersionDispo.Text = "Télécharger la dernière version"
        Me.ToolStripNewVersionDispo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripNewVersionDispo.Visible = False
        '
        'txtboxNbTirages
        '
        Me.txtboxNbTirages.AccessibleDescription = "Acteurs"
        Me.txtboxNbTirages.AccessibleName = "Acteurs"
        Me.txtboxNbTirages.BackColor = System.Drawing.Color.Moccasin
        Me.txtboxNbTirages.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "NbTirage", True))
        Me.txtboxNbTirages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxNbTirages.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtboxNbTirages.Location = New System.Drawing.Point(357, 140)
        Me.txtboxNbTirages.MaxLength = 255
        Me.txtboxNbTirages.Name = "txtboxNbTirages"
        Me.txtboxNbTirages.Size = New System.Drawing.Size(297, 22)
        Me.txtboxNbTirages.TabIndex = 3
        '
        'SequenceBindingSource
        '
        Me.SequenceBindingSource.DataMember = "Sequence"
        Me.SequenceBindingSource.DataSource = Me.MonnaieDBDataSet
        '
        'SequenceTableAdapter
        '
        Me.SequenceTableAdapter.ClearBeforeFill = True
        '
        'TextBoxCommentaires
        '
        Me.TextBoxCommentaires.AccessibleDescription = "Notes personnelles"
        Me.TextBoxCommentaires.AccessibleName = "Notes personnelles"
        Me.TextBoxCommentaires.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxCommentaires.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "CommPerso", True))
        Me.TextBoxCommentaires.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCommentaires.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxCommentaires.Location = New System.Drawing.Point(702, 234)
        Me.TextBoxCommentaires.MaxLength = 4000
        Me.TextBoxCommentaires.Multiline = True
        Me.TextBoxCommentaires.Name = "TextBoxCommentaires"
        Me.TextBoxCommentaires.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommentaires.Size = New System.Drawing.Size(287, 100)
        Me.TextBoxCommentaires.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(699, 217)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(97, 13)
        Me.Label18.TabIndex = 143
        Me.Label18.Text = "Notes personnelles"
        '
        'CheckBoxAacheter
        '
        Me.CheckBoxAacheter.AccessibleDescription = "film à acheter"
        Me.CheckBoxAacheter.AccessibleName = "film à acheter"
        Me.CheckBoxAacheter.AutoSize = True
        Me.CheckBoxAacheter.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxAacheter.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.MonnaieBindingSource, "Aacheter", True))
        Me.CheckBoxAacheter.Location = New System.Drawing.Point(99, 98)
        Me.CheckBoxAacheter.Name = "CheckBoxAacheter"
        Me.CheckBoxAacheter.Size = New System.Drawing.Size(53, 17)
        Me.CheckBoxAacheter.TabIndex = 30
        Me.CheckBoxAacheter.Text = "A voir"
        Me.CheckBoxAacheter.UseVisualStyleBackColor = False
        '
        'CheckBoxPrété
        '
        Me.CheckBoxPrété.AccessibleDescription = "film prété"
        Me.CheckBoxPrété.AccessibleName = "film prété"
        Me.CheckBoxPrété.AutoSize = True
        Me.CheckBoxPrété.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxPrété.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.MonnaieBindingSource, "Prété", True))
        Me.CheckBoxPrété.Location = New System.Drawing.Point(10, 13)
        Me.CheckBoxPrété.Name = "CheckBoxPrété"
        Me.CheckBoxPrété.Size = New System.Drawing.Size(68, 17)
        Me.CheckBoxPrété.TabIndex = 21
        Me.CheckBoxPrété.TabStop = False
        Me.CheckBoxPrété.Text = "film prêté"
        Me.CheckBoxPrété.UseVisualStyleBackColor = False
        '
        'TextBoxDatePret
        '
        Me.TextBoxDatePret.AccessibleDescription = "Date du prêt"
        Me.TextBoxDatePret.AccessibleName = "Date du prêt"
        Me.TextBoxDatePret.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxDatePret.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "PrétéLe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "", "d"))
        Me.TextBoxDatePret.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDatePret.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxDatePret.Location = New System.Drawing.Point(10, 58)
        Me.TextBoxDatePret.Name = "TextBoxDatePret"
        Me.TextBoxDatePret.Size = New System.Drawing.Size(122, 22)
        Me.TextBoxDatePret.TabIndex = 22
        Me.TextBoxDatePret.TabStop = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateTimePicker2.Checked = False
        Me.DateTimePicker2.CustomFormat = "ddMMyyyy"
        Me.DateTimePicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(124, 58)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(26, 22)
        Me.DateTimePicker2.TabIndex = 23
        Me.DateTimePicker2.TabStop = False
        Me.DateTimePicker2.Value = New Date(2007, 11, 1, 0, 0, 0, 0)
        Me.DateTimePicker2.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(11, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 13)
        Me.Label19.TabIndex = 148
        Me.Label19.Text = "Date du prêt"
        Me.Label19.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(220, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 149
        Me.Label20.Text = "Titre original"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(832, 170)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 150
        Me.Label21.Text = "Prix"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(914, 170)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 151
        Me.Label22.Text = "Nb exemplaires"
        '
        'txtLien
        '
        Me.txtLien.AccessibleDescription = "url"
        Me.txtLien.AccessibleName = "url"
        Me.txtLien.BackColor = System.Drawing.Color.Transparent
        Me.txtLien.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtLien.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Poid", True))
        Me.txtLien.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLien.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLien.Location = New System.Drawing.Point(31, 393)
        Me.txtLien.Name = "txtLien"
        Me.txtLien.Size = New System.Drawing.Size(175, 15)
        Me.txtLien.TabIndex = 36
        Me.txtLien.Text = "https://www.editeur.example"
        '
        'TextBoxChemin
        '
        Me.TextBoxChemin.AccessibleDescription = "Chemin du fichier vidéo"
        Me.TextBoxChemin.AccessibleName = "Chemin du fichier vidéo"
        Me.TextBoxChemin.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxChemin.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Chemin", True))
        Me.TextBoxChemin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxChemin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxChemin.Location = New System.Drawing.Point(741, 401)
        Me.TextBoxChemin.MaxLength = 255
        Me.TextBoxChemin.Name = "TextBoxChemin"
        Me.TextBoxChemin.Size = New System.Drawing.Size(244, 22)
        Me.TextBoxChemin.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(741, 386)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Chemin du fichier vidéo"
        '
        'TextBoxRecompense
        '
        Me.TextBoxRecompense.AccessibleDescription = "Récompenses"
        Me.TextBoxRecompense.AccessibleName = "Récompenses"
        Me.TextBoxRecompense.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxRecompense.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Perso5", True))
        Me.TextBoxRecompense.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRecompense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxRecompense.Location = New System.Drawing.Point(502, 401)
        Me.TextBoxRecompense.MaxLength = 200
        Me.TextBoxRecompense.Name = "TextBoxRecompense"
        Me.TextBoxRecompense.Size = New System.Drawing.Size(154, 22)
        Me.TextBoxRecompense.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(500, 386)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Récompense(s)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBoxDatePret)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPrété)
        Me.GroupBox1.Controls.Add(Me.DevisesComboBox)
        Me.GroupBox1.Controls.Add(Me.DevisesLabel)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Location = New System.Drawing.Point(1012, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 134)
        Me.GroupBox1.TabIndex = 159
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'LabelJoursPret
        '
        Me.LabelJoursPret.AutoSize = True
        Me.LabelJoursPret.BackColor = System.Drawing.Color.Transparent
        Me.LabelJoursPret.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.LabelJoursPret.Location = New System.Drawing.Point(910, 98)
        Me.LabelJoursPret.Name = "LabelJoursPret"
        Me.LabelJoursPret.Size = New System.Drawing.Size(99, 13)
        Me.LabelJoursPret.TabIndex = 160
        Me.LabelJoursPret.Text = "Prété depuis x jours"
        '
        'TextBoxEtat
        '
        Me.TextBoxEtat.AccessibleDescription = "Pays"
        Me.TextBoxEtat.AccessibleName = "Pays"
        Me.TextBoxEtat.BackColor = System.Drawing.Color.Moccasin
        Me.TextBoxEtat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxEtat.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MonnaieBindingSource, "Etat", True))
        Me.TextBoxEtat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEtat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBoxEtat.Location = New System.Drawing.Point(223, 401)
        Me.TextBoxEtat.MaxLength = 200
        Me.TextBoxEtat.Name = "TextBoxEtat"
        Me.TextBoxEtat.Size = New System.Drawing.Size(137, 22)
        Me.TextBoxEtat.TabIndex = 12
        '
        'LabelAfficherTout
        '
        Me.LabelAfficherTout.AccessibleDescription = "Afficher tout"
        Me.LabelAfficherTout.AccessibleName = "Afficher tout"
        Me.LabelAfficherTout.AutoSize = True
        Me.LabelAfficherTout.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelAfficherTout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAfficherTout.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelAfficherTout.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelAfficherTout.Location = New System.Drawing.Point(570, 44)
        Me.LabelAfficherTout.Name = "LabelAfficherTout"
        Me.LabelAfficherTout.Size = New System.Drawing.Size(89, 13)
        Me.LabelAfficherTout.TabIndex = 36
        Me.LabelAfficherTout.Text = "Afficher tout"
        Me.LabelAfficherTout.Visible = False
        '
        'pPreview
        '
        Me.pPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.pPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.pPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.pPreview.Document = Me.pDoc
        Me.pPreview.Enabled = True
        Me.pPreview.Icon = CType(resources.GetObject("pPreview.Icon"), System.Drawing.Icon)
        Me.pPreview.Name = "pPreview"
        Me.pPreview.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Silver
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Location = New System.Drawing.Point(185, 91)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 26)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 172
        Me.PictureBox2.TabStop = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupprimerTSMenu, Me.ToolStripMenuItem27, Me.DupliquerTSMenu, Me.DeplacerTSMenu, Me.TransfererTSMenu, Me.ToolStripMenuItem20, Me.RechercherLafficheSurIntrenetToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(249, 126)
        '
        'SupprimerTSMenu
        '
        Me.SupprimerTSMenu.Name = "SupprimerTSMenu"
        Me.SupprimerTSMenu.Size = New System.Drawing.Size(248, 22)
        Me.SupprimerTSMenu.Text = "Supprimer"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(245, 6)
        '
        'DupliquerTSMenu
        '
        Me.DupliquerTSMenu.Name = "DupliquerTSMenu"
        Me.DupliquerTSMenu.Size = New System.Drawing.Size(248, 22)
        Me.DupliquerTSMenu.Text = "Dupliquer"
        '
        'DeplacerTSMenu
        '
        Me.DeplacerTSMenu.Name = "DeplacerTSMenu"
        Me.DeplacerTSMenu.Size = New System.Drawing.Size(248, 22)
        Me.DeplacerTSMenu.Text = "Déplacer (changer le numéro)"
        '
        'TransfererTSMenu
        '
        Me.TransfererTSMenu.Name = "TransfererTSMenu"
        Me.TransfererTSMenu.Size = New System.Drawing.Size(248, 22)
        Me.TransfererTSMenu.Text = "Transférer vers autre vidéothèque"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(245, 6)
        '
        'RechercherLafficheSurIntrenetToolStripMenuItem
        '
        Me.RechercherLafficheSurIntrenetToolStripMenuItem.Name = "RechercherLafficheSurIntrenetToolStripMenuItem"
        Me.RechercherLafficheSurIntrenetToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.RechercherLafficheSurIntrenetToolStripMenuItem.Text = "Rechercher l'affiche sur Internet"
        '
        'RechercherLimageToolStripMenuItem
        '
        Me.RechercherLimageToolStripMenuItem.Name = "RechercherLimageToolStripMenuItem"
        Me.RechercherLimageToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.RechercherLimageToolStripMenuItem.Text = "Rechercher l'image"
        '
        'Accueil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 693)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button_Sup_Image)
        Me.Controls.Add(Me.BtAvers)
        Me.Controls.Add(Me.Button_Paste)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBoxParticularite)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.LabelAfficherTout)
        Me.Controls.Add(Me.TextBoxEtat)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TextBoxRecompense)
        Me.Controls.Add(Me.TextBoxChemin)
        Me.Controls.Add(Me.txtLien)
        Me.Controls.Add(Me.ButtonEditer)
        Me.Controls.Add(Me.txtBoxPosition)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtboxRangee)
        Me.Controls.Add(Me.CheckBoxAacheter)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtBoxPage)
        Me.Controls.Add(Me.TextBoxCommentaires)
        Me.Controls.Add(Me.TextBoxCollecCourante)
        Me.Controls.Add(Me.txtboxNbTirages)
        Me.Controls.Add(Me.MonnaieDataGridView)
        Me.Controls.Add(Me.CouleurComboBox)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.ValeurEstimeeTextBox)
        Me.Controls.Add(Me.TxtBoxDateAcq)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TextBoxGraveur)
        Me.Controls.Add(Me.ComboBoxCategorie)
        Me.Controls.Add(Me.CheckBoxPercee)
        Me.Controls.Add(Me.CheckBoxPossession)
        Me.Controls.Add(Me.txtboxPoid)
        Me.Controls.Add(Me.TxtboxDiametre)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.QuantitéTextBox)
        Me.Controls.Add(Me.IDTextBox)
        Me.Controls.Add(Me.PaysComboBox)
        Me.Controls.Add(Me.MatièreComboBox)
        Me.Controls.Add(Me.NotesTextBox)
        Me.Controls.Add(Me.MonnaieBindingNavigator)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.Controls.Add(Me.PaysLabel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.EpoqueLabel)
        Me.Controls.Add(Me.NotesLabel)
        Me.Controls.Add(Me.MatièreLabel)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBoxClasseur)
        Me.Controls.Add(Me.LabelJoursPret)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.AversPictureBox)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureSite)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(IDLabel)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Name = "Accueil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ma Vidéothèque"
        Me.MenuPrincipal.ResumeLayout(False)
        Me.MenuPrincipal.PerformLayout()
        CType(Me.MonnaieBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MonnaieBindingNavigator.ResumeLayout(False)
        Me.MonnaieBindingNavigator.PerformLayout()
        CType(Me.MonnaieBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonnaieDBDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaysBindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DevisesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MatièreBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MatièreBindingSource.Sort = "Matière"
        CType(Me.CouleurBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonnaieDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DevisesBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaysBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AversPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaysBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorieBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EtatBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.SequenceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
