' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 採購退貨申請
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.供應商編號_cb = New System.Windows.Forms.ComboBox()
        Me.依供應商排序_ch = New System.Windows.Forms.CheckBox()
        Me.物料關鍵字_tb = New System.Windows.Forms.TextBox()
        Me.頁碼_cb = New System.Windows.Forms.ComboBox()
        Me.倉庫編號_tb = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(12, 12)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.單據編號_tb)
        '
        '供應商編號_cb
        '
        Me.供應商編號_cb.Location = New System.Drawing.Point(12, 40)
        Me.供應商編號_cb.Name = "供應商編號_cb"
        Me.供應商編號_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.供應商編號_cb)
        '
        '依供應商排序_ch
        '
        Me.依供應商排序_ch.Location = New System.Drawing.Point(12, 68)
        Me.依供應商排序_ch.Name = "依供應商排序_ch"
        Me.依供應商排序_ch.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.依供應商排序_ch)
        '
        '物料關鍵字_tb
        '
        Me.物料關鍵字_tb.Location = New System.Drawing.Point(12, 96)
        Me.物料關鍵字_tb.Name = "物料關鍵字_tb"
        Me.物料關鍵字_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.物料關鍵字_tb)
        '
        '頁碼_cb
        '
        Me.頁碼_cb.Location = New System.Drawing.Point(12, 124)
        Me.頁碼_cb.Name = "頁碼_cb"
        Me.頁碼_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.頁碼_cb)
        '
        '倉庫編號_tb
        '
        Me.倉庫編號_tb.Location = New System.Drawing.Point(12, 152)
        Me.倉庫編號_tb.Name = "倉庫編號_tb"
        Me.倉庫編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.倉庫編號_tb)
        '
        '採購退貨申請
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "採購退貨申請"
        Me.Text = "採購退貨申請"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 單據編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 供應商編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 依供應商排序_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 物料關鍵字_tb As System.Windows.Forms.TextBox
    Friend WithEvents 頁碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 倉庫編號_tb As System.Windows.Forms.TextBox
End Class
End Namespace
