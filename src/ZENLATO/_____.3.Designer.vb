Namespace ZENLATO
Partial Class 維修單申請
    Inherits System.Windows.Forms.Form

    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents 非當天日期_ch As CheckBox
    Friend WithEvents 客戶交期_dtp As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents 維修出庫_tb As TextBox
    Friend WithEvents 修改存檔_bt As Button
    Friend WithEvents 銷售下單_dtp As DateTimePicker
    Friend WithEvents 選擇_tb As TextBox
    Friend WithEvents 單據編號_tb As TextBox
    Friend WithEvents 客戶關鍵字_tb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents 客戶_cb As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 電話_tb As TextBox
    Friend WithEvents 統編_tb As TextBox
    Friend WithEvents 維修地址_tb As TextBox
    Friend WithEvents 聯絡人_tb As TextBox
    Friend WithEvents 客戶公司_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents 列印維修單_bt As Button
    Friend WithEvents 開新維修單_bt As Button
    Friend WithEvents 倉庫編號_tb As TextBox
    Friend WithEvents 指定倉處_cb As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents 已出庫的維修單_rb As RadioButton
    Friend WithEvents 未出庫的維修單_rb As RadioButton
    Friend WithEvents 歷史售價_tb As TextBox
    Friend WithEvents 加權成本_台幣_tb As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents 可出庫_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 供應商編號_tb As TextBox
    Friend WithEvents 新增物料到維修單_bt As Button
    Friend WithEvents 申請數_nud As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents 料號_tb As TextBox
    Friend WithEvents 頁碼_cb As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents 客戶編號_cb As ComboBox
    Friend WithEvents 物料關鍵字_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 庫存_dgv As DataGridView
    Friend WithEvents 依商品排序_ch As CheckBox
    Friend WithEvents 依供應商排序_ch As CheckBox
    Friend WithEvents 彙總_dgv As DataGridView
    Friend WithEvents 刪除採購單中選中的物料_bt As Button
    Friend WithEvents 重新整理_bt As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer
End Class
End Namespace
