Public Class ChoixSite

    ' One button per entry of the toolbar's site drop-down, in its order, with its name and image.
    Private Sub ChoixSite_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim boutons() As Button = {Button1, Button2, Button3, Button4}
        For i = 0 To boutons.Length - 1
            Dim entree As ToolStripItem = Accueil.BindingNavigatorAddNewItem.DropDownItems(i)
            boutons(i).Tag = entree
            boutons(i).Text = entree.Text
            boutons(i).Image = entree.Image
        Next
    End Sub

    ' The chosen site opens as its toolbar entry does (block list, then the browser).
    Private Sub Site_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Me.Hide()
        CType(sender.Tag, ToolStripItem).PerformClick()
        Me.Close()
    End Sub
End Class
