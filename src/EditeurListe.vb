''' <summary>
''' An editor of one of the lists behind Accueil's combo boxes (one text column named like its
''' table): adds a value, deletes one that no record uses, and asks Accueil to reload its list.
''' </summary>
Public MustInherit Class EditeurListe

    Private ReadOnly Table As String
    Private ReadOnly Adaptateur As MonnaieDBDataSetTableAdapters.ListeTableAdapter

    Protected Sub New(table As String, titre As String, libelle As String, longueur As Integer, adaptateur As MonnaieDBDataSetTableAdapters.ListeTableAdapter)
        InitializeComponent()
        Me.Table = table
        Me.Adaptateur = adaptateur
        Me.Text = titre
        Label1.Text = libelle
        TextBox1.MaxLength = longueur
        ListBox1.DisplayMember = table
        ListeBindingSource.DataMember = table
        ListeBindingSource.Sort = table
    End Sub

    ' Deletes the value when no record uses it (the Supprimer_*_Non_Utilise function of the list).
    Protected MustOverride Function Supprimer(valeur As String) As Boolean

    ' Sets the RECHARGER_* flag of the list, so that Accueil_Activated reloads it.
    Protected MustOverride Sub Recharger()

    Private Sub EditeurListe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Adaptateur.Connection.ConnectionString = Accueil.CNXSTRING
        Adaptateur.Fill(MonnaieDBDataSet.Tables(Table))
        TextBox1.Text = ""
    End Sub

    Private Sub ButtonAjouter_Click(sender As Object, e As EventArgs) Handles ButtonAjouter.Click
        If Accueil.AjouterValeurListe(Table, TextBox1.Text) Then
            Recharger()
            Adaptateur.Fill(MonnaieDBDataSet.Tables(Table))
            TextBox1.Text = ""
        End If
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Only a value that no record uses goes: the others stay, with a message.
    ''' </summary>
    Private Sub ButtonSupprimer_Click(sender As Object, e As EventArgs) Handles ButtonSupprimer.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        If Supprimer(ListBox1.Text) Then
            Recharger()
            Adaptateur.Fill(MonnaieDBDataSet.Tables(Table))
        Else
            MsgBox("« " & ListBox1.Text & " » est utilisé par au moins une fiche : il ne peut pas être supprimé.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub
End Class
