Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 倉儲分區控制表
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
        components = New ComponentModel.Container()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Label3 = New Label()
        倉名_tb = New TextBox()
        Label2 = New Label()
        倉明編號_tb = New TextBox()
        Label1 = New Label()
        倉級_cb = New ComboBox()
        刪除_bt = New Button()
        修改_bt = New Button()
        新增_bt = New Button()
        倉編清單_dgv = New DataGridView()
        ToolTip1 = New ToolTip(components)
        計算分流 = New Timer(components)
        CType(倉編清單_dgv, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(1, 30)
        Label3.Name = "Label3"
        Label3.Size = New Size(31, 16)
        Label3.TabIndex = 618
        Label3.Text = "倉名"
        ' 
        ' 倉名_tb
        ' 
        倉名_tb.Location = New Point(36, 27)
        倉名_tb.Margin = New Padding(3, 4, 3, 4)
        倉名_tb.Name = "倉名_tb"
        倉名_tb.Size = New Size(206, 23)
        倉名_tb.TabIndex = 617
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(114, 6)
        Label2.Name = "Label2"
        Label2.Size = New Size(55, 16)
        Label2.TabIndex = 616
        Label2.Text = "倉名編號"
        ' 
        ' 倉明編號_tb
        ' 
        倉明編號_tb.Location = New Point(170, 2)
        倉明編號_tb.Margin = New Padding(3, 4, 3, 4)
        倉明編號_tb.Name = "倉明編號_tb"
        倉明編號_tb.Size = New Size(72, 23)
        倉明編號_tb.TabIndex = 615
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(1, 6)
        Label1.Name = "Label1"
        Label1.Size = New Size(31, 16)
        Label1.TabIndex = 613
        Label1.Text = "倉級"
        ' 
        ' 倉級_cb
        ' 
        倉級_cb.DropDownStyle = ComboBoxStyle.DropDownList
        倉級_cb.FormattingEnabled = True
        倉級_cb.Items.AddRange(New Object() {"1", "2", "3"})
        倉級_cb.Location = New Point(36, 2)
        倉級_cb.Margin = New Padding(3, 4, 3, 4)
        倉級_cb.Name = "倉級_cb"
        倉級_cb.Size = New Size(70, 24)
        倉級_cb.TabIndex = 612
        ' 
        ' 刪除_bt
        ' 
        刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        刪除_bt.BackgroundImageLayout = ImageLayout.Zoom
        刪除_bt.Font = New Font("微軟正黑體", 9f, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        刪除_bt.ForeColor = Color.Red
        刪除_bt.Location = New Point(337, 3)
        刪除_bt.Margin = New Padding(3, 4, 3, 4)
        刪除_bt.Name = "刪除_bt"
        刪除_bt.Size = New Size(48, 48)
        刪除_bt.TabIndex = 611
        刪除_bt.UseVisualStyleBackColor = True
        ' 
        ' 修改_bt
        ' 
        修改_bt.BackgroundImage = My.Resources.Resources.SAVER
        修改_bt.BackgroundImageLayout = ImageLayout.Zoom
        修改_bt.Font = New Font("微軟正黑體", 9f, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        修改_bt.ForeColor = Color.Green
        修改_bt.Location = New Point(290, 3)
        修改_bt.Margin = New Padding(3, 4, 3, 4)
        修改_bt.Name = "修改_bt"
        修改_bt.Size = New Size(48, 48)
        修改_bt.TabIndex = 610
        修改_bt.UseVisualStyleBackColor = True
        ' 
        ' 新增_bt
        ' 
        新增_bt.BackgroundImage = My.Resources.Resources.add_2
        新增_bt.BackgroundImageLayout = ImageLayout.Zoom
        新增_bt.Font = New Font("微軟正黑體", 9f, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        新增_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        新增_bt.Location = New Point(242, 3)
        新增_bt.Margin = New Padding(3, 4, 3, 4)
        新增_bt.Name = "新增_bt"
        新增_bt.Size = New Size(48, 48)
        新增_bt.TabIndex = 609
        新增_bt.UseVisualStyleBackColor = True
        ' 
        ' 倉編清單_dgv
        ' 
        倉編清單_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        倉編清單_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        倉編清單_dgv.BackgroundColor = Color.White
        倉編清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        倉編清單_dgv.Location = New Point(3, 52)
        倉編清單_dgv.Margin = New Padding(3, 4, 3, 4)
        倉編清單_dgv.Name = "倉編清單_dgv"
        倉編清單_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.True
        倉編清單_dgv.RowsDefaultCellStyle = DataGridViewCellStyle2
        倉編清單_dgv.RowTemplate.Height = 24
        倉編清單_dgv.Size = New Size(382, 388)
        倉編清單_dgv.TabIndex = 608
        ' 
        ' ToolTip1
        ' 
        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipTitle = "系統說明"
        ' 
        ' 倉儲分區控制表
        ' 
        AutoScaleDimensions = New SizeF(7f, 16f)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(389, 444)
        Controls.Add(Label3)
        Controls.Add(倉名_tb)
        Controls.Add(Label2)
        Controls.Add(倉明編號_tb)
        Controls.Add(Label1)
        Controls.Add(倉級_cb)
        Controls.Add(刪除_bt)
        Controls.Add(修改_bt)
        Controls.Add(新增_bt)
        Controls.Add(倉編清單_dgv)
        Font = New Font("微軟正黑體", 9f, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        Margin = New Padding(4)
        Name = "倉儲分區控制表"
        StartPosition = FormStartPosition.CenterScreen
        Text = "倉儲分區控制表"
        CType(倉編清單_dgv, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents 倉名_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 倉明編號_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 倉級_cb As ComboBox
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 倉編清單_dgv As DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer
End Class
End Namespace
