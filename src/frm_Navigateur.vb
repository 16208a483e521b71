'A stand-in until its issue writes the form: only the members its callers use.
Public Class frm_Navigateur
    Inherits System.Windows.Forms.Form
    Public ADRESSE_A_LANCER As String
End Class
