Imports Microsoft.Office.Interop

Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 一般月_ch As CheckBox
    Friend WithEvents 會計月_ch As CheckBox
    Friend WithEvents 下個月_bt As Button
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents 票務清單_dgv As DataGridView
    Friend WithEvents Label21 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents 批量操作_ch As CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer

    ''' <summary>
    ''' ReadOnly fixes which DataSet the form holds for its whole lifetime; its tables can still be
    ''' cleared and refilled.
    ''' </summary>
    Private ReadOnly ds As New DataSet

    Dim N1, N2 As Integer
    ''' <summary>
    ''' These are declared without New, so they stay Nothing until Excel objects are assigned to
    ''' them.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    ''' <summary>
    ''' InitializeComponent creates every control above, so no control may be used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, and then the managed components must not
            ' be touched. The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed when components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
