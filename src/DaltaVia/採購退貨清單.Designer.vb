Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 採購退貨清單
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when called from the finalizer, where other managed objects must
            ' not be touched; components stays Nothing if the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle and controls even if
            ' disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields hook Handles clauses to whichever control is assigned, so reassigning one
    ''' moves its event handlers too.
    ''' </summary>
    Friend WithEvents 列印退貨單_bt As Button
    Friend WithEvents 非當天日期_ch As CheckBox
    Friend WithEvents 供應商交期_dtp As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents 總金額_tb As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents 採購下單_dtp As DateTimePicker
    Friend WithEvents Label19 As Label
    Friend WithEvents 選擇_tb As TextBox
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents 供應商編號_cb As ComboBox
    Friend WithEvents 供應商_cb As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 付款方式_tb As TextBox
    Friend WithEvents 公司電話2_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 統編_tb As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents 郵號2_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents 地址2_tb As TextBox
    Friend WithEvents 郵號1_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 地址1_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 傳真1_tb As TextBox
    Friend WithEvents 公司電話1_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 供應商_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents 彙總_dgv As DataGridView
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 重新整理ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 列印退貨單ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents 單號查詢_bt As Button
    Friend WithEvents 列印產品標籤ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' ReadOnly fixes only the reference; the DataSet contents can still be filled or cleared.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim N1 As Integer

    ''' <summary>
    ''' InitializeComponent must run before any control is used; until then every WithEvents field
    ''' below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
