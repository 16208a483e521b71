Public Class ProgressionImport

    ''' <summary>Under Mono, a form's Refresh does not paint its labels: the import calls it at each row.</summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        LabelEtat.Refresh()
        LabelPourcent.Refresh()
    End Sub
End Class
