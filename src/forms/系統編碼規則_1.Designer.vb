' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 系統編碼規則_1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.會科第一層編號_cb = New System.Windows.Forms.ComboBox()
        Me.會科第二層層級_cb = New System.Windows.Forms.ComboBox()
        Me.會科第二層編號_cb = New System.Windows.Forms.ComboBox()
        Me.地區_tb = New System.Windows.Forms.TextBox()
        Me.FTP地址_tb = New System.Windows.Forms.TextBox()
        Me.帳號_tb = New System.Windows.Forms.TextBox()
        Me.密碼_tb = New System.Windows.Forms.TextBox()
        Me.付款編號_tb = New System.Windows.Forms.TextBox()
        Me.職別編號_tb = New System.Windows.Forms.TextBox()
        Me.負區編號_tb = New System.Windows.Forms.TextBox()
        Me.會科第三層編號_tb = New System.Windows.Forms.TextBox()
        Me.會計科目_tb = New System.Windows.Forms.TextBox()
        Me.會科第三層層級_cb = New System.Windows.Forms.ComboBox()
        Me.英文名稱_tb = New System.Windows.Forms.TextBox()
        Me.統治科目_cb = New System.Windows.Forms.CheckBox()
        Me.抵銷科目_cb = New System.Windows.Forms.CheckBox()
        Me.停用_cb = New System.Windows.Forms.CheckBox()
        Me.備註_tb = New System.Windows.Forms.TextBox()
        Me.顯示_cb = New System.Windows.Forms.CheckBox()
        Me.會科第一層_cb = New System.Windows.Forms.ComboBox()
        Me.會科第二層_cb = New System.Windows.Forms.ComboBox()
        Me.年份_tb = New System.Windows.Forms.TextBox()
        Me.公司編號_tb = New System.Windows.Forms.TextBox()
        Me.公司名稱_tb = New System.Windows.Forms.TextBox()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.電話_tb = New System.Windows.Forms.TextBox()
        Me.公司地址_tb = New System.Windows.Forms.TextBox()
        Me.比例_nud = New System.Windows.Forms.NumericUpDown()
        Me.SuspendLayout()
        '
        '會科第一層編號_cb
        '
        Me.會科第一層編號_cb.Location = New System.Drawing.Point(12, 12)
        Me.會科第一層編號_cb.Name = "會科第一層編號_cb"
        Me.會科第一層編號_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第一層編號_cb)
        '
        '會科第二層層級_cb
        '
        Me.會科第二層層級_cb.Location = New System.Drawing.Point(12, 40)
        Me.會科第二層層級_cb.Name = "會科第二層層級_cb"
        Me.會科第二層層級_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第二層層級_cb)
        '
        '會科第二層編號_cb
        '
        Me.會科第二層編號_cb.Location = New System.Drawing.Point(12, 68)
        Me.會科第二層編號_cb.Name = "會科第二層編號_cb"
        Me.會科第二層編號_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第二層編號_cb)
        '
        '地區_tb
        '
        Me.地區_tb.Location = New System.Drawing.Point(12, 96)
        Me.地區_tb.Name = "地區_tb"
        Me.地區_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.地區_tb)
        '
        'FTP地址_tb
        '
        Me.FTP地址_tb.Location = New System.Drawing.Point(12, 124)
        Me.FTP地址_tb.Name = "FTP地址_tb"
        Me.FTP地址_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.FTP地址_tb)
        '
        '帳號_tb
        '
        Me.帳號_tb.Location = New System.Drawing.Point(12, 152)
        Me.帳號_tb.Name = "帳號_tb"
        Me.帳號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.帳號_tb)
        '
        '密碼_tb
        '
        Me.密碼_tb.Location = New System.Drawing.Point(12, 180)
        Me.密碼_tb.Name = "密碼_tb"
        Me.密碼_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.密碼_tb)
        '
        '付款編號_tb
        '
        Me.付款編號_tb.Location = New System.Drawing.Point(12, 208)
        Me.付款編號_tb.Name = "付款編號_tb"
        Me.付款編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.付款編號_tb)
        '
        '職別編號_tb
        '
        Me.職別編號_tb.Location = New System.Drawing.Point(12, 236)
        Me.職別編號_tb.Name = "職別編號_tb"
        Me.職別編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.職別編號_tb)
        '
        '負區編號_tb
        '
        Me.負區編號_tb.Location = New System.Drawing.Point(12, 264)
        Me.負區編號_tb.Name = "負區編號_tb"
        Me.負區編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.負區編號_tb)
        '
        '會科第三層編號_tb
        '
        Me.會科第三層編號_tb.Location = New System.Drawing.Point(12, 292)
        Me.會科第三層編號_tb.Name = "會科第三層編號_tb"
        Me.會科第三層編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第三層編號_tb)
        '
        '會計科目_tb
        '
        Me.會計科目_tb.Location = New System.Drawing.Point(12, 320)
        Me.會計科目_tb.Name = "會計科目_tb"
        Me.會計科目_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會計科目_tb)
        '
        '會科第三層層級_cb
        '
        Me.會科第三層層級_cb.Location = New System.Drawing.Point(12, 348)
        Me.會科第三層層級_cb.Name = "會科第三層層級_cb"
        Me.會科第三層層級_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第三層層級_cb)
        '
        '英文名稱_tb
        '
        Me.英文名稱_tb.Location = New System.Drawing.Point(12, 376)
        Me.英文名稱_tb.Name = "英文名稱_tb"
        Me.英文名稱_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.英文名稱_tb)
        '
        '統治科目_cb
        '
        Me.統治科目_cb.Location = New System.Drawing.Point(12, 404)
        Me.統治科目_cb.Name = "統治科目_cb"
        Me.統治科目_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.統治科目_cb)
        '
        '抵銷科目_cb
        '
        Me.抵銷科目_cb.Location = New System.Drawing.Point(12, 432)
        Me.抵銷科目_cb.Name = "抵銷科目_cb"
        Me.抵銷科目_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.抵銷科目_cb)
        '
        '停用_cb
        '
        Me.停用_cb.Location = New System.Drawing.Point(12, 460)
        Me.停用_cb.Name = "停用_cb"
        Me.停用_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.停用_cb)
        '
        '備註_tb
        '
        Me.備註_tb.Location = New System.Drawing.Point(12, 488)
        Me.備註_tb.Name = "備註_tb"
        Me.備註_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.備註_tb)
        '
        '顯示_cb
        '
        Me.顯示_cb.Location = New System.Drawing.Point(12, 516)
        Me.顯示_cb.Name = "顯示_cb"
        Me.顯示_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.顯示_cb)
        '
        '會科第一層_cb
        '
        Me.會科第一層_cb.Location = New System.Drawing.Point(12, 544)
        Me.會科第一層_cb.Name = "會科第一層_cb"
        Me.會科第一層_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第一層_cb)
        '
        '會科第二層_cb
        '
        Me.會科第二層_cb.Location = New System.Drawing.Point(192, 12)
        Me.會科第二層_cb.Name = "會科第二層_cb"
        Me.會科第二層_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.會科第二層_cb)
        '
        '年份_tb
        '
        Me.年份_tb.Location = New System.Drawing.Point(192, 40)
        Me.年份_tb.Name = "年份_tb"
        Me.年份_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.年份_tb)
        '
        '公司編號_tb
        '
        Me.公司編號_tb.Location = New System.Drawing.Point(192, 68)
        Me.公司編號_tb.Name = "公司編號_tb"
        Me.公司編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.公司編號_tb)
        '
        '公司名稱_tb
        '
        Me.公司名稱_tb.Location = New System.Drawing.Point(192, 96)
        Me.公司名稱_tb.Name = "公司名稱_tb"
        Me.公司名稱_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.公司名稱_tb)
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(192, 124)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.統編_tb)
        '
        '電話_tb
        '
        Me.電話_tb.Location = New System.Drawing.Point(192, 152)
        Me.電話_tb.Name = "電話_tb"
        Me.電話_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.電話_tb)
        '
        '公司地址_tb
        '
        Me.公司地址_tb.Location = New System.Drawing.Point(192, 180)
        Me.公司地址_tb.Name = "公司地址_tb"
        Me.公司地址_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.公司地址_tb)
        '
        '比例_nud
        '
        Me.比例_nud.Location = New System.Drawing.Point(192, 208)
        Me.比例_nud.Name = "比例_nud"
        Me.比例_nud.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.比例_nud)
        '
        '系統編碼規則_1
        '
        Me.ClientSize = New System.Drawing.Size(380, 600)
        Me.Name = "系統編碼規則_1"
        Me.Text = "系統編碼規則_1"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 會科第一層編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 會科第二層層級_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 會科第二層編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 地區_tb As System.Windows.Forms.TextBox
    Friend WithEvents FTP地址_tb As System.Windows.Forms.TextBox
    Friend WithEvents 帳號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 密碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents 付款編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 職別編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 負區編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 會科第三層編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 會計科目_tb As System.Windows.Forms.TextBox
    Friend WithEvents 會科第三層層級_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 英文名稱_tb As System.Windows.Forms.TextBox
    Friend WithEvents 統治科目_cb As System.Windows.Forms.CheckBox
    Friend WithEvents 抵銷科目_cb As System.Windows.Forms.CheckBox
    Friend WithEvents 停用_cb As System.Windows.Forms.CheckBox
    Friend WithEvents 備註_tb As System.Windows.Forms.TextBox
    Friend WithEvents 顯示_cb As System.Windows.Forms.CheckBox
    Friend WithEvents 會科第一層_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 會科第二層_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 年份_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司名稱_tb As System.Windows.Forms.TextBox
    Friend WithEvents 統編_tb As System.Windows.Forms.TextBox
    Friend WithEvents 電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司地址_tb As System.Windows.Forms.TextBox
    Friend WithEvents 比例_nud As System.Windows.Forms.NumericUpDown
End Class
End Namespace
