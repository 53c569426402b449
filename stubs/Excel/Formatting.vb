' Stands in for Microsoft Excel's formatting objects (font, borders, fill, page setup, window).
' The print code sets them; they keep what is set and none of it goes into the written files.
Public Class Font
    Public Property Name As Object
    Public Property Size As Object
    Public Property Bold As Object
    Public Property Strikethrough As Object
    Public Property Superscript As Object
    Public Property Subscript As Object
    Public Property OutlineFont As Object
    Public Property Shadow As Object
    Public Property Underline As Object
    Public Property ThemeColor As Object
    Public Property TintAndShade As Object
    Public Property ThemeFont As Object
End Class

Public Class Border
    Public Property LineStyle As Object
    Public Property ColorIndex As Object
    Public Property TintAndShade As Object
    Public Property Weight As Object
End Class

Public Class Interior
    Public Property Pattern As Object
    Public Property PatternColorIndex As Object
    Public Property PatternTintAndShade As Object
    Public Property ThemeColor As Object
    Public Property TintAndShade As Object
End Class

Public Class Window
    Public Property DisplayGridlines As Object
    Public Property FreezePanes As Object
End Class

Public Class PageSetup
    Public Property PrintArea As Object
    Public Property PrintTitleRows As Object
    Public Property PrintTitleColumns As Object
    Public Property LeftHeader As Object
    Public Property CenterHeader As Object
    Public Property RightHeader As Object
    Public Property LeftFooter As Object
    Public Property CenterFooter As Object
    Public Property RightFooter As Object
    Public Property LeftMargin As Object
    Public Property RightMargin As Object
    Public Property TopMargin As Object
    Public Property BottomMargin As Object
    Public Property HeaderMargin As Object
    Public Property FooterMargin As Object
    Public Property PrintHeadings As Object
    Public Property PrintGridlines As Object
    Public Property PrintQuality As Object
    Public Property CenterHorizontally As Object
    Public Property CenterVertically As Object
    Public Property Draft As Object
    Public Property FirstPageNumber As Object
    Public Property BlackAndWhite As Object
    ''' <summary>
    ''' Any value is kept; Excel accepts only False or a percentage from 10 to 400, and
    ''' FitToPagesWide and FitToPagesTall apply only when Zoom is False.
    ''' </summary>
    Public Property Zoom As Object
    Public Property FitToPagesWide As Object
    Public Property FitToPagesTall As Object
    Public Property OddAndEvenPagesHeaderFooter As Object
    Public Property DifferentFirstPageHeaderFooter As Object
    Public Property ScaleWithDocHeaderFooter As Object
    Public Property AlignMarginsHeaderFooter As Object
    Public ReadOnly Property EvenPage As New Page
    Public ReadOnly Property FirstPage As New Page
End Class

Public Class Page
    Public ReadOnly Property LeftHeader As New HeaderFooter
    Public ReadOnly Property CenterHeader As New HeaderFooter
    Public ReadOnly Property RightHeader As New HeaderFooter
    Public ReadOnly Property LeftFooter As New HeaderFooter
    Public ReadOnly Property CenterFooter As New HeaderFooter
    Public ReadOnly Property RightFooter As New HeaderFooter
End Class

Public Class HeaderFooter
    Public Property Text As Object
End Class
