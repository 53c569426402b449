Namespace DaltaVia
Partial Class 維修單申請
    Inherits System.Windows.Forms.Form

    Friend WithEvents 列印維修單_bt As System.Windows.Forms.Button
    Friend WithEvents 開新維修單_bt As System.Windows.Forms.Button
    Friend WithEvents 倉庫編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 指定倉處_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents 已出庫的維修單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 未出庫的維修單_rb As System.Windows.Forms.RadioButton
    Friend WithEvents 歷史售價_tb As System.Windows.Forms.TextBox
    Friend WithEvents 加權成本_台幣_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents 可出庫_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 供應商編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 新增物料到維修單_bt As System.Windows.Forms.Button
    Friend WithEvents 申請數_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 料號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 頁碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 客戶編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 物料關鍵字_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 庫存_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 依商品排序_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 依供應商排序_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 彙總_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 非當天日期_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 客戶交期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents 維修出庫_tb As System.Windows.Forms.TextBox
    Friend WithEvents 修改存檔_bt As System.Windows.Forms.Button
    Friend WithEvents 銷售下單_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 選擇_tb As System.Windows.Forms.TextBox
    Friend WithEvents 單據編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 客戶關鍵字_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 客戶_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 電話_tb As System.Windows.Forms.TextBox
    Friend WithEvents 統編_tb As System.Windows.Forms.TextBox
    Friend WithEvents 維修地址_tb As System.Windows.Forms.TextBox
    Friend WithEvents 聯絡人_tb As System.Windows.Forms.TextBox
    Friend WithEvents 客戶公司_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents 明細_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 重新整理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 開立新的維修單ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增物料到維修單ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 刪除採購單中選中的物料ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
