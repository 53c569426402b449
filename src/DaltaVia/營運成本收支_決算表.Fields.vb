Option Explicit On
Option Strict On

Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these controls are declared WithEvents, methods in this partial class can attach to
    ''' their events with a Handles clause. The numeric suffixes run 7, 14, 22, and then rise in
    ''' steps of 8 up to 86.
    ''' </summary>
    Friend WithEvents 合計_tb_86 As TextBox
    Friend WithEvents 合計_tb_78 As TextBox
    Friend WithEvents 合計_tb_70 As TextBox
    Friend WithEvents 合計_tb_62 As TextBox
    Friend WithEvents 合計_tb_54 As TextBox
    Friend WithEvents 合計_tb_46 As TextBox
    Friend WithEvents 合計_tb_38 As TextBox
    Friend WithEvents 合計_tb_30 As TextBox
    Friend WithEvents 合計_tb_22 As TextBox
    Friend WithEvents 合計_tb_14 As TextBox
    Friend WithEvents 合計_tb_7 As TextBox
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    ''' <summary>
    ''' There are seven check boxes numbered 1 to 7, the same count and numbering as the item text
    ''' boxes 項_tb_1 to 項_tb_7 declared below.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    ''' <summary>
    ''' This grid, like every control field here, is Friend, so any code in the same assembly can
    ''' reach it directly.
    ''' </summary>
    Friend WithEvents 彙總預設_dgv As DataGridView
    Friend WithEvents 預設合計存檔_bt As Button
    Friend WithEvents 清空_bt As Button
    Friend WithEvents 項_tb_7 As TextBox
    Friend WithEvents 項_tb_6 As TextBox
    Friend WithEvents 項_tb_5 As TextBox
    Friend WithEvents 項_tb_4 As TextBox
    Friend WithEvents 項_tb_3 As TextBox
    Friend WithEvents 項_tb_2 As TextBox
    Friend WithEvents 項_tb_1 As TextBox

End Class
End Namespace
