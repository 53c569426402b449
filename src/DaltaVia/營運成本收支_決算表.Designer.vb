Namespace DaltaVia
Partial Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(營運成本收支_決算表))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新整理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.彙總_dgv_13 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_12 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_11 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_10 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_9 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_8 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_7 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_6 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_5 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_4 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_3 = New System.Windows.Forms.DataGridView()
        Me.彙總_dgv_2 = New System.Windows.Forms.DataGridView()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.彙總_dgv_1 = New System.Windows.Forms.DataGridView()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.合計_tb_8 = New System.Windows.Forms.TextBox()
        Me.合計_tb_100 = New System.Windows.Forms.TextBox()
        Me.合計_tb_92 = New System.Windows.Forms.TextBox()
        Me.合計_tb_84 = New System.Windows.Forms.TextBox()
        Me.合計_tb_76 = New System.Windows.Forms.TextBox()
        Me.合計_tb_68 = New System.Windows.Forms.TextBox()
        Me.合計_tb_60 = New System.Windows.Forms.TextBox()
        Me.合計_tb_52 = New System.Windows.Forms.TextBox()
        Me.合計_tb_44 = New System.Windows.Forms.TextBox()
        Me.合計_tb_36 = New System.Windows.Forms.TextBox()
        Me.合計_tb_28 = New System.Windows.Forms.TextBox()
        Me.合計_tb_20 = New System.Windows.Forms.TextBox()
        Me.合計_tb_12 = New System.Windows.Forms.TextBox()
        Me.合計_tb_3 = New System.Windows.Forms.TextBox()
        Me.合計_tb_2 = New System.Windows.Forms.TextBox()
        Me.合計_tb_1 = New System.Windows.Forms.TextBox()
        Me.合計_tb_103 = New System.Windows.Forms.TextBox()
        Me.合計_tb_104 = New System.Windows.Forms.TextBox()
        Me.合計_tb_99 = New System.Windows.Forms.TextBox()
        Me.合計_tb_98 = New System.Windows.Forms.TextBox()
        Me.合計_tb_97 = New System.Windows.Forms.TextBox()
        Me.合計_tb_95 = New System.Windows.Forms.TextBox()
        Me.合計_tb_96 = New System.Windows.Forms.TextBox()
        Me.合計_tb_91 = New System.Windows.Forms.TextBox()
        Me.合計_tb_90 = New System.Windows.Forms.TextBox()
        Me.合計_tb_89 = New System.Windows.Forms.TextBox()
        Me.合計_tb_87 = New System.Windows.Forms.TextBox()
        Me.合計_tb_88 = New System.Windows.Forms.TextBox()
        Me.合計_tb_83 = New System.Windows.Forms.TextBox()
        Me.合計_tb_82 = New System.Windows.Forms.TextBox()
        Me.合計_tb_81 = New System.Windows.Forms.TextBox()
        Me.合計_tb_79 = New System.Windows.Forms.TextBox()
        Me.合計_tb_80 = New System.Windows.Forms.TextBox()
        Me.合計_tb_75 = New System.Windows.Forms.TextBox()
        Me.合計_tb_74 = New System.Windows.Forms.TextBox()
        Me.合計_tb_73 = New System.Windows.Forms.TextBox()
        Me.合計_tb_71 = New System.Windows.Forms.TextBox()
        Me.合計_tb_72 = New System.Windows.Forms.TextBox()
        Me.合計_tb_67 = New System.Windows.Forms.TextBox()
        Me.合計_tb_66 = New System.Windows.Forms.TextBox()
        Me.合計_tb_65 = New System.Windows.Forms.TextBox()
        Me.合計_tb_63 = New System.Windows.Forms.TextBox()
        Me.合計_tb_64 = New System.Windows.Forms.TextBox()
        Me.合計_tb_59 = New System.Windows.Forms.TextBox()
        Me.合計_tb_58 = New System.Windows.Forms.TextBox()
        Me.合計_tb_57 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.合計_tb_55 = New System.Windows.Forms.TextBox()
        Me.合計_tb_47 = New System.Windows.Forms.TextBox()
        Me.合計_tb_39 = New System.Windows.Forms.TextBox()
        Me.合計_tb_31 = New System.Windows.Forms.TextBox()
        Me.合計_tb_23 = New System.Windows.Forms.TextBox()
        Me.合計_tb_15 = New System.Windows.Forms.TextBox()
        Me.合計_tb_56 = New System.Windows.Forms.TextBox()
        Me.合計_tb_51 = New System.Windows.Forms.TextBox()
        Me.合計_tb_50 = New System.Windows.Forms.TextBox()
        Me.合計_tb_49 = New System.Windows.Forms.TextBox()
        Me.合計_tb_48 = New System.Windows.Forms.TextBox()
        Me.合計_tb_43 = New System.Windows.Forms.TextBox()
        Me.合計_tb_42 = New System.Windows.Forms.TextBox()
        Me.合計_tb_41 = New System.Windows.Forms.TextBox()
        Me.合計_tb_40 = New System.Windows.Forms.TextBox()
        Me.合計_tb_35 = New System.Windows.Forms.TextBox()
        Me.合計_tb_34 = New System.Windows.Forms.TextBox()
        Me.合計_tb_33 = New System.Windows.Forms.TextBox()
        Me.合計_tb_32 = New System.Windows.Forms.TextBox()
        Me.合計_tb_27 = New System.Windows.Forms.TextBox()
        Me.合計_tb_26 = New System.Windows.Forms.TextBox()
        Me.合計_tb_25 = New System.Windows.Forms.TextBox()
        Me.合計_tb_24 = New System.Windows.Forms.TextBox()
        Me.合計_tb_19 = New System.Windows.Forms.TextBox()
        Me.合計_tb_18 = New System.Windows.Forms.TextBox()
        Me.合計_tb_17 = New System.Windows.Forms.TextBox()
        Me.合計_tb_16 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.合計_tb_11 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.合計_tb_10 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.合計_tb_9 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.合計_tb_4 = New System.Windows.Forms.TextBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.合計_tb_5 = New System.Windows.Forms.TextBox()
        Me.合計_tb_101 = New System.Windows.Forms.TextBox()
        Me.合計_tb_93 = New System.Windows.Forms.TextBox()
        Me.合計_tb_85 = New System.Windows.Forms.TextBox()
        Me.合計_tb_77 = New System.Windows.Forms.TextBox()
        Me.合計_tb_69 = New System.Windows.Forms.TextBox()
        Me.合計_tb_61 = New System.Windows.Forms.TextBox()
        Me.合計_tb_53 = New System.Windows.Forms.TextBox()
        Me.合計_tb_45 = New System.Windows.Forms.TextBox()
        Me.合計_tb_37 = New System.Windows.Forms.TextBox()
        Me.合計_tb_29 = New System.Windows.Forms.TextBox()
        Me.合計_tb_21 = New System.Windows.Forms.TextBox()
        Me.合計_tb_13 = New System.Windows.Forms.TextBox()
        Me.合計_tb_6 = New System.Windows.Forms.TextBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.合計_tb_102 = New System.Windows.Forms.TextBox()
        Me.合計_tb_94 = New System.Windows.Forms.TextBox()
        Me.合計_tb_86 = New System.Windows.Forms.TextBox()
        Me.合計_tb_78 = New System.Windows.Forms.TextBox()
        Me.合計_tb_70 = New System.Windows.Forms.TextBox()
        Me.合計_tb_62 = New System.Windows.Forms.TextBox()
        Me.合計_tb_54 = New System.Windows.Forms.TextBox()
        Me.合計_tb_46 = New System.Windows.Forms.TextBox()
        Me.合計_tb_38 = New System.Windows.Forms.TextBox()
        Me.合計_tb_30 = New System.Windows.Forms.TextBox()
        Me.合計_tb_22 = New System.Windows.Forms.TextBox()
        Me.合計_tb_14 = New System.Windows.Forms.TextBox()
        Me.合計_tb_7 = New System.Windows.Forms.TextBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.彙總預設_dgv = New System.Windows.Forms.DataGridView()
        Me.預設合計存檔_bt = New System.Windows.Forms.Button()
        Me.清空_bt = New System.Windows.Forms.Button()
        Me.項_tb_7 = New System.Windows.Forms.TextBox()
        Me.項_tb_6 = New System.Windows.Forms.TextBox()
        Me.項_tb_5 = New System.Windows.Forms.TextBox()
        Me.項_tb_4 = New System.Windows.Forms.TextBox()
        Me.項_tb_3 = New System.Windows.Forms.TextBox()
        Me.項_tb_2 = New System.Windows.Forms.TextBox()
        Me.項_tb_1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.彙總_dgv_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總_dgv_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總預設_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.重新整理ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(123, 26)
        '
        '重新整理ToolStripMenuItem
        '
        Me.重新整理ToolStripMenuItem.Name = "重新整理ToolStripMenuItem"
        Me.重新整理ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.重新整理ToolStripMenuItem.Text = "重新整理"
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(295, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 23)
        Me.Button2.TabIndex = 1219
        Me.Button2.Text = "全部資料合併計算"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(190, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1218
        Me.Button1.Text = "重新整理"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(1818, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 24)
        Me.Label13.TabIndex = 1217
        Me.Label13.Text = "12月"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(1700, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 24)
        Me.Label12.TabIndex = 1216
        Me.Label12.Text = "11月"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(1582, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 24)
        Me.Label11.TabIndex = 1215
        Me.Label11.Text = "10月"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(1464, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 24)
        Me.Label10.TabIndex = 1214
        Me.Label10.Text = "9月"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(1346, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 24)
        Me.Label9.TabIndex = 1213
        Me.Label9.Text = "8月"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(1228, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 24)
        Me.Label8.TabIndex = 1212
        Me.Label8.Text = "7月"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(1110, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 24)
        Me.Label7.TabIndex = 1211
        Me.Label7.Text = "6月"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(992, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 24)
        Me.Label6.TabIndex = 1210
        Me.Label6.Text = "5月"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(874, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 24)
        Me.Label5.TabIndex = 1209
        Me.Label5.Text = "4月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(756, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 24)
        Me.Label4.TabIndex = 1208
        Me.Label4.Text = "3月"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(638, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 24)
        Me.Label3.TabIndex = 1207
        Me.Label3.Text = "2月"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(520, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 24)
        Me.Label2.TabIndex = 1206
        Me.Label2.Text = "1月"
        '
        '彙總_dgv_13
        '
        Me.彙總_dgv_13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_13.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_13.Location = New System.Drawing.Point(1780, 27)
        Me.彙總_dgv_13.Name = "彙總_dgv_13"
        Me.彙總_dgv_13.RowHeadersWidth = 5
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_13.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.彙總_dgv_13.RowTemplate.Height = 24
        Me.彙總_dgv_13.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_13.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_13.TabIndex = 1205
        '
        '彙總_dgv_12
        '
        Me.彙總_dgv_12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_12.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_12.Location = New System.Drawing.Point(1662, 27)
        Me.彙總_dgv_12.Name = "彙總_dgv_12"
        Me.彙總_dgv_12.RowHeadersWidth = 5
        DataGridViewCellStyle14.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_12.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.彙總_dgv_12.RowTemplate.Height = 24
        Me.彙總_dgv_12.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_12.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_12.TabIndex = 1204
        '
        '彙總_dgv_11
        '
        Me.彙總_dgv_11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_11.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_11.Location = New System.Drawing.Point(1544, 27)
        Me.彙總_dgv_11.Name = "彙總_dgv_11"
        Me.彙總_dgv_11.RowHeadersWidth = 5
        DataGridViewCellStyle15.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_11.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.彙總_dgv_11.RowTemplate.Height = 24
        Me.彙總_dgv_11.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_11.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_11.TabIndex = 1203
        '
        '彙總_dgv_10
        '
        Me.彙總_dgv_10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_10.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_10.Location = New System.Drawing.Point(1426, 27)
        Me.彙總_dgv_10.Name = "彙總_dgv_10"
        Me.彙總_dgv_10.RowHeadersWidth = 5
        DataGridViewCellStyle16.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_10.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.彙總_dgv_10.RowTemplate.Height = 24
        Me.彙總_dgv_10.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_10.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_10.TabIndex = 1202
        '
        '彙總_dgv_9
        '
        Me.彙總_dgv_9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_9.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_9.Location = New System.Drawing.Point(1308, 27)
        Me.彙總_dgv_9.Name = "彙總_dgv_9"
        Me.彙總_dgv_9.RowHeadersWidth = 5
        DataGridViewCellStyle17.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_9.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.彙總_dgv_9.RowTemplate.Height = 24
        Me.彙總_dgv_9.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_9.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_9.TabIndex = 1201
        '
        '彙總_dgv_8
        '
        Me.彙總_dgv_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_8.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_8.Location = New System.Drawing.Point(1190, 27)
        Me.彙總_dgv_8.Name = "彙總_dgv_8"
        Me.彙總_dgv_8.RowHeadersWidth = 5
        DataGridViewCellStyle18.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_8.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.彙總_dgv_8.RowTemplate.Height = 24
        Me.彙總_dgv_8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_8.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_8.TabIndex = 1200
        '
        '彙總_dgv_7
        '
        Me.彙總_dgv_7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_7.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_7.Location = New System.Drawing.Point(1072, 27)
        Me.彙總_dgv_7.Name = "彙總_dgv_7"
        Me.彙總_dgv_7.RowHeadersWidth = 5
        DataGridViewCellStyle19.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_7.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.彙總_dgv_7.RowTemplate.Height = 24
        Me.彙總_dgv_7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_7.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_7.TabIndex = 1199
        '
        '彙總_dgv_6
        '
        Me.彙總_dgv_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_6.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_6.Location = New System.Drawing.Point(954, 27)
        Me.彙總_dgv_6.Name = "彙總_dgv_6"
        Me.彙總_dgv_6.RowHeadersWidth = 5
        DataGridViewCellStyle20.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_6.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.彙總_dgv_6.RowTemplate.Height = 24
        Me.彙總_dgv_6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_6.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_6.TabIndex = 1198
        '
        '彙總_dgv_5
        '
        Me.彙總_dgv_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_5.Location = New System.Drawing.Point(836, 27)
        Me.彙總_dgv_5.Name = "彙總_dgv_5"
        Me.彙總_dgv_5.RowHeadersWidth = 5
        DataGridViewCellStyle21.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_5.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.彙總_dgv_5.RowTemplate.Height = 24
        Me.彙總_dgv_5.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_5.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_5.TabIndex = 1197
        '
        '彙總_dgv_4
        '
        Me.彙總_dgv_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_4.Location = New System.Drawing.Point(718, 27)
        Me.彙總_dgv_4.Name = "彙總_dgv_4"
        Me.彙總_dgv_4.RowHeadersWidth = 5
        DataGridViewCellStyle22.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_4.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.彙總_dgv_4.RowTemplate.Height = 24
        Me.彙總_dgv_4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_4.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_4.TabIndex = 1196
        '
        '彙總_dgv_3
        '
        Me.彙總_dgv_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_3.Location = New System.Drawing.Point(600, 27)
        Me.彙總_dgv_3.Name = "彙總_dgv_3"
        Me.彙總_dgv_3.RowHeadersWidth = 5
        DataGridViewCellStyle23.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_3.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.彙總_dgv_3.RowTemplate.Height = 24
        Me.彙總_dgv_3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_3.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_3.TabIndex = 1195
        '
        '彙總_dgv_2
        '
        Me.彙總_dgv_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_2.Location = New System.Drawing.Point(482, 27)
        Me.彙總_dgv_2.Name = "彙總_dgv_2"
        Me.彙總_dgv_2.RowHeadersWidth = 5
        DataGridViewCellStyle24.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_2.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.彙總_dgv_2.RowTemplate.Height = 24
        Me.彙總_dgv_2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總_dgv_2.Size = New System.Drawing.Size(116, 740)
        Me.彙總_dgv_2.TabIndex = 1194
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"2019"})
        Me.ComboBox1.Location = New System.Drawing.Point(114, 2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(70, 24)
        Me.ComboBox1.TabIndex = 1193
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 24)
        Me.Label1.TabIndex = 1192
        Me.Label1.Text = "財務決算表"
        '
        '彙總_dgv_1
        '
        Me.彙總_dgv_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv_1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv_1.Location = New System.Drawing.Point(7, 27)
        Me.彙總_dgv_1.Name = "彙總_dgv_1"
        Me.彙總_dgv_1.RowHeadersWidth = 5
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總_dgv_1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.彙總_dgv_1.RowTemplate.Height = 24
        Me.彙總_dgv_1.Size = New System.Drawing.Size(473, 740)
        Me.彙總_dgv_1.TabIndex = 1191
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label19.Location = New System.Drawing.Point(217, 946)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 19)
        Me.Label19.TabIndex = 1301
        Me.Label19.Text = "損             益"
        '
        '合計_tb_8
        '
        Me.合計_tb_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_8.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_8.Location = New System.Drawing.Point(339, 945)
        Me.合計_tb_8.Name = "合計_tb_8"
        Me.合計_tb_8.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_8.TabIndex = 1300
        Me.合計_tb_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_100
        '
        Me.合計_tb_100.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_100.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_100.Location = New System.Drawing.Point(1780, 845)
        Me.合計_tb_100.Name = "合計_tb_100"
        Me.合計_tb_100.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_100.TabIndex = 1299
        Me.合計_tb_100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_92
        '
        Me.合計_tb_92.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_92.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_92.Location = New System.Drawing.Point(1662, 845)
        Me.合計_tb_92.Name = "合計_tb_92"
        Me.合計_tb_92.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_92.TabIndex = 1298
        Me.合計_tb_92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_84
        '
        Me.合計_tb_84.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_84.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_84.Location = New System.Drawing.Point(1544, 845)
        Me.合計_tb_84.Name = "合計_tb_84"
        Me.合計_tb_84.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_84.TabIndex = 1297
        Me.合計_tb_84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_76
        '
        Me.合計_tb_76.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_76.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_76.Location = New System.Drawing.Point(1426, 845)
        Me.合計_tb_76.Name = "合計_tb_76"
        Me.合計_tb_76.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_76.TabIndex = 1296
        Me.合計_tb_76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_68
        '
        Me.合計_tb_68.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_68.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_68.Location = New System.Drawing.Point(1308, 845)
        Me.合計_tb_68.Name = "合計_tb_68"
        Me.合計_tb_68.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_68.TabIndex = 1295
        Me.合計_tb_68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_60
        '
        Me.合計_tb_60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_60.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_60.Location = New System.Drawing.Point(1190, 845)
        Me.合計_tb_60.Name = "合計_tb_60"
        Me.合計_tb_60.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_60.TabIndex = 1294
        Me.合計_tb_60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_52
        '
        Me.合計_tb_52.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_52.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_52.Location = New System.Drawing.Point(1072, 845)
        Me.合計_tb_52.Name = "合計_tb_52"
        Me.合計_tb_52.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_52.TabIndex = 1293
        Me.合計_tb_52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_44
        '
        Me.合計_tb_44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_44.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_44.Location = New System.Drawing.Point(954, 845)
        Me.合計_tb_44.Name = "合計_tb_44"
        Me.合計_tb_44.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_44.TabIndex = 1292
        Me.合計_tb_44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_36
        '
        Me.合計_tb_36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_36.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_36.Location = New System.Drawing.Point(836, 845)
        Me.合計_tb_36.Name = "合計_tb_36"
        Me.合計_tb_36.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_36.TabIndex = 1291
        Me.合計_tb_36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_28
        '
        Me.合計_tb_28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_28.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_28.Location = New System.Drawing.Point(718, 845)
        Me.合計_tb_28.Name = "合計_tb_28"
        Me.合計_tb_28.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_28.TabIndex = 1290
        Me.合計_tb_28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_20
        '
        Me.合計_tb_20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_20.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_20.Location = New System.Drawing.Point(600, 845)
        Me.合計_tb_20.Name = "合計_tb_20"
        Me.合計_tb_20.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_20.TabIndex = 1289
        Me.合計_tb_20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_12
        '
        Me.合計_tb_12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_12.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_12.Location = New System.Drawing.Point(482, 845)
        Me.合計_tb_12.Name = "合計_tb_12"
        Me.合計_tb_12.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_12.TabIndex = 1288
        Me.合計_tb_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_3
        '
        Me.合計_tb_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_3.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_3.Location = New System.Drawing.Point(339, 820)
        Me.合計_tb_3.Name = "合計_tb_3"
        Me.合計_tb_3.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_3.TabIndex = 1287
        Me.合計_tb_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_2
        '
        Me.合計_tb_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_2.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_2.Location = New System.Drawing.Point(339, 795)
        Me.合計_tb_2.Name = "合計_tb_2"
        Me.合計_tb_2.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_2.TabIndex = 1286
        Me.合計_tb_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_1
        '
        Me.合計_tb_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_1.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_1.Location = New System.Drawing.Point(339, 770)
        Me.合計_tb_1.Name = "合計_tb_1"
        Me.合計_tb_1.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_1.TabIndex = 1285
        Me.合計_tb_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_103
        '
        Me.合計_tb_103.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_103.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_103.Location = New System.Drawing.Point(1780, 920)
        Me.合計_tb_103.Name = "合計_tb_103"
        Me.合計_tb_103.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_103.TabIndex = 1284
        Me.合計_tb_103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_104
        '
        Me.合計_tb_104.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_104.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_104.Location = New System.Drawing.Point(1780, 945)
        Me.合計_tb_104.Name = "合計_tb_104"
        Me.合計_tb_104.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_104.TabIndex = 1283
        Me.合計_tb_104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_99
        '
        Me.合計_tb_99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_99.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_99.Location = New System.Drawing.Point(1780, 820)
        Me.合計_tb_99.Name = "合計_tb_99"
        Me.合計_tb_99.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_99.TabIndex = 1282
        Me.合計_tb_99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_98
        '
        Me.合計_tb_98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_98.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_98.Location = New System.Drawing.Point(1780, 795)
        Me.合計_tb_98.Name = "合計_tb_98"
        Me.合計_tb_98.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_98.TabIndex = 1281
        Me.合計_tb_98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_97
        '
        Me.合計_tb_97.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_97.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_97.Location = New System.Drawing.Point(1780, 770)
        Me.合計_tb_97.Name = "合計_tb_97"
        Me.合計_tb_97.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_97.TabIndex = 1280
        Me.合計_tb_97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_95
        '
        Me.合計_tb_95.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_95.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_95.Location = New System.Drawing.Point(1662, 920)
        Me.合計_tb_95.Name = "合計_tb_95"
        Me.合計_tb_95.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_95.TabIndex = 1279
        Me.合計_tb_95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_96
        '
        Me.合計_tb_96.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_96.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_96.Location = New System.Drawing.Point(1662, 945)
        Me.合計_tb_96.Name = "合計_tb_96"
        Me.合計_tb_96.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_96.TabIndex = 1278
        Me.合計_tb_96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_91
        '
        Me.合計_tb_91.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_91.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_91.Location = New System.Drawing.Point(1662, 820)
        Me.合計_tb_91.Name = "合計_tb_91"
        Me.合計_tb_91.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_91.TabIndex = 1277
        Me.合計_tb_91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_90
        '
        Me.合計_tb_90.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_90.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_90.Location = New System.Drawing.Point(1662, 795)
        Me.合計_tb_90.Name = "合計_tb_90"
        Me.合計_tb_90.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_90.TabIndex = 1276
        Me.合計_tb_90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_89
        '
        Me.合計_tb_89.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_89.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_89.Location = New System.Drawing.Point(1662, 770)
        Me.合計_tb_89.Name = "合計_tb_89"
        Me.合計_tb_89.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_89.TabIndex = 1275
        Me.合計_tb_89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_87
        '
        Me.合計_tb_87.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_87.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_87.Location = New System.Drawing.Point(1544, 920)
        Me.合計_tb_87.Name = "合計_tb_87"
        Me.合計_tb_87.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_87.TabIndex = 1274
        Me.合計_tb_87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_88
        '
        Me.合計_tb_88.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_88.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_88.Location = New System.Drawing.Point(1544, 945)
        Me.合計_tb_88.Name = "合計_tb_88"
        Me.合計_tb_88.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_88.TabIndex = 1273
        Me.合計_tb_88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_83
        '
        Me.合計_tb_83.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_83.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_83.Location = New System.Drawing.Point(1544, 820)
        Me.合計_tb_83.Name = "合計_tb_83"
        Me.合計_tb_83.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_83.TabIndex = 1272
        Me.合計_tb_83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_82
        '
        Me.合計_tb_82.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_82.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_82.Location = New System.Drawing.Point(1544, 795)
        Me.合計_tb_82.Name = "合計_tb_82"
        Me.合計_tb_82.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_82.TabIndex = 1271
        Me.合計_tb_82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_81
        '
        Me.合計_tb_81.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_81.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_81.Location = New System.Drawing.Point(1544, 770)
        Me.合計_tb_81.Name = "合計_tb_81"
        Me.合計_tb_81.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_81.TabIndex = 1270
        Me.合計_tb_81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_79
        '
        Me.合計_tb_79.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_79.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_79.Location = New System.Drawing.Point(1426, 920)
        Me.合計_tb_79.Name = "合計_tb_79"
        Me.合計_tb_79.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_79.TabIndex = 1269
        Me.合計_tb_79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_80
        '
        Me.合計_tb_80.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_80.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_80.Location = New System.Drawing.Point(1426, 945)
        Me.合計_tb_80.Name = "合計_tb_80"
        Me.合計_tb_80.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_80.TabIndex = 1268
        Me.合計_tb_80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_75
        '
        Me.合計_tb_75.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_75.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_75.Location = New System.Drawing.Point(1426, 820)
        Me.合計_tb_75.Name = "合計_tb_75"
        Me.合計_tb_75.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_75.TabIndex = 1267
        Me.合計_tb_75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_74
        '
        Me.合計_tb_74.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_74.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_74.Location = New System.Drawing.Point(1426, 795)
        Me.合計_tb_74.Name = "合計_tb_74"
        Me.合計_tb_74.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_74.TabIndex = 1266
        Me.合計_tb_74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_73
        '
        Me.合計_tb_73.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_73.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_73.Location = New System.Drawing.Point(1426, 770)
        Me.合計_tb_73.Name = "合計_tb_73"
        Me.合計_tb_73.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_73.TabIndex = 1265
        Me.合計_tb_73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_71
        '
        Me.合計_tb_71.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_71.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_71.Location = New System.Drawing.Point(1308, 920)
        Me.合計_tb_71.Name = "合計_tb_71"
        Me.合計_tb_71.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_71.TabIndex = 1264
        Me.合計_tb_71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_72
        '
        Me.合計_tb_72.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_72.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_72.Location = New System.Drawing.Point(1308, 945)
        Me.合計_tb_72.Name = "合計_tb_72"
        Me.合計_tb_72.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_72.TabIndex = 1263
        Me.合計_tb_72.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_67
        '
        Me.合計_tb_67.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_67.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_67.Location = New System.Drawing.Point(1308, 820)
        Me.合計_tb_67.Name = "合計_tb_67"
        Me.合計_tb_67.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_67.TabIndex = 1262
        Me.合計_tb_67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_66
        '
        Me.合計_tb_66.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_66.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_66.Location = New System.Drawing.Point(1308, 795)
        Me.合計_tb_66.Name = "合計_tb_66"
        Me.合計_tb_66.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_66.TabIndex = 1261
        Me.合計_tb_66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_65
        '
        Me.合計_tb_65.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_65.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_65.Location = New System.Drawing.Point(1308, 770)
        Me.合計_tb_65.Name = "合計_tb_65"
        Me.合計_tb_65.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_65.TabIndex = 1260
        Me.合計_tb_65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_63
        '
        Me.合計_tb_63.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_63.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_63.Location = New System.Drawing.Point(1190, 920)
        Me.合計_tb_63.Name = "合計_tb_63"
        Me.合計_tb_63.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_63.TabIndex = 1259
        Me.合計_tb_63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_64
        '
        Me.合計_tb_64.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_64.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_64.Location = New System.Drawing.Point(1190, 945)
        Me.合計_tb_64.Name = "合計_tb_64"
        Me.合計_tb_64.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_64.TabIndex = 1258
        Me.合計_tb_64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_59
        '
        Me.合計_tb_59.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_59.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_59.Location = New System.Drawing.Point(1190, 820)
        Me.合計_tb_59.Name = "合計_tb_59"
        Me.合計_tb_59.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_59.TabIndex = 1257
        Me.合計_tb_59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_58
        '
        Me.合計_tb_58.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_58.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_58.Location = New System.Drawing.Point(1190, 795)
        Me.合計_tb_58.Name = "合計_tb_58"
        Me.合計_tb_58.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_58.TabIndex = 1256
        Me.合計_tb_58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_57
        '
        Me.合計_tb_57.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_57.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_57.Location = New System.Drawing.Point(1190, 770)
        Me.合計_tb_57.Name = "合計_tb_57"
        Me.合計_tb_57.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_57.TabIndex = 1255
        Me.合計_tb_57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(176, 873)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 16)
        Me.Label18.TabIndex = 1254
        Me.Label18.Text = "5、"
        '
        '合計_tb_55
        '
        Me.合計_tb_55.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_55.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_55.Location = New System.Drawing.Point(1072, 920)
        Me.合計_tb_55.Name = "合計_tb_55"
        Me.合計_tb_55.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_55.TabIndex = 1253
        Me.合計_tb_55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_47
        '
        Me.合計_tb_47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_47.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_47.Location = New System.Drawing.Point(954, 920)
        Me.合計_tb_47.Name = "合計_tb_47"
        Me.合計_tb_47.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_47.TabIndex = 1252
        Me.合計_tb_47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_39
        '
        Me.合計_tb_39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_39.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_39.Location = New System.Drawing.Point(836, 920)
        Me.合計_tb_39.Name = "合計_tb_39"
        Me.合計_tb_39.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_39.TabIndex = 1251
        Me.合計_tb_39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_31
        '
        Me.合計_tb_31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_31.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_31.Location = New System.Drawing.Point(718, 920)
        Me.合計_tb_31.Name = "合計_tb_31"
        Me.合計_tb_31.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_31.TabIndex = 1250
        Me.合計_tb_31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_23
        '
        Me.合計_tb_23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_23.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_23.Location = New System.Drawing.Point(600, 920)
        Me.合計_tb_23.Name = "合計_tb_23"
        Me.合計_tb_23.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_23.TabIndex = 1249
        Me.合計_tb_23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_15
        '
        Me.合計_tb_15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_15.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_15.Location = New System.Drawing.Point(482, 920)
        Me.合計_tb_15.Name = "合計_tb_15"
        Me.合計_tb_15.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_15.TabIndex = 1248
        Me.合計_tb_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_56
        '
        Me.合計_tb_56.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_56.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_56.Location = New System.Drawing.Point(1072, 945)
        Me.合計_tb_56.Name = "合計_tb_56"
        Me.合計_tb_56.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_56.TabIndex = 1247
        Me.合計_tb_56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_51
        '
        Me.合計_tb_51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_51.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_51.Location = New System.Drawing.Point(1072, 820)
        Me.合計_tb_51.Name = "合計_tb_51"
        Me.合計_tb_51.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_51.TabIndex = 1246
        Me.合計_tb_51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_50
        '
        Me.合計_tb_50.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_50.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_50.Location = New System.Drawing.Point(1072, 795)
        Me.合計_tb_50.Name = "合計_tb_50"
        Me.合計_tb_50.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_50.TabIndex = 1245
        Me.合計_tb_50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_49
        '
        Me.合計_tb_49.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_49.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_49.Location = New System.Drawing.Point(1072, 770)
        Me.合計_tb_49.Name = "合計_tb_49"
        Me.合計_tb_49.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_49.TabIndex = 1244
        Me.合計_tb_49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_48
        '
        Me.合計_tb_48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_48.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_48.Location = New System.Drawing.Point(954, 945)
        Me.合計_tb_48.Name = "合計_tb_48"
        Me.合計_tb_48.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_48.TabIndex = 1243
        Me.合計_tb_48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_43
        '
        Me.合計_tb_43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_43.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_43.Location = New System.Drawing.Point(954, 820)
        Me.合計_tb_43.Name = "合計_tb_43"
        Me.合計_tb_43.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_43.TabIndex = 1242
        Me.合計_tb_43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_42
        '
        Me.合計_tb_42.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_42.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_42.Location = New System.Drawing.Point(954, 795)
        Me.合計_tb_42.Name = "合計_tb_42"
        Me.合計_tb_42.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_42.TabIndex = 1241
        Me.合計_tb_42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_41
        '
        Me.合計_tb_41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_41.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_41.Location = New System.Drawing.Point(954, 770)
        Me.合計_tb_41.Name = "合計_tb_41"
        Me.合計_tb_41.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_41.TabIndex = 1240
        Me.合計_tb_41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_40
        '
        Me.合計_tb_40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_40.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_40.Location = New System.Drawing.Point(836, 945)
        Me.合計_tb_40.Name = "合計_tb_40"
        Me.合計_tb_40.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_40.TabIndex = 1239
        Me.合計_tb_40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_35
        '
        Me.合計_tb_35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_35.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_35.Location = New System.Drawing.Point(836, 820)
        Me.合計_tb_35.Name = "合計_tb_35"
        Me.合計_tb_35.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_35.TabIndex = 1238
        Me.合計_tb_35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_34
        '
        Me.合計_tb_34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_34.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_34.Location = New System.Drawing.Point(836, 795)
        Me.合計_tb_34.Name = "合計_tb_34"
        Me.合計_tb_34.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_34.TabIndex = 1237
        Me.合計_tb_34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_33
        '
        Me.合計_tb_33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_33.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_33.Location = New System.Drawing.Point(836, 770)
        Me.合計_tb_33.Name = "合計_tb_33"
        Me.合計_tb_33.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_33.TabIndex = 1236
        Me.合計_tb_33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_32
        '
        Me.合計_tb_32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_32.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_32.Location = New System.Drawing.Point(718, 945)
        Me.合計_tb_32.Name = "合計_tb_32"
        Me.合計_tb_32.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_32.TabIndex = 1235
        Me.合計_tb_32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_27
        '
        Me.合計_tb_27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_27.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_27.Location = New System.Drawing.Point(718, 820)
        Me.合計_tb_27.Name = "合計_tb_27"
        Me.合計_tb_27.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_27.TabIndex = 1234
        Me.合計_tb_27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_26
        '
        Me.合計_tb_26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_26.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_26.Location = New System.Drawing.Point(718, 795)
        Me.合計_tb_26.Name = "合計_tb_26"
        Me.合計_tb_26.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_26.TabIndex = 1233
        Me.合計_tb_26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_25
        '
        Me.合計_tb_25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_25.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_25.Location = New System.Drawing.Point(718, 770)
        Me.合計_tb_25.Name = "合計_tb_25"
        Me.合計_tb_25.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_25.TabIndex = 1232
        Me.合計_tb_25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_24
        '
        Me.合計_tb_24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_24.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_24.Location = New System.Drawing.Point(600, 945)
        Me.合計_tb_24.Name = "合計_tb_24"
        Me.合計_tb_24.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_24.TabIndex = 1231
        Me.合計_tb_24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_19
        '
        Me.合計_tb_19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_19.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_19.Location = New System.Drawing.Point(600, 820)
        Me.合計_tb_19.Name = "合計_tb_19"
        Me.合計_tb_19.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_19.TabIndex = 1230
        Me.合計_tb_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_18
        '
        Me.合計_tb_18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_18.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_18.Location = New System.Drawing.Point(600, 795)
        Me.合計_tb_18.Name = "合計_tb_18"
        Me.合計_tb_18.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_18.TabIndex = 1229
        Me.合計_tb_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_17
        '
        Me.合計_tb_17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_17.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_17.Location = New System.Drawing.Point(600, 770)
        Me.合計_tb_17.Name = "合計_tb_17"
        Me.合計_tb_17.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_17.TabIndex = 1228
        Me.合計_tb_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_16
        '
        Me.合計_tb_16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_16.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_16.Location = New System.Drawing.Point(482, 945)
        Me.合計_tb_16.Name = "合計_tb_16"
        Me.合計_tb_16.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_16.TabIndex = 1227
        Me.合計_tb_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(176, 848)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 16)
        Me.Label17.TabIndex = 1226
        Me.Label17.Text = "4、"
        '
        '合計_tb_11
        '
        Me.合計_tb_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_11.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_11.Location = New System.Drawing.Point(482, 820)
        Me.合計_tb_11.Name = "合計_tb_11"
        Me.合計_tb_11.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_11.TabIndex = 1225
        Me.合計_tb_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(176, 823)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 16)
        Me.Label16.TabIndex = 1224
        Me.Label16.Text = "3、"
        '
        '合計_tb_10
        '
        Me.合計_tb_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_10.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_10.Location = New System.Drawing.Point(482, 795)
        Me.合計_tb_10.Name = "合計_tb_10"
        Me.合計_tb_10.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_10.TabIndex = 1223
        Me.合計_tb_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(176, 798)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 16)
        Me.Label15.TabIndex = 1222
        Me.Label15.Text = "2、"
        '
        '合計_tb_9
        '
        Me.合計_tb_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_9.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_9.Location = New System.Drawing.Point(482, 770)
        Me.合計_tb_9.Name = "合計_tb_9"
        Me.合計_tb_9.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_9.TabIndex = 1221
        Me.合計_tb_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(176, 773)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 16)
        Me.Label14.TabIndex = 1220
        Me.Label14.Text = "1、"
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"2019"})
        Me.ComboBox2.Location = New System.Drawing.Point(205, 770)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox2.TabIndex = 1302
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"2019"})
        Me.ComboBox3.Location = New System.Drawing.Point(205, 795)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox3.TabIndex = 1303
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"2019"})
        Me.ComboBox4.Location = New System.Drawing.Point(205, 820)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox4.TabIndex = 1304
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"2019"})
        Me.ComboBox5.Location = New System.Drawing.Point(205, 845)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox5.TabIndex = 1305
        '
        '合計_tb_4
        '
        Me.合計_tb_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_4.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_4.Location = New System.Drawing.Point(339, 845)
        Me.合計_tb_4.Name = "合計_tb_4"
        Me.合計_tb_4.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_4.TabIndex = 1306
        Me.合計_tb_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"2019"})
        Me.ComboBox6.Location = New System.Drawing.Point(205, 870)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox6.TabIndex = 1307
        '
        '合計_tb_5
        '
        Me.合計_tb_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_5.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_5.Location = New System.Drawing.Point(339, 870)
        Me.合計_tb_5.Name = "合計_tb_5"
        Me.合計_tb_5.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_5.TabIndex = 1320
        Me.合計_tb_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_101
        '
        Me.合計_tb_101.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_101.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_101.Location = New System.Drawing.Point(1780, 870)
        Me.合計_tb_101.Name = "合計_tb_101"
        Me.合計_tb_101.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_101.TabIndex = 1319
        Me.合計_tb_101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_93
        '
        Me.合計_tb_93.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_93.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_93.Location = New System.Drawing.Point(1662, 870)
        Me.合計_tb_93.Name = "合計_tb_93"
        Me.合計_tb_93.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_93.TabIndex = 1318
        Me.合計_tb_93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_85
        '
        Me.合計_tb_85.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_85.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_85.Location = New System.Drawing.Point(1544, 870)
        Me.合計_tb_85.Name = "合計_tb_85"
        Me.合計_tb_85.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_85.TabIndex = 1317
        Me.合計_tb_85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_77
        '
        Me.合計_tb_77.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_77.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_77.Location = New System.Drawing.Point(1426, 870)
        Me.合計_tb_77.Name = "合計_tb_77"
        Me.合計_tb_77.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_77.TabIndex = 1316
        Me.合計_tb_77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_69
        '
        Me.合計_tb_69.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_69.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_69.Location = New System.Drawing.Point(1308, 870)
        Me.合計_tb_69.Name = "合計_tb_69"
        Me.合計_tb_69.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_69.TabIndex = 1315
        Me.合計_tb_69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_61
        '
        Me.合計_tb_61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_61.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_61.Location = New System.Drawing.Point(1190, 870)
        Me.合計_tb_61.Name = "合計_tb_61"
        Me.合計_tb_61.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_61.TabIndex = 1314
        Me.合計_tb_61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_53
        '
        Me.合計_tb_53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_53.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_53.Location = New System.Drawing.Point(1072, 870)
        Me.合計_tb_53.Name = "合計_tb_53"
        Me.合計_tb_53.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_53.TabIndex = 1313
        Me.合計_tb_53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_45
        '
        Me.合計_tb_45.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_45.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_45.Location = New System.Drawing.Point(954, 870)
        Me.合計_tb_45.Name = "合計_tb_45"
        Me.合計_tb_45.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_45.TabIndex = 1312
        Me.合計_tb_45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_37
        '
        Me.合計_tb_37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_37.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_37.Location = New System.Drawing.Point(836, 870)
        Me.合計_tb_37.Name = "合計_tb_37"
        Me.合計_tb_37.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_37.TabIndex = 1311
        Me.合計_tb_37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_29
        '
        Me.合計_tb_29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_29.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_29.Location = New System.Drawing.Point(718, 870)
        Me.合計_tb_29.Name = "合計_tb_29"
        Me.合計_tb_29.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_29.TabIndex = 1310
        Me.合計_tb_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_21
        '
        Me.合計_tb_21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_21.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_21.Location = New System.Drawing.Point(600, 870)
        Me.合計_tb_21.Name = "合計_tb_21"
        Me.合計_tb_21.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_21.TabIndex = 1309
        Me.合計_tb_21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_13
        '
        Me.合計_tb_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_13.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_13.Location = New System.Drawing.Point(482, 870)
        Me.合計_tb_13.Name = "合計_tb_13"
        Me.合計_tb_13.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_13.TabIndex = 1308
        Me.合計_tb_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_6
        '
        Me.合計_tb_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_6.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_6.Location = New System.Drawing.Point(339, 895)
        Me.合計_tb_6.Name = "合計_tb_6"
        Me.合計_tb_6.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_6.TabIndex = 1323
        Me.合計_tb_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"2019"})
        Me.ComboBox7.Location = New System.Drawing.Point(205, 895)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox7.TabIndex = 1322
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(176, 898)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 16)
        Me.Label20.TabIndex = 1321
        Me.Label20.Text = "6、"
        '
        '合計_tb_102
        '
        Me.合計_tb_102.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_102.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_102.Location = New System.Drawing.Point(1780, 895)
        Me.合計_tb_102.Name = "合計_tb_102"
        Me.合計_tb_102.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_102.TabIndex = 1335
        Me.合計_tb_102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_94
        '
        Me.合計_tb_94.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_94.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_94.Location = New System.Drawing.Point(1662, 895)
        Me.合計_tb_94.Name = "合計_tb_94"
        Me.合計_tb_94.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_94.TabIndex = 1334
        Me.合計_tb_94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_86
        '
        Me.合計_tb_86.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_86.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_86.Location = New System.Drawing.Point(1544, 895)
        Me.合計_tb_86.Name = "合計_tb_86"
        Me.合計_tb_86.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_86.TabIndex = 1333
        Me.合計_tb_86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_78
        '
        Me.合計_tb_78.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_78.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_78.Location = New System.Drawing.Point(1426, 895)
        Me.合計_tb_78.Name = "合計_tb_78"
        Me.合計_tb_78.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_78.TabIndex = 1332
        Me.合計_tb_78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_70
        '
        Me.合計_tb_70.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_70.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_70.Location = New System.Drawing.Point(1308, 895)
        Me.合計_tb_70.Name = "合計_tb_70"
        Me.合計_tb_70.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_70.TabIndex = 1331
        Me.合計_tb_70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_62
        '
        Me.合計_tb_62.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_62.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_62.Location = New System.Drawing.Point(1190, 895)
        Me.合計_tb_62.Name = "合計_tb_62"
        Me.合計_tb_62.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_62.TabIndex = 1330
        Me.合計_tb_62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_54
        '
        Me.合計_tb_54.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_54.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_54.Location = New System.Drawing.Point(1072, 895)
        Me.合計_tb_54.Name = "合計_tb_54"
        Me.合計_tb_54.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_54.TabIndex = 1329
        Me.合計_tb_54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_46
        '
        Me.合計_tb_46.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_46.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_46.Location = New System.Drawing.Point(954, 895)
        Me.合計_tb_46.Name = "合計_tb_46"
        Me.合計_tb_46.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_46.TabIndex = 1328
        Me.合計_tb_46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_38
        '
        Me.合計_tb_38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_38.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_38.Location = New System.Drawing.Point(836, 895)
        Me.合計_tb_38.Name = "合計_tb_38"
        Me.合計_tb_38.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_38.TabIndex = 1327
        Me.合計_tb_38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_30
        '
        Me.合計_tb_30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_30.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_30.Location = New System.Drawing.Point(718, 895)
        Me.合計_tb_30.Name = "合計_tb_30"
        Me.合計_tb_30.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_30.TabIndex = 1326
        Me.合計_tb_30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_22
        '
        Me.合計_tb_22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_22.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_22.Location = New System.Drawing.Point(600, 895)
        Me.合計_tb_22.Name = "合計_tb_22"
        Me.合計_tb_22.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_22.TabIndex = 1325
        Me.合計_tb_22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_14
        '
        Me.合計_tb_14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_14.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_14.Location = New System.Drawing.Point(482, 895)
        Me.合計_tb_14.Name = "合計_tb_14"
        Me.合計_tb_14.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_14.TabIndex = 1324
        Me.合計_tb_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '合計_tb_7
        '
        Me.合計_tb_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.合計_tb_7.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb_7.Location = New System.Drawing.Point(339, 920)
        Me.合計_tb_7.Name = "合計_tb_7"
        Me.合計_tb_7.Size = New System.Drawing.Size(116, 23)
        Me.合計_tb_7.TabIndex = 1338
        Me.合計_tb_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"2019"})
        Me.ComboBox8.Location = New System.Drawing.Point(205, 920)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(128, 24)
        Me.ComboBox8.TabIndex = 1337
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(176, 923)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 16)
        Me.Label21.TabIndex = 1336
        Me.Label21.Text = "7、"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(176, 948)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 16)
        Me.Label22.TabIndex = 1339
        Me.Label22.Text = "8、"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(7, 772)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox1.TabIndex = 1340
        Me.CheckBox1.Text = "需年度加總"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(7, 797)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox2.TabIndex = 1341
        Me.CheckBox2.Text = "需年度加總"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(7, 822)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox3.TabIndex = 1342
        Me.CheckBox3.Text = "需年度加總"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(7, 847)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox4.TabIndex = 1343
        Me.CheckBox4.Text = "需年度加總"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(7, 872)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox5.TabIndex = 1344
        Me.CheckBox5.Text = "需年度加總"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(7, 897)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox6.TabIndex = 1345
        Me.CheckBox6.Text = "需年度加總"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(7, 922)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox7.TabIndex = 1346
        Me.CheckBox7.Text = "需年度加總"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        '彙總預設_dgv
        '
        Me.彙總預設_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總預設_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總預設_dgv.Location = New System.Drawing.Point(37, 583)
        Me.彙總預設_dgv.Name = "彙總預設_dgv"
        Me.彙總預設_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.彙總預設_dgv.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.彙總預設_dgv.RowTemplate.Height = 24
        Me.彙總預設_dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.彙總預設_dgv.Size = New System.Drawing.Size(253, 162)
        Me.彙總預設_dgv.TabIndex = 1347
        '
        '預設合計存檔_bt
        '
        Me.預設合計存檔_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.預設合計存檔_bt.Location = New System.Drawing.Point(7, 944)
        Me.預設合計存檔_bt.Name = "預設合計存檔_bt"
        Me.預設合計存檔_bt.Size = New System.Drawing.Size(101, 25)
        Me.預設合計存檔_bt.TabIndex = 1348
        Me.預設合計存檔_bt.Text = "預設合計存檔"
        Me.預設合計存檔_bt.UseVisualStyleBackColor = True
        '
        '清空_bt
        '
        Me.清空_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.清空_bt.Location = New System.Drawing.Point(111, 944)
        Me.清空_bt.Name = "清空_bt"
        Me.清空_bt.Size = New System.Drawing.Size(52, 25)
        Me.清空_bt.TabIndex = 1349
        Me.清空_bt.Text = "清空"
        Me.清空_bt.UseVisualStyleBackColor = True
        '
        '項_tb_7
        '
        Me.項_tb_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_7.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_7.Location = New System.Drawing.Point(113, 920)
        Me.項_tb_7.Name = "項_tb_7"
        Me.項_tb_7.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_7.TabIndex = 1356
        Me.項_tb_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '項_tb_6
        '
        Me.項_tb_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_6.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_6.Location = New System.Drawing.Point(113, 895)
        Me.項_tb_6.Name = "項_tb_6"
        Me.項_tb_6.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_6.TabIndex = 1355
        Me.項_tb_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '項_tb_5
        '
        Me.項_tb_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_5.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_5.Location = New System.Drawing.Point(113, 870)
        Me.項_tb_5.Name = "項_tb_5"
        Me.項_tb_5.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_5.TabIndex = 1354
        Me.項_tb_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '項_tb_4
        '
        Me.項_tb_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_4.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_4.Location = New System.Drawing.Point(113, 845)
        Me.項_tb_4.Name = "項_tb_4"
        Me.項_tb_4.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_4.TabIndex = 1353
        Me.項_tb_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '項_tb_3
        '
        Me.項_tb_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_3.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_3.Location = New System.Drawing.Point(113, 820)
        Me.項_tb_3.Name = "項_tb_3"
        Me.項_tb_3.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_3.TabIndex = 1352
        Me.項_tb_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '項_tb_2
        '
        Me.項_tb_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_2.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_2.Location = New System.Drawing.Point(113, 795)
        Me.項_tb_2.Name = "項_tb_2"
        Me.項_tb_2.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_2.TabIndex = 1351
        Me.項_tb_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '項_tb_1
        '
        Me.項_tb_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.項_tb_1.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.項_tb_1.Location = New System.Drawing.Point(113, 770)
        Me.項_tb_1.Name = "項_tb_1"
        Me.項_tb_1.Size = New System.Drawing.Size(48, 23)
        Me.項_tb_1.TabIndex = 1350
        Me.項_tb_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '營運成本收支_決算表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1914, 981)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.項_tb_7)
        Me.Controls.Add(Me.項_tb_6)
        Me.Controls.Add(Me.項_tb_5)
        Me.Controls.Add(Me.項_tb_4)
        Me.Controls.Add(Me.項_tb_3)
        Me.Controls.Add(Me.項_tb_2)
        Me.Controls.Add(Me.項_tb_1)
        Me.Controls.Add(Me.清空_bt)
        Me.Controls.Add(Me.預設合計存檔_bt)
        Me.Controls.Add(Me.彙總預設_dgv)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.合計_tb_7)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.合計_tb_102)
        Me.Controls.Add(Me.合計_tb_94)
        Me.Controls.Add(Me.合計_tb_86)
        Me.Controls.Add(Me.合計_tb_78)
        Me.Controls.Add(Me.合計_tb_70)
        Me.Controls.Add(Me.合計_tb_62)
        Me.Controls.Add(Me.合計_tb_54)
        Me.Controls.Add(Me.合計_tb_46)
        Me.Controls.Add(Me.合計_tb_38)
        Me.Controls.Add(Me.合計_tb_30)
        Me.Controls.Add(Me.合計_tb_22)
        Me.Controls.Add(Me.合計_tb_14)
        Me.Controls.Add(Me.合計_tb_6)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.合計_tb_5)
        Me.Controls.Add(Me.合計_tb_101)
        Me.Controls.Add(Me.合計_tb_93)
        Me.Controls.Add(Me.合計_tb_85)
        Me.Controls.Add(Me.合計_tb_77)
        Me.Controls.Add(Me.合計_tb_69)
        Me.Controls.Add(Me.合計_tb_61)
        Me.Controls.Add(Me.合計_tb_53)
        Me.Controls.Add(Me.合計_tb_45)
        Me.Controls.Add(Me.合計_tb_37)
        Me.Controls.Add(Me.合計_tb_29)
        Me.Controls.Add(Me.合計_tb_21)
        Me.Controls.Add(Me.合計_tb_13)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.合計_tb_4)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.合計_tb_8)
        Me.Controls.Add(Me.合計_tb_100)
        Me.Controls.Add(Me.合計_tb_92)
        Me.Controls.Add(Me.合計_tb_84)
        Me.Controls.Add(Me.合計_tb_76)
        Me.Controls.Add(Me.合計_tb_68)
        Me.Controls.Add(Me.合計_tb_60)
        Me.Controls.Add(Me.合計_tb_52)
        Me.Controls.Add(Me.合計_tb_44)
        Me.Controls.Add(Me.合計_tb_36)
        Me.Controls.Add(Me.合計_tb_28)
        Me.Controls.Add(Me.合計_tb_20)
        Me.Controls.Add(Me.合計_tb_12)
        Me.Controls.Add(Me.合計_tb_3)
        Me.Controls.Add(Me.合計_tb_2)
        Me.Controls.Add(Me.合計_tb_1)
        Me.Controls.Add(Me.合計_tb_103)
        Me.Controls.Add(Me.合計_tb_104)
        Me.Controls.Add(Me.合計_tb_99)
        Me.Controls.Add(Me.合計_tb_98)
        Me.Controls.Add(Me.合計_tb_97)
        Me.Controls.Add(Me.合計_tb_95)
        Me.Controls.Add(Me.合計_tb_96)
        Me.Controls.Add(Me.合計_tb_91)
        Me.Controls.Add(Me.合計_tb_90)
        Me.Controls.Add(Me.合計_tb_89)
        Me.Controls.Add(Me.合計_tb_87)
        Me.Controls.Add(Me.合計_tb_88)
        Me.Controls.Add(Me.合計_tb_83)
        Me.Controls.Add(Me.合計_tb_82)
        Me.Controls.Add(Me.合計_tb_81)
        Me.Controls.Add(Me.合計_tb_79)
        Me.Controls.Add(Me.合計_tb_80)
        Me.Controls.Add(Me.合計_tb_75)
        Me.Controls.Add(Me.合計_tb_74)
        Me.Controls.Add(Me.合計_tb_73)
        Me.Controls.Add(Me.合計_tb_71)
        Me.Controls.Add(Me.合計_tb_72)
        Me.Controls.Add(Me.合計_tb_67)
        Me.Controls.Add(Me.合計_tb_66)
        Me.Controls.Add(Me.合計_tb_65)
        Me.Controls.Add(Me.合計_tb_63)
        Me.Controls.Add(Me.合計_tb_64)
        Me.Controls.Add(Me.合計_tb_59)
        Me.Controls.Add(Me.合計_tb_58)
        Me.Controls.Add(Me.合計_tb_57)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.合計_tb_55)
        Me.Controls.Add(Me.合計_tb_47)
        Me.Controls.Add(Me.合計_tb_39)
        Me.Controls.Add(Me.合計_tb_31)
        Me.Controls.Add(Me.合計_tb_23)
        Me.Controls.Add(Me.合計_tb_15)
        Me.Controls.Add(Me.合計_tb_56)
        Me.Controls.Add(Me.合計_tb_51)
        Me.Controls.Add(Me.合計_tb_50)
        Me.Controls.Add(Me.合計_tb_49)
        Me.Controls.Add(Me.合計_tb_48)
        Me.Controls.Add(Me.合計_tb_43)
        Me.Controls.Add(Me.合計_tb_42)
        Me.Controls.Add(Me.合計_tb_41)
        Me.Controls.Add(Me.合計_tb_40)
        Me.Controls.Add(Me.合計_tb_35)
        Me.Controls.Add(Me.合計_tb_34)
        Me.Controls.Add(Me.合計_tb_33)
        Me.Controls.Add(Me.合計_tb_32)
        Me.Controls.Add(Me.合計_tb_27)
        Me.Controls.Add(Me.合計_tb_26)
        Me.Controls.Add(Me.合計_tb_25)
        Me.Controls.Add(Me.合計_tb_24)
        Me.Controls.Add(Me.合計_tb_19)
        Me.Controls.Add(Me.合計_tb_18)
        Me.Controls.Add(Me.合計_tb_17)
        Me.Controls.Add(Me.合計_tb_16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.合計_tb_11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.合計_tb_10)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.合計_tb_9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.彙總_dgv_13)
        Me.Controls.Add(Me.彙總_dgv_12)
        Me.Controls.Add(Me.彙總_dgv_11)
        Me.Controls.Add(Me.彙總_dgv_10)
        Me.Controls.Add(Me.彙總_dgv_9)
        Me.Controls.Add(Me.彙總_dgv_8)
        Me.Controls.Add(Me.彙總_dgv_7)
        Me.Controls.Add(Me.彙總_dgv_6)
        Me.Controls.Add(Me.彙總_dgv_5)
        Me.Controls.Add(Me.彙總_dgv_4)
        Me.Controls.Add(Me.彙總_dgv_3)
        Me.Controls.Add(Me.彙總_dgv_2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.彙總_dgv_1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "營運成本收支_決算表"
        Me.Text = "營運成本收支_決算表"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.彙總_dgv_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總_dgv_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總預設_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
