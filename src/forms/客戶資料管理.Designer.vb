' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 客戶資料管理
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.只顯示35筆資料_ch = New System.Windows.Forms.CheckBox()
        Me.編號_tb = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        '只顯示35筆資料_ch
        '
        Me.只顯示35筆資料_ch.Location = New System.Drawing.Point(12, 12)
        Me.只顯示35筆資料_ch.Name = "只顯示35筆資料_ch"
        Me.只顯示35筆資料_ch.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.只顯示35筆資料_ch)
        '
        '編號_tb
        '
        Me.編號_tb.Location = New System.Drawing.Point(12, 40)
        Me.編號_tb.Name = "編號_tb"
        Me.編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.編號_tb)
        '
        '客戶資料管理
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "客戶資料管理"
        Me.Text = "客戶資料管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 只顯示35筆資料_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 編號_tb As System.Windows.Forms.TextBox
End Class
End Namespace
