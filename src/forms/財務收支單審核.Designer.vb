' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 財務收支單審核
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.未核准的營運成本收支單_rb = New System.Windows.Forms.RadioButton()
        Me.作廢的營運成本收支單_rb = New System.Windows.Forms.RadioButton()
        Me.收支單號_tb = New System.Windows.Forms.TextBox()
        Me.驗證碼_tb = New System.Windows.Forms.TextBox()
        Me.圖片編碼_tb = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        '未核准的營運成本收支單_rb
        '
        Me.未核准的營運成本收支單_rb.Location = New System.Drawing.Point(12, 12)
        Me.未核准的營運成本收支單_rb.Name = "未核准的營運成本收支單_rb"
        Me.未核准的營運成本收支單_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.未核准的營運成本收支單_rb)
        '
        '作廢的營運成本收支單_rb
        '
        Me.作廢的營運成本收支單_rb.Location = New System.Drawing.Point(12, 40)
        Me.作廢的營運成本收支單_rb.Name = "作廢的營運成本收支單_rb"
        Me.作廢的營運成本收支單_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.作廢的營運成本收支單_rb)
        '
        '收支單號_tb
        '
        Me.收支單號_tb.Location = New System.Drawing.Point(12, 68)
        Me.收支單號_tb.Name = "收支單號_tb"
        Me.收支單號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.收支單號_tb)
        '
        '驗證碼_tb
        '
        Me.驗證碼_tb.Location = New System.Drawing.Point(12, 96)
        Me.驗證碼_tb.Name = "驗證碼_tb"
        Me.驗證碼_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.驗證碼_tb)
        '
        '圖片編碼_tb
        '
        Me.圖片編碼_tb.Location = New System.Drawing.Point(12, 124)
        Me.圖片編碼_tb.Name = "圖片編碼_tb"
        Me.圖片編碼_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.圖片編碼_tb)
        '
        '財務收支單審核
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "財務收支單審核"
        Me.Text = "財務收支單審核"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 未核准的營運成本收支單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 作廢的營運成本收支單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 收支單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 驗證碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents 圖片編碼_tb As System.Windows.Forms.TextBox
End Class
End Namespace
