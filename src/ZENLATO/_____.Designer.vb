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
End Class
End Namespace
