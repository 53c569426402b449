Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 下拉清單_1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.清單_lb = New System.Windows.Forms.ListBox()
        Me.確認_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '清單_lb
        '
        Me.清單_lb.Location = New System.Drawing.Point(12, 12)
        Me.清單_lb.Name = "清單_lb"
        Me.清單_lb.Size = New System.Drawing.Size(260, 300)
        '
        '確認_bt
        '
        Me.確認_bt.Location = New System.Drawing.Point(172, 320)
        Me.確認_bt.Name = "確認_bt"
        Me.確認_bt.Size = New System.Drawing.Size(100, 28)
        Me.確認_bt.Text = "確認"
        '
        '下拉清單_1
        '
        Me.AcceptButton = Me.確認_bt
        Me.ClientSize = New System.Drawing.Size(284, 360)
        Me.Controls.Add(Me.清單_lb)
        Me.Controls.Add(Me.確認_bt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "下拉清單_1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "下拉清單"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents 清單_lb As System.Windows.Forms.ListBox
    Friend WithEvents 確認_bt As System.Windows.Forms.Button
End Class
End Namespace
