' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 營運狀態彙總_檢視表
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.年份_cb = New System.Windows.Forms.ComboBox()
        Me.月份_cb = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        '年份_cb
        '
        Me.年份_cb.Location = New System.Drawing.Point(12, 12)
        Me.年份_cb.Name = "年份_cb"
        Me.年份_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.年份_cb)
        '
        '月份_cb
        '
        Me.月份_cb.Location = New System.Drawing.Point(12, 40)
        Me.月份_cb.Name = "月份_cb"
        Me.月份_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.月份_cb)
        '
        '營運狀態彙總_檢視表
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "營運狀態彙總_檢視表"
        Me.Text = "營運狀態彙總_檢視表"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 年份_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 月份_cb As System.Windows.Forms.ComboBox
End Class
End Namespace
