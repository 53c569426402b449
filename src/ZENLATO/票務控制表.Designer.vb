Namespace ZENLATO
Partial Class 票務控制表
    Inherits System.Windows.Forms.Form

    Friend WithEvents 全部取消_bt As Button
    Friend WithEvents 全部選擇_bt As Button
    Friend WithEvents 列印成EXCEL_bt As Button
    Friend WithEvents 出納日期_tb As TextBox
    Friend WithEvents 作帳日期_tb As TextBox
    Friend WithEvents 不計票況_bt As Button
    Friend WithEvents 狀態_tb As TextBox
    Friend WithEvents 退票_撤票取消_bt As Button
    Friend WithEvents 開票金額_nud As NumericUpDown
    Friend WithEvents 收票金額_nud As NumericUpDown
    Friend WithEvents 轉換科目編號_cb As ComboBox
    Friend WithEvents 轉換科目_cb As ComboBox
    Friend WithEvents 託收已付日_dtp As DateTimePicker
    Friend WithEvents 到期日_dtp As DateTimePicker
    Friend WithEvents 備註_tb As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents 發票人帳號_tb As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents 用途_tb As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents 開票人_tb As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents 付款銀行_cb As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents 開收票日_dtp As DateTimePicker
    Friend WithEvents 預訂兌現日_dtp As DateTimePicker
    Friend WithEvents Label15 As Label
    Friend WithEvents 支票號碼_tb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents 客供名稱_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents 客供編號_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 會計科目_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents 項次_tb As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents 登錄人_tb As TextBox
    Friend WithEvents 收支單號_tb As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents 清除_bt As Button
    Friend WithEvents 兌現科目_cb As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 中間日期_dtp As DateTimePicker
    Friend WithEvents 收票總和_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 開票總和_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 單據總和_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents 資料筆數_tb As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents 退票_撤票_bt As Button
    Friend WithEvents 已付_bt As Button
    Friend WithEvents 託收_bt As Button
    Friend WithEvents 讀取_bt As Button
    Friend WithEvents 票況_cb As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 區分_cb As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 日期選項_cb As ComboBox
    Friend WithEvents 上個月_bt As Button

    'Form 設計工具需要下列程序
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.日期選項_cb = New System.Windows.Forms.ComboBox()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.上個月_bt = New System.Windows.Forms.Button()
        Me.下個月_bt = New System.Windows.Forms.Button()
        Me.會計月_ch = New System.Windows.Forms.CheckBox()
        Me.一般月_ch = New System.Windows.Forms.CheckBox()
        Me.中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.區分_cb = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.票況_cb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.兌現科目_cb = New System.Windows.Forms.ComboBox()
        Me.讀取_bt = New System.Windows.Forms.Button()
        Me.清除_bt = New System.Windows.Forms.Button()
        Me.不計票況_bt = New System.Windows.Forms.Button()
        Me.列印成EXCEL_bt = New System.Windows.Forms.Button()
        Me.託收_bt = New System.Windows.Forms.Button()
        Me.已付_bt = New System.Windows.Forms.Button()
        Me.退票_撤票_bt = New System.Windows.Forms.Button()
        Me.退票_撤票取消_bt = New System.Windows.Forms.Button()
        Me.批量操作_ch = New System.Windows.Forms.CheckBox()
        Me.全部選擇_bt = New System.Windows.Forms.Button()
        Me.全部取消_bt = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.資料筆數_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.開票總和_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.收票總和_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.單據總和_tb = New System.Windows.Forms.TextBox()
        Me.票務清單_dgv = New System.Windows.Forms.DataGridView()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.收支單號_tb = New System.Windows.Forms.TextBox()
        Me.作帳日期_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.項次_tb = New System.Windows.Forms.TextBox()
        Me.出納日期_tb = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.登錄人_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.會計科目_tb = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.用途_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.客供編號_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.客供名稱_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.支票號碼_tb = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.開票金額_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.收票金額_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.付款銀行_cb = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.開票人_tb = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.發票人帳號_tb = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.到期日_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.預訂兌現日_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.開收票日_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.託收已付日_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.轉換科目_cb = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.轉換科目編號_cb = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.狀態_tb = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.備註_tb = New System.Windows.Forms.TextBox()
        CType(Me.票務清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.開票金額_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.收票金額_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        '計算分流
        '
        Me.計算分流.Interval = 100
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 20)
        Me.Label14.Text = "日期選項"
        '
        '日期選項_cb
        '
        Me.日期選項_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.日期選項_cb.Items.AddRange(New Object() {"到期日", "預定兌現日", "開收票日", "託收已付日", "作帳日期", "出納日期"})
        Me.日期選項_cb.Location = New System.Drawing.Point(75, 12)
        Me.日期選項_cb.Name = "日期選項_cb"
        Me.日期選項_cb.Size = New System.Drawing.Size(110, 20)
        Me.日期選項_cb.TabIndex = 0
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.開始日期_dtp.Location = New System.Drawing.Point(190, 12)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(120, 22)
        Me.開始日期_dtp.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(313, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 20)
        Me.Label4.Text = "~"
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.結束日期_dtp.Location = New System.Drawing.Point(332, 12)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(120, 22)
        Me.結束日期_dtp.TabIndex = 2
        '
        '上個月_bt
        '
        Me.上個月_bt.Location = New System.Drawing.Point(460, 10)
        Me.上個月_bt.Name = "上個月_bt"
        Me.上個月_bt.Size = New System.Drawing.Size(70, 27)
        Me.上個月_bt.TabIndex = 3
        Me.上個月_bt.Text = "上個月"
        '
        '下個月_bt
        '
        Me.下個月_bt.Location = New System.Drawing.Point(535, 10)
        Me.下個月_bt.Name = "下個月_bt"
        Me.下個月_bt.Size = New System.Drawing.Size(70, 27)
        Me.下個月_bt.TabIndex = 4
        Me.下個月_bt.Text = "下個月"
        '
        '會計月_ch
        '
        Me.會計月_ch.Checked = True
        Me.會計月_ch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.會計月_ch.Location = New System.Drawing.Point(615, 13)
        Me.會計月_ch.Name = "會計月_ch"
        Me.會計月_ch.Size = New System.Drawing.Size(70, 22)
        Me.會計月_ch.TabIndex = 5
        Me.會計月_ch.Text = "會計月"
        '
        '一般月_ch
        '
        Me.一般月_ch.Location = New System.Drawing.Point(690, 13)
        Me.一般月_ch.Name = "一般月_ch"
        Me.一般月_ch.Size = New System.Drawing.Size(70, 22)
        Me.一般月_ch.TabIndex = 6
        Me.一般月_ch.Text = "一般月"
        '
        '中間日期_dtp
        '
        Me.中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.中間日期_dtp.Location = New System.Drawing.Point(765, 12)
        Me.中間日期_dtp.Name = "中間日期_dtp"
        Me.中間日期_dtp.Size = New System.Drawing.Size(120, 22)
        Me.中間日期_dtp.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "區分"
        '
        '區分_cb
        '
        Me.區分_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.區分_cb.Location = New System.Drawing.Point(75, 45)
        Me.區分_cb.Name = "區分_cb"
        Me.區分_cb.Size = New System.Drawing.Size(110, 20)
        Me.區分_cb.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(195, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Text = "票況"
        '
        '票況_cb
        '
        Me.票況_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.票況_cb.Location = New System.Drawing.Point(238, 45)
        Me.票況_cb.Name = "票況_cb"
        Me.票況_cb.Size = New System.Drawing.Size(100, 20)
        Me.票況_cb.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(350, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Text = "兌現科目"
        '
        '兌現科目_cb
        '
        Me.兌現科目_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.兌現科目_cb.Location = New System.Drawing.Point(413, 45)
        Me.兌現科目_cb.Name = "兌現科目_cb"
        Me.兌現科目_cb.Size = New System.Drawing.Size(150, 20)
        Me.兌現科目_cb.TabIndex = 10
        '
        '讀取_bt
        '
        Me.讀取_bt.Location = New System.Drawing.Point(575, 43)
        Me.讀取_bt.Name = "讀取_bt"
        Me.讀取_bt.Size = New System.Drawing.Size(70, 27)
        Me.讀取_bt.TabIndex = 11
        Me.讀取_bt.Text = "讀取"
        '
        '清除_bt
        '
        Me.清除_bt.Location = New System.Drawing.Point(650, 43)
        Me.清除_bt.Name = "清除_bt"
        Me.清除_bt.Size = New System.Drawing.Size(70, 27)
        Me.清除_bt.TabIndex = 12
        Me.清除_bt.Text = "清除"
        '
        '不計票況_bt
        '
        Me.不計票況_bt.Location = New System.Drawing.Point(725, 43)
        Me.不計票況_bt.Name = "不計票況_bt"
        Me.不計票況_bt.Size = New System.Drawing.Size(80, 27)
        Me.不計票況_bt.TabIndex = 13
        Me.不計票況_bt.Text = "不計票況"
        '
        '列印成EXCEL_bt
        '
        Me.列印成EXCEL_bt.Location = New System.Drawing.Point(810, 43)
        Me.列印成EXCEL_bt.Name = "列印成EXCEL_bt"
        Me.列印成EXCEL_bt.Size = New System.Drawing.Size(110, 27)
        Me.列印成EXCEL_bt.TabIndex = 14
        Me.列印成EXCEL_bt.Text = "列印成EXCEL"
        '
        '託收_bt
        '
        Me.託收_bt.Location = New System.Drawing.Point(12, 76)
        Me.託收_bt.Name = "託收_bt"
        Me.託收_bt.Size = New System.Drawing.Size(75, 27)
        Me.託收_bt.TabIndex = 15
        Me.託收_bt.Text = "託收"
        '
        '已付_bt
        '
        Me.已付_bt.Location = New System.Drawing.Point(92, 76)
        Me.已付_bt.Name = "已付_bt"
        Me.已付_bt.Size = New System.Drawing.Size(75, 27)
        Me.已付_bt.TabIndex = 16
        Me.已付_bt.Text = "已付"
        '
        '退票_撤票_bt
        '
        Me.退票_撤票_bt.Location = New System.Drawing.Point(172, 76)
        Me.退票_撤票_bt.Name = "退票_撤票_bt"
        Me.退票_撤票_bt.Size = New System.Drawing.Size(100, 27)
        Me.退票_撤票_bt.TabIndex = 17
        Me.退票_撤票_bt.Text = "退票_撤票"
        '
        '退票_撤票取消_bt
        '
        Me.退票_撤票取消_bt.Location = New System.Drawing.Point(277, 76)
        Me.退票_撤票取消_bt.Name = "退票_撤票取消_bt"
        Me.退票_撤票取消_bt.Size = New System.Drawing.Size(120, 27)
        Me.退票_撤票取消_bt.TabIndex = 18
        Me.退票_撤票取消_bt.Text = "退票_撤票取消"
        '
        '批量操作_ch
        '
        Me.批量操作_ch.Location = New System.Drawing.Point(407, 79)
        Me.批量操作_ch.Name = "批量操作_ch"
        Me.批量操作_ch.Size = New System.Drawing.Size(80, 22)
        Me.批量操作_ch.TabIndex = 19
        Me.批量操作_ch.Text = "批量操作"
        '
        '全部選擇_bt
        '
        Me.全部選擇_bt.Location = New System.Drawing.Point(490, 76)
        Me.全部選擇_bt.Name = "全部選擇_bt"
        Me.全部選擇_bt.Size = New System.Drawing.Size(80, 27)
        Me.全部選擇_bt.TabIndex = 20
        Me.全部選擇_bt.Text = "全部選擇"
        '
        '全部取消_bt
        '
        Me.全部取消_bt.Location = New System.Drawing.Point(575, 76)
        Me.全部取消_bt.Name = "全部取消_bt"
        Me.全部取消_bt.Size = New System.Drawing.Size(80, 27)
        Me.全部取消_bt.TabIndex = 21
        Me.全部取消_bt.Text = "全部取消"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.Text = "資料筆數"
        '
        '資料筆數_tb
        '
        Me.資料筆數_tb.Location = New System.Drawing.Point(75, 110)
        Me.資料筆數_tb.Name = "資料筆數_tb"
        Me.資料筆數_tb.ReadOnly = True
        Me.資料筆數_tb.Size = New System.Drawing.Size(60, 22)
        Me.資料筆數_tb.TabIndex = 22
        Me.資料筆數_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(138, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 20)
        Me.Label7.Text = "筆"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(170, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.Text = "開票總和"
        '
        '開票總和_tb
        '
        Me.開票總和_tb.Location = New System.Drawing.Point(233, 110)
        Me.開票總和_tb.Name = "開票總和_tb"
        Me.開票總和_tb.ReadOnly = True
        Me.開票總和_tb.Size = New System.Drawing.Size(100, 22)
        Me.開票總和_tb.TabIndex = 23
        Me.開票總和_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(345, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 20)
        Me.Label11.Text = "收票總和"
        '
        '收票總和_tb
        '
        Me.收票總和_tb.Location = New System.Drawing.Point(408, 110)
        Me.收票總和_tb.Name = "收票總和_tb"
        Me.收票總和_tb.ReadOnly = True
        Me.收票總和_tb.Size = New System.Drawing.Size(100, 22)
        Me.收票總和_tb.TabIndex = 24
        Me.收票總和_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(520, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.Text = "單據總和"
        '
        '單據總和_tb
        '
        Me.單據總和_tb.Location = New System.Drawing.Point(583, 110)
        Me.單據總和_tb.Name = "單據總和_tb"
        Me.單據總和_tb.ReadOnly = True
        Me.單據總和_tb.Size = New System.Drawing.Size(100, 22)
        Me.單據總和_tb.TabIndex = 25
        Me.單據總和_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '票務清單_dgv
        '
        Me.票務清單_dgv.AllowUserToAddRows = False
        Me.票務清單_dgv.AllowUserToDeleteRows = False
        Me.票務清單_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.票務清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.票務清單_dgv.Location = New System.Drawing.Point(12, 142)
        Me.票務清單_dgv.Name = "票務清單_dgv"
        Me.票務清單_dgv.ReadOnly = True
        Me.票務清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.票務清單_dgv.Size = New System.Drawing.Size(800, 566)
        Me.票務清單_dgv.TabIndex = 26
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(824, 113)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 20)
        Me.Label32.Text = "明細"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(824, 145)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 20)
        Me.Label27.Text = "收支單號"
        '
        '收支單號_tb
        '
        Me.收支單號_tb.Location = New System.Drawing.Point(908, 142)
        Me.收支單號_tb.Name = "收支單號_tb"
        Me.收支單號_tb.ReadOnly = True
        Me.收支單號_tb.Size = New System.Drawing.Size(180, 22)
        Me.收支單號_tb.TabIndex = 27
        '
        '作帳日期_tb
        '
        Me.作帳日期_tb.Location = New System.Drawing.Point(1092, 142)
        Me.作帳日期_tb.Name = "作帳日期_tb"
        Me.作帳日期_tb.Size = New System.Drawing.Size(96, 22)
        Me.作帳日期_tb.TabIndex = 28
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(824, 171)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 20)
        Me.Label16.Text = "項次"
        '
        '項次_tb
        '
        Me.項次_tb.Location = New System.Drawing.Point(908, 168)
        Me.項次_tb.Name = "項次_tb"
        Me.項次_tb.ReadOnly = True
        Me.項次_tb.Size = New System.Drawing.Size(180, 22)
        Me.項次_tb.TabIndex = 29
        '
        '出納日期_tb
        '
        Me.出納日期_tb.Location = New System.Drawing.Point(1092, 168)
        Me.出納日期_tb.Name = "出納日期_tb"
        Me.出納日期_tb.Size = New System.Drawing.Size(96, 22)
        Me.出納日期_tb.TabIndex = 30
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(824, 197)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 20)
        Me.Label28.Text = "登錄人"
        '
        '登錄人_tb
        '
        Me.登錄人_tb.Location = New System.Drawing.Point(908, 194)
        Me.登錄人_tb.Name = "登錄人_tb"
        Me.登錄人_tb.Size = New System.Drawing.Size(280, 22)
        Me.登錄人_tb.TabIndex = 31
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(824, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.Text = "會計科目"
        '
        '會計科目_tb
        '
        Me.會計科目_tb.Location = New System.Drawing.Point(908, 220)
        Me.會計科目_tb.Name = "會計科目_tb"
        Me.會計科目_tb.Size = New System.Drawing.Size(280, 22)
        Me.會計科目_tb.TabIndex = 32
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(824, 249)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 20)
        Me.Label23.Text = "用途"
        '
        '用途_tb
        '
        Me.用途_tb.Location = New System.Drawing.Point(908, 246)
        Me.用途_tb.Name = "用途_tb"
        Me.用途_tb.Size = New System.Drawing.Size(280, 22)
        Me.用途_tb.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(824, 275)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.Text = "客供編號"
        '
        '客供編號_tb
        '
        Me.客供編號_tb.Location = New System.Drawing.Point(908, 272)
        Me.客供編號_tb.Name = "客供編號_tb"
        Me.客供編號_tb.Size = New System.Drawing.Size(280, 22)
        Me.客供編號_tb.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(824, 301)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 20)
        Me.Label12.Text = "客供名稱"
        '
        '客供名稱_tb
        '
        Me.客供名稱_tb.Location = New System.Drawing.Point(908, 298)
        Me.客供名稱_tb.Name = "客供名稱_tb"
        Me.客供名稱_tb.Size = New System.Drawing.Size(280, 22)
        Me.客供名稱_tb.TabIndex = 35
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(824, 327)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.Text = "支票號碼"
        '
        '支票號碼_tb
        '
        Me.支票號碼_tb.Location = New System.Drawing.Point(908, 324)
        Me.支票號碼_tb.Name = "支票號碼_tb"
        Me.支票號碼_tb.Size = New System.Drawing.Size(280, 22)
        Me.支票號碼_tb.TabIndex = 36
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(824, 353)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 20)
        Me.Label29.Text = "開票金額"
        '
        '開票金額_nud
        '
        Me.開票金額_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.開票金額_nud.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.開票金額_nud.ThousandsSeparator = True
        Me.開票金額_nud.Location = New System.Drawing.Point(908, 350)
        Me.開票金額_nud.Name = "開票金額_nud"
        Me.開票金額_nud.Size = New System.Drawing.Size(280, 22)
        Me.開票金額_nud.TabIndex = 37
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(824, 379)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 20)
        Me.Label30.Text = "收票金額"
        '
        '收票金額_nud
        '
        Me.收票金額_nud.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.收票金額_nud.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.收票金額_nud.ThousandsSeparator = True
        Me.收票金額_nud.Location = New System.Drawing.Point(908, 376)
        Me.收票金額_nud.Name = "收票金額_nud"
        Me.收票金額_nud.Size = New System.Drawing.Size(280, 22)
        Me.收票金額_nud.TabIndex = 38
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(824, 405)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 20)
        Me.Label20.Text = "付款銀行"
        '
        '付款銀行_cb
        '
        Me.付款銀行_cb.Location = New System.Drawing.Point(908, 402)
        Me.付款銀行_cb.Name = "付款銀行_cb"
        Me.付款銀行_cb.Size = New System.Drawing.Size(280, 22)
        Me.付款銀行_cb.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(824, 431)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 20)
        Me.Label18.Text = "開票人"
        '
        '開票人_tb
        '
        Me.開票人_tb.Location = New System.Drawing.Point(908, 428)
        Me.開票人_tb.Name = "開票人_tb"
        Me.開票人_tb.Size = New System.Drawing.Size(280, 22)
        Me.開票人_tb.TabIndex = 40
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(824, 457)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 20)
        Me.Label24.Text = "發票人帳號"
        '
        '發票人帳號_tb
        '
        Me.發票人帳號_tb.Location = New System.Drawing.Point(908, 454)
        Me.發票人帳號_tb.Name = "發票人帳號_tb"
        Me.發票人帳號_tb.Size = New System.Drawing.Size(280, 22)
        Me.發票人帳號_tb.TabIndex = 41
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(824, 483)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 20)
        Me.Label33.Text = "到期日"
        '
        '到期日_dtp
        '
        Me.到期日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.到期日_dtp.Location = New System.Drawing.Point(908, 480)
        Me.到期日_dtp.Name = "到期日_dtp"
        Me.到期日_dtp.Size = New System.Drawing.Size(280, 22)
        Me.到期日_dtp.TabIndex = 42
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(824, 509)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 20)
        Me.Label15.Text = "預訂兌現日"
        '
        '預訂兌現日_dtp
        '
        Me.預訂兌現日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.預訂兌現日_dtp.Location = New System.Drawing.Point(908, 506)
        Me.預訂兌現日_dtp.Name = "預訂兌現日_dtp"
        Me.預訂兌現日_dtp.Size = New System.Drawing.Size(280, 22)
        Me.預訂兌現日_dtp.TabIndex = 43
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(824, 535)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.Text = "開收票日"
        '
        '開收票日_dtp
        '
        Me.開收票日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.開收票日_dtp.Location = New System.Drawing.Point(908, 532)
        Me.開收票日_dtp.Name = "開收票日_dtp"
        Me.開收票日_dtp.Size = New System.Drawing.Size(280, 22)
        Me.開收票日_dtp.TabIndex = 44
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(824, 561)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 20)
        Me.Label34.Text = "託收已付日"
        '
        '託收已付日_dtp
        '
        Me.託收已付日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.託收已付日_dtp.Location = New System.Drawing.Point(908, 558)
        Me.託收已付日_dtp.Name = "託收已付日_dtp"
        Me.託收已付日_dtp.Size = New System.Drawing.Size(280, 22)
        Me.託收已付日_dtp.TabIndex = 45
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(824, 587)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 20)
        Me.Label19.Text = "轉換科目"
        '
        '轉換科目_cb
        '
        Me.轉換科目_cb.Location = New System.Drawing.Point(908, 584)
        Me.轉換科目_cb.Name = "轉換科目_cb"
        Me.轉換科目_cb.Size = New System.Drawing.Size(280, 22)
        Me.轉換科目_cb.TabIndex = 46
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(824, 613)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 20)
        Me.Label31.Text = "科目編號"
        '
        '轉換科目編號_cb
        '
        Me.轉換科目編號_cb.Location = New System.Drawing.Point(908, 610)
        Me.轉換科目編號_cb.Name = "轉換科目編號_cb"
        Me.轉換科目編號_cb.Size = New System.Drawing.Size(280, 22)
        Me.轉換科目編號_cb.TabIndex = 47
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(824, 639)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 20)
        Me.Label21.Text = "狀態"
        '
        '狀態_tb
        '
        Me.狀態_tb.ReadOnly = True
        Me.狀態_tb.Location = New System.Drawing.Point(908, 636)
        Me.狀態_tb.Name = "狀態_tb"
        Me.狀態_tb.Size = New System.Drawing.Size(280, 22)
        Me.狀態_tb.TabIndex = 48
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(824, 665)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.Text = "備註"
        '
        '備註_tb
        '
        Me.備註_tb.Multiline = True
        Me.備註_tb.Location = New System.Drawing.Point(908, 662)
        Me.備註_tb.Name = "備註_tb"
        Me.備註_tb.Size = New System.Drawing.Size(280, 46)
        Me.備註_tb.TabIndex = 49
        '
        '票務控制表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.備註_tb)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.狀態_tb)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.轉換科目編號_cb)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.轉換科目_cb)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.託收已付日_dtp)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.開收票日_dtp)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.預訂兌現日_dtp)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.到期日_dtp)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.發票人帳號_tb)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.開票人_tb)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.付款銀行_cb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.收票金額_nud)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.開票金額_nud)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.支票號碼_tb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.客供名稱_tb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.客供編號_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.用途_tb)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.會計科目_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.登錄人_tb)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.出納日期_tb)
        Me.Controls.Add(Me.項次_tb)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.作帳日期_tb)
        Me.Controls.Add(Me.收支單號_tb)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.票務清單_dgv)
        Me.Controls.Add(Me.單據總和_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.收票總和_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.開票總和_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.資料筆數_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.全部取消_bt)
        Me.Controls.Add(Me.全部選擇_bt)
        Me.Controls.Add(Me.批量操作_ch)
        Me.Controls.Add(Me.退票_撤票取消_bt)
        Me.Controls.Add(Me.退票_撤票_bt)
        Me.Controls.Add(Me.已付_bt)
        Me.Controls.Add(Me.託收_bt)
        Me.Controls.Add(Me.列印成EXCEL_bt)
        Me.Controls.Add(Me.不計票況_bt)
        Me.Controls.Add(Me.清除_bt)
        Me.Controls.Add(Me.讀取_bt)
        Me.Controls.Add(Me.兌現科目_cb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.票況_cb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.區分_cb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.中間日期_dtp)
        Me.Controls.Add(Me.一般月_ch)
        Me.Controls.Add(Me.會計月_ch)
        Me.Controls.Add(Me.下個月_bt)
        Me.Controls.Add(Me.上個月_bt)
        Me.Controls.Add(Me.結束日期_dtp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.開始日期_dtp)
        Me.Controls.Add(Me.日期選項_cb)
        Me.Controls.Add(Me.Label14)
        Me.Name = "票務控制表"
        Me.Text = "票務控制表"
        CType(Me.票務清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.開票金額_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.收票金額_nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
