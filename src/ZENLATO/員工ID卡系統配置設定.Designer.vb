Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 員工ID卡系統配置設定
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.卡片配對_bt = New System.Windows.Forms.Button()
        Me.ID卡號_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.帳號_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.姓名_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.使用者清單_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.使用者清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '卡片配對_bt
        '
        Me.卡片配對_bt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.卡片配對_bt.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.卡片配對_bt.Location = New System.Drawing.Point(251, 1)
        Me.卡片配對_bt.Name = "卡片配對_bt"
        Me.卡片配對_bt.Size = New System.Drawing.Size(152, 48)
        Me.卡片配對_bt.TabIndex = 733
        Me.卡片配對_bt.Text = "卡片配對"
        Me.卡片配對_bt.UseVisualStyleBackColor = True
        '
        'ID卡號_tb
        '
        Me.ID卡號_tb.Location = New System.Drawing.Point(134, 26)
        Me.ID卡號_tb.Name = "ID卡號_tb"
        Me.ID卡號_tb.Size = New System.Drawing.Size(117, 23)
        Me.ID卡號_tb.TabIndex = 732
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(134, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 731
        Me.Label4.Text = "ID卡號"
        '
        '帳號_tb
        '
        Me.帳號_tb.Location = New System.Drawing.Point(35, 26)
        Me.帳號_tb.Name = "帳號_tb"
        Me.帳號_tb.Size = New System.Drawing.Size(96, 23)
        Me.帳號_tb.TabIndex = 730
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 729
        Me.Label1.Text = "帳號"
        '
        '姓名_tb
        '
        Me.姓名_tb.Location = New System.Drawing.Point(35, 3)
        Me.姓名_tb.Name = "姓名_tb"
        Me.姓名_tb.Size = New System.Drawing.Size(96, 23)
        Me.姓名_tb.TabIndex = 728
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 16)
        Me.Label3.TabIndex = 727
        Me.Label3.Text = "姓名"
        '
        '使用者清單_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.使用者清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.使用者清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.使用者清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.使用者清單_dgv.BackgroundColor = System.Drawing.Color.White
        Me.使用者清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.使用者清單_dgv.Location = New System.Drawing.Point(3, 52)
        Me.使用者清單_dgv.Name = "使用者清單_dgv"
        Me.使用者清單_dgv.RowHeadersWidth = 5
        Me.使用者清單_dgv.RowTemplate.Height = 24
        Me.使用者清單_dgv.Size = New System.Drawing.Size(401, 548)
        Me.使用者清單_dgv.TabIndex = 726
        '
        '員工ID卡系統配置設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(408, 603)
        Me.Controls.Add(Me.卡片配對_bt)
        Me.Controls.Add(Me.ID卡號_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.帳號_tb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.姓名_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.使用者清單_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "員工ID卡系統配置設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "員工ID卡系統配置設定"
        CType(Me.使用者清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 卡片配對_bt As Button
    Friend WithEvents ID卡號_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 帳號_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 姓名_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 使用者清單_dgv As DataGridView
End Class
End Namespace
