' Part of a Windows Forms window that builds its controls when constructed, frees its component
' container on disposal, and keeps data sets, integer fields and Excel object references for the
' rest of the class.
Imports Microsoft.Office.Interop

Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Dim ds As New DataSet
    Dim ds1 As New DataSet
    Dim ds2 As New DataSet
    Dim EDR As Integer = 0
    Dim N1 As Integer
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its resources even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
