' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 銷售退貨申請
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.單據編號_tb = New System.Windows.Forms.TextBox()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.業務比例_cb = New System.Windows.Forms.ComboBox()
        Me.司機_cb = New System.Windows.Forms.ComboBox()
        Me.司機比例_cb = New System.Windows.Forms.ComboBox()
        Me.客戶編號_cb = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        '單據編號_tb
        '
        Me.單據編號_tb.Location = New System.Drawing.Point(12, 12)
        Me.單據編號_tb.Name = "單據編號_tb"
        Me.單據編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.單據編號_tb)
        '
        '業務_cb
        '
        Me.業務_cb.Location = New System.Drawing.Point(12, 40)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.業務_cb)
        '
        '業務比例_cb
        '
        Me.業務比例_cb.Location = New System.Drawing.Point(12, 68)
        Me.業務比例_cb.Name = "業務比例_cb"
        Me.業務比例_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.業務比例_cb)
        '
        '司機_cb
        '
        Me.司機_cb.Location = New System.Drawing.Point(12, 96)
        Me.司機_cb.Name = "司機_cb"
        Me.司機_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.司機_cb)
        '
        '司機比例_cb
        '
        Me.司機比例_cb.Location = New System.Drawing.Point(12, 124)
        Me.司機比例_cb.Name = "司機比例_cb"
        Me.司機比例_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.司機比例_cb)
        '
        '客戶編號_cb
        '
        Me.客戶編號_cb.Location = New System.Drawing.Point(12, 152)
        Me.客戶編號_cb.Name = "客戶編號_cb"
        Me.客戶編號_cb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.客戶編號_cb)
        '
        '銷售退貨申請
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "銷售退貨申請"
        Me.Text = "銷售退貨申請"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 單據編號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 業務_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 業務比例_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 司機_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 司機比例_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 客戶編號_cb As System.Windows.Forms.ComboBox
End Class
End Namespace
