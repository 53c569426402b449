' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 車輛保養紀錄表
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.車牌號碼_cb = New System.Windows.Forms.ComboBox()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.里程數_nud = New System.Windows.Forms.NumericUpDown()
        Me.SuspendLayout()
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(12, 12)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.檔案名稱_tb)
        '
        '車牌號碼_cb
        '
        Me.車牌號碼_cb.Location = New System.Drawing.Point(12, 40)
        Me.車牌號碼_cb.Name = "車牌號碼_cb"
        Me.車牌號碼_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.車牌號碼_cb)
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(12, 68)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.流水號_tb)
        '
        '里程數_nud
        '
        Me.里程數_nud.Location = New System.Drawing.Point(12, 96)
        Me.里程數_nud.Name = "里程數_nud"
        Me.里程數_nud.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.里程數_nud)
        '
        '車輛保養紀錄表
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "車輛保養紀錄表"
        Me.Text = "車輛保養紀錄表"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 檔案名稱_tb As System.Windows.Forms.TextBox
    Friend WithEvents 車牌號碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 流水號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 里程數_nud As System.Windows.Forms.NumericUpDown
End Class
End Namespace
