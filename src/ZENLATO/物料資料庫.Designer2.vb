' Declares the designer-side half of a Windows Forms form class. It holds the form's controls as
' WithEvents fields, six read-only DataSets, counters, a file name and Excel interop object
' references. The constructor calls InitializeComponent, and the Dispose override releases the
' components container before letting the base form dispose itself.
Imports System.ComponentModel

Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 物料資料庫
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events, and assigning a
    ''' new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents 資料刪除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 停用_ch As CheckBox
    Friend WithEvents 啟用_ch As CheckBox
    Friend WithEvents 全部_ch As CheckBox
    Friend WithEvents 刪除物料_bt As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer
    Friend WithEvents 物料清單1_dgv As DataGridView
    Friend WithEvents 廠商有賣_dgv As DataGridView
    Friend WithEvents 廠商關鍵字_bt As Button
    Friend WithEvents 供應商_cb As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents 供應商_tb As TextBox
    Friend WithEvents 供應商編號_cb As ComboBox
    Friend WithEvents 資料退回_bt As Button
    Friend WithEvents 資料加入_bt As Button
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 廠商有賣1_dgv As DataGridView

    ''' <summary>
    ''' ReadOnly fixes each DataSet reference for the form's lifetime, but its tables and rows can
    ''' still change.
    ''' </summary>
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ReadOnly ds2 As New DataSet
    ReadOnly ds3 As New DataSet
    ReadOnly ds4 As New DataSet
    ReadOnly ds5 As New DataSet

    Dim EDR As Integer  '檔案筆數
    Dim N As Integer    '迴圈計數

    Dim ESTR As String

    Dim file_name As String '檔案名稱

    '設定Excel檔物件
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, where managed objects such as the
            ' components container must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
