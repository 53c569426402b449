Namespace DaltaVia
Partial Class 票務控制表
    Inherits System.Windows.Forms.Form


    Friend WithEvents 上個月_bt As System.Windows.Forms.Button
    Friend WithEvents 一般月_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 會計月_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 下個月_bt As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 結束日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 開始日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 票務清單_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents 日期選項_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 區分_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 票況_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 讀取_bt As System.Windows.Forms.Button
    Friend WithEvents 託收_bt As System.Windows.Forms.Button
    Friend WithEvents 已付_bt As System.Windows.Forms.Button
    Friend WithEvents 退票_撤票_bt As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents 資料筆數_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 收票總和_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 開票總和_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents 單據總和_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 中間日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 兌現科目_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 清除_bt As System.Windows.Forms.Button
    Friend WithEvents 備註_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents 發票人帳號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents 用途_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 開票人_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents 付款銀行_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents 開收票日_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 預訂兌現日_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 支票號碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 客供名稱_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents 客供編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 會計科目_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents 項次_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents 登錄人_tb As System.Windows.Forms.TextBox
    Friend WithEvents 收支單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents 到期日_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 託收已付日_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents 轉換科目_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 轉換科目編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 收票金額_nud As System.Windows.Forms.NumericUpDown
End Class
End Namespace
