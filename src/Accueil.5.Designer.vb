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
End Class
