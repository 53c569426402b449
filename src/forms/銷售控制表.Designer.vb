' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 銷售控制表
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.Location = New System.Drawing.Point(12, 12)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.開始日期_dtp)
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.Location = New System.Drawing.Point(12, 40)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.結束日期_dtp)
        '
        '銷售控制表
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "銷售控制表"
        Me.Text = "銷售控制表"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 開始日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 結束日期_dtp As System.Windows.Forms.DateTimePicker
End Class
End Namespace
