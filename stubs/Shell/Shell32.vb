' Stand-in for shell32's ShellExecute (Windows only): hands the address or file to xdg-open.
Public Module Shell32
    ' Returns a value above 32 when the opener started, as ShellExecute does, else 2, as for a file or
    ' folder that does not exist.
    Public Function ShellExecute(ByVal hwnd As Object, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As Object, ByVal lpDirectory As Object, ByVal nShowCmd As Integer) As Integer
        Dim adresse As Uri = Nothing
        Dim estFichier As Boolean = Not Uri.TryCreate(lpFile, UriKind.Absolute, adresse) OrElse adresse.IsFile
        If estFichier AndAlso Not IO.File.Exists(lpFile) AndAlso Not IO.Directory.Exists(lpFile) Then Return 2
        Try
            Process.Start(New ProcessStartInfo("xdg-open", """" & lpFile & """") With {.UseShellExecute = False})
            Return 42
        Catch ex As Exception
            Return 2
        End Try
    End Function
End Module
