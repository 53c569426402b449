' Partial Windows Forms class holding the form's designer-side members: disposal of the components
' container, the menu items, separators and button that raise events, three DataSets, Excel
' interop handles and two integer counters. The constructor calls InitializeComponent so the
' controls exist before the form is used.
Imports Microsoft.Office.Interop
Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form dispose even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 修改存檔ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 列印單據ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 列印產品標籤ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' With As New, each of the three variables gets its own DataSet.
    ''' </summary>
    Dim ds, ds1, ds2 As New DataSet

    ''' <summary>
    ''' Val returns a Double zero here, which is stored as Integer 0.
    ''' </summary>
    Dim EDR As Integer = Val("0")
    Dim ESTR As String

    Dim HHJJ As String
    ''' <summary>
    ''' These Excel references start as Nothing.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    Dim N1 As Integer = Val("0")

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
