'A stand-in until its issue writes the form: only the members its callers use.
Public Class MiseAjour
    Inherits System.Windows.Forms.Form
End Class
