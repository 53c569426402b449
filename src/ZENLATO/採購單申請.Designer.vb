Namespace ZENLATO
Partial Class 採購單申請
    Inherits System.Windows.Forms.Form

    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents 列印採購單_bt As Button
    Friend WithEvents 非當天日期_ch As CheckBox
    Friend WithEvents 供應商交期_dtp As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents 單據複製_bt As Button
    Friend WithEvents 已完全入庫的單據_rb As RadioButton
    Friend WithEvents 未完全入庫的單據_rb As RadioButton
    Friend WithEvents 物料圖_pb As PictureBox
    Friend WithEvents 修改存檔_bt As Button
    Friend WithEvents 總金額_tb As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents 修改匯率_bt As Button
    Friend WithEvents 採購下單_dtp As DateTimePicker
    Friend WithEvents Label19 As Label
    Friend WithEvents 選擇_tb As TextBox
    Friend WithEvents 匯率_nud As NumericUpDown
    Friend WithEvents Label18 As Label
    Friend WithEvents 採購金額_nud As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents 供應商關鍵字_tb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents 供應商編號_cb As ComboBox
    Friend WithEvents 供應商_cb As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 付款方式_tb As TextBox
    Friend WithEvents 公司電話2_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 統編_tb As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents 郵號2_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents 地址2_tb As TextBox
    Friend WithEvents 郵號1_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 地址1_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 傳真1_tb As TextBox
    Friend WithEvents 公司電話1_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 供應商_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents 彙總_dgv As DataGridView
    Friend WithEvents 新增物料_bt As Button
    Friend WithEvents 申請數_nud As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents 料號_tb As TextBox
    Friend WithEvents 物料關鍵字_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 物料檔案_dgv As DataGridView
    Friend WithEvents 頁碼_cb As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 刪除採購單中選中的物料_bt As Button
    Friend WithEvents Panel1 As Panel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.修改存檔_bt = New System.Windows.Forms.Button()
        Me.修改匯率_bt = New System.Windows.Forms.Button()
        Me.刪除採購單中選中的物料_bt = New System.Windows.Forms.Button()
        Me.單據複製_bt = New System.Windows.Forms.Button()
        Me.列印採購單_bt = New System.Windows.Forms.Button()
        Me.列印產品標籤_bt = New System.Windows.Forms.Button()
        Me.未完全入庫的單據_rb = New System.Windows.Forms.RadioButton()
        Me.已完全入庫的單據_rb = New System.Windows.Forms.RadioButton()
        Me.彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.採購下單_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.供應商交期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.供應商_cb = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.供應商關鍵字_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.供應商_tb = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.付款方式_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.公司電話1_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.公司電話2_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.傳真1_tb = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.匯率_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.總金額_tb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.選擇_tb = New System.Windows.Forms.TextBox()
        Me.供應商編號_cb = New System.Windows.Forms.ComboBox()
        Me.關鍵字查詢_bt = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.郵號1_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.地址1_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.郵號2_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.地址2_tb = New System.Windows.Forms.TextBox()
        Me.非當天日期_ch = New System.Windows.Forms.CheckBox()
        Me.指定廠商_ch = New System.Windows.Forms.CheckBox()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.頁碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.物料關鍵字_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.料號_tb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.採購金額_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.申請數_nud = New System.Windows.Forms.NumericUpDown()
        Me.新增物料_bt = New System.Windows.Forms.Button()
        Me.物料檔案_dgv = New System.Windows.Forms.DataGridView()
        Me.物料圖_pb = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.匯率_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.採購金額_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.申請數_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料檔案_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '新增_bt
        '
        Me.新增_bt.Location = New System.Drawing.Point(8, 8)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(90, 30)
        Me.新增_bt.TabIndex = 0
        Me.新增_bt.Text = "新增"
        '
        '修改存檔_bt
        '
        Me.修改存檔_bt.Location = New System.Drawing.Point(104, 8)
        Me.修改存檔_bt.Name = "修改存檔_bt"
        Me.修改存檔_bt.Size = New System.Drawing.Size(90, 30)
        Me.修改存檔_bt.TabIndex = 1
        Me.修改存檔_bt.Text = "修改存檔"
        '
        '修改匯率_bt
        '
        Me.修改匯率_bt.Location = New System.Drawing.Point(200, 8)
        Me.修改匯率_bt.Name = "修改匯率_bt"
        Me.修改匯率_bt.Size = New System.Drawing.Size(90, 30)
        Me.修改匯率_bt.TabIndex = 2
        Me.修改匯率_bt.Text = "修改匯率"
        '
        '刪除採購單中選中的物料_bt
        '
        Me.刪除採購單中選中的物料_bt.Location = New System.Drawing.Point(296, 8)
        Me.刪除採購單中選中的物料_bt.Name = "刪除採購單中選中的物料_bt"
        Me.刪除採購單中選中的物料_bt.Size = New System.Drawing.Size(180, 30)
        Me.刪除採購單中選中的物料_bt.TabIndex = 3
        Me.刪除採購單中選中的物料_bt.Text = "刪除採購單中選中的物料"
        '
        '單據複製_bt
        '
        Me.單據複製_bt.Location = New System.Drawing.Point(482, 8)
        Me.單據複製_bt.Name = "單據複製_bt"
        Me.單據複製_bt.Size = New System.Drawing.Size(90, 30)
        Me.單據複製_bt.TabIndex = 4
        Me.單據複製_bt.Text = "單據複製"
        '
        '列印採購單_bt
        '
        Me.列印採購單_bt.Location = New System.Drawing.Point(578, 8)
        Me.列印採購單_bt.Name = "列印採購單_bt"
        Me.列印採購單_bt.Size = New System.Drawing.Size(100, 30)
        Me.列印採購單_bt.TabIndex = 5
        Me.列印採購單_bt.Text = "列印採購單"
        '
        '列印產品標籤_bt
        '
        Me.列印產品標籤_bt.Location = New System.Drawing.Point(684, 8)
        Me.列印產品標籤_bt.Name = "列印產品標籤_bt"
        Me.列印產品標籤_bt.Size = New System.Drawing.Size(110, 30)
        Me.列印產品標籤_bt.TabIndex = 6
        Me.列印產品標籤_bt.Text = "列印產品標籤"
        '
        '未完全入庫的單據_rb
        '
        Me.未完全入庫的單據_rb.Location = New System.Drawing.Point(8, 46)
        Me.未完全入庫的單據_rb.Name = "未完全入庫的單據_rb"
        Me.未完全入庫的單據_rb.Size = New System.Drawing.Size(140, 22)
        Me.未完全入庫的單據_rb.TabIndex = 7
        Me.未完全入庫的單據_rb.Text = "未完全入庫的單據"
        '
        '已完全入庫的單據_rb
        '
        Me.已完全入庫的單據_rb.Location = New System.Drawing.Point(156, 46)
        Me.已完全入庫的單據_rb.Name = "已完全入庫的單據_rb"
        Me.已完全入庫的單據_rb.Size = New System.Drawing.Size(140, 22)
        Me.已完全入庫的單據_rb.TabIndex = 8
        Me.已完全入庫的單據_rb.Text = "已完全入庫的單據"
        '
        '彙總_dgv
        '
        Me.彙總_dgv.AllowUserToAddRows = False
        Me.彙總_dgv.AllowUserToDeleteRows = False
        Me.彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv.RowTemplate.Height = 24
        Me.彙總_dgv.ReadOnly = True
        Me.彙總_dgv.Location = New System.Drawing.Point(8, 72)
        Me.彙總_dgv.Name = "彙總_dgv"
        Me.彙總_dgv.Size = New System.Drawing.Size(380, 402)
        Me.彙總_dgv.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.單據編號_tb)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.採購下單_dtp)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.供應商交期_dtp)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.供應商_cb)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.供應商關鍵字_tb)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.供應商_tb)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.統編_tb)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.付款方式_tb)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.公司電話1_tb)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.公司電話2_tb)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.傳真1_tb)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.匯率_nud)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.總金額_tb)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.選擇_tb)
        Me.Panel1.Controls.Add(Me.供應商編號_cb)
        Me.Panel1.Controls.Add(Me.關鍵字查詢_bt)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.郵號1_tb)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.地址1_tb)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.郵號2_tb)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.地址2_tb)
        Me.Panel1.Controls.Add(Me.非當天日期_ch)
        Me.Panel1.Controls.Add(Me.指定廠商_ch)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(396, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(796, 220)
        Me.Panel1.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(8, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 23)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "單據編號"
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(80, 8)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(150, 23)
        Me.單據編號_tb.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Location = New System.Drawing.Point(240, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 23)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "採購下單"
        '
        '採購下單_dtp
        '
        Me.採購下單_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.採購下單_dtp.Location = New System.Drawing.Point(312, 8)
        Me.採購下單_dtp.Name = "採購下單_dtp"
        Me.採購下單_dtp.Size = New System.Drawing.Size(130, 23)
        Me.採購下單_dtp.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(452, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 23)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "供應商交期"
        '
        '供應商交期_dtp
        '
        Me.供應商交期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.供應商交期_dtp.Location = New System.Drawing.Point(534, 8)
        Me.供應商交期_dtp.Name = "供應商交期_dtp"
        Me.供應商交期_dtp.Size = New System.Drawing.Size(130, 23)
        Me.供應商交期_dtp.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(8, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 23)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "供應商"
        '
        '供應商_cb
        '
        Me.供應商_cb.FormattingEnabled = True
        Me.供應商_cb.Location = New System.Drawing.Point(80, 38)
        Me.供應商_cb.Name = "供應商_cb"
        Me.供應商_cb.Size = New System.Drawing.Size(150, 23)
        Me.供應商_cb.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(452, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 23)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "供應商關鍵字"
        '
        '供應商關鍵字_tb
        '
        Me.供應商關鍵字_tb.Location = New System.Drawing.Point(534, 38)
        Me.供應商關鍵字_tb.Name = "供應商關鍵字_tb"
        Me.供應商關鍵字_tb.Size = New System.Drawing.Size(130, 23)
        Me.供應商關鍵字_tb.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(8, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 23)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "供應商名稱"
        '
        '供應商_tb
        '
        Me.供應商_tb.Location = New System.Drawing.Point(80, 68)
        Me.供應商_tb.Name = "供應商_tb"
        Me.供應商_tb.Size = New System.Drawing.Size(150, 23)
        Me.供應商_tb.TabIndex = 22
        '
        'Label26
        '
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Location = New System.Drawing.Point(240, 68)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 23)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "統編"
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(312, 68)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(130, 23)
        Me.統編_tb.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(452, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "付款方式"
        '
        '付款方式_tb
        '
        Me.付款方式_tb.Location = New System.Drawing.Point(534, 68)
        Me.付款方式_tb.Name = "付款方式_tb"
        Me.付款方式_tb.Size = New System.Drawing.Size(130, 23)
        Me.付款方式_tb.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(8, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 23)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "公司電話1"
        '
        '公司電話1_tb
        '
        Me.公司電話1_tb.Location = New System.Drawing.Point(80, 98)
        Me.公司電話1_tb.Name = "公司電話1_tb"
        Me.公司電話1_tb.Size = New System.Drawing.Size(150, 23)
        Me.公司電話1_tb.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(240, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 23)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "公司電話2"
        '
        '公司電話2_tb
        '
        Me.公司電話2_tb.Location = New System.Drawing.Point(312, 98)
        Me.公司電話2_tb.Name = "公司電話2_tb"
        Me.公司電話2_tb.Size = New System.Drawing.Size(130, 23)
        Me.公司電話2_tb.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(452, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 23)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "傳真1"
        '
        '傳真1_tb
        '
        Me.傳真1_tb.Location = New System.Drawing.Point(534, 98)
        Me.傳真1_tb.Name = "傳真1_tb"
        Me.傳真1_tb.Size = New System.Drawing.Size(130, 23)
        Me.傳真1_tb.TabIndex = 32
        '
        'Label18
        '
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Location = New System.Drawing.Point(8, 188)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 23)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "匯率"
        '
        '匯率_nud
        '
        Me.匯率_nud.DecimalPlaces = 4
        Me.匯率_nud.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.匯率_nud.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.匯率_nud.Location = New System.Drawing.Point(80, 188)
        Me.匯率_nud.Name = "匯率_nud"
        Me.匯率_nud.Size = New System.Drawing.Size(150, 23)
        Me.匯率_nud.TabIndex = 34
        '
        'Label21
        '
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Location = New System.Drawing.Point(240, 188)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 23)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "總金額"
        '
        '總金額_tb
        '
        Me.總金額_tb.Location = New System.Drawing.Point(312, 188)
        Me.總金額_tb.Name = "總金額_tb"
        Me.總金額_tb.Size = New System.Drawing.Size(130, 23)
        Me.總金額_tb.TabIndex = 36
        '
        'Label20
        '
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Location = New System.Drawing.Point(452, 188)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 23)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "選擇"
        '
        '選擇_tb
        '
        Me.選擇_tb.Location = New System.Drawing.Point(534, 188)
        Me.選擇_tb.Name = "選擇_tb"
        Me.選擇_tb.Size = New System.Drawing.Size(130, 23)
        Me.選擇_tb.TabIndex = 38
        '
        '供應商編號_cb
        '
        Me.供應商編號_cb.FormattingEnabled = True
        Me.供應商編號_cb.Location = New System.Drawing.Point(336, 38)
        Me.供應商編號_cb.Name = "供應商編號_cb"
        Me.供應商編號_cb.Size = New System.Drawing.Size(100, 23)
        Me.供應商編號_cb.TabIndex = 39
        '
        '關鍵字查詢_bt
        '
        Me.關鍵字查詢_bt.Location = New System.Drawing.Point(240, 37)
        Me.關鍵字查詢_bt.Name = "關鍵字查詢_bt"
        Me.關鍵字查詢_bt.Size = New System.Drawing.Size(90, 25)
        Me.關鍵字查詢_bt.TabIndex = 40
        Me.關鍵字查詢_bt.Text = "關鍵字查詢"
        '
        'Label10
        '
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(8, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 23)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "郵號1"
        '
        '郵號1_tb
        '
        Me.郵號1_tb.Location = New System.Drawing.Point(80, 128)
        Me.郵號1_tb.Name = "郵號1_tb"
        Me.郵號1_tb.Size = New System.Drawing.Size(70, 23)
        Me.郵號1_tb.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(160, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 23)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "地址1"
        '
        '地址1_tb
        '
        Me.地址1_tb.Location = New System.Drawing.Point(212, 128)
        Me.地址1_tb.Name = "地址1_tb"
        Me.地址1_tb.Size = New System.Drawing.Size(452, 23)
        Me.地址1_tb.TabIndex = 44
        '
        'Label12
        '
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(8, 158)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 23)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "郵號2"
        '
        '郵號2_tb
        '
        Me.郵號2_tb.Location = New System.Drawing.Point(80, 158)
        Me.郵號2_tb.Name = "郵號2_tb"
        Me.郵號2_tb.Size = New System.Drawing.Size(70, 23)
        Me.郵號2_tb.TabIndex = 46
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(160, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 23)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "地址2"
        '
        '地址2_tb
        '
        Me.地址2_tb.Location = New System.Drawing.Point(212, 158)
        Me.地址2_tb.Name = "地址2_tb"
        Me.地址2_tb.Size = New System.Drawing.Size(452, 23)
        Me.地址2_tb.TabIndex = 48
        '
        '非當天日期_ch
        '
        Me.非當天日期_ch.Location = New System.Drawing.Point(672, 8)
        Me.非當天日期_ch.Name = "非當天日期_ch"
        Me.非當天日期_ch.Size = New System.Drawing.Size(110, 23)
        Me.非當天日期_ch.TabIndex = 49
        Me.非當天日期_ch.Text = "非當天日期"
        '
        '指定廠商_ch
        '
        Me.指定廠商_ch.Location = New System.Drawing.Point(672, 38)
        Me.指定廠商_ch.Name = "指定廠商_ch"
        Me.指定廠商_ch.Size = New System.Drawing.Size(110, 23)
        Me.指定廠商_ch.TabIndex = 50
        Me.指定廠商_ch.Text = "指定廠商"
        '
        '明細_dgv
        '
        Me.明細_dgv.AllowUserToAddRows = False
        Me.明細_dgv.AllowUserToDeleteRows = False
        Me.明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細_dgv.RowTemplate.Height = 24
        Me.明細_dgv.Location = New System.Drawing.Point(396, 274)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.Size = New System.Drawing.Size(796, 200)
        Me.明細_dgv.TabIndex = 51
        '
        'Label27
        '
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(8, 482)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 23)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "頁碼"
        '
        '頁碼_cb
        '
        Me.頁碼_cb.FormattingEnabled = True
        Me.頁碼_cb.Location = New System.Drawing.Point(50, 482)
        Me.頁碼_cb.Name = "頁碼_cb"
        Me.頁碼_cb.Size = New System.Drawing.Size(100, 23)
        Me.頁碼_cb.TabIndex = 53
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(156, 482)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "物料關鍵字"
        '
        '物料關鍵字_tb
        '
        Me.物料關鍵字_tb.Location = New System.Drawing.Point(238, 482)
        Me.物料關鍵字_tb.Name = "物料關鍵字_tb"
        Me.物料關鍵字_tb.Size = New System.Drawing.Size(150, 23)
        Me.物料關鍵字_tb.TabIndex = 55
        '
        'Label11
        '
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(394, 482)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 23)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "料號"
        '
        '料號_tb
        '
        Me.料號_tb.Location = New System.Drawing.Point(436, 482)
        Me.料號_tb.Name = "料號_tb"
        Me.料號_tb.Size = New System.Drawing.Size(130, 23)
        Me.料號_tb.TabIndex = 57
        '
        'Label17
        '
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Location = New System.Drawing.Point(572, 482)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 23)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "採購金額"
        '
        '採購金額_nud
        '
        Me.採購金額_nud.DecimalPlaces = 2
        Me.採購金額_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.採購金額_nud.Location = New System.Drawing.Point(644, 482)
        Me.採購金額_nud.Name = "採購金額_nud"
        Me.採購金額_nud.Size = New System.Drawing.Size(110, 23)
        Me.採購金額_nud.TabIndex = 59
        '
        'Label13
        '
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(760, 482)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 23)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "申請數"
        '
        '申請數_nud
        '
        Me.申請數_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.申請數_nud.Location = New System.Drawing.Point(812, 482)
        Me.申請數_nud.Name = "申請數_nud"
        Me.申請數_nud.Size = New System.Drawing.Size(80, 23)
        Me.申請數_nud.TabIndex = 61
        '
        '新增物料_bt
        '
        Me.新增物料_bt.Location = New System.Drawing.Point(898, 481)
        Me.新增物料_bt.Name = "新增物料_bt"
        Me.新增物料_bt.Size = New System.Drawing.Size(90, 25)
        Me.新增物料_bt.TabIndex = 62
        Me.新增物料_bt.Text = "新增物料"
        '
        '物料檔案_dgv
        '
        Me.物料檔案_dgv.AllowUserToAddRows = False
        Me.物料檔案_dgv.AllowUserToDeleteRows = False
        Me.物料檔案_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.物料檔案_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.物料檔案_dgv.RowTemplate.Height = 24
        Me.物料檔案_dgv.Location = New System.Drawing.Point(8, 512)
        Me.物料檔案_dgv.Name = "物料檔案_dgv"
        Me.物料檔案_dgv.Size = New System.Drawing.Size(980, 200)
        Me.物料檔案_dgv.TabIndex = 63
        '
        '物料圖_pb
        '
        Me.物料圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.物料圖_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.物料圖_pb.Location = New System.Drawing.Point(996, 482)
        Me.物料圖_pb.Name = "物料圖_pb"
        Me.物料圖_pb.Size = New System.Drawing.Size(196, 230)
        Me.物料圖_pb.TabIndex = 64
        '
        '計算分流
        '
        Me.計算分流.Interval = 100
        '
        '採購單申請
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.物料圖_pb)
        Me.Controls.Add(Me.物料檔案_dgv)
        Me.Controls.Add(Me.新增物料_bt)
        Me.Controls.Add(Me.申請數_nud)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.採購金額_nud)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.料號_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.物料關鍵字_tb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.頁碼_cb)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.明細_dgv)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.彙總_dgv)
        Me.Controls.Add(Me.已完全入庫的單據_rb)
        Me.Controls.Add(Me.未完全入庫的單據_rb)
        Me.Controls.Add(Me.列印產品標籤_bt)
        Me.Controls.Add(Me.列印採購單_bt)
        Me.Controls.Add(Me.單據複製_bt)
        Me.Controls.Add(Me.刪除採購單中選中的物料_bt)
        Me.Controls.Add(Me.修改匯率_bt)
        Me.Controls.Add(Me.修改存檔_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Name = "採購單申請"
        Me.Text = "採購單申請"
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.匯率_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.採購金額_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.申請數_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料檔案_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
