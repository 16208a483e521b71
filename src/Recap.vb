'A stand-in until its issue writes the form: only the members its callers use.
Public Class Recap
    Inherits System.Windows.Forms.Form
    Friend WithEvents ButtonPlus As New System.Windows.Forms.Button
    Friend WithEvents ButtonMoins As New System.Windows.Forms.Button
End Class
