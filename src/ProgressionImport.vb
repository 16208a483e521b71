'A stand-in until its issue writes the form: only the members its callers use.
Public Class ProgressionImport
    Inherits System.Windows.Forms.Form
    Friend WithEvents Lb As New System.Windows.Forms.Label
    Friend WithEvents LabelPourcent As New System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As New System.Windows.Forms.ProgressBar
End Class
