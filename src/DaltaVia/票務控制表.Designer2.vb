' Declares the designer half of a Windows Forms window: its controls as WithEvents fields, a
' DataSet, two integer fields and Excel interop references, plus construction and disposal. The
' constructor runs InitializeComponent before anything else uses the controls. Dispose releases
' the designer's component container before the base form.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Excel

Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 開票金額_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents 退票_撤票取消_bt As System.Windows.Forms.Button
    Friend WithEvents 狀態_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents 不計票況_bt As System.Windows.Forms.Button
    Friend WithEvents 作帳日期_tb As System.Windows.Forms.TextBox
    Friend WithEvents 出納日期_tb As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents 批量操作_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 全部取消_bt As System.Windows.Forms.Button
    Friend WithEvents 全部選擇_bt As System.Windows.Forms.Button

    Private ReadOnly ds As New DataSet
    Private N1 As Integer
    Private N2 As Integer

    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Cleanup runs only when disposing is True, and components is skipped if no container
            ' was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
