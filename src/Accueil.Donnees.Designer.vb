Partial Class Accueil
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents FichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouveauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnregistrerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÀproposdeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExporterVersExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiseÀJourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonnaieDBDataSet As Collec.MonnaieDBDataSet
    Friend WithEvents MonnaieBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MonnaieTableAdapter As Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter
    Friend WithEvents MonnaieBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MonnaieBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PaysComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DevisesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MatièreComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CouleurComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MonnaieDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents PaysBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PaysTableAdapter As Collec.MonnaieDBDataSetTableAdapters.PaysTableAdapter
    Friend WithEvents DevisesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DevisesTableAdapter As Collec.MonnaieDBDataSetTableAdapters.DevisesTableAdapter
    Friend WithEvents DevisesBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MatièreBindingSource As BindingSource
    Friend WithEvents MatièreTableAdapter As Collec.MonnaieDBDataSetTableAdapters.MatièreTableAdapter
    Friend WithEvents CouleurBindingSource As BindingSource
    Friend WithEvents CouleurTableAdapter As Collec.MonnaieDBDataSetTableAdapters.CouleurTableAdapter
End Class
