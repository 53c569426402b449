Imports Microsoft.Office.Interop
Namespace DaltaVia
Partial Public Class 票務控制表
    Inherits Form
#Region "EXCEL_FINISH"


#End Region
End Class
End Namespace
