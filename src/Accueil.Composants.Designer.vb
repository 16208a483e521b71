Partial Class Accueil
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImporterDepuisExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripSeparator
    Friend WithEvents ImporterDepuisOpenOfficeCalcToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GénérerFichierImageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripSeparator
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents MaVidéothèqueProToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripSeparator
    Friend WithEvents AffichesEnMosaïqueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripMenuItem17 As ToolStripSeparator
    Friend WithEvents RéappliquerDerniertriMulticolonneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EncyclocineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CompacterLaBaseDeDonnéesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As ToolStripSeparator
    Friend WithEvents Button_Sup_Image As Button
    Friend WithEvents BtAvers As Button
    Friend WithEvents Button_Paste As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem24 As ToolStripMenuItem
    Friend WithEvents CollerLimageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupprimerLimageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button3 As Button
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents SupprimerTSMenu As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As ToolStripSeparator
    Friend WithEvents DupliquerTSMenu As ToolStripMenuItem
    Friend WithEvents DeplacerTSMenu As ToolStripMenuItem
    Friend WithEvents TransfererTSMenu As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As ToolStripSeparator
    Friend WithEvents QuestionsFréquentesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As ToolStripSeparator
    Friend WithEvents RechercherLafficheSurIntrenetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RechercherLimageToolStripMenuItem As ToolStripMenuItem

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
    Friend WithEvents Acteurs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdministrationDesDonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AperçuAvantImpressionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CategorieBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CheckBoxPercee As System.Windows.Forms.CheckBox
    Friend WithEvents Classification As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CopierDansLaBibliothèqueCouranteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DateTableAdapter As Collec.MonnaieDBDataSetTableAdapters.DateTableAdapter
    Friend WithEvents DevisesLabel As System.Windows.Forms.Label
    Friend WithEvents Duree As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DéplacerDansUneAutreVidéothèqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EtatBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ExporterVersExcelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExporterVersOpenOfficeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Lien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MatièreLabel As System.Windows.Forms.Label
    Friend WithEvents Nbexemplaires As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents PaysBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents PaysBindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents PaysLabel As System.Windows.Forms.Label
    Friend WithEvents PaysToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreteA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreteLe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prété As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Realisateur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RenommerUneVidéothèqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenuméroterLaFicheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SQLQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableauRécapitulatifToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxRecompense As System.Windows.Forms.TextBox
    Friend WithEvents TitreOriginal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToutRenuméroterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypeSupport As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VérifierNouvelleVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtboxRangee As System.Windows.Forms.TextBox
End Class
