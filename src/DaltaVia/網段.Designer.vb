Namespace DaltaVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 網段
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.狀態_lb = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        '狀態_lb
        '
        Me.狀態_lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.狀態_lb.Name = "狀態_lb"
        Me.狀態_lb.Text = "網段偵測中…"
        Me.狀態_lb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '網段
        '
        Me.ClientSize = New System.Drawing.Size(260, 80)
        Me.Controls.Add(Me.狀態_lb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "網段"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "網段"
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents 狀態_lb As System.Windows.Forms.Label
End Class
End Namespace
