'A stand-in until its issue writes the form: only the members its callers use.
Public Class Form_chargement_Webview2
    Inherits System.Windows.Forms.Form
End Class
