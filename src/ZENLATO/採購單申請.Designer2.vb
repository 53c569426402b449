' Holds the form's designer controls, three DataSets, counters and Excel interop handles, and
' builds and disposes the form.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents 關鍵字查詢_bt As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer
    Friend WithEvents 指定廠商_ch As CheckBox

    ''' <summary>
    ''' ReadOnly fixes each DataSet reference for the form's lifetime, but its tables and rows can
    ''' still be filled and changed.
    ''' </summary>
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ReadOnly ds2 As New DataSet
    Dim EDR As Integer = 0
    Dim ESTR As String
    Dim N1 As Integer
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not during finalization, and only
            ' when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base form still releases its own resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
