' Declares the controls and data sets of a Windows Forms window: thirteen grids, a drop-down with
' a label, a right-click menu with one item, a timer and twelve DataSet fields.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class handle these controls' events through Handles clauses,
    ''' and reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents 彙總_dgv_13 As DataGridView
    Friend WithEvents 彙總_dgv_12 As DataGridView
    Friend WithEvents 彙總_dgv_11 As DataGridView
    Friend WithEvents 彙總_dgv_10 As DataGridView
    Friend WithEvents 彙總_dgv_9 As DataGridView
    Friend WithEvents 彙總_dgv_8 As DataGridView
    Friend WithEvents 彙總_dgv_7 As DataGridView
    Friend WithEvents 彙總_dgv_6 As DataGridView
    Friend WithEvents 彙總_dgv_5 As DataGridView
    Friend WithEvents 彙總_dgv_4 As DataGridView
    Friend WithEvents 彙總_dgv_3 As DataGridView
    Friend WithEvents 彙總_dgv_2 As DataGridView
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 彙總_dgv_1 As DataGridView
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 重新整理ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 計算分流 As Timer

    ''' <summary>
    ''' ReadOnly lets these references be set only in a constructor or initializer of this class,
    ''' yet each DataSet's tables can still be filled or cleared.
    ''' </summary>
    ReadOnly ds As DataSet
    ReadOnly ds1 As DataSet
    ReadOnly ds3 As DataSet
    ReadOnly ds4 As DataSet
    ReadOnly ds5 As DataSet
    ReadOnly ds6 As DataSet
    ReadOnly ds7 As DataSet
    ReadOnly ds8 As DataSet
    ReadOnly ds9 As DataSet
    ReadOnly ds10 As DataSet
    ReadOnly ds11 As DataSet
    ReadOnly ds12 As DataSet
End Class
End Namespace
