Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Collec

' The loan form behind the "Prêter" button and the enlarged poster.
Public Class PretEtAfficheTests

    <Fact>
    Public Sub UnFilmPreteAUnNouvelEmprunteurPuisRendu()
        ' Appli.Lancer runs the body against the main form; each handler queued in Appli.Reponses
        ' is given the next form or message box shown, in order, so it must be queued before the
        ' click that opens it. Appli.Messages records a shown form by its type name and a message
        ' box as "title|text".
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Alien")
                         ' Anne heads the borrowers' list: the return must not leave her name on Brazil.
                         f.DevisesComboBox.Text = "Anne"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         AccueilTests.Saisir(f, "Brazil")
                         ' The first ButtonPreter click comes with no borrower typed and raises
                         ' the "Indiquez l'emprunteur" message. The second, with a borrower and a
                         ' date ten days back, completes the loan. BeginInvoke delays both clicks
                         ' until the modal dialog's loop is running.
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(
                             Sub()
                                 Dim p = CType(frm, Preter)
                                 p.ButtonPreter.PerformClick()
                                 p.ComboBox1.Text = "Paul"
                                 p.DateTimePicker1.Value = Today.AddDays(-10)
                                 p.ButtonPreter.PerformClick()
                             End Sub))
                         Appli.Messages.Clear()
                         f.Button4.PerformClick()
                         Assert.Equal({"Preter", "Prêter le film|Indiquez l'emprunteur"}, Appli.Messages)
                         Assert.Equal("Retour prêt", f.Button4.Text)
                         ' Key 2 is Brazil, the second record typed in this fresh base.
                         Dim brazil = AccueilTests.Lignes(f).Rows.Find(2)
                         Assert.Equal(1, brazil("Prété"))
                         Assert.Equal("Paul", brazil("Devises"))
                         Assert.Equal(Today.AddDays(-10), brazil("PrétéLe"))
                         ' A borrower not yet known is also added to the Devises table, the list
                         ' the combo box offers.
                         Assert.Contains(f.MonnaieDBDataSet.Devises.Rows.Cast(Of DataRow)(), Function(r) r("Devises") = "Paul")
                         ' Leaving the record and coming back recomputes LabelJoursPret from the
                         ' loan date: Today minus 10 gives 10 days.
                         f.BindingNavigatorMovePreviousItem.PerformClick()
                         f.BindingNavigatorMoveNextItem.PerformClick()
                         Assert.Equal("Prété depuis 10 jours", f.LabelJoursPret.Text)

                         ' The button now reads "Retour prêt". Clicking it asks for confirmation,
                         ' answered Yes, and the return clears the flag, the borrower and the
                         ' date.
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.Button4.PerformClick()
                         Assert.Equal("Prêter", f.Button4.Text)
                         brazil = AccueilTests.Lignes(f).Rows.Find(2)
                         Assert.Equal(0, brazil("Prété"))
                         Assert.Equal("", brazil("Devises").ToString())
                         Assert.Equal(DBNull.Value, brazil("PrétéLe"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LAfficheAgrandieMontreLImageDeLaFiche()
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Alien")
                         ' A plain red 40×50 bitmap lets the enlarged view be checked by its size
                         ' and its centre pixel (20, 25).
                         Dim affiche As New Bitmap(40, 50)
                         Graphics.FromImage(affiche).Clear(Color.Red)
                         f.AversPictureBox.Image = affiche
                         f.SAVE_IMAGE = True
                         f.MonnaieBindingNavigatorSaveItem.PerformClick()
                         AccueilTests.Saisir(f, "Brazil")
                         ' Going back from the new Brazil record to Alien reloads the poster saved
                         ' with Alien.
                         f.BindingNavigatorMovePreviousItem.PerformClick()
                         Dim vue As Bitmap = Nothing
                         Dim remplit As Boolean
                         ' Captures the image and whether the box fills the client area in Zoom
                         ' mode, then closes the window so the click below returns.
                         Appli.Reponses.Enqueue(Sub(frm)
                                                    Dim boite = CType(frm, ImageJaquette).PictureBox1
                                                    vue = boite.Image
                                                    remplit = boite.Size = frm.ClientSize AndAlso boite.SizeMode = PictureBoxSizeMode.Zoom
                                                    frm.Close()
                                                End Sub)
                         Appli.Attendre()
                         Assert.True(f.PictureBox1.Visible)
                         ' PictureBox has no PerformClick, so the protected Control.OnClick is
                         ' invoked through reflection to raise its Click event.
                         GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.PictureBox1, {EventArgs.Empty})
                         Assert.Equal(New Size(40, 50), vue.Size)
                         Assert.Equal(Color.Red.ToArgb(), vue.GetPixel(20, 25).ToArgb())
                         Assert.True(remplit)
                     End Sub)
    End Sub
End Class
