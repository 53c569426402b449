Namespace ZENLATO
Partial Class 採購退賀清單
    Inherits System.Windows.Forms.Form

    'Form 設計工具需要下列程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.採購下單_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.供應商交期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.供應商編號_cb = New System.Windows.Forms.ComboBox()
        Me.供應商_cb = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.供應商_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.公司電話1_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.公司電話2_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.傳真1_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.郵號1_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.地址1_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.郵號2_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.地址2_tb = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.付款方式_tb = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.總金額_tb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.選擇_tb = New System.Windows.Forms.TextBox()
        Me.非當天日期_ch = New System.Windows.Forms.CheckBox()
        Me.單號查詢_bt = New System.Windows.Forms.Button()
        Me.列印產品標籤_bt = New System.Windows.Forms.Button()
        Me.列印退貨單_bt = New System.Windows.Forms.Button()
        Me.彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.計算分流 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(424, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 23)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "單據編號"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(498, 12)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(170, 23)
        Me.單據編號_tb.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(680, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 23)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "採購下單"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '採購下單_dtp
        '
        Me.採購下單_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.採購下單_dtp.Location = New System.Drawing.Point(754, 12)
        Me.採購下單_dtp.Name = "採購下單_dtp"
        Me.採購下單_dtp.Size = New System.Drawing.Size(170, 23)
        Me.採購下單_dtp.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(936, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 23)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "供應商交期"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '供應商交期_dtp
        '
        Me.供應商交期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.供應商交期_dtp.Location = New System.Drawing.Point(1010, 12)
        Me.供應商交期_dtp.Name = "供應商交期_dtp"
        Me.供應商交期_dtp.Size = New System.Drawing.Size(170, 23)
        Me.供應商交期_dtp.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(424, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 23)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "供應商"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '供應商編號_cb
        '
        Me.供應商編號_cb.FormattingEnabled = True
        Me.供應商編號_cb.Location = New System.Drawing.Point(498, 42)
        Me.供應商編號_cb.Name = "供應商編號_cb"
        Me.供應商編號_cb.Size = New System.Drawing.Size(80, 23)
        Me.供應商編號_cb.TabIndex = 7
        '
        '供應商_cb
        '
        Me.供應商_cb.FormattingEnabled = True
        Me.供應商_cb.Location = New System.Drawing.Point(582, 42)
        Me.供應商_cb.Name = "供應商_cb"
        Me.供應商_cb.Size = New System.Drawing.Size(86, 23)
        Me.供應商_cb.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(680, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 23)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "名稱"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '供應商_tb
        '
        Me.供應商_tb.Location = New System.Drawing.Point(754, 42)
        Me.供應商_tb.Name = "供應商_tb"
        Me.供應商_tb.Size = New System.Drawing.Size(426, 23)
        Me.供應商_tb.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(424, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "公司電話1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '公司電話1_tb
        '
        Me.公司電話1_tb.Location = New System.Drawing.Point(498, 72)
        Me.公司電話1_tb.Name = "公司電話1_tb"
        Me.公司電話1_tb.Size = New System.Drawing.Size(170, 23)
        Me.公司電話1_tb.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(680, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "公司電話2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '公司電話2_tb
        '
        Me.公司電話2_tb.Location = New System.Drawing.Point(754, 72)
        Me.公司電話2_tb.Name = "公司電話2_tb"
        Me.公司電話2_tb.Size = New System.Drawing.Size(170, 23)
        Me.公司電話2_tb.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(936, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "傳真1"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '傳真1_tb
        '
        Me.傳真1_tb.Location = New System.Drawing.Point(1010, 72)
        Me.傳真1_tb.Name = "傳真1_tb"
        Me.傳真1_tb.Size = New System.Drawing.Size(170, 23)
        Me.傳真1_tb.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(424, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 23)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "郵號1"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '郵號1_tb
        '
        Me.郵號1_tb.Location = New System.Drawing.Point(498, 102)
        Me.郵號1_tb.Name = "郵號1_tb"
        Me.郵號1_tb.Size = New System.Drawing.Size(170, 23)
        Me.郵號1_tb.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(680, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 23)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "地址1"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '地址1_tb
        '
        Me.地址1_tb.Location = New System.Drawing.Point(754, 102)
        Me.地址1_tb.Name = "地址1_tb"
        Me.地址1_tb.Size = New System.Drawing.Size(426, 23)
        Me.地址1_tb.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(424, 132)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 23)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "郵號2"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '郵號2_tb
        '
        Me.郵號2_tb.Location = New System.Drawing.Point(498, 132)
        Me.郵號2_tb.Name = "郵號2_tb"
        Me.郵號2_tb.Size = New System.Drawing.Size(170, 23)
        Me.郵號2_tb.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(680, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 23)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "地址2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '地址2_tb
        '
        Me.地址2_tb.Location = New System.Drawing.Point(754, 132)
        Me.地址2_tb.Name = "地址2_tb"
        Me.地址2_tb.Size = New System.Drawing.Size(426, 23)
        Me.地址2_tb.TabIndex = 24
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(424, 162)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 23)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "統編"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(498, 162)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(170, 23)
        Me.統編_tb.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(680, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 23)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "付款方式"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '付款方式_tb
        '
        Me.付款方式_tb.Location = New System.Drawing.Point(754, 162)
        Me.付款方式_tb.Name = "付款方式_tb"
        Me.付款方式_tb.Size = New System.Drawing.Size(170, 23)
        Me.付款方式_tb.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(936, 162)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 23)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "總金額"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '總金額_tb
        '
        Me.總金額_tb.Location = New System.Drawing.Point(1010, 162)
        Me.總金額_tb.Name = "總金額_tb"
        Me.總金額_tb.Size = New System.Drawing.Size(170, 23)
        Me.總金額_tb.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(424, 192)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 23)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "選擇"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '選擇_tb
        '
        Me.選擇_tb.Location = New System.Drawing.Point(498, 192)
        Me.選擇_tb.Name = "選擇_tb"
        Me.選擇_tb.Size = New System.Drawing.Size(170, 23)
        Me.選擇_tb.TabIndex = 32
        '
        '非當天日期_ch
        '
        Me.非當天日期_ch.Location = New System.Drawing.Point(754, 192)
        Me.非當天日期_ch.Name = "非當天日期_ch"
        Me.非當天日期_ch.Size = New System.Drawing.Size(170, 23)
        Me.非當天日期_ch.TabIndex = 33
        Me.非當天日期_ch.Text = "非當天日期"
        Me.非當天日期_ch.UseVisualStyleBackColor = True
        '
        '單號查詢_bt
        '
        Me.單號查詢_bt.Location = New System.Drawing.Point(424, 224)
        Me.單號查詢_bt.Name = "單號查詢_bt"
        Me.單號查詢_bt.Size = New System.Drawing.Size(120, 32)
        Me.單號查詢_bt.TabIndex = 34
        Me.單號查詢_bt.Text = "單號查詢"
        Me.單號查詢_bt.UseVisualStyleBackColor = True
        '
        '列印產品標籤_bt
        '
        Me.列印產品標籤_bt.Location = New System.Drawing.Point(552, 224)
        Me.列印產品標籤_bt.Name = "列印產品標籤_bt"
        Me.列印產品標籤_bt.Size = New System.Drawing.Size(120, 32)
        Me.列印產品標籤_bt.TabIndex = 35
        Me.列印產品標籤_bt.Text = "列印產品標籤"
        Me.列印產品標籤_bt.UseVisualStyleBackColor = True
        '
        '列印退貨單_bt
        '
        Me.列印退貨單_bt.Location = New System.Drawing.Point(680, 224)
        Me.列印退貨單_bt.Name = "列印退貨單_bt"
        Me.列印退貨單_bt.Size = New System.Drawing.Size(120, 32)
        Me.列印退貨單_bt.TabIndex = 36
        Me.列印退貨單_bt.Text = "列印退貨單"
        Me.列印退貨單_bt.UseVisualStyleBackColor = True
        '
        '彙總_dgv
        '
        Me.彙總_dgv.AllowUserToAddRows = False
        Me.彙總_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總_dgv.Location = New System.Drawing.Point(12, 12)
        Me.彙總_dgv.Name = "彙總_dgv"
        Me.彙總_dgv.ReadOnly = True
        Me.彙總_dgv.RowTemplate.Height = 24
        Me.彙總_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.彙總_dgv.Size = New System.Drawing.Size(400, 696)
        Me.彙總_dgv.TabIndex = 37
        '
        '明細_dgv
        '
        Me.明細_dgv.AllowUserToAddRows = False
        Me.明細_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細_dgv.Location = New System.Drawing.Point(424, 264)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.RowTemplate.Height = 24
        Me.明細_dgv.Size = New System.Drawing.Size(764, 444)
        Me.明細_dgv.TabIndex = 38
        '
        '計算分流
        '
        Me.計算分流.Interval = 100
        '
        '採購退賀清單
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.明細_dgv)
        Me.Controls.Add(Me.彙總_dgv)
        Me.Controls.Add(Me.列印退貨單_bt)
        Me.Controls.Add(Me.列印產品標籤_bt)
        Me.Controls.Add(Me.單號查詢_bt)
        Me.Controls.Add(Me.非當天日期_ch)
        Me.Controls.Add(Me.選擇_tb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.總金額_tb)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.付款方式_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.統編_tb)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.地址2_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.郵號2_tb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.地址1_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.郵號1_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.傳真1_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.公司電話2_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.公司電話1_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.供應商_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.供應商_cb)
        Me.Controls.Add(Me.供應商編號_cb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.供應商交期_dtp)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.採購下單_dtp)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.單據編號_tb)
        Me.Controls.Add(Me.Label16)
        Me.Name = "採購退賀清單"
        Me.Text = "採購退賀清單"
        CType(Me.彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
