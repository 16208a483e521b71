Imports System.Drawing.Printing

' Stands in for the PrintDocument of Windows, whose printing Mono makes through libgdiplus and CUPS
' with two faults: on its PostScript pages text is placed as if the page unit were the point while
' shapes use the page unit (1/100 inch), and its print and preview dialogs leave their print
' controller on the document, so that a print after a preview goes to the preview and a preview
' after a print to the printer. Here each page is drawn in points scaled by 0.72, where text and
' shapes agree (libgdiplus then draws text at 72 % of its size), and the document takes back its
' own controller after each run.
Public Class DocumentImpression
    Inherits PrintDocument

    Public Sub New()
        PrintController = New Controleur()
    End Sub

    ' Mono calls the controller's OnEndPrint after this one: the controller is given back then.
    Protected Overrides Sub OnEndPrint(e As PrintEventArgs)
        MyBase.OnEndPrint(e)
        PrintController = New Retour(PrintController)
    End Sub

    Private Class Controleur
        Inherits StandardPrintController

        Public Overrides Function OnStartPage(document As PrintDocument, e As PrintPageEventArgs) As Graphics
            Dim g As Graphics = MyBase.OnStartPage(document, e)
            g.ResetTransform()
            g.PageUnit = GraphicsUnit.Point
            g.ScaleTransform(0.72F, 0.72F)
            Return g
        End Function
    End Class

    Private Class Retour
        Inherits PrintController

        Private ReadOnly Precedent As PrintController

        Public Sub New(precedent As PrintController)
            Me.Precedent = precedent
        End Sub

        Public Overrides Sub OnEndPrint(document As PrintDocument, e As PrintEventArgs)
            Precedent.OnEndPrint(document, e)
            document.PrintController = New Controleur()
        End Sub
    End Class
End Class
