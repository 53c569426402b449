Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 列印_出貨單
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.幾頁_tb = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.列印_bt = New System.Windows.Forms.Button()
        Me.設定存檔_bt = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.合計_tb = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.司機_tb = New System.Windows.Forms.TextBox()
        Me.業務人員_tb = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.訂單號碼_tb = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.客戶聯絡人_tb = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.填單日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.電話_tb = New System.Windows.Forms.TextBox()
        Me.統一編號_tb = New System.Windows.Forms.TextBox()
        Me.送貨地址_tb = New System.Windows.Forms.TextBox()
        Me.客戶公司_tb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.出貨明細_dgv = New System.Windows.Forms.DataGridView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.N3_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.N2_nud = New System.Windows.Forms.NumericUpDown()
        Me.N1_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.M_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.L_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.K_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.J_nud = New System.Windows.Forms.NumericUpDown()
        Me.I_nud = New System.Windows.Forms.NumericUpDown()
        Me.H_nud = New System.Windows.Forms.NumericUpDown()
        Me.G_nud = New System.Windows.Forms.NumericUpDown()
        Me.F_nud = New System.Windows.Forms.NumericUpDown()
        Me.E_nud = New System.Windows.Forms.NumericUpDown()
        Me.D_nud = New System.Windows.Forms.NumericUpDown()
        Me.C_nud = New System.Windows.Forms.NumericUpDown()
        Me.B_nud = New System.Windows.Forms.NumericUpDown()
        Me.A_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.出貨明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N3_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N2_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N1_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.M_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.K_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.J_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.I_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.H_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.G_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.E_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.A_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '幾頁_tb
        '
        Me.幾頁_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.幾頁_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.幾頁_tb.Location = New System.Drawing.Point(43, 430)
        Me.幾頁_tb.Name = "幾頁_tb"
        Me.幾頁_tb.Size = New System.Drawing.Size(68, 23)
        Me.幾頁_tb.TabIndex = 1244
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Green
        Me.Label40.Location = New System.Drawing.Point(5, 433)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 16)
        Me.Label40.TabIndex = 1243
        Me.Label40.Text = "幾頁"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label39.Location = New System.Drawing.Point(67, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(201, 21)
        Me.Label39.TabIndex = 1242
        Me.Label39.Text = "出貨單列印成EXCEL - 套表"
        '
        '列印_bt
        '
        Me.列印_bt.Location = New System.Drawing.Point(6, 480)
        Me.列印_bt.Name = "列印_bt"
        Me.列印_bt.Size = New System.Drawing.Size(862, 42)
        Me.列印_bt.TabIndex = 1241
        Me.列印_bt.Text = "列印"
        Me.列印_bt.UseVisualStyleBackColor = True
        '
        '設定存檔_bt
        '
        Me.設定存檔_bt.Location = New System.Drawing.Point(8, 133)
        Me.設定存檔_bt.Name = "設定存檔_bt"
        Me.設定存檔_bt.Size = New System.Drawing.Size(103, 62)
        Me.設定存檔_bt.TabIndex = 1240
        Me.設定存檔_bt.Text = "列印excel邊界設定存檔"
        Me.設定存檔_bt.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(585, 150)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 16)
        Me.Label38.TabIndex = 1239
        Me.Label38.Text = "金額"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(527, 150)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 16)
        Me.Label37.TabIndex = 1238
        Me.Label37.Text = "折扣"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(469, 150)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(31, 16)
        Me.Label36.TabIndex = 1237
        Me.Label36.Text = "單價"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(411, 150)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 16)
        Me.Label35.TabIndex = 1236
        Me.Label35.Text = "單位"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(353, 150)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 16)
        Me.Label34.TabIndex = 1235
        Me.Label34.Text = "數量"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(237, 150)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(31, 16)
        Me.Label33.TabIndex = 1234
        Me.Label33.Text = "品名"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(180, 150)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 16)
        Me.Label32.TabIndex = 1233
        Me.Label32.Text = "編號"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(123, 150)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 16)
        Me.Label31.TabIndex = 1232
        Me.Label31.Text = "NO"
        '
        '合計_tb
        '
        Me.合計_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.合計_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.合計_tb.Location = New System.Drawing.Point(513, 455)
        Me.合計_tb.Name = "合計_tb"
        Me.合計_tb.Size = New System.Drawing.Size(355, 23)
        Me.合計_tb.TabIndex = 1231
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(475, 458)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(31, 16)
        Me.Label30.TabIndex = 1230
        Me.Label30.Text = "合計"
        '
        '司機_tb
        '
        Me.司機_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.司機_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.司機_tb.Location = New System.Drawing.Point(43, 455)
        Me.司機_tb.Name = "司機_tb"
        Me.司機_tb.Size = New System.Drawing.Size(355, 23)
        Me.司機_tb.TabIndex = 1229
        '
        '業務人員_tb
        '
        Me.業務人員_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.業務人員_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.業務人員_tb.Location = New System.Drawing.Point(511, 104)
        Me.業務人員_tb.Name = "業務人員_tb"
        Me.業務人員_tb.Size = New System.Drawing.Size(355, 23)
        Me.業務人員_tb.TabIndex = 1228
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(450, 107)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 16)
        Me.Label29.TabIndex = 1227
        Me.Label29.Text = "業務人員"
        '
        '訂單號碼_tb
        '
        Me.訂單號碼_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.訂單號碼_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.訂單號碼_tb.Location = New System.Drawing.Point(511, 79)
        Me.訂單號碼_tb.Name = "訂單號碼_tb"
        Me.訂單號碼_tb.Size = New System.Drawing.Size(355, 23)
        Me.訂單號碼_tb.TabIndex = 1226
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(450, 82)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 16)
        Me.Label23.TabIndex = 1225
        Me.Label23.Text = "訂單號碼"
        '
        '客戶聯絡人_tb
        '
        Me.客戶聯絡人_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.客戶聯絡人_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.客戶聯絡人_tb.Location = New System.Drawing.Point(511, 54)
        Me.客戶聯絡人_tb.Name = "客戶聯絡人_tb"
        Me.客戶聯絡人_tb.Size = New System.Drawing.Size(355, 23)
        Me.客戶聯絡人_tb.TabIndex = 1224
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(438, 57)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 16)
        Me.Label28.TabIndex = 1223
        Me.Label28.Text = "客戶聯絡人"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Green
        Me.Label25.Location = New System.Drawing.Point(5, 458)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 16)
        Me.Label25.TabIndex = 1222
        Me.Label25.Text = "司機"
        '
        '填單日期_dtp
        '
        Me.填單日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.填單日期_dtp.Location = New System.Drawing.Point(511, 4)
        Me.填單日期_dtp.Name = "填單日期_dtp"
        Me.填單日期_dtp.Size = New System.Drawing.Size(90, 23)
        Me.填單日期_dtp.TabIndex = 1220
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(450, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 16)
        Me.Label22.TabIndex = 1221
        Me.Label22.Text = "填單日期"
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.單據編號_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.單據編號_tb.Location = New System.Drawing.Point(511, 29)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(355, 23)
        Me.單據編號_tb.TabIndex = 1219
        '
        '電話_tb
        '
        Me.電話_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.電話_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.電話_tb.Location = New System.Drawing.Point(70, 54)
        Me.電話_tb.Name = "電話_tb"
        Me.電話_tb.Size = New System.Drawing.Size(355, 23)
        Me.電話_tb.TabIndex = 1217
        '
        '統一編號_tb
        '
        Me.統一編號_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.統一編號_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.統一編號_tb.Location = New System.Drawing.Point(70, 79)
        Me.統一編號_tb.Name = "統一編號_tb"
        Me.統一編號_tb.Size = New System.Drawing.Size(355, 23)
        Me.統一編號_tb.TabIndex = 1215
        '
        '送貨地址_tb
        '
        Me.送貨地址_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.送貨地址_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.送貨地址_tb.Location = New System.Drawing.Point(70, 104)
        Me.送貨地址_tb.Name = "送貨地址_tb"
        Me.送貨地址_tb.Size = New System.Drawing.Size(355, 23)
        Me.送貨地址_tb.TabIndex = 1213
        '
        '客戶公司_tb
        '
        Me.客戶公司_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.客戶公司_tb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.客戶公司_tb.Location = New System.Drawing.Point(70, 29)
        Me.客戶公司_tb.Name = "客戶公司_tb"
        Me.客戶公司_tb.Size = New System.Drawing.Size(355, 23)
        Me.客戶公司_tb.TabIndex = 1210
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Green
        Me.Label20.Location = New System.Drawing.Point(40, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 16)
        Me.Label20.TabIndex = 1212
        Me.Label20.Text = "電話"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(449, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 16)
        Me.Label21.TabIndex = 1218
        Me.Label21.Text = "單據編號"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Green
        Me.Label24.Location = New System.Drawing.Point(16, 107)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 16)
        Me.Label24.TabIndex = 1214
        Me.Label24.Text = "送貨地址"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Green
        Me.Label26.Location = New System.Drawing.Point(16, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 16)
        Me.Label26.TabIndex = 1211
        Me.Label26.Text = "客戶公司"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Green
        Me.Label27.Location = New System.Drawing.Point(15, 82)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 16)
        Me.Label27.TabIndex = 1216
        Me.Label27.Text = "統一編號"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 316)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 32)
        Me.Label18.TabIndex = 1209
        Me.Label18.Text = "調整表格末端" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "的列高"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 256)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 32)
        Me.Label17.TabIndex = 1208
        Me.Label17.Text = "調整出貨清單" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "的列高"
        '
        '出貨明細_dgv
        '
        Me.出貨明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.出貨明細_dgv.BackgroundColor = System.Drawing.Color.White
        Me.出貨明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.出貨明細_dgv.Location = New System.Drawing.Point(116, 196)
        Me.出貨明細_dgv.Name = "出貨明細_dgv"
        Me.出貨明細_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.出貨明細_dgv.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.出貨明細_dgv.RowTemplate.Height = 24
        Me.出貨明細_dgv.Size = New System.Drawing.Size(752, 257)
        Me.出貨明細_dgv.TabIndex = 1207
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 32)
        Me.Label15.TabIndex = 1206
        Me.Label15.Text = "調整表頭位置" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "的列高"
        '
        'N3_nud
        '
        Me.N3_nud.DecimalPlaces = 2
        Me.N3_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.N3_nud.Location = New System.Drawing.Point(57, 350)
        Me.N3_nud.Name = "N3_nud"
        Me.N3_nud.Size = New System.Drawing.Size(52, 23)
        Me.N3_nud.TabIndex = 1205
        Me.N3_nud.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 352)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 16)
        Me.Label14.TabIndex = 1204
        Me.Label14.Text = "23 - 27"
        '
        'N2_nud
        '
        Me.N2_nud.DecimalPlaces = 2
        Me.N2_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.N2_nud.Location = New System.Drawing.Point(57, 290)
        Me.N2_nud.Name = "N2_nud"
        Me.N2_nud.Size = New System.Drawing.Size(52, 23)
        Me.N2_nud.TabIndex = 1203
        Me.N2_nud.Value = New Decimal(New Integer() {165, 0, 0, 65536})
        '
        'N1_nud
        '
        Me.N1_nud.DecimalPlaces = 2
        Me.N1_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.N1_nud.Location = New System.Drawing.Point(57, 230)
        Me.N1_nud.Name = "N1_nud"
        Me.N1_nud.Size = New System.Drawing.Size(52, 23)
        Me.N1_nud.TabIndex = 1202
        Me.N1_nud.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 292)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 16)
        Me.Label19.TabIndex = 1201
        Me.Label19.Text = "12 - 22"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(23, 232)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 16)
        Me.Label16.TabIndex = 1200
        Me.Label16.Text = "3 - 8"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(823, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 16)
        Me.Label13.TabIndex = 1199
        Me.Label13.Text = "M"
        '
        'M_nud
        '
        Me.M_nud.DecimalPlaces = 2
        Me.M_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.M_nud.Location = New System.Drawing.Point(813, 169)
        Me.M_nud.Name = "M_nud"
        Me.M_nud.Size = New System.Drawing.Size(55, 23)
        Me.M_nud.TabIndex = 1198
        Me.M_nud.Value = New Decimal(New Integer() {833, 0, 0, 131072})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(765, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 16)
        Me.Label12.TabIndex = 1197
        Me.Label12.Text = "L"
        '
        'L_nud
        '
        Me.L_nud.DecimalPlaces = 2
        Me.L_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.L_nud.Location = New System.Drawing.Point(755, 169)
        Me.L_nud.Name = "L_nud"
        Me.L_nud.Size = New System.Drawing.Size(55, 23)
        Me.L_nud.TabIndex = 1196
        Me.L_nud.Value = New Decimal(New Integer() {833, 0, 0, 131072})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(707, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 16)
        Me.Label11.TabIndex = 1195
        Me.Label11.Text = "K"
        '
        'K_nud
        '
        Me.K_nud.DecimalPlaces = 2
        Me.K_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.K_nud.Location = New System.Drawing.Point(697, 169)
        Me.K_nud.Name = "K_nud"
        Me.K_nud.Size = New System.Drawing.Size(55, 23)
        Me.K_nud.TabIndex = 1194
        Me.K_nud.Value = New Decimal(New Integer() {91, 0, 0, 131072})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(649, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 16)
        Me.Label10.TabIndex = 1193
        Me.Label10.Text = "J"
        '
        'J_nud
        '
        Me.J_nud.DecimalPlaces = 2
        Me.J_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.J_nud.Location = New System.Drawing.Point(639, 169)
        Me.J_nud.Name = "J_nud"
        Me.J_nud.Size = New System.Drawing.Size(55, 23)
        Me.J_nud.TabIndex = 1192
        Me.J_nud.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'I_nud
        '
        Me.I_nud.DecimalPlaces = 2
        Me.I_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.I_nud.Location = New System.Drawing.Point(581, 169)
        Me.I_nud.Name = "I_nud"
        Me.I_nud.Size = New System.Drawing.Size(55, 23)
        Me.I_nud.TabIndex = 1191
        Me.I_nud.Value = New Decimal(New Integer() {1717, 0, 0, 131072})
        '
        'H_nud
        '
        Me.H_nud.DecimalPlaces = 2
        Me.H_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.H_nud.Location = New System.Drawing.Point(523, 169)
        Me.H_nud.Name = "H_nud"
        Me.H_nud.Size = New System.Drawing.Size(55, 23)
        Me.H_nud.TabIndex = 1190
        Me.H_nud.Value = New Decimal(New Integer() {85, 0, 0, 65536})
        '
        'G_nud
        '
        Me.G_nud.DecimalPlaces = 2
        Me.G_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.G_nud.Location = New System.Drawing.Point(465, 169)
        Me.G_nud.Name = "G_nud"
        Me.G_nud.Size = New System.Drawing.Size(55, 23)
        Me.G_nud.TabIndex = 1189
        Me.G_nud.Value = New Decimal(New Integer() {1167, 0, 0, 131072})
        '
        'F_nud
        '
        Me.F_nud.DecimalPlaces = 2
        Me.F_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.F_nud.Location = New System.Drawing.Point(407, 169)
        Me.F_nud.Name = "F_nud"
        Me.F_nud.Size = New System.Drawing.Size(55, 23)
        Me.F_nud.TabIndex = 1188
        Me.F_nud.Value = New Decimal(New Integer() {417, 0, 0, 131072})
        '
        'E_nud
        '
        Me.E_nud.DecimalPlaces = 2
        Me.E_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.E_nud.Location = New System.Drawing.Point(349, 169)
        Me.E_nud.Name = "E_nud"
        Me.E_nud.Size = New System.Drawing.Size(55, 23)
        Me.E_nud.TabIndex = 1187
        Me.E_nud.Value = New Decimal(New Integer() {667, 0, 0, 131072})
        '
        'D_nud
        '
        Me.D_nud.DecimalPlaces = 2
        Me.D_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.D_nud.Location = New System.Drawing.Point(291, 169)
        Me.D_nud.Name = "D_nud"
        Me.D_nud.Size = New System.Drawing.Size(55, 23)
        Me.D_nud.TabIndex = 1186
        Me.D_nud.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'C_nud
        '
        Me.C_nud.DecimalPlaces = 2
        Me.C_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.C_nud.Location = New System.Drawing.Point(233, 169)
        Me.C_nud.Name = "C_nud"
        Me.C_nud.Size = New System.Drawing.Size(55, 23)
        Me.C_nud.TabIndex = 1185
        Me.C_nud.Value = New Decimal(New Integer() {2883, 0, 0, 131072})
        '
        'B_nud
        '
        Me.B_nud.DecimalPlaces = 2
        Me.B_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.B_nud.Location = New System.Drawing.Point(175, 169)
        Me.B_nud.Name = "B_nud"
        Me.B_nud.Size = New System.Drawing.Size(55, 23)
        Me.B_nud.TabIndex = 1184
        Me.B_nud.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'A_nud
        '
        Me.A_nud.DecimalPlaces = 2
        Me.A_nud.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.A_nud.Location = New System.Drawing.Point(117, 169)
        Me.A_nud.Name = "A_nud"
        Me.A_nud.Size = New System.Drawing.Size(55, 23)
        Me.A_nud.TabIndex = 1183
        Me.A_nud.Value = New Decimal(New Integer() {733, 0, 0, 131072})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(591, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 16)
        Me.Label9.TabIndex = 1182
        Me.Label9.Text = "I"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(533, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 1181
        Me.Label8.Text = "H"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(475, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 1180
        Me.Label7.Text = "G"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(417, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 16)
        Me.Label6.TabIndex = 1179
        Me.Label6.Text = "F"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(359, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 16)
        Me.Label5.TabIndex = 1178
        Me.Label5.Text = "E"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(304, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 1177
        Me.Label4.Text = "D"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(246, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 16)
        Me.Label3.TabIndex = 1176
        Me.Label3.Text = "C"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(185, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 16)
        Me.Label2.TabIndex = 1175
        Me.Label2.Text = "B"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(127, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 16)
        Me.Label1.TabIndex = 1174
        Me.Label1.Text = "A"
        '
        '計算分流
        '
        '
        '列印_出貨單
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 526)
        Me.Controls.Add(Me.幾頁_tb)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.列印_bt)
        Me.Controls.Add(Me.設定存檔_bt)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.合計_tb)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.司機_tb)
        Me.Controls.Add(Me.業務人員_tb)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.訂單號碼_tb)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.客戶聯絡人_tb)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.填單日期_dtp)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.單據編號_tb)
        Me.Controls.Add(Me.電話_tb)
        Me.Controls.Add(Me.統一編號_tb)
        Me.Controls.Add(Me.送貨地址_tb)
        Me.Controls.Add(Me.客戶公司_tb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.出貨明細_dgv)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.N3_nud)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.N2_nud)
        Me.Controls.Add(Me.N1_nud)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.M_nud)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.L_nud)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.K_nud)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.J_nud)
        Me.Controls.Add(Me.I_nud)
        Me.Controls.Add(Me.H_nud)
        Me.Controls.Add(Me.G_nud)
        Me.Controls.Add(Me.F_nud)
        Me.Controls.Add(Me.E_nud)
        Me.Controls.Add(Me.D_nud)
        Me.Controls.Add(Me.C_nud)
        Me.Controls.Add(Me.B_nud)
        Me.Controls.Add(Me.A_nud)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "列印_出貨單"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "列印_出貨單"
        CType(Me.出貨明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N3_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N2_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N1_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.M_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.K_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.J_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.I_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.H_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.G_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.E_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.A_nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 幾頁_tb As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 設定存檔_bt As Button
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents 合計_tb As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents 司機_tb As TextBox
    Friend WithEvents 業務人員_tb As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents 訂單號碼_tb As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents 客戶聯絡人_tb As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents 填單日期_dtp As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents 電話_tb As TextBox
    Friend WithEvents 統一編號_tb As TextBox
    Friend WithEvents 送貨地址_tb As TextBox
    Friend WithEvents 客戶公司_tb As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents 出貨明細_dgv As DataGridView
    Friend WithEvents Label15 As Label
    Friend WithEvents N3_nud As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents N2_nud As NumericUpDown
    Friend WithEvents N1_nud As NumericUpDown
    Friend WithEvents Label19 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents M_nud As NumericUpDown
    Friend WithEvents Label12 As Label
    Friend WithEvents L_nud As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents K_nud As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents J_nud As NumericUpDown
    Friend WithEvents I_nud As NumericUpDown
    Friend WithEvents H_nud As NumericUpDown
    Friend WithEvents G_nud As NumericUpDown
    Friend WithEvents F_nud As NumericUpDown
    Friend WithEvents E_nud As NumericUpDown
    Friend WithEvents D_nud As NumericUpDown
    Friend WithEvents C_nud As NumericUpDown
    Friend WithEvents B_nud As NumericUpDown
    Friend WithEvents A_nud As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents 計算分流 As Timer
End Class
End Namespace
