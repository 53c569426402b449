Namespace ZENLATO
Partial Class 維修單申請
    Inherits System.Windows.Forms.Form

    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents 非當天日期_ch As CheckBox
    Friend WithEvents 客戶交期_dtp As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents 維修出庫_tb As TextBox
    Friend WithEvents 修改存檔_bt As Button
    Friend WithEvents 銷售下單_dtp As DateTimePicker
    Friend WithEvents 選擇_tb As TextBox
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents 客戶關鍵字_tb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents 客戶_cb As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 電話_tb As TextBox
    Friend WithEvents 統編_tb As TextBox
    Friend WithEvents 維修地址_tb As TextBox
    Friend WithEvents 聯絡人_tb As TextBox
    Friend WithEvents 客戶公司_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents 列印維修單_bt As Button
    Friend WithEvents 開新維修單_bt As Button
    Friend WithEvents 倉庫編號_tb As TextBox
    Friend WithEvents 指定倉處_cb As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents 已出庫的維修單_rb As RadioButton
    Friend WithEvents 未出庫的維修單_rb As RadioButton
    Friend WithEvents 歷史售價_tb As TextBox
    Friend WithEvents 加權成本_台幣_tb As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents 可出庫_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 供應商編號_tb As TextBox
    Friend WithEvents 新增物料到維修單_bt As Button
    Friend WithEvents 申請數_nud As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents 料號_tb As TextBox
    Friend WithEvents 頁碼_cb As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents 客戶編號_cb As ComboBox
    Friend WithEvents 物料關鍵字_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 庫存_dgv As DataGridView
    Friend WithEvents 依商品排序_ch As CheckBox
    Friend WithEvents 依供應商排序_ch As CheckBox
    Friend WithEvents 彙總_dgv As DataGridView
    Friend WithEvents 刪除採購單中選中的物料_bt As Button
    Friend WithEvents 重新整理_bt As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer

    'Form 設計工具需要下列程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.物料關鍵字_tb = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.頁碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.指定倉處_cb = New System.Windows.Forms.ComboBox()
        Me.倉庫編號_tb = New System.Windows.Forms.TextBox()
        Me.未出庫的維修單_rb = New System.Windows.Forms.RadioButton()
        Me.已出庫的維修單_rb = New System.Windows.Forms.RadioButton()
        Me.依供應商排序_ch = New System.Windows.Forms.CheckBox()
        Me.依商品排序_ch = New System.Windows.Forms.CheckBox()
        Me.庫存_dgv = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.供應商編號_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.料號_tb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.可出庫_tb = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.歷史售價_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.申請數_nud = New System.Windows.Forms.NumericUpDown()
        Me.加權成本_台幣_tb = New System.Windows.Forms.TextBox()
        Me.新增物料到維修單_bt = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.客戶關鍵字_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.客戶_cb = New System.Windows.Forms.ComboBox()
        Me.客戶編號_cb = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.客戶公司_tb = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.聯絡人_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.電話_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.維修地址_tb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.選擇_tb = New System.Windows.Forms.TextBox()
        Me.維修出庫_tb = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.銷售下單_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.客戶交期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.非當天日期_ch = New System.Windows.Forms.CheckBox()
        Me.開新維修單_bt = New System.Windows.Forms.Button()
        Me.修改存檔_bt = New System.Windows.Forms.Button()
        Me.刪除採購單中選中的物料_bt = New System.Windows.Forms.Button()
        Me.重新整理_bt = New System.Windows.Forms.Button()
        Me.列印維修單_bt = New System.Windows.Forms.Button()
        Me.列印產品標籤_bt = New System.Windows.Forms.Button()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.庫存_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.申請數_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "物料關鍵字"
        '
        '物料關鍵字_tb
        '
        Me.物料關鍵字_tb.Location = New System.Drawing.Point(85, 10)
        Me.物料關鍵字_tb.Name = "物料關鍵字_tb"
        Me.物料關鍵字_tb.Size = New System.Drawing.Size(140, 22)
        Me.物料關鍵字_tb.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(230, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 22)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "頁碼"
        '
        '頁碼_cb
        '
        Me.頁碼_cb.Location = New System.Drawing.Point(305, 10)
        Me.頁碼_cb.Name = "頁碼_cb"
        Me.頁碼_cb.Size = New System.Drawing.Size(100, 20)
        Me.頁碼_cb.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(410, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 22)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "指定倉處"
        '
        '指定倉處_cb
        '
        Me.指定倉處_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.指定倉處_cb.Location = New System.Drawing.Point(485, 10)
        Me.指定倉處_cb.Name = "指定倉處_cb"
        Me.指定倉處_cb.Size = New System.Drawing.Size(85, 20)
        Me.指定倉處_cb.TabIndex = 5
        '
        '倉庫編號_tb
        '
        Me.倉庫編號_tb.Location = New System.Drawing.Point(575, 10)
        Me.倉庫編號_tb.Name = "倉庫編號_tb"
        Me.倉庫編號_tb.Size = New System.Drawing.Size(55, 22)
        Me.倉庫編號_tb.TabIndex = 6
        '
        '未出庫的維修單_rb
        '
        Me.未出庫的維修單_rb.Location = New System.Drawing.Point(640, 10)
        Me.未出庫的維修單_rb.Name = "未出庫的維修單_rb"
        Me.未出庫的維修單_rb.Size = New System.Drawing.Size(130, 22)
        Me.未出庫的維修單_rb.TabIndex = 7
        Me.未出庫的維修單_rb.Text = "未出庫的維修單"
        Me.未出庫的維修單_rb.UseVisualStyleBackColor = True
        '
        '已出庫的維修單_rb
        '
        Me.已出庫的維修單_rb.Location = New System.Drawing.Point(780, 10)
        Me.已出庫的維修單_rb.Name = "已出庫的維修單_rb"
        Me.已出庫的維修單_rb.Size = New System.Drawing.Size(130, 22)
        Me.已出庫的維修單_rb.TabIndex = 8
        Me.已出庫的維修單_rb.Text = "已出庫的維修單"
        Me.已出庫的維修單_rb.UseVisualStyleBackColor = True
        '
        '依供應商排序_ch
        '
        Me.依供應商排序_ch.Location = New System.Drawing.Point(990, 10)
        Me.依供應商排序_ch.Name = "依供應商排序_ch"
        Me.依供應商排序_ch.Size = New System.Drawing.Size(100, 22)
        Me.依供應商排序_ch.TabIndex = 9
        Me.依供應商排序_ch.Text = "依供應商排序"
        Me.依供應商排序_ch.UseVisualStyleBackColor = True
        '
        '依商品排序_ch
        '
        Me.依商品排序_ch.Location = New System.Drawing.Point(1090, 10)
        Me.依商品排序_ch.Name = "依商品排序_ch"
        Me.依商品排序_ch.Size = New System.Drawing.Size(100, 22)
        Me.依商品排序_ch.TabIndex = 10
        Me.依商品排序_ch.Text = "依商品排序"
        Me.依商品排序_ch.UseVisualStyleBackColor = True
        '
        '庫存_dgv
        '
        Me.庫存_dgv.AllowUserToAddRows = False
        Me.庫存_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.庫存_dgv.Location = New System.Drawing.Point(10, 40)
        Me.庫存_dgv.Name = "庫存_dgv"
        Me.庫存_dgv.Size = New System.Drawing.Size(620, 290)
        Me.庫存_dgv.TabIndex = 11
        '
        '彙總_dgv
        '
        Me.彙總_dgv.AllowUserToAddRows = False
        Me.彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv.Location = New System.Drawing.Point(640, 40)
        Me.彙總_dgv.Name = "彙總_dgv"
        Me.彙總_dgv.Size = New System.Drawing.Size(550, 290)
        Me.彙總_dgv.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(10, 340)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 22)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "供應商編號"
        '
        '供應商編號_tb
        '
        Me.供應商編號_tb.Location = New System.Drawing.Point(85, 340)
        Me.供應商編號_tb.Name = "供應商編號_tb"
        Me.供應商編號_tb.Size = New System.Drawing.Size(220, 22)
        Me.供應商編號_tb.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(315, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 22)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "料號"
        '
        '料號_tb
        '
        Me.料號_tb.Location = New System.Drawing.Point(390, 340)
        Me.料號_tb.Name = "料號_tb"
        Me.料號_tb.Size = New System.Drawing.Size(240, 22)
        Me.料號_tb.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Location = New System.Drawing.Point(10, 368)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 22)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "可出庫"
        '
        '可出庫_tb
        '
        Me.可出庫_tb.Location = New System.Drawing.Point(85, 368)
        Me.可出庫_tb.Name = "可出庫_tb"
        Me.可出庫_tb.Size = New System.Drawing.Size(220, 22)
        Me.可出庫_tb.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Location = New System.Drawing.Point(315, 368)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 22)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "歷史售價"
        '
        '歷史售價_tb
        '
        Me.歷史售價_tb.Location = New System.Drawing.Point(390, 368)
        Me.歷史售價_tb.Name = "歷史售價_tb"
        Me.歷史售價_tb.Size = New System.Drawing.Size(240, 22)
        Me.歷史售價_tb.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(10, 396)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 22)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "申請數"
        '
        '申請數_nud
        '
        Me.申請數_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.申請數_nud.Location = New System.Drawing.Point(85, 396)
        Me.申請數_nud.Name = "申請數_nud"
        Me.申請數_nud.Size = New System.Drawing.Size(120, 22)
        Me.申請數_nud.TabIndex = 22
        '
        '加權成本_台幣_tb
        '
        Me.加權成本_台幣_tb.Location = New System.Drawing.Point(210, 396)
        Me.加權成本_台幣_tb.Name = "加權成本_台幣_tb"
        Me.加權成本_台幣_tb.Size = New System.Drawing.Size(95, 22)
        Me.加權成本_台幣_tb.TabIndex = 23
        '
        '新增物料到維修單_bt
        '
        Me.新增物料到維修單_bt.Location = New System.Drawing.Point(390, 394)
        Me.新增物料到維修單_bt.Name = "新增物料到維修單_bt"
        Me.新增物料到維修單_bt.Size = New System.Drawing.Size(240, 28)
        Me.新增物料到維修單_bt.TabIndex = 24
        Me.新增物料到維修單_bt.Text = "新增物料到維修單"
        Me.新增物料到維修單_bt.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(640, 340)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 22)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "客戶關鍵字"
        '
        '客戶關鍵字_tb
        '
        Me.客戶關鍵字_tb.Location = New System.Drawing.Point(715, 340)
        Me.客戶關鍵字_tb.Name = "客戶關鍵字_tb"
        Me.客戶關鍵字_tb.Size = New System.Drawing.Size(195, 22)
        Me.客戶關鍵字_tb.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(915, 340)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 22)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "客戶"
        '
        '客戶_cb
        '
        Me.客戶_cb.Location = New System.Drawing.Point(990, 340)
        Me.客戶_cb.Name = "客戶_cb"
        Me.客戶_cb.Size = New System.Drawing.Size(120, 20)
        Me.客戶_cb.TabIndex = 28
        '
        '客戶編號_cb
        '
        Me.客戶編號_cb.Location = New System.Drawing.Point(1115, 340)
        Me.客戶編號_cb.Name = "客戶編號_cb"
        Me.客戶編號_cb.Size = New System.Drawing.Size(75, 20)
        Me.客戶編號_cb.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(640, 368)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 22)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "客戶公司"
        '
        '客戶公司_tb
        '
        Me.客戶公司_tb.Location = New System.Drawing.Point(715, 368)
        Me.客戶公司_tb.Name = "客戶公司_tb"
        Me.客戶公司_tb.Size = New System.Drawing.Size(195, 22)
        Me.客戶公司_tb.TabIndex = 31
        '
        'Label19
        '
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Location = New System.Drawing.Point(915, 368)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 22)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "聯絡人"
        '
        '聯絡人_tb
        '
        Me.聯絡人_tb.Location = New System.Drawing.Point(990, 368)
        Me.聯絡人_tb.Name = "聯絡人_tb"
        Me.聯絡人_tb.Size = New System.Drawing.Size(200, 22)
        Me.聯絡人_tb.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(640, 396)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 22)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "電話"
        '
        '電話_tb
        '
        Me.電話_tb.Location = New System.Drawing.Point(715, 396)
        Me.電話_tb.Name = "電話_tb"
        Me.電話_tb.Size = New System.Drawing.Size(195, 22)
        Me.電話_tb.TabIndex = 35
        '
        'Label12
        '
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(915, 396)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 22)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "統編"
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(990, 396)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(200, 22)
        Me.統編_tb.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(640, 424)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 22)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "維修地址"
        '
        '維修地址_tb
        '
        Me.維修地址_tb.Location = New System.Drawing.Point(715, 424)
        Me.維修地址_tb.Name = "維修地址_tb"
        Me.維修地址_tb.Size = New System.Drawing.Size(475, 22)
        Me.維修地址_tb.TabIndex = 39
        '
        'Label20
        '
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Location = New System.Drawing.Point(640, 452)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 22)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "單據編號"
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(715, 452)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(195, 22)
        Me.單據編號_tb.TabIndex = 41
        '
        'Label26
        '
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Location = New System.Drawing.Point(915, 452)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 22)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "選擇"
        '
        '選擇_tb
        '
        Me.選擇_tb.Location = New System.Drawing.Point(990, 452)
        Me.選擇_tb.Name = "選擇_tb"
        Me.選擇_tb.Size = New System.Drawing.Size(120, 22)
        Me.選擇_tb.TabIndex = 43
        '
        '維修出庫_tb
        '
        Me.維修出庫_tb.Location = New System.Drawing.Point(1115, 452)
        Me.維修出庫_tb.Name = "維修出庫_tb"
        Me.維修出庫_tb.Size = New System.Drawing.Size(75, 22)
        Me.維修出庫_tb.TabIndex = 44
        Me.維修出庫_tb.Text = "維修出庫"
        '
        'Label22
        '
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Location = New System.Drawing.Point(640, 480)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 22)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "銷售下單"
        '
        '銷售下單_dtp
        '
        Me.銷售下單_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.銷售下單_dtp.Location = New System.Drawing.Point(715, 480)
        Me.銷售下單_dtp.Name = "銷售下單_dtp"
        Me.銷售下單_dtp.Size = New System.Drawing.Size(195, 22)
        Me.銷售下單_dtp.TabIndex = 46
        '
        'Label28
        '
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Location = New System.Drawing.Point(915, 480)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 22)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "客戶交期"
        '
        '客戶交期_dtp
        '
        Me.客戶交期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.客戶交期_dtp.Location = New System.Drawing.Point(990, 480)
        Me.客戶交期_dtp.Name = "客戶交期_dtp"
        Me.客戶交期_dtp.Size = New System.Drawing.Size(120, 22)
        Me.客戶交期_dtp.TabIndex = 48
        '
        '非當天日期_ch
        '
        Me.非當天日期_ch.Location = New System.Drawing.Point(1115, 480)
        Me.非當天日期_ch.Name = "非當天日期_ch"
        Me.非當天日期_ch.Size = New System.Drawing.Size(85, 22)
        Me.非當天日期_ch.TabIndex = 49
        Me.非當天日期_ch.Text = "非當天日期"
        Me.非當天日期_ch.UseVisualStyleBackColor = True
        '
        '開新維修單_bt
        '
        Me.開新維修單_bt.Location = New System.Drawing.Point(10, 512)
        Me.開新維修單_bt.Name = "開新維修單_bt"
        Me.開新維修單_bt.Size = New System.Drawing.Size(187, 28)
        Me.開新維修單_bt.TabIndex = 50
        Me.開新維修單_bt.Text = "開新維修單"
        Me.開新維修單_bt.UseVisualStyleBackColor = True
        '
        '修改存檔_bt
        '
        Me.修改存檔_bt.Location = New System.Drawing.Point(207, 512)
        Me.修改存檔_bt.Name = "修改存檔_bt"
        Me.修改存檔_bt.Size = New System.Drawing.Size(187, 28)
        Me.修改存檔_bt.TabIndex = 51
        Me.修改存檔_bt.Text = "修改存檔"
        Me.修改存檔_bt.UseVisualStyleBackColor = True
        '
        '刪除採購單中選中的物料_bt
        '
        Me.刪除採購單中選中的物料_bt.Location = New System.Drawing.Point(404, 512)
        Me.刪除採購單中選中的物料_bt.Name = "刪除採購單中選中的物料_bt"
        Me.刪除採購單中選中的物料_bt.Size = New System.Drawing.Size(187, 28)
        Me.刪除採購單中選中的物料_bt.TabIndex = 52
        Me.刪除採購單中選中的物料_bt.Text = "刪除採購單中選中的物料"
        Me.刪除採購單中選中的物料_bt.UseVisualStyleBackColor = True
        '
        '重新整理_bt
        '
        Me.重新整理_bt.Location = New System.Drawing.Point(601, 512)
        Me.重新整理_bt.Name = "重新整理_bt"
        Me.重新整理_bt.Size = New System.Drawing.Size(187, 28)
        Me.重新整理_bt.TabIndex = 53
        Me.重新整理_bt.Text = "重新整理"
        Me.重新整理_bt.UseVisualStyleBackColor = True
        '
        '列印維修單_bt
        '
        Me.列印維修單_bt.Location = New System.Drawing.Point(798, 512)
        Me.列印維修單_bt.Name = "列印維修單_bt"
        Me.列印維修單_bt.Size = New System.Drawing.Size(187, 28)
        Me.列印維修單_bt.TabIndex = 54
        Me.列印維修單_bt.Text = "列印維修單"
        Me.列印維修單_bt.UseVisualStyleBackColor = True
        '
        '列印產品標籤_bt
        '
        Me.列印產品標籤_bt.Location = New System.Drawing.Point(995, 512)
        Me.列印產品標籤_bt.Name = "列印產品標籤_bt"
        Me.列印產品標籤_bt.Size = New System.Drawing.Size(187, 28)
        Me.列印產品標籤_bt.TabIndex = 55
        Me.列印產品標籤_bt.Text = "列印產品標籤"
        Me.列印產品標籤_bt.UseVisualStyleBackColor = True
        '
        '明細_dgv
        '
        Me.明細_dgv.AllowUserToAddRows = False
        Me.明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細_dgv.Location = New System.Drawing.Point(10, 548)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.Size = New System.Drawing.Size(1180, 162)
        Me.明細_dgv.TabIndex = 56
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        '計算分流
        '
        Me.計算分流.Interval = 100
        '
        '維修單申請
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.明細_dgv)
        Me.Controls.Add(Me.列印產品標籤_bt)
        Me.Controls.Add(Me.列印維修單_bt)
        Me.Controls.Add(Me.重新整理_bt)
        Me.Controls.Add(Me.刪除採購單中選中的物料_bt)
        Me.Controls.Add(Me.修改存檔_bt)
        Me.Controls.Add(Me.開新維修單_bt)
        Me.Controls.Add(Me.非當天日期_ch)
        Me.Controls.Add(Me.客戶交期_dtp)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.銷售下單_dtp)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.維修出庫_tb)
        Me.Controls.Add(Me.選擇_tb)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.單據編號_tb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.維修地址_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.統編_tb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.電話_tb)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.聯絡人_tb)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.客戶公司_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.客戶編號_cb)
        Me.Controls.Add(Me.客戶_cb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.客戶關鍵字_tb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.新增物料到維修單_bt)
        Me.Controls.Add(Me.加權成本_台幣_tb)
        Me.Controls.Add(Me.申請數_nud)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.歷史售價_tb)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.可出庫_tb)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.料號_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.供應商編號_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.彙總_dgv)
        Me.Controls.Add(Me.庫存_dgv)
        Me.Controls.Add(Me.依商品排序_ch)
        Me.Controls.Add(Me.依供應商排序_ch)
        Me.Controls.Add(Me.已出庫的維修單_rb)
        Me.Controls.Add(Me.未出庫的維修單_rb)
        Me.Controls.Add(Me.倉庫編號_tb)
        Me.Controls.Add(Me.指定倉處_cb)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.頁碼_cb)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.物料關鍵字_tb)
        Me.Controls.Add(Me.Label1)
        Me.Name = "維修單申請"
        Me.Text = "維修單申請"
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.申請數_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.庫存_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
