Namespace ZENLATO
Partial Class 物料資料庫
    Inherits System.Windows.Forms.Form

    Friend WithEvents 導出EXCEL_bt As Button
    Friend WithEvents 導入EXCEL_bt As Button
    Friend WithEvents 最低庫存量_nud As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents 下載檔名_tb As TextBox
    Friend WithEvents 批量存檔_bt As Button
    Friend WithEvents 批量修改_ch As CheckBox
    Friend WithEvents 圖片用料號_tb As TextBox
    Friend WithEvents 下載圖檔_bt As Button
    Friend WithEvents 修改圖片_bt As Button
    Friend WithEvents 刪除圖檔_bt As Button
    Friend WithEvents 圖檔入系統_bt As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents 檔名讀取_tb As TextBox
    Friend WithEvents 檔案名稱_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents 讀取資料夾路徑_bt As Button
    Friend WithEvents 備註_tb As TextBox
    Friend WithEvents 圖片編碼_tb As TextBox
    Friend WithEvents 單筆存檔_bt As Button
    Friend WithEvents 關鍵字查詢_bt As Button
    Friend WithEvents 新增物料資料_bt As Button
    Friend WithEvents 件數_nud As NumericUpDown
    Friend WithEvents 售價_nud As NumericUpDown
    Friend WithEvents 成本_nud As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents 材質_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 尺寸_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 品名_tb As TextBox
    Friend WithEvents 頁碼_tb As TextBox
    Friend WithEvents 料號_tb As TextBox
    Friend WithEvents 頁碼_cb As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents 停用料號_ch As CheckBox
    Friend WithEvents 物料清單_dgv As DataGridView
    Friend WithEvents 無圖料號_dgv As DataGridView
    Friend WithEvents 物料圖_pb As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 重新整理ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 關鍵字查詢ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 新增物料資料ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 資料存檔ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 下載圖片ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 讀取料夾路徑ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 圖檔入系統ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 圖片修改ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 刪除圖檔ToolStripMenuItem As ToolStripMenuItem

    'Form 設計工具需要下列程序
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.關鍵字查詢_bt = New System.Windows.Forms.Button()
        Me.新增物料資料_bt = New System.Windows.Forms.Button()
        Me.單筆存檔_bt = New System.Windows.Forms.Button()
        Me.刪除物料_bt = New System.Windows.Forms.Button()
        Me.批量修改_ch = New System.Windows.Forms.CheckBox()
        Me.批量存檔_bt = New System.Windows.Forms.Button()
        Me.導入EXCEL_bt = New System.Windows.Forms.Button()
        Me.導出EXCEL_bt = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.頁碼_cb = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.全部_ch = New System.Windows.Forms.CheckBox()
        Me.啟用_ch = New System.Windows.Forms.CheckBox()
        Me.停用_ch = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.料號_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.頁碼_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.品名_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.成本_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.售價_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.件數_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.尺寸_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.材質_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.最低庫存量_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.備註_tb = New System.Windows.Forms.TextBox()
        Me.停用料號_ch = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.無圖料號_dgv = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.物料圖_pb = New System.Windows.Forms.PictureBox()
        Me.讀取資料夾路徑_bt = New System.Windows.Forms.Button()
        Me.圖檔入系統_bt = New System.Windows.Forms.Button()
        Me.修改圖片_bt = New System.Windows.Forms.Button()
        Me.刪除圖檔_bt = New System.Windows.Forms.Button()
        Me.下載圖檔_bt = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.圖片用料號_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.圖片編碼_tb = New System.Windows.Forms.TextBox()
        Me.檔名讀取_tb = New System.Windows.Forms.TextBox()
        Me.下載檔名_tb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.物料清單_dgv = New System.Windows.Forms.DataGridView()
        Me.物料清單1_dgv = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.供應商_cb = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.供應商編號_cb = New System.Windows.Forms.ComboBox()
        Me.供應商_tb = New System.Windows.Forms.TextBox()
        Me.廠商關鍵字_bt = New System.Windows.Forms.Button()
        Me.資料加入_bt = New System.Windows.Forms.Button()
        Me.資料退回_bt = New System.Windows.Forms.Button()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.廠商有賣_dgv = New System.Windows.Forms.DataGridView()
        Me.廠商有賣1_dgv = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新整理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.關鍵字查詢ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.新增物料資料ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.資料存檔ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下載圖片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.讀取料夾路徑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.圖檔入系統ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.圖片修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.刪除圖檔ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.資料刪除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.成本_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.售價_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.件數_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.最低庫存量_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.無圖料號_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料清單1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.廠商有賣_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.廠商有賣1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        '關鍵字查詢_bt
        '
        Me.關鍵字查詢_bt.Location = New System.Drawing.Point(8, 8)
        Me.關鍵字查詢_bt.Name = "關鍵字查詢_bt"
        Me.關鍵字查詢_bt.Size = New System.Drawing.Size(100, 30)
        Me.關鍵字查詢_bt.TabIndex = 0
        Me.關鍵字查詢_bt.Text = "關鍵字查詢"
        Me.關鍵字查詢_bt.UseVisualStyleBackColor = True
        '
        '新增物料資料_bt
        '
        Me.新增物料資料_bt.Location = New System.Drawing.Point(112, 8)
        Me.新增物料資料_bt.Name = "新增物料資料_bt"
        Me.新增物料資料_bt.Size = New System.Drawing.Size(110, 30)
        Me.新增物料資料_bt.TabIndex = 1
        Me.新增物料資料_bt.Text = "新增物料資料"
        Me.新增物料資料_bt.UseVisualStyleBackColor = True
        '
        '單筆存檔_bt
        '
        Me.單筆存檔_bt.Location = New System.Drawing.Point(226, 8)
        Me.單筆存檔_bt.Name = "單筆存檔_bt"
        Me.單筆存檔_bt.Size = New System.Drawing.Size(90, 30)
        Me.單筆存檔_bt.TabIndex = 2
        Me.單筆存檔_bt.Text = "單筆存檔"
        Me.單筆存檔_bt.UseVisualStyleBackColor = True
        '
        '刪除物料_bt
        '
        Me.刪除物料_bt.Location = New System.Drawing.Point(320, 8)
        Me.刪除物料_bt.Name = "刪除物料_bt"
        Me.刪除物料_bt.Size = New System.Drawing.Size(90, 30)
        Me.刪除物料_bt.TabIndex = 3
        Me.刪除物料_bt.Text = "刪除物料"
        Me.刪除物料_bt.UseVisualStyleBackColor = True
        '
        '批量修改_ch
        '
        Me.批量修改_ch.Location = New System.Drawing.Point(420, 12)
        Me.批量修改_ch.Name = "批量修改_ch"
        Me.批量修改_ch.Size = New System.Drawing.Size(80, 24)
        Me.批量修改_ch.TabIndex = 4
        Me.批量修改_ch.Text = "批量修改"
        '
        '批量存檔_bt
        '
        Me.批量存檔_bt.Location = New System.Drawing.Point(504, 8)
        Me.批量存檔_bt.Name = "批量存檔_bt"
        Me.批量存檔_bt.Size = New System.Drawing.Size(90, 30)
        Me.批量存檔_bt.TabIndex = 5
        Me.批量存檔_bt.Text = "批量存檔"
        Me.批量存檔_bt.UseVisualStyleBackColor = True
        '
        '導入EXCEL_bt
        '
        Me.導入EXCEL_bt.Location = New System.Drawing.Point(598, 8)
        Me.導入EXCEL_bt.Name = "導入EXCEL_bt"
        Me.導入EXCEL_bt.Size = New System.Drawing.Size(100, 30)
        Me.導入EXCEL_bt.TabIndex = 6
        Me.導入EXCEL_bt.Text = "導入EXCEL"
        Me.導入EXCEL_bt.UseVisualStyleBackColor = True
        '
        '導出EXCEL_bt
        '
        Me.導出EXCEL_bt.Location = New System.Drawing.Point(702, 8)
        Me.導出EXCEL_bt.Name = "導出EXCEL_bt"
        Me.導出EXCEL_bt.Size = New System.Drawing.Size(100, 30)
        Me.導出EXCEL_bt.TabIndex = 7
        Me.導出EXCEL_bt.Text = "導出EXCEL"
        Me.導出EXCEL_bt.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(816, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 20)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "頁碼篩選"
        '
        '頁碼_cb
        '
        Me.頁碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.頁碼_cb.Location = New System.Drawing.Point(880, 11)
        Me.頁碼_cb.Name = "頁碼_cb"
        Me.頁碼_cb.Size = New System.Drawing.Size(120, 23)
        Me.頁碼_cb.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.全部_ch)
        Me.Panel1.Controls.Add(Me.啟用_ch)
        Me.Panel1.Controls.Add(Me.停用_ch)
        Me.Panel1.Location = New System.Drawing.Point(1008, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(184, 34)
        Me.Panel1.TabIndex = 10
        '
        '全部_ch
        '
        Me.全部_ch.Checked = True
        Me.全部_ch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.全部_ch.Location = New System.Drawing.Point(4, 6)
        Me.全部_ch.Name = "全部_ch"
        Me.全部_ch.Size = New System.Drawing.Size(56, 24)
        Me.全部_ch.TabIndex = 11
        Me.全部_ch.Text = "全部"
        '
        '啟用_ch
        '
        Me.啟用_ch.Location = New System.Drawing.Point(62, 6)
        Me.啟用_ch.Name = "啟用_ch"
        Me.啟用_ch.Size = New System.Drawing.Size(56, 24)
        Me.啟用_ch.TabIndex = 12
        Me.啟用_ch.Text = "啟用"
        '
        '停用_ch
        '
        Me.停用_ch.Location = New System.Drawing.Point(120, 6)
        Me.停用_ch.Name = "停用_ch"
        Me.停用_ch.Size = New System.Drawing.Size(56, 24)
        Me.停用_ch.TabIndex = 13
        Me.停用_ch.Text = "停用"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "料號"
        '
        '料號_tb
        '
        Me.料號_tb.Location = New System.Drawing.Point(92, 50)
        Me.料號_tb.Name = "料號_tb"
        Me.料號_tb.Size = New System.Drawing.Size(200, 23)
        Me.料號_tb.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "頁碼"
        '
        '頁碼_tb
        '
        Me.頁碼_tb.Location = New System.Drawing.Point(92, 80)
        Me.頁碼_tb.Name = "頁碼_tb"
        Me.頁碼_tb.Size = New System.Drawing.Size(200, 23)
        Me.頁碼_tb.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "品名"
        '
        '品名_tb
        '
        Me.品名_tb.Location = New System.Drawing.Point(92, 110)
        Me.品名_tb.Name = "品名_tb"
        Me.品名_tb.Size = New System.Drawing.Size(200, 23)
        Me.品名_tb.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "成本"
        '
        '成本_nud
        '
        Me.成本_nud.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.成本_nud.DecimalPlaces = 2
        Me.成本_nud.Location = New System.Drawing.Point(92, 140)
        Me.成本_nud.Name = "成本_nud"
        Me.成本_nud.Size = New System.Drawing.Size(200, 23)
        Me.成本_nud.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "售價"
        '
        '售價_nud
        '
        Me.售價_nud.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.售價_nud.DecimalPlaces = 2
        Me.售價_nud.Location = New System.Drawing.Point(92, 170)
        Me.售價_nud.Name = "售價_nud"
        Me.售價_nud.Size = New System.Drawing.Size(200, 23)
        Me.售價_nud.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "件數"
        '
        '件數_nud
        '
        Me.件數_nud.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.件數_nud.Location = New System.Drawing.Point(92, 200)
        Me.件數_nud.Name = "件數_nud"
        Me.件數_nud.Size = New System.Drawing.Size(200, 23)
        Me.件數_nud.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 233)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "尺寸"
        '
        '尺寸_tb
        '
        Me.尺寸_tb.Location = New System.Drawing.Point(92, 230)
        Me.尺寸_tb.Name = "尺寸_tb"
        Me.尺寸_tb.Size = New System.Drawing.Size(200, 23)
        Me.尺寸_tb.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 263)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "材質"
        '
        '材質_tb
        '
        Me.材質_tb.Location = New System.Drawing.Point(92, 260)
        Me.材質_tb.Name = "材質_tb"
        Me.材質_tb.Size = New System.Drawing.Size(200, 23)
        Me.材質_tb.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 293)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 20)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "最低庫存量"
        '
        '最低庫存量_nud
        '
        Me.最低庫存量_nud.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.最低庫存量_nud.Location = New System.Drawing.Point(92, 290)
        Me.最低庫存量_nud.Name = "最低庫存量_nud"
        Me.最低庫存量_nud.Size = New System.Drawing.Size(200, 23)
        Me.最低庫存量_nud.TabIndex = 31
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 323)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "備註"
        '
        '備註_tb
        '
        Me.備註_tb.Multiline = True
        Me.備註_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.備註_tb.Location = New System.Drawing.Point(92, 320)
        Me.備註_tb.Name = "備註_tb"
        Me.備註_tb.Size = New System.Drawing.Size(200, 56)
        Me.備註_tb.TabIndex = 33
        '
        '停用料號_ch
        '
        Me.停用料號_ch.Location = New System.Drawing.Point(92, 382)
        Me.停用料號_ch.Name = "停用料號_ch"
        Me.停用料號_ch.Size = New System.Drawing.Size(120, 24)
        Me.停用料號_ch.TabIndex = 34
        Me.停用料號_ch.Text = "停用料號"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 414)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "無圖料號"
        '
        '無圖料號_dgv
        '
        Me.無圖料號_dgv.AllowUserToAddRows = False
        Me.無圖料號_dgv.AllowUserToDeleteRows = False
        Me.無圖料號_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.無圖料號_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.無圖料號_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.無圖料號_dgv.Location = New System.Drawing.Point(8, 436)
        Me.無圖料號_dgv.Name = "無圖料號_dgv"
        Me.無圖料號_dgv.Size = New System.Drawing.Size(284, 276)
        Me.無圖料號_dgv.TabIndex = 36
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(304, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "物料圖片"
        '
        '物料圖_pb
        '
        Me.物料圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.物料圖_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.物料圖_pb.TabStop = False
        Me.物料圖_pb.Location = New System.Drawing.Point(304, 74)
        Me.物料圖_pb.Name = "物料圖_pb"
        Me.物料圖_pb.Size = New System.Drawing.Size(264, 220)
        Me.物料圖_pb.TabIndex = 38
        '
        '讀取資料夾路徑_bt
        '
        Me.讀取資料夾路徑_bt.Location = New System.Drawing.Point(304, 302)
        Me.讀取資料夾路徑_bt.Name = "讀取資料夾路徑_bt"
        Me.讀取資料夾路徑_bt.Size = New System.Drawing.Size(130, 30)
        Me.讀取資料夾路徑_bt.TabIndex = 39
        Me.讀取資料夾路徑_bt.Text = "讀取資料夾路徑"
        Me.讀取資料夾路徑_bt.UseVisualStyleBackColor = True
        '
        '圖檔入系統_bt
        '
        Me.圖檔入系統_bt.Location = New System.Drawing.Point(438, 302)
        Me.圖檔入系統_bt.Name = "圖檔入系統_bt"
        Me.圖檔入系統_bt.Size = New System.Drawing.Size(130, 30)
        Me.圖檔入系統_bt.TabIndex = 40
        Me.圖檔入系統_bt.Text = "圖檔入系統"
        Me.圖檔入系統_bt.UseVisualStyleBackColor = True
        '
        '修改圖片_bt
        '
        Me.修改圖片_bt.Location = New System.Drawing.Point(304, 336)
        Me.修改圖片_bt.Name = "修改圖片_bt"
        Me.修改圖片_bt.Size = New System.Drawing.Size(130, 30)
        Me.修改圖片_bt.TabIndex = 41
        Me.修改圖片_bt.Text = "修改圖片"
        Me.修改圖片_bt.UseVisualStyleBackColor = True
        '
        '刪除圖檔_bt
        '
        Me.刪除圖檔_bt.Location = New System.Drawing.Point(438, 336)
        Me.刪除圖檔_bt.Name = "刪除圖檔_bt"
        Me.刪除圖檔_bt.Size = New System.Drawing.Size(130, 30)
        Me.刪除圖檔_bt.TabIndex = 42
        Me.刪除圖檔_bt.Text = "刪除圖檔"
        Me.刪除圖檔_bt.UseVisualStyleBackColor = True
        '
        '下載圖檔_bt
        '
        Me.下載圖檔_bt.Location = New System.Drawing.Point(304, 370)
        Me.下載圖檔_bt.Name = "下載圖檔_bt"
        Me.下載圖檔_bt.Size = New System.Drawing.Size(130, 30)
        Me.下載圖檔_bt.TabIndex = 43
        Me.下載圖檔_bt.Text = "下載圖檔"
        Me.下載圖檔_bt.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(304, 411)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 20)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "圖片用料號"
        '
        '圖片用料號_tb
        '
        Me.圖片用料號_tb.Location = New System.Drawing.Point(388, 408)
        Me.圖片用料號_tb.Name = "圖片用料號_tb"
        Me.圖片用料號_tb.Size = New System.Drawing.Size(180, 23)
        Me.圖片用料號_tb.TabIndex = 45
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(304, 441)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "檔案名稱"
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(388, 438)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(180, 23)
        Me.檔案名稱_tb.TabIndex = 47
        '
        '圖片編碼_tb
        '
        Me.圖片編碼_tb.Location = New System.Drawing.Point(304, 474)
        Me.圖片編碼_tb.Name = "圖片編碼_tb"
        Me.圖片編碼_tb.Size = New System.Drawing.Size(264, 23)
        Me.圖片編碼_tb.TabIndex = 48
        '
        '檔名讀取_tb
        '
        Me.檔名讀取_tb.Location = New System.Drawing.Point(304, 504)
        Me.檔名讀取_tb.Name = "檔名讀取_tb"
        Me.檔名讀取_tb.Size = New System.Drawing.Size(264, 23)
        Me.檔名讀取_tb.TabIndex = 49
        '
        '下載檔名_tb
        '
        Me.下載檔名_tb.Location = New System.Drawing.Point(304, 534)
        Me.下載檔名_tb.Name = "下載檔名_tb"
        Me.下載檔名_tb.Size = New System.Drawing.Size(264, 23)
        Me.下載檔名_tb.TabIndex = 50
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(580, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "物料清單"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.物料清單_dgv)
        Me.SplitContainer1.Panel1.Controls.Add(Me.物料清單1_dgv)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.供應商_cb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel2.Controls.Add(Me.供應商編號_cb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.供應商_tb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.廠商關鍵字_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.資料加入_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.資料退回_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.存檔_bt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.廠商有賣_dgv)
        Me.SplitContainer1.Panel2.Controls.Add(Me.廠商有賣1_dgv)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 76, 0, 0)
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Location = New System.Drawing.Point(580, 74)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(612, 638)
        Me.SplitContainer1.SplitterDistance = 380
        Me.SplitContainer1.TabIndex = 52
        '
        '物料清單_dgv
        '
        Me.物料清單_dgv.AllowUserToAddRows = False
        Me.物料清單_dgv.AllowUserToDeleteRows = False
        Me.物料清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.物料清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.物料清單_dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.物料清單_dgv.ContextMenuStrip = Me.ContextMenuStrip1
        Me.物料清單_dgv.Name = "物料清單_dgv"
        Me.物料清單_dgv.TabIndex = 53
        '
        '物料清單1_dgv
        '
        Me.物料清單1_dgv.AllowUserToAddRows = False
        Me.物料清單1_dgv.AllowUserToDeleteRows = False
        Me.物料清單1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.物料清單1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.物料清單1_dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.物料清單1_dgv.TabStop = False
        Me.物料清單1_dgv.Name = "物料清單1_dgv"
        Me.物料清單1_dgv.TabIndex = 54
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "供應商"
        '
        '供應商_cb
        '
        Me.供應商_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.供應商_cb.Location = New System.Drawing.Point(56, 4)
        Me.供應商_cb.Name = "供應商_cb"
        Me.供應商_cb.Size = New System.Drawing.Size(120, 23)
        Me.供應商_cb.TabIndex = 56
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(184, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 20)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "供應商編號"
        '
        '供應商編號_cb
        '
        Me.供應商編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.供應商編號_cb.Location = New System.Drawing.Point(258, 4)
        Me.供應商編號_cb.Name = "供應商編號_cb"
        Me.供應商編號_cb.Size = New System.Drawing.Size(120, 23)
        Me.供應商編號_cb.TabIndex = 58
        '
        '供應商_tb
        '
        Me.供應商_tb.ReadOnly = True
        Me.供應商_tb.Location = New System.Drawing.Point(386, 4)
        Me.供應商_tb.Name = "供應商_tb"
        Me.供應商_tb.Size = New System.Drawing.Size(220, 23)
        Me.供應商_tb.TabIndex = 59
        '
        '廠商關鍵字_bt
        '
        Me.廠商關鍵字_bt.Location = New System.Drawing.Point(4, 32)
        Me.廠商關鍵字_bt.Name = "廠商關鍵字_bt"
        Me.廠商關鍵字_bt.Size = New System.Drawing.Size(100, 28)
        Me.廠商關鍵字_bt.TabIndex = 60
        Me.廠商關鍵字_bt.Text = "廠商關鍵字"
        Me.廠商關鍵字_bt.UseVisualStyleBackColor = True
        '
        '資料加入_bt
        '
        Me.資料加入_bt.Location = New System.Drawing.Point(108, 32)
        Me.資料加入_bt.Name = "資料加入_bt"
        Me.資料加入_bt.Size = New System.Drawing.Size(90, 28)
        Me.資料加入_bt.TabIndex = 61
        Me.資料加入_bt.Text = "資料加入"
        Me.資料加入_bt.UseVisualStyleBackColor = True
        '
        '資料退回_bt
        '
        Me.資料退回_bt.Location = New System.Drawing.Point(202, 32)
        Me.資料退回_bt.Name = "資料退回_bt"
        Me.資料退回_bt.Size = New System.Drawing.Size(90, 28)
        Me.資料退回_bt.TabIndex = 62
        Me.資料退回_bt.Text = "資料退回"
        Me.資料退回_bt.UseVisualStyleBackColor = True
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(296, 32)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(90, 28)
        Me.存檔_bt.TabIndex = 63
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '廠商有賣_dgv
        '
        Me.廠商有賣_dgv.AllowUserToAddRows = False
        Me.廠商有賣_dgv.AllowUserToDeleteRows = False
        Me.廠商有賣_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.廠商有賣_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.廠商有賣_dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.廠商有賣_dgv.Name = "廠商有賣_dgv"
        Me.廠商有賣_dgv.TabIndex = 64
        '
        '廠商有賣1_dgv
        '
        Me.廠商有賣1_dgv.AllowUserToAddRows = False
        Me.廠商有賣1_dgv.AllowUserToDeleteRows = False
        Me.廠商有賣1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.廠商有賣1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.廠商有賣1_dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.廠商有賣1_dgv.TabStop = False
        Me.廠商有賣1_dgv.Name = "廠商有賣1_dgv"
        Me.廠商有賣1_dgv.TabIndex = 65
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.重新整理ToolStripMenuItem, Me.關鍵字查詢ToolStripMenuItem, Me.ToolStripSeparator1, Me.新增物料資料ToolStripMenuItem, Me.資料存檔ToolStripMenuItem, Me.下載圖片ToolStripMenuItem, Me.ToolStripSeparator2, Me.讀取料夾路徑ToolStripMenuItem, Me.圖檔入系統ToolStripMenuItem, Me.圖片修改ToolStripMenuItem, Me.刪除圖檔ToolStripMenuItem, Me.ToolStripSeparator3, Me.資料刪除ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(161, 242)
        '
        '重新整理ToolStripMenuItem
        '
        Me.重新整理ToolStripMenuItem.Name = "重新整理ToolStripMenuItem"
        Me.重新整理ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.重新整理ToolStripMenuItem.Text = "重新整理"
        '
        '關鍵字查詢ToolStripMenuItem
        '
        Me.關鍵字查詢ToolStripMenuItem.Name = "關鍵字查詢ToolStripMenuItem"
        Me.關鍵字查詢ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.關鍵字查詢ToolStripMenuItem.Text = "關鍵字查詢"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        '新增物料資料ToolStripMenuItem
        '
        Me.新增物料資料ToolStripMenuItem.Name = "新增物料資料ToolStripMenuItem"
        Me.新增物料資料ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.新增物料資料ToolStripMenuItem.Text = "新增物料資料"
        '
        '資料存檔ToolStripMenuItem
        '
        Me.資料存檔ToolStripMenuItem.Name = "資料存檔ToolStripMenuItem"
        Me.資料存檔ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.資料存檔ToolStripMenuItem.Text = "資料存檔"
        '
        '下載圖片ToolStripMenuItem
        '
        Me.下載圖片ToolStripMenuItem.Name = "下載圖片ToolStripMenuItem"
        Me.下載圖片ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.下載圖片ToolStripMenuItem.Text = "下載圖片"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(157, 6)
        '
        '讀取料夾路徑ToolStripMenuItem
        '
        Me.讀取料夾路徑ToolStripMenuItem.Name = "讀取料夾路徑ToolStripMenuItem"
        Me.讀取料夾路徑ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.讀取料夾路徑ToolStripMenuItem.Text = "讀取料夾路徑"
        '
        '圖檔入系統ToolStripMenuItem
        '
        Me.圖檔入系統ToolStripMenuItem.Name = "圖檔入系統ToolStripMenuItem"
        Me.圖檔入系統ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.圖檔入系統ToolStripMenuItem.Text = "圖檔入系統"
        '
        '圖片修改ToolStripMenuItem
        '
        Me.圖片修改ToolStripMenuItem.Name = "圖片修改ToolStripMenuItem"
        Me.圖片修改ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.圖片修改ToolStripMenuItem.Text = "圖片修改"
        '
        '刪除圖檔ToolStripMenuItem
        '
        Me.刪除圖檔ToolStripMenuItem.Name = "刪除圖檔ToolStripMenuItem"
        Me.刪除圖檔ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.刪除圖檔ToolStripMenuItem.Text = "刪除圖檔"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(157, 6)
        '
        '資料刪除ToolStripMenuItem
        '
        Me.資料刪除ToolStripMenuItem.Name = "資料刪除ToolStripMenuItem"
        Me.資料刪除ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.資料刪除ToolStripMenuItem.Text = "資料刪除"
        '
        '計算分流
        '
        Me.計算分流.Interval = 100
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = ""
        '
        '物料資料庫
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.關鍵字查詢_bt)
        Me.Controls.Add(Me.新增物料資料_bt)
        Me.Controls.Add(Me.單筆存檔_bt)
        Me.Controls.Add(Me.刪除物料_bt)
        Me.Controls.Add(Me.批量修改_ch)
        Me.Controls.Add(Me.批量存檔_bt)
        Me.Controls.Add(Me.導入EXCEL_bt)
        Me.Controls.Add(Me.導出EXCEL_bt)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.頁碼_cb)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.料號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.頁碼_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.品名_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.成本_nud)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.售價_nud)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.件數_nud)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.尺寸_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.材質_tb)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.最低庫存量_nud)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.備註_tb)
        Me.Controls.Add(Me.停用料號_ch)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.無圖料號_dgv)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.物料圖_pb)
        Me.Controls.Add(Me.讀取資料夾路徑_bt)
        Me.Controls.Add(Me.圖檔入系統_bt)
        Me.Controls.Add(Me.修改圖片_bt)
        Me.Controls.Add(Me.刪除圖檔_bt)
        Me.Controls.Add(Me.下載圖檔_bt)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.圖片用料號_tb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.檔案名稱_tb)
        Me.Controls.Add(Me.圖片編碼_tb)
        Me.Controls.Add(Me.檔名讀取_tb)
        Me.Controls.Add(Me.下載檔名_tb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "物料資料庫"
        Me.Text = "物料資料庫"
        CType(Me.成本_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.售價_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.件數_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.最低庫存量_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.無圖料號_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料清單1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.廠商有賣_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.廠商有賣1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
