Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 系統執行檔版本管理
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.資料庫版本號_lb = New System.Windows.Forms.Label()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.版本號_tb = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        '資料庫版本號_lb
        '
        Me.資料庫版本號_lb.AutoSize = True
        Me.資料庫版本號_lb.BackColor = System.Drawing.SystemColors.Control
        Me.資料庫版本號_lb.Location = New System.Drawing.Point(4, 3)
        Me.資料庫版本號_lb.Name = "資料庫版本號_lb"
        Me.資料庫版本號_lb.Size = New System.Drawing.Size(158, 16)
        Me.資料庫版本號_lb.TabIndex = 647
        Me.資料庫版本號_lb.Text = "資料庫版本號 : 2018110801"
        '
        '修改_bt
        '
        Me.修改_bt.BackgroundImage = My.Resources.Resources.SAVER
        Me.修改_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.修改_bt.Location = New System.Drawing.Point(164, 2)
        Me.修改_bt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(43, 43)
        Me.修改_bt.TabIndex = 641
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(4, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 640
        Me.Label3.Text = "版本號"
        '
        '版本號_tb
        '
        Me.版本號_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.版本號_tb.Location = New System.Drawing.Point(50, 20)
        Me.版本號_tb.Margin = New System.Windows.Forms.Padding(5)
        Me.版本號_tb.Name = "版本號_tb"
        Me.版本號_tb.Size = New System.Drawing.Size(112, 23)
        Me.版本號_tb.TabIndex = 639
        '
        '系統執行檔版本管理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(210, 47)
        Me.Controls.Add(Me.資料庫版本號_lb)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.版本號_tb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "系統執行檔版本管理"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系統執行檔版本管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 資料庫版本號_lb As Label
    Friend WithEvents 修改_bt As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents 版本號_tb As TextBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
End Namespace
