' Stand-in for shell32's ShellExecute (Windows only): hands the address or file to xdg-open.
Public Module Shell32
    ' Returns a value above 32 when the opener started, as ShellExecute does, else 2.
    Public Function ShellExecute(ByVal hwnd As Object, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As Object, ByVal lpDirectory As Object, ByVal nShowCmd As Integer) As Integer
        Try
            Process.Start(New ProcessStartInfo("xdg-open", """" & lpFile & """") With {.UseShellExecute = False})
            Return 42
        Catch ex As Exception
            Return 2
        End Try
    End Function
End Module
