Imports Collec.MonnaieDBDataSetTableAdapters

' The data layer as the program calls it, on a database made from the shipped schema.
Public Class DonneesTests

    ''' <summary>
    ''' Joins the Particularite value of each row, sorted, so the assertions do not depend on the
    ''' order a query returns its rows. An empty table gives an empty string.
    ''' </summary>
    Private Shared Function Titres(t As DataTable) As String
        Return String.Join(",", t.Rows.Cast(Of DataRow)().Select(Function(r) r("Particularite").ToString()).OrderBy(Function(s) s))
    End Function

    <Fact>
    Public Sub LesFillByGardentLeursCorrespondancesDansUneCollection()
        ' Film 3 is in collection B and repeats Alien's field values. Any filter below that leaked
        ' outside collection "A" would therefore add "Alien bis" to the result.
        Using b As New BaseTemporaire()
            b.Film(1, "A", "Alien", pays:="Adultes", genre:="SF", possession:=1, vu:=1, annee:="1979", support:="DVD", realisateur:="Scott", acteurs:="Weaver", appreciation:="Culte", etat:="USA")
            b.Film(2, "A", "Brazil", pays:="Tous publics", genre:="Comédie", possession:=0, vu:=0, annee:="1985", support:="VHS", realisateur:="Gilliam", acteurs:="Pryce", appreciation:="Bon", etat:="UK")
            b.Film(3, "B", "Alien bis", pays:="Adultes", genre:="SF", possession:=1, vu:=1, annee:="1979", support:="DVD", realisateur:="Scott", acteurs:="Weaver", appreciation:="Culte", etat:="USA")
            Dim a = b.Monnaie()
            Dim ds As New Collec.MonnaieDBDataSet()
            Dim t = ds.Monnaie
            ' The same table is filled again and again. Each Fill must leave only its own rows in
            ' it, or the single-title results further down would still hold earlier rows.
            a.FillByCOLLECTYPE(t, "A") : Assert.Equal("Alien,Brazil", Titres(t))
            a.FillByAll(t) : Assert.Equal("Alien,Alien bis,Brazil", Titres(t))
            ' The test expects the country filter to ignore case: "adultes" finds the row stored
            ' as "Adultes".
            a.FillByPays(t, "adultes", "A") : Assert.Equal("Alien", Titres(t))
            a.FillByTheme(t, "Comédie", "A") : Assert.Equal("Brazil", Titres(t))
            ' The argument is a LIKE pattern with % wildcards. The value given to Film as
            ' realisateur is what this column matches, as the Diametre check in the insert test
            ' also shows.
            a.FillByDiametre(t, "%Gill%", "A") : Assert.Equal("Brazil", Titres(t))
            a.FillByPossession(t, "1", "A") : Assert.Equal("Alien", Titres(t))
            a.FillByCategorie(t, "VHS", "A") : Assert.Equal("Brazil", Titres(t))
            ' "%ali%" keeps Alien, whose title has "Ali" with a capital, so the match ignores
            ' case. Brazil holds no "ali" at all.
            a.FillByParticularite(t, "%ali%", "A") : Assert.Equal("Alien", Titres(t))
            ' Brazil is the only A row with "0" in both its possession and vu values.
            a.FillByDouble(t, "0", "A") : Assert.Equal("Brazil", Titres(t))
            a.FillByAnnee(t, "1979", "A") : Assert.Equal("Alien", Titres(t))
            ' With every pattern at % and both numeric pairs at "0" and "1", both A rows pass. The
            ' last argument is always the collection.
            a.FillByRequeteComplexe(t, "%", "0", "1", "%", "%", "%", "0", "1", "%", "%", "%", "A") : Assert.Equal("Alien,Brazil", Titres(t))
            ' Narrowing the first pair to "1" and "1" and adding patterns that only Alien's fields
            ' meet leaves one row. Alien bis meets them too but sits in collection B.
            a.FillByRequeteComplexe(t, "%U%", "1", "1", "SF", "%", "1979", "0", "1", "%Weav%", "%", "%", "A") : Assert.Equal("Alien", Titres(t))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateInsereModifieEtSupprimeDesLignes()
        Using b As New BaseTemporaire()
            b.Film(1, "A", "Alien")
            b.Film(2, "A", "Brazil")
            Dim a = b.Monnaie()
            Dim ds As New Collec.MonnaieDBDataSet()
            a.FillByCOLLECTYPE(ds.Monnaie, "A")
            ' Rows.Find looks rows up by the table's primary key, so the new row needs a Seq that
            ' is not already in use.
            Dim nouvelle = ds.Monnaie.NewRow()
            nouvelle("Seq") = 3 : nouvelle("COL_TYPE") = "A" : nouvelle("Particularite") = "Casablanca"
            ds.Monnaie.Rows.Add(nouvelle)
            Dim alien = ds.Monnaie.Rows.Find(1)
            alien("Particularite") = "Alien, le huitième passager" : alien("DateAcquisition") = New Date(2021, 3, 4, 10, 20, 30) : alien("Pays") = DBNull.Value
            ds.Monnaie.Rows.Find(2).Delete()
            ' One insert (Casablanca), one modification (Alien) and one delete (Brazil) make 3
            ' affected rows.
            Assert.Equal(3, a.Update(ds.Monnaie))
            ' The stored rows change again: their original values (NULL text, dates) must match.
            Dim casa = ds.Monnaie.Rows.Find(3)
            casa("Notes") = "noir et blanc"
            alien("Epoque") = "Culte"
            ' The DataSet overload sends the Monnaie changes: one modified row each for Casablanca
            ' and Alien, so 2.
            Assert.Equal(2, a.Update(ds))
            Dim relu As New Collec.MonnaieDBDataSet()
            a.FillByCOLLECTYPE(relu.Monnaie, "A")
            Assert.Equal("Alien, le huitième passager,Casablanca", Titres(relu.Monnaie))
            Assert.Equal(New Date(2021, 3, 4, 10, 20, 30), relu.Monnaie.Rows.Find(1)("DateAcquisition"))
            ' Casablanca never got a date, so its date reads back as DBNull, not as a default
            ' date.
            Assert.Equal(DBNull.Value, relu.Monnaie.Rows.Find(3)("DateAcquisition"))
            Assert.Equal("noir et blanc", relu.Monnaie.Rows.Find(3)("Notes"))
            relu.Monnaie.Rows.Find(3).Delete()
            ' Select with DataViewRowState.Deleted hands over only the deleted row. Sending that
            ' one row removes Casablanca and leaves Alien alone in the table.
            Assert.Equal(1, a.Update(relu.Monnaie.Select("", "", DataViewRowState.Deleted)))
            Assert.Equal(1, a.CountDeMonnaie())
        End Using
    End Sub

    <Fact>
    Public Sub LesSequencesSontTenuesParCollection()
        Using b As New BaseTemporaire()
            Dim s = b.Sequence()
            ' MaxSeq returns a nullable value. For a collection with no sequence it has no value,
            ' and ToString then gives "".
            Assert.Equal("", s.MaxSeq("Films").ToString())
            s.CreerNewCollection(0, "Films", "")
            s.CreerNewCollection(0, "Séries", "")
            ' "films" in lower case updates the sequence of "Films", so collection names match
            ' without regard to case.
            s.MettreAJourSequence(7, "films")
            Assert.Equal(7, s.MaxSeq("Films").Value)
            Assert.Equal(0, s.MaxSeq("Séries").Value)
            ' The new name comes first and the old one last. Afterwards the old name has no
            ' sequence, and the new one keeps the value 0.
            s.RenommerSequence("Téléfilms", "", "Séries")
            Assert.Equal("", s.MaxSeq("Séries").ToString())
            Assert.Equal(0, s.MaxSeq("Téléfilms").Value)
            s.DeleteCollec("Films")
            Dim ds As New Collec.MonnaieDBDataSet()
            s.Fill(ds.Sequence)
            ' Filling after Dispose still works. Two fills into the same table still give a single
            ' row, so the second fill adds no duplicate.
            s.Dispose()
            s.Fill(ds.Sequence)
            Assert.Equal("Téléfilms", ds.Sequence.Rows.Cast(Of DataRow)().Single()("COL_TYPE"))
        End Using
    End Sub

    <Fact>
    Public Sub LesRequetesDeCollectionComptentInserentEtRenomment()
        Using b As New BaseTemporaire()
            Dim a = b.Monnaie()
            ' Every field is passed as text, Seq included ("1"). Only the date goes as a Date; the
            ' _2SansDate variant takes one argument fewer.
            a.InsertDepuisExcel_1("1", "A", "Alien", "Adultes", "DVD", "SF", "USA", "Résumé", "Weaver", "Bluray", "Culte", "Scott", "Alien", "1", "1", New Date(2020, 5, 6), "10", "1979", "lien", "117", "O'Bannon", "Oscar")
            a.InsertDepuisExcel_2SansDate("2", "A", "Brazil", "Tous publics", "VHS", "Comédie", "UK", "", "Pryce", "", "Bon", "Gilliam", "Brazil", "1", "0", "12", "1985", "", "132", "Stoppard", "")
            b.Film(5, "B", "Casablanca")
            Assert.Equal(3, a.CountDeMonnaie())
            Assert.Equal(2, a.CountCollecType("A"))
            ' ScalarQuery returns an Object. Converted with CInt, it gives the same count as
            ' CountCollecType.
            Assert.Equal(2, CInt(a.ScalarQuery("A")))
            Assert.Equal(1, a.SeqExist(2, "A"))
            Dim ds As New Collec.MonnaieDBDataSet()
            a.FillByCOLLECTYPE(ds.Monnaie, "A")
            Assert.Equal(New Date(2020, 5, 6), ds.Monnaie.Rows.Find(1)("DateAcquisition"))
            Assert.Equal("Gilliam", ds.Monnaie.Rows.Find(2)("Diametre"))
            ' The new collection name comes before the old one.
            a.RenommerCollection("C", "A")
            Assert.Equal(0, a.CountCollecType("A"))
            Assert.Equal(2, a.CountCollecType("C"))
            a.DeleteCollection("C")
            Assert.Equal(1, a.CountDeMonnaie())
            ' The adapter still answers queries after Dispose.
            a.Dispose()
            Assert.Equal(1, a.CountCollecType("B"))
        End Using
    End Sub
End Class
