' Stand-in for OpenOffice Calc reached through COM (the "com.sun.star.ServiceManager" object):
' CreateObject("com.sun.star.ServiceManager") finds this class by its ProgId and everything after
' is reached late-bound. Documents are held in memory; a new one is shown in a plain window,
' and a file:/// URL loads an .xlsx (through ClosedXML) or an .ods file.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices

Namespace TableurCom

    ''' <summary>The entry point: creates the desktop and the structures the program fills in.</summary>
    <ComVisible(True), ProgId("com.sun.star.ServiceManager")>
    Public Class ServiceManager
        Private Shared ReadOnly _bureau As New Desktop()

        Public Sub New()
        End Sub

        ''' <summary>"com.sun.star.frame.Desktop" gives the (only) desktop; an unknown service, Nothing.</summary>
        Public Function createInstance(ServiceName As String) As Object
            If ServiceName = "com.sun.star.frame.Desktop" Then Return _bureau
            Return Nothing
        End Function

        ''' <summary>An empty BorderLine, TableBorder or PropertyValue; any other name throws.</summary>
        Public Function Bridge_GetStruct(StructName As String) As Object
            Select Case StructName
                Case "com.sun.star.table.BorderLine" : Return New BorderLine()
                Case "com.sun.star.table.TableBorder" : Return New TableBorder()
                Case "com.sun.star.beans.PropertyValue" : Return New PropertyValue()
                Case Else : Throw New COMException("Structure inconnue : " & StructName)
            End Select
        End Function
    End Class

    ''' <summary>Loads documents.</summary>
    Public Class Desktop
        Friend Sub New()
        End Sub

        ''' <summary>"private:factory/scalc" gives a new, empty document with one sheet;
        ''' "file:///path" reads an .xlsx or .ods file. The document is shown in a window unless
        ''' the arguments hold Hidden = True; a window that the program hides before the next
        ''' pass of the message loop never shows. A missing file, or one that is not a
        ''' spreadsheet, throws.</summary>
        Public Function loadComponentFromURL(URL As String, TargetFrameName As String, SearchFlags As Integer, Arguments As Object) As Object
            Dim document As SpreadsheetDocument
            If URL.StartsWith("private:factory/scalc", StringComparison.OrdinalIgnoreCase) Then
                document = New SpreadsheetDocument("Sans nom")
                document.Feuilles.Ajouter("Feuille1")
            ElseIf URL.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then
                document = LectureClasseur.Charger(CheminDepuisUrl(URL))
            Else
                Throw New COMException("URL non prise en charge : " & URL)
            End If
            If Not Masque(Arguments) Then document.Fenetre.MontrerBientot()
            Return document
        End Function

        ''' <summary>file:///C:/a/b.ods -> C:/a/b.ods ; file:///home/a/b.ods or file:////home/a/b.ods -> /home/a/b.ods.
        ''' %xx escapes are decoded only when the raw path does not exist.</summary>
        Private Shared Function CheminDepuisUrl(url As String) As String
            Dim reste = url.Substring("file:".Length).TrimStart("/"c, "\"c)
            Dim chemin = If(reste.Length >= 2 AndAlso reste(1) = ":"c, reste, "/" & reste)
            If Not File.Exists(chemin) AndAlso chemin.Contains("%") Then
                Dim decode = Uri.UnescapeDataString(chemin)
                If File.Exists(decode) Then chemin = decode
            End If
            Return chemin
        End Function

        Private Shared Function Masque(arguments As Object) As Boolean
            Dim liste = TryCast(arguments, Array)
            If liste Is Nothing Then Return False
            For Each element In liste
                Dim p = TryCast(element, PropertyValue)
                If p IsNot Nothing AndAlso String.Equals(p.Name, "Hidden", StringComparison.OrdinalIgnoreCase) AndAlso p.Value IsNot Nothing Then
                    Return Convert.ToBoolean(p.Value)
                End If
            Next
            Return False
        End Function
    End Class

    ''' <summary>com.sun.star.table.BorderLine (widths in 1/100 mm, colour 0xRRGGBB).</summary>
    Public Class BorderLine
        Public Color As Integer
        Public InnerLineWidth As Integer
        Public OuterLineWidth As Integer
        Public LineDistance As Integer

        Friend Function Copie() As BorderLine
            Return DirectCast(MemberwiseClone(), BorderLine)
        End Function
    End Class

    ''' <summary>com.sun.star.table.TableBorder: the lines around and inside a cell range.</summary>
    Public Class TableBorder
        Public TopLine, BottomLine, LeftLine, RightLine, HorizontalLine, VerticalLine As BorderLine
        Public IsTopLineValid, IsBottomLineValid, IsLeftLineValid, IsRightLineValid As Boolean
        Public IsHorizontalLineValid, IsVerticalLineValid, IsDistanceValid As Boolean
        Public Distance As Integer

        ''' <summary>UNO structures are values: a cell keeps its own copy.</summary>
        Friend Function Copie() As TableBorder
            Dim c = DirectCast(MemberwiseClone(), TableBorder)
            c.TopLine = TopLine?.Copie() : c.BottomLine = BottomLine?.Copie()
            c.LeftLine = LeftLine?.Copie() : c.RightLine = RightLine?.Copie()
            c.HorizontalLine = HorizontalLine?.Copie() : c.VerticalLine = VerticalLine?.Copie()
            Return c
        End Function
    End Class

    ''' <summary>com.sun.star.beans.PropertyValue, for the load arguments.</summary>
    Public Class PropertyValue
        Public Name As String
        Public Handle As Integer
        Public Value As Object
        Public State As Integer
    End Class

End Namespace
