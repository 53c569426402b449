' Form that runs designer setup on construction and, on disposal, frees designer components before
' base cleanup; each instance creates fourteen separate empty datasets.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項

    Private ReadOnly ds, ds1, ds2, ds3, ds4, ds5, ds6, ds7, ds8, ds9, ds10, ds11, ds12, ds13 As New System.Data.DataSet

    ReadOnly 列高 As Integer = 35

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
            ' In Finally, so base cleanup still runs if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
