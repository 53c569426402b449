' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 員工資料表
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.編號_tb = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        '編號_tb
        '
        Me.編號_tb.Location = New System.Drawing.Point(12, 12)
        Me.編號_tb.Name = "編號_tb"
        Me.編號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.編號_tb)
        '
        '員工資料表
        '
        Me.ClientSize = New System.Drawing.Size(200, 600)
        Me.Name = "員工資料表"
        Me.Text = "員工資料表"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 編號_tb As System.Windows.Forms.TextBox
End Class
End Namespace
