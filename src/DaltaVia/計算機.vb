' A four-function calculator form keeps its state in four text boxes: 計算前_tb holds the number
' being typed, 計算後_tb the running result, 計算式_tb the pending operator as "X", "/", "+" or "-", and
' 答案_tb a formatted copy of the result. Keys pressed anywhere on the form are forwarded to the
' buttons, and the digit and point buttons build up the entry text. Each operator button first
' clicks 等於_bt, so the previous pending operation is applied before the new symbol is stored.
' Operations therefore run strictly left to right with no precedence, so 2 + 3 X 4 gives 20. Every
' change to the result text is reformatted for display by its TextChanged handler.
Namespace DaltaVia
Public Class 計算機

    ''' <summary>
    ''' The three state boxes are disabled so they change only through the buttons. KeyPreview lets
    ''' the form's KeyDown handler see keystrokes before the focused control does.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        計算前_tb.Enabled = False
        計算後_tb.Enabled = False
        計算式_tb.Enabled = False
        Me.KeyPreview = True
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown


        ' Number-pad and top-row keys are routed to the same buttons, so both behave identically.
        ' The unshifted =/+ key adds and the //? key divides. Help, Separator and comma are caught
        ' but do nothing.
        Select Case e.KeyCode
            Case Keys.NumPad1
                一_bt.PerformClick()
            Case Keys.NumPad2
                二_bt.PerformClick()
            Case Keys.NumPad3
                三_bt.PerformClick()
            Case Keys.NumPad4
                四_bt.PerformClick()
            Case Keys.NumPad5
                五_bt.PerformClick()
            Case Keys.NumPad6
                六_bt.PerformClick()
            Case Keys.NumPad7
                七_bt.PerformClick()
            Case Keys.NumPad8
                八_bt.PerformClick()
            Case Keys.NumPad9
                九_bt.PerformClick()
            Case Keys.NumPad0
                零_bt.PerformClick()
            Case Keys.Decimal
                小數點_bt.PerformClick()
            Case Keys.D1
                一_bt.PerformClick()
            Case Keys.D2
                二_bt.PerformClick()
            Case Keys.D3
                三_bt.PerformClick()
            Case Keys.D4
                四_bt.PerformClick()
            Case Keys.D5
                五_bt.PerformClick()
            Case Keys.D6
                六_bt.PerformClick()
            Case Keys.D7
                七_bt.PerformClick()
            Case Keys.D8
                八_bt.PerformClick()
            Case Keys.D9
                九_bt.PerformClick()
            Case Keys.D0
                零_bt.PerformClick()
            Case Keys.OemPeriod
                小數點_bt.PerformClick()
            Case Keys.Delete
                消除_bt.PerformClick()
            Case Keys.Multiply
                乘_bt.PerformClick()
            Case Keys.Subtract
                減_bt.PerformClick()
            Case Keys.OemMinus
                減_bt.PerformClick()
            Case Keys.Add
                加_bt.PerformClick()
            Case Keys.Oemplus
                加_bt.PerformClick()
            Case Keys.OemQuestion
                除_bt.PerformClick()
            Case Keys.Divide
                除_bt.PerformClick()
            Case Keys.Help

            Case Keys.Separator

            Case Keys.Oemcomma

        End Select

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 一_bt.Click
        ' A digit is appended to the entry, with the integer converted to a string implicitly, so
        ' pressing 1, 0, 5 yields "105". Both branches give the same text, since an empty entry
        ' plus a digit is just the digit. The other digit handlers follow this pattern.
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 1

        Else
            計算前_tb.Text = 1
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 二_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 2
        Else
            計算前_tb.Text = 2
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 三_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 3
        Else
            計算前_tb.Text = 3
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 四_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 4
        Else
            計算前_tb.Text = 4
        End If
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles 五_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 5
        Else
            計算前_tb.Text = 5
        End If
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles 六_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 6
        Else
            計算前_tb.Text = 6
        End If

    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles 七_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 7
        Else
            計算前_tb.Text = 7
        End If
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles 八_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 8
        Else
            計算前_tb.Text = 8
        End If
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles 九_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 9
        Else
            計算前_tb.Text = 9
        End If
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles 零_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & 0
        Else
            計算前_tb.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' A point typed on an empty entry becomes "0.", so the entry never starts with a bare point.
    ''' Otherwise the point is appended as typed.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles 小數點_bt.Click
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = 計算前_tb.Text & "."
        Else
            計算前_tb.Text = "0."
        End If
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles 消除_bt.Click


        ' Dropping the last digit cuts one character from the text, so "123.45" becomes "123.4".
        ' An entry of "7" becomes empty.
        If 計算前_tb.Text <> "" Then
            計算前_tb.Text = Microsoft.VisualBasic.Left(計算前_tb.Text, Len(計算前_tb.Text) - 1)
        ElseIf 計算前_tb.Text = "" And 計算後_tb.Text <> "" Then

            ' With no entry pending, the last character of the running result's text is cut
            ' instead, along with a minus sign left alone. The TextChanged handler then refreshes the display.
            Dim 長度 As Integer
            '長度現在是一個整數。
            長度 = Len(計算後_tb.Text)
            ' Like "-?" matches a minus sign plus exactly one character, so "-1" becomes "" rather
            ' than a lone "-" that CDbl in the TextChanged handler would have to parse. "-12"
            ' still becomes "-1" as usual.
            If 計算後_tb.Text Like "-?" Then 長度 = 1
            計算後_tb.Text = Microsoft.VisualBasic.Left(計算後_tb.Text, 長度 - 1)
            '是在字符串計算後_tb.Text向左切一位(消除)，-1是指向左切。
        Else
            計算前_tb.Text = ""
        End If


    End Sub

    '------------------------------------------------------------------------------
    '除法
    '先判斷前後位有沒有字串，如果只有後才有數值再除。
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles 除_bt.Click
        等於_bt.PerformClick()
        ' After 等於_bt has applied any pending operation, a first number typed while the result is
        ' empty moves into the result, and the next entry becomes the divisor. For 6 / 3, the 6
        ' moves here and the 3 is divided into it when + or = is pressed later.
        If 計算前_tb.Text <> "" And 計算後_tb.Text = "" Then
            計算後_tb.Text = 計算前_tb.Text
            計算前_tb.Text = ""
        End If
        ' This step runs only when the click on 等於_bt left both boxes filled, which it does not
        ' when a known operator was pending. The result is the dividend and the entry the divisor.
        ' Val reads each text as a Double, so dividing by zero gives infinity instead of raising
        ' an error.
        If 計算前_tb.Text <> "" And 計算後_tb.Text <> "" Then
            計算後_tb.Text = Val(計算後_tb.Text) / Val(計算前_tb.Text)
            計算前_tb.Text = ""
        End If
        計算式_tb.Text = "/"

    End Sub
    ''' <summary>
    ''' Multiplication uses the same two steps as division, and the operand order does not matter
    ''' here.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles 乘_bt.Click
        等於_bt.PerformClick()
        If 計算前_tb.Text <> "" And 計算後_tb.Text = "" Then
            計算後_tb.Text = 計算前_tb.Text
            計算前_tb.Text = ""
        End If
        If 計算前_tb.Text <> "" And 計算後_tb.Text <> "" Then
            計算後_tb.Text = Val(計算前_tb.Text) * Val(計算後_tb.Text)
            計算前_tb.Text = ""
        End If
        計算式_tb.Text = "X"

    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles 加_bt.Click
        等於_bt.PerformClick()
        If 計算前_tb.Text <> "" And 計算後_tb.Text = "" Then
            計算後_tb.Text = 計算前_tb.Text
            計算前_tb.Text = ""
        End If
        If 計算前_tb.Text <> "" And 計算後_tb.Text <> "" Then
            計算後_tb.Text = Val(計算前_tb.Text) + Val(計算後_tb.Text)
            計算前_tb.Text = ""
        End If
        計算式_tb.Text = "+"

    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles 減_bt.Click
        等於_bt.PerformClick()
        If 計算前_tb.Text <> "" And 計算後_tb.Text = "" Then
            計算後_tb.Text = 計算前_tb.Text
            計算前_tb.Text = ""
        End If
        ' Subtraction keeps the result on the left: with a result of 10 and an entry of 4, the new
        ' result is 6.
        If 計算前_tb.Text <> "" And 計算後_tb.Text <> "" Then
            計算後_tb.Text = Val(計算後_tb.Text) - Val(計算前_tb.Text)
            計算前_tb.Text = ""
        End If
        計算式_tb.Text = "-"

    End Sub
    ''' <summary>
    ''' Clearing all four boxes also resets the operator, so the next number typed becomes a fresh
    ''' first operand.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles 清空_bt.Click '"AC"
        計算前_tb.Text = ""
        計算後_tb.Text = ""

        計算式_tb.Text = ""
        答案_tb.Text = ""
    End Sub
    ''' <summary>
    ''' The raw result is copied first, so any text that fails the checks below is still shown
    ''' unformatted.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles 計算後_tb.TextChanged
        答案_tb.Text = 計算後_tb.Text
        ' OrElse short-circuits, so CDbl never sees an empty string. Empty, NaN and infinite
        ' results skip formatting.
        If 計算後_tb.Text = "" OrElse Double.IsNaN(CDbl(計算後_tb.Text)) OrElse Double.IsInfinity(CDbl(計算後_tb.Text)) Then
        Else
            ' A non-zero fractional part selects four decimals with thousands separators, so
            ' 1234.5 shows as "1,234.5000" while 2 shows as "2". The subtraction relies on
            ' implicit conversion of the text to a number.
            If 計算後_tb.Text - Int(計算後_tb.Text) <> 0 Then
                答案_tb.Text = Format(Val(答案_tb.Text), "#,##0.0000")

            Else
                答案_tb.Text = Format(Val(答案_tb.Text), "#,##0")

            End If
        End If
        ' The message is only a warning; the result keeps its value until AC is pressed.
        If Val(計算後_tb.Text) > 9.99973000350998E+85 Then
            MsgBox("EFFORT错误！结果过大请点击AC重新启动!!!")
        End If
    End Sub
    ''' <summary>
    ''' The pending operator is applied only when both an entry and a result exist. Each branch
    ''' clears the entry, and since 計算式_tb holds a single symbol, at most one branch matches. The
    ''' operator is kept, so after 5 + 3 = gives 8, typing 2 and pressing = again gives 10. Pressing
    ''' = with no new entry changes nothing.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles 等於_bt.Click
        '精確計算 一次加二次是做一次計算、二次之後再加三會以上一次的第二次數值來計算
        If 計算前_tb.Text <> "" And 計算後_tb.Text <> "" Then
            If 計算式_tb.Text = "X" Then
                計算後_tb.Text = Val(計算前_tb.Text) * Val(計算後_tb.Text)
                計算前_tb.Text = ""
            End If
            If 計算式_tb.Text = "/" Then
                計算後_tb.Text = Val(計算後_tb.Text) / Val(計算前_tb.Text)
                計算前_tb.Text = ""
            End If
            If 計算式_tb.Text = "+" Then
                計算後_tb.Text = Val(計算前_tb.Text) + Val(計算後_tb.Text)
                計算前_tb.Text = ""
            End If
            If 計算式_tb.Text = "-" Then
                計算後_tb.Text = Val(計算後_tb.Text) - Val(計算前_tb.Text)
                計算前_tb.Text = ""
            End If
        Else

        End If

    End Sub

End Class
End Namespace
