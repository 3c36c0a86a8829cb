' Stand-in for Microsoft.Office.Interop.Excel (no Excel on this machine): the enums the program uses, with Excel's values.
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

Public Enum XlColorIndex
    xlColorIndexAutomatic = -4105
    xlColorIndexNone = -4142
End Enum

Public Enum XlHAlign
    xlHAlignCenter = -4108
    xlHAlignCenterAcrossSelection = 7
    xlHAlignDistributed = -4117
    xlHAlignFill = 5
    xlHAlignGeneral = 1
    xlHAlignJustify = -4130
    xlHAlignLeft = -4131
    xlHAlignRight = -4152
End Enum

Public Enum XlVAlign
    xlVAlignBottom = -4107
    xlVAlignCenter = -4108
    xlVAlignDistributed = -4117
    xlVAlignJustify = -4130
    xlVAlignTop = -4160
End Enum

Public Enum XlUnderlineStyle
    xlUnderlineStyleDouble = -4119
    xlUnderlineStyleDoubleAccounting = 5
    xlUnderlineStyleNone = -4142
    xlUnderlineStyleSingle = 2
    xlUnderlineStyleSingleAccounting = 4
End Enum

Public Enum XlPageOrientation
    xlPortrait = 1
    xlLandscape = 2
End Enum

Public Enum XlSaveAsAccessMode
    xlNoChange = 1
    xlShared = 2
    xlExclusive = 3
End Enum
