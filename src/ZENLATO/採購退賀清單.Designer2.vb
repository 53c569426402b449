' Declares the controls and shared state of a Windows Forms window with supplier details, order
' dates, a document number, a total, detail and summary grids and print buttons. The constructor
' builds the window, Dispose releases its component container, and two data sets plus Excel
' application, workbook and worksheet references are fields that the class's other members share.
Imports Microsoft.Office.Interop

Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 採購退賀清單
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose(True) call, and the Nothing
            ' check covers a form that has no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, these fields attach any Handles-declared handlers whenever a control is
    ''' assigned to them.
    ''' </summary>
    Friend WithEvents 單號查詢_bt As Button
    Friend WithEvents 列印產品標籤_bt As Button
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
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer

    ''' <summary>
    ''' ReadOnly fixes only which DataSet object the field refers to, so its tables can still be
    ''' filled and cleared.
    ''' </summary>
    ReadOnly ds1 As New DataSet
    ReadOnly ds2 As New DataSet
    ''' <summary>
    ''' These Excel references hold Nothing until some member of the class assigns them.
    ''' </summary>
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet
    Private N1 As Integer
End Class
End Namespace
