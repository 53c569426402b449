' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 供應商資料管理
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.編號_tb = New System.Windows.Forms.TextBox()
        Me.公司_tb = New System.Windows.Forms.TextBox()
        Me.簡稱_tb = New System.Windows.Forms.TextBox()
        Me.負責人_tb = New System.Windows.Forms.TextBox()
        Me.負責人電話_tb = New System.Windows.Forms.TextBox()
        Me.公司電話1_tb = New System.Windows.Forms.TextBox()
        Me.公司電話2_tb = New System.Windows.Forms.TextBox()
        Me.傳真1_tb = New System.Windows.Forms.TextBox()
        Me.傳真2_tb = New System.Windows.Forms.TextBox()
        Me.地址1_tb = New System.Windows.Forms.TextBox()
        Me.郵號1_tb = New System.Windows.Forms.TextBox()
        Me.地址2_tb = New System.Windows.Forms.TextBox()
        Me.郵號2_tb = New System.Windows.Forms.TextBox()
        Me.聯絡人1_tb = New System.Windows.Forms.TextBox()
        Me.聯1電話_tb = New System.Windows.Forms.TextBox()
        Me.聯1MAIL_tb = New System.Windows.Forms.TextBox()
        Me.聯1LINE_tb = New System.Windows.Forms.TextBox()
        Me.聯絡人2_tb = New System.Windows.Forms.TextBox()
        Me.聯2電話_tb = New System.Windows.Forms.TextBox()
        Me.聯2MAIL_tb = New System.Windows.Forms.TextBox()
        Me.聯2LINE_tb = New System.Windows.Forms.TextBox()
        Me.聯絡人3_tb = New System.Windows.Forms.TextBox()
        Me.聯3電話_tb = New System.Windows.Forms.TextBox()
        Me.聯3MAIL_tb = New System.Windows.Forms.TextBox()
        Me.聯3LINE_tb = New System.Windows.Forms.TextBox()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.請款日_nud = New System.Windows.Forms.NumericUpDown()
        Me.票據日_nud = New System.Windows.Forms.NumericUpDown()
        Me.折扣_nud = New System.Windows.Forms.NumericUpDown()
        Me.稅率_nud = New System.Windows.Forms.NumericUpDown()
        Me.幣別_cb = New System.Windows.Forms.ComboBox()
        Me.備註_tb = New System.Windows.Forms.TextBox()
        Me.外貿_ch = New System.Windows.Forms.CheckBox()
        Me.停用_ch = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        '編號_tb
        '
        Me.編號_tb.Location = New System.Drawing.Point(12, 12)
        Me.編號_tb.Name = "編號_tb"
        Me.編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.編號_tb)
        '
        '公司_tb
        '
        Me.公司_tb.Location = New System.Drawing.Point(12, 40)
        Me.公司_tb.Name = "公司_tb"
        Me.公司_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.公司_tb)
        '
        '簡稱_tb
        '
        Me.簡稱_tb.Location = New System.Drawing.Point(12, 68)
        Me.簡稱_tb.Name = "簡稱_tb"
        Me.簡稱_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.簡稱_tb)
        '
        '負責人_tb
        '
        Me.負責人_tb.Location = New System.Drawing.Point(12, 96)
        Me.負責人_tb.Name = "負責人_tb"
        Me.負責人_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.負責人_tb)
        '
        '負責人電話_tb
        '
        Me.負責人電話_tb.Location = New System.Drawing.Point(12, 124)
        Me.負責人電話_tb.Name = "負責人電話_tb"
        Me.負責人電話_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.負責人電話_tb)
        '
        '公司電話1_tb
        '
        Me.公司電話1_tb.Location = New System.Drawing.Point(12, 152)
        Me.公司電話1_tb.Name = "公司電話1_tb"
        Me.公司電話1_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.公司電話1_tb)
        '
        '公司電話2_tb
        '
        Me.公司電話2_tb.Location = New System.Drawing.Point(12, 180)
        Me.公司電話2_tb.Name = "公司電話2_tb"
        Me.公司電話2_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.公司電話2_tb)
        '
        '傳真1_tb
        '
        Me.傳真1_tb.Location = New System.Drawing.Point(12, 208)
        Me.傳真1_tb.Name = "傳真1_tb"
        Me.傳真1_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.傳真1_tb)
        '
        '傳真2_tb
        '
        Me.傳真2_tb.Location = New System.Drawing.Point(12, 236)
        Me.傳真2_tb.Name = "傳真2_tb"
        Me.傳真2_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.傳真2_tb)
        '
        '地址1_tb
        '
        Me.地址1_tb.Location = New System.Drawing.Point(12, 264)
        Me.地址1_tb.Name = "地址1_tb"
        Me.地址1_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.地址1_tb)
        '
        '郵號1_tb
        '
        Me.郵號1_tb.Location = New System.Drawing.Point(12, 292)
        Me.郵號1_tb.Name = "郵號1_tb"
        Me.郵號1_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.郵號1_tb)
        '
        '地址2_tb
        '
        Me.地址2_tb.Location = New System.Drawing.Point(12, 320)
        Me.地址2_tb.Name = "地址2_tb"
        Me.地址2_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.地址2_tb)
        '
        '郵號2_tb
        '
        Me.郵號2_tb.Location = New System.Drawing.Point(12, 348)
        Me.郵號2_tb.Name = "郵號2_tb"
        Me.郵號2_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.郵號2_tb)
        '
        '聯絡人1_tb
        '
        Me.聯絡人1_tb.Location = New System.Drawing.Point(12, 376)
        Me.聯絡人1_tb.Name = "聯絡人1_tb"
        Me.聯絡人1_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯絡人1_tb)
        '
        '聯1電話_tb
        '
        Me.聯1電話_tb.Location = New System.Drawing.Point(12, 404)
        Me.聯1電話_tb.Name = "聯1電話_tb"
        Me.聯1電話_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯1電話_tb)
        '
        '聯1MAIL_tb
        '
        Me.聯1MAIL_tb.Location = New System.Drawing.Point(12, 432)
        Me.聯1MAIL_tb.Name = "聯1MAIL_tb"
        Me.聯1MAIL_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯1MAIL_tb)
        '
        '聯1LINE_tb
        '
        Me.聯1LINE_tb.Location = New System.Drawing.Point(12, 460)
        Me.聯1LINE_tb.Name = "聯1LINE_tb"
        Me.聯1LINE_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯1LINE_tb)
        '
        '聯絡人2_tb
        '
        Me.聯絡人2_tb.Location = New System.Drawing.Point(12, 488)
        Me.聯絡人2_tb.Name = "聯絡人2_tb"
        Me.聯絡人2_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯絡人2_tb)
        '
        '聯2電話_tb
        '
        Me.聯2電話_tb.Location = New System.Drawing.Point(12, 516)
        Me.聯2電話_tb.Name = "聯2電話_tb"
        Me.聯2電話_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯2電話_tb)
        '
        '聯2MAIL_tb
        '
        Me.聯2MAIL_tb.Location = New System.Drawing.Point(12, 544)
        Me.聯2MAIL_tb.Name = "聯2MAIL_tb"
        Me.聯2MAIL_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯2MAIL_tb)
        '
        '聯2LINE_tb
        '
        Me.聯2LINE_tb.Location = New System.Drawing.Point(192, 12)
        Me.聯2LINE_tb.Name = "聯2LINE_tb"
        Me.聯2LINE_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯2LINE_tb)
        '
        '聯絡人3_tb
        '
        Me.聯絡人3_tb.Location = New System.Drawing.Point(192, 40)
        Me.聯絡人3_tb.Name = "聯絡人3_tb"
        Me.聯絡人3_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯絡人3_tb)
        '
        '聯3電話_tb
        '
        Me.聯3電話_tb.Location = New System.Drawing.Point(192, 68)
        Me.聯3電話_tb.Name = "聯3電話_tb"
        Me.聯3電話_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯3電話_tb)
        '
        '聯3MAIL_tb
        '
        Me.聯3MAIL_tb.Location = New System.Drawing.Point(192, 96)
        Me.聯3MAIL_tb.Name = "聯3MAIL_tb"
        Me.聯3MAIL_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯3MAIL_tb)
        '
        '聯3LINE_tb
        '
        Me.聯3LINE_tb.Location = New System.Drawing.Point(192, 124)
        Me.聯3LINE_tb.Name = "聯3LINE_tb"
        Me.聯3LINE_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.聯3LINE_tb)
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(192, 152)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.統編_tb)
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(192, 180)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.TextBox27)
        '
        '請款日_nud
        '
        Me.請款日_nud.Location = New System.Drawing.Point(192, 208)
        Me.請款日_nud.Name = "請款日_nud"
        Me.請款日_nud.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.請款日_nud)
        '
        '票據日_nud
        '
        Me.票據日_nud.Location = New System.Drawing.Point(192, 236)
        Me.票據日_nud.Name = "票據日_nud"
        Me.票據日_nud.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.票據日_nud)
        '
        '折扣_nud
        '
        Me.折扣_nud.Location = New System.Drawing.Point(192, 264)
        Me.折扣_nud.Name = "折扣_nud"
        Me.折扣_nud.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.折扣_nud)
        '
        '稅率_nud
        '
        Me.稅率_nud.Location = New System.Drawing.Point(192, 292)
        Me.稅率_nud.Name = "稅率_nud"
        Me.稅率_nud.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.稅率_nud)
        '
        '幣別_cb
        '
        Me.幣別_cb.Location = New System.Drawing.Point(192, 320)
        Me.幣別_cb.Name = "幣別_cb"
        Me.幣別_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.幣別_cb)
        '
        '備註_tb
        '
        Me.備註_tb.Location = New System.Drawing.Point(192, 348)
        Me.備註_tb.Name = "備註_tb"
        Me.備註_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.備註_tb)
        '
        '外貿_ch
        '
        Me.外貿_ch.Location = New System.Drawing.Point(192, 376)
        Me.外貿_ch.Name = "外貿_ch"
        Me.外貿_ch.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.外貿_ch)
        '
        '停用_ch
        '
        Me.停用_ch.Location = New System.Drawing.Point(192, 404)
        Me.停用_ch.Name = "停用_ch"
        Me.停用_ch.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.停用_ch)
        '
        '供應商資料管理
        '
        Me.ClientSize = New System.Drawing.Size(380, 600)
        Me.Name = "供應商資料管理"
        Me.Text = "供應商資料管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司_tb As System.Windows.Forms.TextBox
    Friend WithEvents 簡稱_tb As System.Windows.Forms.TextBox
    Friend WithEvents 負責人_tb As System.Windows.Forms.TextBox
    Friend WithEvents 負責人電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司電話1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司電話2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 傳真1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 傳真2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 地址1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 郵號1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 地址2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 郵號2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯絡人1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯1電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯1MAIL_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯1LINE_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯絡人2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯2電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯2MAIL_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯2LINE_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯絡人3_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯3電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯3MAIL_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯3LINE_tb As System.Windows.Forms.TextBox
    Friend WithEvents 統編_tb As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents 請款日_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents 票據日_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents 折扣_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents 稅率_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents 幣別_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 備註_tb As System.Windows.Forms.TextBox
    Friend WithEvents 外貿_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 停用_ch As System.Windows.Forms.CheckBox
End Class
End Namespace
