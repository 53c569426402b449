' Stands in for Microsoft Excel's enumerations: the members the program uses, with Excel's values.
Public Enum XlWindowState
    xlMaximized = -4137
    xlMinimized = -4140
End Enum

Public Enum Constants
    xlAutomatic = -4105
    xlBoth = 1
    xlCenter = -4108
    xlContext = -5002
    xlLeft = -4131
    xlNone = -4142
End Enum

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
End Enum

Public Enum XlBorderWeight
    xlThin = 2
    xlMedium = -4138
End Enum

Public Enum XlUnderlineStyle
    xlUnderlineStyleNone = -4142
End Enum

Public Enum XlThemeColor
    xlThemeColorLight1 = 2
    xlThemeColorAccent1 = 5
End Enum

Public Enum XlThemeFont
    xlThemeFontNone = 0
End Enum
