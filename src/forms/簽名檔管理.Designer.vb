' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 簽名檔管理
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.圖檔編號_tb = New System.Windows.Forms.TextBox()
        Me.簽名檔持有人_cb = New System.Windows.Forms.ComboBox()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        '圖檔編號_tb
        '
        Me.圖檔編號_tb.Location = New System.Drawing.Point(12, 12)
        Me.圖檔編號_tb.Name = "圖檔編號_tb"
        Me.圖檔編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.圖檔編號_tb)
        '
        '簽名檔持有人_cb
        '
        Me.簽名檔持有人_cb.Location = New System.Drawing.Point(12, 40)
        Me.簽名檔持有人_cb.Name = "簽名檔持有人_cb"
        Me.簽名檔持有人_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.簽名檔持有人_cb)
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(12, 68)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.檔案名稱_tb)
        '
        '簽名檔管理
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "簽名檔管理"
        Me.Text = "簽名檔管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 圖檔編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 簽名檔持有人_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 檔案名稱_tb As System.Windows.Forms.TextBox
End Class
End Namespace
