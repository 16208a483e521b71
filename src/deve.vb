Public Class deve

    ' Stores the code and hands it on; only the program's own checks judge it.
    Private Sub ButtonValider_Click(sender As Object, e As EventArgs) Handles ButtonValider.Click
        Dim code As String = Trim(TextBoxCode.Text)
        If code = "" Then
            MsgBox("Veuillez saisir le code d'activation.", MsgBoxStyle.Information, "Déverrouillage")
            Exit Sub
        End If

        ' Record 4 of mxdes.te (15-byte records) is read by Accueil_Load at each start.
        Dim F As Integer = FreeFile()
        FileOpen(F, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\System\mxdes.te", OpenMode.Random, , , 15)
        FilePut(F, code, 4)
        FileClose(F)

        ' Accueil_Activated checks the code with the machine's number, computed as ContacterAuteur does.
        Dim PON As Double = GetSetting("Ulong", "ListItem", "PON", "0")
        Accueil.AC = Math.Abs(Int(Math.Cos(PON) * 1000000000)) + 4138003975
        Accueil.AR = code

        MsgBox("Le code d'activation sera vérifié au prochain démarrage du logiciel.", MsgBoxStyle.Information, "Déverrouillage")
        Me.Close()
    End Sub
End Class
