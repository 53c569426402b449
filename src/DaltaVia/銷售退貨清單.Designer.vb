Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 銷售退貨清單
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(銷售退貨清單))
        Me.客戶編號_cb = New System.Windows.Forms.ComboBox()
        Me.司機比例_cb = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.司機_cb = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.業務比例_cb = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.客戶交期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.狀態_tb = New System.Windows.Forms.TextBox()
        Me.銷售下單_dtp = New System.Windows.Forms.DateTimePicker()
        Me.選擇_tb = New System.Windows.Forms.TextBox()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.客戶_cb = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.付款方式_tb = New System.Windows.Forms.TextBox()
        Me.電話_tb = New System.Windows.Forms.TextBox()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.送貨地址_tb = New System.Windows.Forms.TextBox()
        Me.郵號_tb = New System.Windows.Forms.TextBox()
        Me.店面地址_tb = New System.Windows.Forms.TextBox()
        Me.傳真_tb = New System.Windows.Forms.TextBox()
        Me.手機_tb = New System.Windows.Forms.TextBox()
        Me.客戶公司_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.列印退貨單_bt = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新整理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.列印退貨單ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.列印產品標籤ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.列印產品標籤_bt = New System.Windows.Forms.Button()
        Me.單號查詢_bt = New System.Windows.Forms.Button()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        '客戶編號_cb
        '
        Me.客戶編號_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.客戶編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.客戶編號_cb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.客戶編號_cb.ForeColor = System.Drawing.Color.Green
        Me.客戶編號_cb.FormattingEnabled = True
        Me.客戶編號_cb.Items.AddRange(New Object() {"男", "女", "NA"})
        Me.客戶編號_cb.Location = New System.Drawing.Point(410, 150)
        Me.客戶編號_cb.Name = "客戶編號_cb"
        Me.客戶編號_cb.Size = New System.Drawing.Size(113, 24)
        Me.客戶編號_cb.TabIndex = 1239
        '
        '司機比例_cb
        '
        Me.司機比例_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.司機比例_cb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.司機比例_cb.ForeColor = System.Drawing.Color.Green
        Me.司機比例_cb.FormattingEnabled = True
        Me.司機比例_cb.Items.AddRange(New Object() {"直接出貨", "組裝出貨"})
        Me.司機比例_cb.Location = New System.Drawing.Point(1194, 30)
        Me.司機比例_cb.Name = "司機比例_cb"
        Me.司機比例_cb.Size = New System.Drawing.Size(48, 24)
        Me.司機比例_cb.TabIndex = 1238
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Green
        Me.Label28.Location = New System.Drawing.Point(1161, 33)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 16)
        Me.Label28.TabIndex = 1237
        Me.Label28.Text = "比例"
        '
        '司機_cb
        '
        Me.司機_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.司機_cb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.司機_cb.ForeColor = System.Drawing.Color.Green
        Me.司機_cb.FormattingEnabled = True
        Me.司機_cb.Items.AddRange(New Object() {"直接出貨", "組裝出貨"})
        Me.司機_cb.Location = New System.Drawing.Point(1075, 30)
        Me.司機_cb.Name = "司機_cb"
        Me.司機_cb.Size = New System.Drawing.Size(84, 24)
        Me.司機_cb.TabIndex = 1236
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Green
        Me.Label25.Location = New System.Drawing.Point(1042, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 16)
        Me.Label25.TabIndex = 1235
        Me.Label25.Text = "司機"
        '
        '業務比例_cb
        '
        Me.業務比例_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.業務比例_cb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.業務比例_cb.ForeColor = System.Drawing.Color.Green
        Me.業務比例_cb.FormattingEnabled = True
        Me.業務比例_cb.Items.AddRange(New Object() {"直接出貨", "組裝出貨"})
        Me.業務比例_cb.Location = New System.Drawing.Point(1194, 4)
        Me.業務比例_cb.Name = "業務比例_cb"
        Me.業務比例_cb.Size = New System.Drawing.Size(48, 24)
        Me.業務比例_cb.TabIndex = 1234
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Green
        Me.Label24.Location = New System.Drawing.Point(1161, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 16)
        Me.Label24.TabIndex = 1233
        Me.Label24.Text = "比例"
        '
        '業務_cb
        '
        Me.業務_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.業務_cb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.業務_cb.ForeColor = System.Drawing.Color.Green
        Me.業務_cb.FormattingEnabled = True
        Me.業務_cb.Items.AddRange(New Object() {"直接出貨", "組裝出貨"})
        Me.業務_cb.Location = New System.Drawing.Point(1075, 4)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(84, 24)
        Me.業務_cb.TabIndex = 1232
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Green
        Me.Label23.Location = New System.Drawing.Point(1042, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 16)
        Me.Label23.TabIndex = 1231
        Me.Label23.Text = "業務"
        '
        '客戶交期_dtp
        '
        Me.客戶交期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.客戶交期_dtp.Location = New System.Drawing.Point(947, 4)
        Me.客戶交期_dtp.Name = "客戶交期_dtp"
        Me.客戶交期_dtp.Size = New System.Drawing.Size(90, 23)
        Me.客戶交期_dtp.TabIndex = 1229
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(892, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 16)
        Me.Label22.TabIndex = 1230
        Me.Label22.Text = "客戶交期"
        '
        '狀態_tb
        '
        Me.狀態_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.狀態_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.狀態_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.狀態_tb.Location = New System.Drawing.Point(410, 180)
        Me.狀態_tb.Name = "狀態_tb"
        Me.狀態_tb.Size = New System.Drawing.Size(113, 23)
        Me.狀態_tb.TabIndex = 1228
        Me.狀態_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '銷售下單_dtp
        '
        Me.銷售下單_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.銷售下單_dtp.Location = New System.Drawing.Point(799, 4)
        Me.銷售下單_dtp.Name = "銷售下單_dtp"
        Me.銷售下單_dtp.Size = New System.Drawing.Size(90, 23)
        Me.銷售下單_dtp.TabIndex = 1225
        '
        '選擇_tb
        '
        Me.選擇_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.選擇_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.選擇_tb.Location = New System.Drawing.Point(1093, 79)
        Me.選擇_tb.Name = "選擇_tb"
        Me.選擇_tb.Size = New System.Drawing.Size(88, 23)
        Me.選擇_tb.TabIndex = 1223
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.單據編號_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.單據編號_tb.Location = New System.Drawing.Point(443, 5)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(128, 23)
        Me.單據編號_tb.TabIndex = 1221
        '
        '客戶_cb
        '
        Me.客戶_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.客戶_cb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.客戶_cb.ForeColor = System.Drawing.Color.Green
        Me.客戶_cb.FormattingEnabled = True
        Me.客戶_cb.Items.AddRange(New Object() {"NA", "女", "男"})
        Me.客戶_cb.Location = New System.Drawing.Point(631, 5)
        Me.客戶_cb.Name = "客戶_cb"
        Me.客戶_cb.Size = New System.Drawing.Size(113, 24)
        Me.客戶_cb.TabIndex = 1219
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(573, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 1218
        Me.Label9.Text = "客戶簡稱"
        '
        '付款方式_tb
        '
        Me.付款方式_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.付款方式_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.付款方式_tb.Location = New System.Drawing.Point(1093, 55)
        Me.付款方式_tb.Name = "付款方式_tb"
        Me.付款方式_tb.Size = New System.Drawing.Size(88, 23)
        Me.付款方式_tb.TabIndex = 1217
        Me.付款方式_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '電話_tb
        '
        Me.電話_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.電話_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.電話_tb.Location = New System.Drawing.Point(898, 30)
        Me.電話_tb.Name = "電話_tb"
        Me.電話_tb.Size = New System.Drawing.Size(139, 23)
        Me.電話_tb.TabIndex = 1216
        Me.電話_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '統編_tb
        '
        Me.統編_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.統編_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.統編_tb.Location = New System.Drawing.Point(784, 30)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(80, 23)
        Me.統編_tb.TabIndex = 1213
        Me.統編_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '送貨地址_tb
        '
        Me.送貨地址_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.送貨地址_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.送貨地址_tb.Location = New System.Drawing.Point(443, 78)
        Me.送貨地址_tb.Name = "送貨地址_tb"
        Me.送貨地址_tb.Size = New System.Drawing.Size(421, 23)
        Me.送貨地址_tb.TabIndex = 1211
        '
        '郵號_tb
        '
        Me.郵號_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.郵號_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.郵號_tb.Location = New System.Drawing.Point(443, 54)
        Me.郵號_tb.Name = "郵號_tb"
        Me.郵號_tb.Size = New System.Drawing.Size(45, 23)
        Me.郵號_tb.TabIndex = 1209
        Me.郵號_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '店面地址_tb
        '
        Me.店面地址_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.店面地址_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.店面地址_tb.Location = New System.Drawing.Point(542, 54)
        Me.店面地址_tb.Name = "店面地址_tb"
        Me.店面地址_tb.Size = New System.Drawing.Size(322, 23)
        Me.店面地址_tb.TabIndex = 1207
        '
        '傳真_tb
        '
        Me.傳真_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.傳真_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.傳真_tb.Location = New System.Drawing.Point(898, 78)
        Me.傳真_tb.Name = "傳真_tb"
        Me.傳真_tb.Size = New System.Drawing.Size(139, 23)
        Me.傳真_tb.TabIndex = 1205
        Me.傳真_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '手機_tb
        '
        Me.手機_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.手機_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.手機_tb.Location = New System.Drawing.Point(898, 54)
        Me.手機_tb.Name = "手機_tb"
        Me.手機_tb.Size = New System.Drawing.Size(139, 23)
        Me.手機_tb.TabIndex = 1202
        Me.手機_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '客戶公司_tb
        '
        Me.客戶公司_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.客戶公司_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.客戶公司_tb.Location = New System.Drawing.Point(443, 30)
        Me.客戶公司_tb.Name = "客戶公司_tb"
        Me.客戶公司_tb.Size = New System.Drawing.Size(280, 23)
        Me.客戶公司_tb.TabIndex = 1200
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.Location = New System.Drawing.Point(868, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 1204
        Me.Label7.Text = "電話"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(868, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 1203
        Me.Label6.Text = "手機"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(1038, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 16)
        Me.Label19.TabIndex = 1224
        Me.Label19.Text = "選擇資料"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(389, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 1220
        Me.Label16.Text = "單據編號"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Green
        Me.Label12.Location = New System.Drawing.Point(389, 81)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 1212
        Me.Label12.Text = "送貨地址"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(389, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 1201
        Me.Label5.Text = "客戶公司"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(389, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 1210
        Me.Label4.Text = "郵遞區號"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Green
        Me.Label10.Location = New System.Drawing.Point(487, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 1208
        Me.Label10.Text = "店面地址"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Green
        Me.Label8.Location = New System.Drawing.Point(868, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 1206
        Me.Label8.Text = "傳真"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(1039, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 1215
        Me.Label2.Text = "付款方式"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(746, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.TabIndex = 1226
        Me.Label20.Text = "銷售下單"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Green
        Me.Label26.Location = New System.Drawing.Point(729, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 16)
        Me.Label26.TabIndex = 1214
        Me.Label26.Text = "統一編號"
        '
        '明細_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.明細_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細_dgv.Location = New System.Drawing.Point(393, 104)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.明細_dgv.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.明細_dgv.RowTemplate.Height = 24
        Me.明細_dgv.Size = New System.Drawing.Size(849, 501)
        Me.明細_dgv.TabIndex = 1222
        '
        '彙總_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.彙總_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.彙總_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv.Location = New System.Drawing.Point(6, 42)
        Me.彙總_dgv.Name = "彙總_dgv"
        Me.彙總_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.彙總_dgv.RowTemplate.Height = 24
        Me.彙總_dgv.Size = New System.Drawing.Size(381, 563)
        Me.彙總_dgv.TabIndex = 1227
        '
        '列印退貨單_bt
        '
        Me.列印退貨單_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.列印退貨單_bt.ForeColor = System.Drawing.Color.Green
        Me.列印退貨單_bt.Location = New System.Drawing.Point(177, 5)
        Me.列印退貨單_bt.Name = "列印退貨單_bt"
        Me.列印退貨單_bt.Size = New System.Drawing.Size(102, 35)
        Me.列印退貨單_bt.TabIndex = 1241
        Me.列印退貨單_bt.Text = "列印退貨單"
        Me.列印退貨單_bt.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.重新整理ToolStripMenuItem, Me.ToolStripSeparator1, Me.列印退貨單ToolStripMenuItem, Me.列印產品標籤ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(147, 76)
        '
        '重新整理ToolStripMenuItem
        '
        Me.重新整理ToolStripMenuItem.Name = "重新整理ToolStripMenuItem"
        Me.重新整理ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.重新整理ToolStripMenuItem.Text = "重新整理"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        '列印退貨單ToolStripMenuItem
        '
        Me.列印退貨單ToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.列印退貨單ToolStripMenuItem.Name = "列印退貨單ToolStripMenuItem"
        Me.列印退貨單ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.列印退貨單ToolStripMenuItem.Text = "列印退貨單"
        '
        '列印產品標籤ToolStripMenuItem
        '
        Me.列印產品標籤ToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.列印產品標籤ToolStripMenuItem.Name = "列印產品標籤ToolStripMenuItem"
        Me.列印產品標籤ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.列印產品標籤ToolStripMenuItem.Text = "列印產品標籤"
        '
        '列印產品標籤_bt
        '
        Me.列印產品標籤_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.列印產品標籤_bt.ForeColor = System.Drawing.Color.Green
        Me.列印產品標籤_bt.Location = New System.Drawing.Point(285, 5)
        Me.列印產品標籤_bt.Name = "列印產品標籤_bt"
        Me.列印產品標籤_bt.Size = New System.Drawing.Size(102, 35)
        Me.列印產品標籤_bt.TabIndex = 1242
        Me.列印產品標籤_bt.Text = "列印產品標籤"
        Me.列印產品標籤_bt.UseVisualStyleBackColor = True
        '
        '單號查詢_bt
        '
        Me.單號查詢_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.單號查詢_bt.ForeColor = System.Drawing.Color.Green
        Me.單號查詢_bt.Location = New System.Drawing.Point(6, 5)
        Me.單號查詢_bt.Name = "單號查詢_bt"
        Me.單號查詢_bt.Size = New System.Drawing.Size(102, 35)
        Me.單號查詢_bt.TabIndex = 1243
        Me.單號查詢_bt.Text = "單號查詢"
        Me.單號查詢_bt.UseVisualStyleBackColor = True
        '
        '銷售退貨清單
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1249, 611)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.單號查詢_bt)
        Me.Controls.Add(Me.列印產品標籤_bt)
        Me.Controls.Add(Me.列印退貨單_bt)
        Me.Controls.Add(Me.客戶編號_cb)
        Me.Controls.Add(Me.司機比例_cb)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.司機_cb)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.業務比例_cb)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.業務_cb)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.客戶交期_dtp)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.狀態_tb)
        Me.Controls.Add(Me.銷售下單_dtp)
        Me.Controls.Add(Me.選擇_tb)
        Me.Controls.Add(Me.單據編號_tb)
        Me.Controls.Add(Me.客戶_cb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.付款方式_tb)
        Me.Controls.Add(Me.電話_tb)
        Me.Controls.Add(Me.統編_tb)
        Me.Controls.Add(Me.送貨地址_tb)
        Me.Controls.Add(Me.郵號_tb)
        Me.Controls.Add(Me.店面地址_tb)
        Me.Controls.Add(Me.傳真_tb)
        Me.Controls.Add(Me.手機_tb)
        Me.Controls.Add(Me.客戶公司_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.明細_dgv)
        Me.Controls.Add(Me.彙總_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "銷售退貨清單"
        Me.Text = "銷售退貨清單"
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 客戶編號_cb As ComboBox
    Friend WithEvents 司機比例_cb As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents 司機_cb As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents 業務比例_cb As ComboBox
    Friend WithEvents Label24 As Label
    Friend WithEvents 業務_cb As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents 客戶交期_dtp As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents 狀態_tb As TextBox
    Friend WithEvents 銷售下單_dtp As DateTimePicker
    Friend WithEvents 選擇_tb As TextBox
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents 客戶_cb As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 付款方式_tb As TextBox
    Friend WithEvents 電話_tb As TextBox
    Friend WithEvents 統編_tb As TextBox
    Friend WithEvents 送貨地址_tb As TextBox
    Friend WithEvents 郵號_tb As TextBox
    Friend WithEvents 店面地址_tb As TextBox
    Friend WithEvents 傳真_tb As TextBox
    Friend WithEvents 手機_tb As TextBox
    Friend WithEvents 客戶公司_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents 彙總_dgv As DataGridView
    Friend WithEvents 列印退貨單_bt As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 重新整理ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 列印退貨單ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents 單號查詢_bt As Button
    Friend WithEvents 列印產品標籤ToolStripMenuItem As ToolStripMenuItem
End Class
End Namespace
