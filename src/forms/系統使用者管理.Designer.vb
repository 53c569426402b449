' Compile-only class: the SQL module lines of this program read these controls of a screen that is not
' part of this program. Designer style, no handlers, no menu entry.
Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.姓名_tb = New System.Windows.Forms.TextBox()
        Me.帳號_tb = New System.Windows.Forms.TextBox()
        Me.密碼_tb = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        '姓名_tb
        '
        Me.姓名_tb.Location = New System.Drawing.Point(12, 12)
        Me.姓名_tb.Name = "姓名_tb"
        Me.姓名_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.姓名_tb)
        '
        '帳號_tb
        '
        Me.帳號_tb.Location = New System.Drawing.Point(12, 40)
        Me.帳號_tb.Name = "帳號_tb"
        Me.帳號_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.帳號_tb)
        '
        '密碼_tb
        '
        Me.密碼_tb.Location = New System.Drawing.Point(12, 68)
        Me.密碼_tb.Name = "密碼_tb"
        Me.密碼_tb.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.密碼_tb)
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(12, 96)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox1)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(12, 124)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox2)
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(12, 152)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox3)
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(12, 180)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox4)
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(12, 208)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox5)
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(12, 236)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox6)
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(12, 264)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox7)
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(12, 292)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox8)
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(12, 320)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox9)
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(12, 348)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox10)
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(12, 376)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox11)
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(12, 404)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox12)
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(12, 432)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox13)
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(12, 460)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox14)
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(12, 488)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox15)
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(12, 516)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox16)
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(12, 544)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox17)
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(192, 12)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox18)
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(192, 40)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox19)
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(192, 68)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox20)
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(192, 96)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox21)
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(192, 124)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox22)
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(192, 152)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox23)
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(192, 180)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox24)
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(192, 208)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox25)
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(192, 236)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox26)
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(192, 264)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox27)
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(192, 292)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox28)
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(192, 320)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox29)
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(192, 348)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox30)
        '
        'CheckBox31
        '
        Me.CheckBox31.Location = New System.Drawing.Point(192, 376)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox31)
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(192, 404)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox32)
        '
        'CheckBox33
        '
        Me.CheckBox33.Location = New System.Drawing.Point(192, 432)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox33)
        '
        'CheckBox34
        '
        Me.CheckBox34.Location = New System.Drawing.Point(192, 460)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox34)
        '
        'CheckBox35
        '
        Me.CheckBox35.Location = New System.Drawing.Point(192, 488)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox35)
        '
        'CheckBox36
        '
        Me.CheckBox36.Location = New System.Drawing.Point(192, 516)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox36)
        '
        'CheckBox37
        '
        Me.CheckBox37.Location = New System.Drawing.Point(192, 544)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox37)
        '
        'CheckBox38
        '
        Me.CheckBox38.Location = New System.Drawing.Point(372, 12)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox38)
        '
        'CheckBox39
        '
        Me.CheckBox39.Location = New System.Drawing.Point(372, 40)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox39)
        '
        'CheckBox40
        '
        Me.CheckBox40.Location = New System.Drawing.Point(372, 68)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox40)
        '
        'CheckBox41
        '
        Me.CheckBox41.Location = New System.Drawing.Point(372, 96)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox41)
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(372, 124)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox42)
        '
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(372, 152)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox43)
        '
        'CheckBox44
        '
        Me.CheckBox44.Location = New System.Drawing.Point(372, 180)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox44)
        '
        'CheckBox45
        '
        Me.CheckBox45.Location = New System.Drawing.Point(372, 208)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox45)
        '
        'CheckBox46
        '
        Me.CheckBox46.Location = New System.Drawing.Point(372, 236)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox46)
        '
        'CheckBox47
        '
        Me.CheckBox47.Location = New System.Drawing.Point(372, 264)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox47)
        '
        'CheckBox48
        '
        Me.CheckBox48.Location = New System.Drawing.Point(372, 292)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox48)
        '
        'CheckBox49
        '
        Me.CheckBox49.Location = New System.Drawing.Point(372, 320)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox49)
        '
        'CheckBox50
        '
        Me.CheckBox50.Location = New System.Drawing.Point(372, 348)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox50)
        '
        'CheckBox51
        '
        Me.CheckBox51.Location = New System.Drawing.Point(372, 376)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox51)
        '
        'CheckBox52
        '
        Me.CheckBox52.Location = New System.Drawing.Point(372, 404)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox52)
        '
        'CheckBox53
        '
        Me.CheckBox53.Location = New System.Drawing.Point(372, 432)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox53)
        '
        'CheckBox54
        '
        Me.CheckBox54.Location = New System.Drawing.Point(372, 460)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox54)
        '
        'CheckBox55
        '
        Me.CheckBox55.Location = New System.Drawing.Point(372, 488)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox55)
        '
        'CheckBox56
        '
        Me.CheckBox56.Location = New System.Drawing.Point(372, 516)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox56)
        '
        'CheckBox57
        '
        Me.CheckBox57.Location = New System.Drawing.Point(372, 544)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox57)
        '
        'CheckBox58
        '
        Me.CheckBox58.Location = New System.Drawing.Point(552, 12)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox58)
        '
        'CheckBox59
        '
        Me.CheckBox59.Location = New System.Drawing.Point(552, 40)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox59)
        '
        'CheckBox60
        '
        Me.CheckBox60.Location = New System.Drawing.Point(552, 68)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(160, 22)
        Me.Controls.Add(Me.CheckBox60)
        '
        '系統使用者管理
        '
        Me.ClientSize = New System.Drawing.Size(740, 600)
        Me.Name = "系統使用者管理"
        Me.Text = "系統使用者管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents 姓名_tb As System.Windows.Forms.TextBox
    Friend WithEvents 帳號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 密碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox53 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox54 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox59 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
End Class
End Namespace
