' Stand-in for Excel's COM interop (Microsoft.Office.Interop.Excel and Microsoft.Office.Core):
' the enumerations the program passes to it.
Option Strict On
Option Explicit On

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>Which edge of a range a border is for.</summary>
    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    ''' <summary>The line of a border.</summary>
    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDashDot = 4
        xlDashDotDot = 5
        xlDot = -4118
        xlDouble = -4119
        xlSlantDashDot = 13
        xlLineStyleNone = -4142
    End Enum

    ''' <summary>Vertical alignment (its centre value is also the horizontal centre, -4108).</summary>
    Public Enum XlVAlign
        xlVAlignBottom = -4107
        xlVAlignCenter = -4108
        xlVAlignDistributed = -4117
        xlVAlignJustify = -4130
        xlVAlignTop = -4160
    End Enum

End Namespace

Namespace Global.Microsoft.Office.Core

    ''' <summary>Office's three-state Boolean.</summary>
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
        msoTriStateMixed = -2
        msoTriStateToggle = -3
    End Enum

End Namespace
