'A stand-in until its issue writes the form: only the members its callers use.
Public Class Options
    Inherits System.Windows.Forms.Form
    Friend WithEvents TabControl1 As New System.Windows.Forms.TabControl
End Class
