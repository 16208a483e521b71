' Temporary: the Excel types the build needs until stubs/Excel lands.
Namespace Global.Microsoft.Office.Interop.Excel
    Public Class Application
        Public Visible As Boolean, UserControl As Boolean, Workbooks As Object
    End Class
    Public Class ApplicationClass
        Inherits Application
    End Class
    Public Class Workbook
        Public ActiveSheet As Object
    End Class
    Public Class Worksheet
        Public Cells As Object, Rows As Object, Columns As Object, Shapes As Object
        Public Function Range(a As Object) As Object
            Return Nothing
        End Function
    End Class
    Public Enum XlBordersIndex
        xlEdgeLeft = 7
        xlEdgeTop
        xlEdgeBottom
        xlEdgeRight
    End Enum
    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum
    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum
End Namespace
Namespace Global.Microsoft.Office.Core
    Public Enum MsoTriState
        msoFalse = 0
        msoCTrue = 1
    End Enum
End Namespace
