' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 現金收支單申請
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.未核准的現金收支單_rb = New System.Windows.Forms.RadioButton()
        Me.作廢的現金收支單_rb = New System.Windows.Forms.RadioButton()
        Me.已核准的現金收支單_rb = New System.Windows.Forms.RadioButton()
        Me.收支單號_tb = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        '未核准的現金收支單_rb
        '
        Me.未核准的現金收支單_rb.Location = New System.Drawing.Point(12, 12)
        Me.未核准的現金收支單_rb.Name = "未核准的現金收支單_rb"
        Me.未核准的現金收支單_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.未核准的現金收支單_rb)
        '
        '作廢的現金收支單_rb
        '
        Me.作廢的現金收支單_rb.Location = New System.Drawing.Point(12, 40)
        Me.作廢的現金收支單_rb.Name = "作廢的現金收支單_rb"
        Me.作廢的現金收支單_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.作廢的現金收支單_rb)
        '
        '已核准的現金收支單_rb
        '
        Me.已核准的現金收支單_rb.Location = New System.Drawing.Point(12, 68)
        Me.已核准的現金收支單_rb.Name = "已核准的現金收支單_rb"
        Me.已核准的現金收支單_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.已核准的現金收支單_rb)
        '
        '收支單號_tb
        '
        Me.收支單號_tb.Location = New System.Drawing.Point(12, 96)
        Me.收支單號_tb.Name = "收支單號_tb"
        Me.收支單號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.收支單號_tb)
        '
        '現金收支單申請
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "現金收支單申請"
        Me.Text = "現金收支單申請"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 未核准的現金收支單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 作廢的現金收支單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 已核准的現金收支單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 收支單號_tb As System.Windows.Forms.TextBox
End Class
End Namespace
