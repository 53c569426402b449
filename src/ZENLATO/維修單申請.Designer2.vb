' Declares the form's teardown, its designer component container, and fields for three datasets,
' Excel interop handles, a string and two integer counters; the constructor only builds the
' controls.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Threading

Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base disposal even if releasing components throws.
        Try
            ' Components are released only on an explicit Dispose call.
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
    ''' ReadOnly fixes each DataSet reference, but its tables can still be filled or cleared.
    ''' </summary>
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ReadOnly ds2 As New DataSet
    Dim HHJJ As String
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim EDR As Integer = 0
    Dim ESTR As String
    Dim N1 As Integer = 0

    ''' <summary>
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
