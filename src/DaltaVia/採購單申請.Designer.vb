Namespace DaltaVia
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    Friend WithEvents 頁碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 物料檔案_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 物料關鍵字_tb As System.Windows.Forms.TextBox
    Friend WithEvents 新增物料_bt As System.Windows.Forms.Button
    Friend WithEvents 申請數_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 料號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 彙總_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 重新整理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 統編_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 郵號2_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents 地址2_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 郵號1_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents 地址1_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 傳真1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司電話1_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 供應商_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents 公司電話2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 付款方式_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 供應商_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 供應商編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 供應商關鍵字_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 單據編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents 採購金額_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents 匯率_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents 明細_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 選擇_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents 採購下單_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents 修改匯率_bt As System.Windows.Forms.Button
    Friend WithEvents 總金額_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents 修改存檔_bt As System.Windows.Forms.Button
    Friend WithEvents 開立新的採購單ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增物料到採購單ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改匯率ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改存檔ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 刪除採購單中選中的物料ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 物料圖_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 未完全入庫的單據_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 已完全入庫的單據_rb As System.Windows.Forms.RadioButton

End Class
End Namespace
