'A stand-in until its issue writes the class: only the members its callers use.
Public Class DataGridViewPrinter
    Public Sub New(ByVal grille As DataGridView, ByVal document As Drawing.Printing.PrintDocument, ByVal centrer As Boolean, ByVal avecTitre As Boolean, ByVal titre As String, ByVal policeTitre As Font, ByVal couleurTitre As Color, ByVal avecPagination As Boolean)
    End Sub

    Public Function DrawDataGridView(ByVal g As Graphics, ByVal taillePolice As Single) As Boolean
        Return False
    End Function
End Class
