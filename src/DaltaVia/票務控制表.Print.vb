Imports System.Data.OleDb

Imports Microsoft.Office.Interop
Namespace DaltaVia
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

#Region "欄位"
#End Region
#Region "Excel功能列印鍵"
#End Region

    ''' <summary>
    ''' Adds a blank worksheet to the given workbook and returns it; with no arguments, Excel
    ''' inserts it before the active sheet.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function
End Class
End Namespace
