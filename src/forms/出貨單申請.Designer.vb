' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 出貨單申請
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.依供應商排序_ch = New System.Windows.Forms.CheckBox()
        Me.物料關鍵字_tb = New System.Windows.Forms.TextBox()
        Me.頁碼_cb = New System.Windows.Forms.ComboBox()
        Me.倉庫編號_tb = New System.Windows.Forms.TextBox()
        Me.未完全出貨的單據_rb = New System.Windows.Forms.RadioButton()
        Me.已完全出貨的單據_rb = New System.Windows.Forms.RadioButton()
        Me.未組裝完成的單據_rb = New System.Windows.Forms.RadioButton()
        Me.客戶公司_tb = New System.Windows.Forms.TextBox()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.郵號_tb = New System.Windows.Forms.TextBox()
        Me.店面地址_tb = New System.Windows.Forms.TextBox()
        Me.送貨地址_tb = New System.Windows.Forms.TextBox()
        Me.手機_tb = New System.Windows.Forms.TextBox()
        Me.電話_tb = New System.Windows.Forms.TextBox()
        Me.傳真_tb = New System.Windows.Forms.TextBox()
        Me.客戶編號_cb = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(12, 12)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.單據編號_tb)
        '
        '依供應商排序_ch
        '
        Me.依供應商排序_ch.Location = New System.Drawing.Point(12, 40)
        Me.依供應商排序_ch.Name = "依供應商排序_ch"
        Me.依供應商排序_ch.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.依供應商排序_ch)
        '
        '物料關鍵字_tb
        '
        Me.物料關鍵字_tb.Location = New System.Drawing.Point(12, 68)
        Me.物料關鍵字_tb.Name = "物料關鍵字_tb"
        Me.物料關鍵字_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.物料關鍵字_tb)
        '
        '頁碼_cb
        '
        Me.頁碼_cb.Location = New System.Drawing.Point(12, 96)
        Me.頁碼_cb.Name = "頁碼_cb"
        Me.頁碼_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.頁碼_cb)
        '
        '倉庫編號_tb
        '
        Me.倉庫編號_tb.Location = New System.Drawing.Point(12, 124)
        Me.倉庫編號_tb.Name = "倉庫編號_tb"
        Me.倉庫編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.倉庫編號_tb)
        '
        '未完全出貨的單據_rb
        '
        Me.未完全出貨的單據_rb.Location = New System.Drawing.Point(12, 152)
        Me.未完全出貨的單據_rb.Name = "未完全出貨的單據_rb"
        Me.未完全出貨的單據_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.未完全出貨的單據_rb)
        '
        '已完全出貨的單據_rb
        '
        Me.已完全出貨的單據_rb.Location = New System.Drawing.Point(12, 180)
        Me.已完全出貨的單據_rb.Name = "已完全出貨的單據_rb"
        Me.已完全出貨的單據_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.已完全出貨的單據_rb)
        '
        '未組裝完成的單據_rb
        '
        Me.未組裝完成的單據_rb.Location = New System.Drawing.Point(12, 208)
        Me.未組裝完成的單據_rb.Name = "未組裝完成的單據_rb"
        Me.未組裝完成的單據_rb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.未組裝完成的單據_rb)
        '
        '客戶公司_tb
        '
        Me.客戶公司_tb.Location = New System.Drawing.Point(12, 236)
        Me.客戶公司_tb.Name = "客戶公司_tb"
        Me.客戶公司_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.客戶公司_tb)
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(12, 264)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.統編_tb)
        '
        '郵號_tb
        '
        Me.郵號_tb.Location = New System.Drawing.Point(12, 292)
        Me.郵號_tb.Name = "郵號_tb"
        Me.郵號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.郵號_tb)
        '
        '店面地址_tb
        '
        Me.店面地址_tb.Location = New System.Drawing.Point(12, 320)
        Me.店面地址_tb.Name = "店面地址_tb"
        Me.店面地址_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.店面地址_tb)
        '
        '送貨地址_tb
        '
        Me.送貨地址_tb.Location = New System.Drawing.Point(12, 348)
        Me.送貨地址_tb.Name = "送貨地址_tb"
        Me.送貨地址_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.送貨地址_tb)
        '
        '手機_tb
        '
        Me.手機_tb.Location = New System.Drawing.Point(12, 376)
        Me.手機_tb.Name = "手機_tb"
        Me.手機_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.手機_tb)
        '
        '電話_tb
        '
        Me.電話_tb.Location = New System.Drawing.Point(12, 404)
        Me.電話_tb.Name = "電話_tb"
        Me.電話_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.電話_tb)
        '
        '傳真_tb
        '
        Me.傳真_tb.Location = New System.Drawing.Point(12, 432)
        Me.傳真_tb.Name = "傳真_tb"
        Me.傳真_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.傳真_tb)
        '
        '客戶編號_cb
        '
        Me.客戶編號_cb.Location = New System.Drawing.Point(12, 460)
        Me.客戶編號_cb.Name = "客戶編號_cb"
        Me.客戶編號_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.客戶編號_cb)
        '
        '出貨單申請
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "出貨單申請"
        Me.Text = "出貨單申請"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 單據編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 依供應商排序_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 物料關鍵字_tb As System.Windows.Forms.TextBox
    Friend WithEvents 頁碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 倉庫編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 未完全出貨的單據_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 已完全出貨的單據_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 未組裝完成的單據_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 客戶公司_tb As System.Windows.Forms.TextBox
    Friend WithEvents 統編_tb As System.Windows.Forms.TextBox
    Friend WithEvents 郵號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 店面地址_tb As System.Windows.Forms.TextBox
    Friend WithEvents 送貨地址_tb As System.Windows.Forms.TextBox
    Friend WithEvents 手機_tb As System.Windows.Forms.TextBox
    Friend WithEvents 電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 傳真_tb As System.Windows.Forms.TextBox
    Friend WithEvents 客戶編號_cb As System.Windows.Forms.ComboBox
End Class
End Namespace
