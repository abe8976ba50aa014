' Shows live readings from a shared register area and lets the user switch outputs there, using
' the UserShare calls imported here. A timer drives everything: on each tick ScanAI reads
' registers 1 to 10 into ten analog labels, and then ScanDO reads coils 11 to 18 into eight
' indicator colours. convert_7018 scales each raw register value, and float_str1 turns the result
' into text with one decimal. The On and Off buttons write coils 11 to 14, which ScanDO reads back
' on a later tick, and Button9 sets the poll interval and writes it to register 20.
Imports Quicker.UserShare

Public Class form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The 250 ms set here is also the value Button9 falls back to, so the Button9 rules are
        ' tied to this start value.
        Timer1.Interval = 250
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Both scans run in the same tick handler, so the analog and output displays are refreshed
        ' together.
        ScanAI()
        ScanDO()
    End Sub

    ''' <summary>
    ''' Each block maps register n to label AI(n-1), from register 1 to AI0 through register 10 to
    ''' AI9. Each block calls convert_7018 twice, once to test for the -1 flag and once to get the
    ''' value it formats.
    ''' </summary>
    Private Sub ScanAI()
        Dim int16_temp As Int16
        ' The code expects this call to fill int16_temp, and the same variable is reused for every
        ' channel.
        UserGetReg_Short(1, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI0.Text = "broken"
            AI0.BackColor = Color.Red
        Else
            AI0.Text = float_str1(convert_7018(int16_temp), 1)
            AI0.BackColor = Color.Silver
        End If
        UserGetReg_Short(2, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI1.Text = "broken"
            AI1.BackColor = Color.Red
        Else
            AI1.Text = float_str1(convert_7018(int16_temp), 1)
            AI1.BackColor = Color.Silver
        End If
        UserGetReg_Short(3, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI2.Text = "broken"
            AI2.BackColor = Color.Red
        Else
            AI2.Text = float_str1(convert_7018(int16_temp), 1)
            AI2.BackColor = Color.Silver
        End If
        UserGetReg_Short(4, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI3.Text = "broken"
            AI3.BackColor = Color.Red
        Else
            AI3.Text = float_str1(convert_7018(int16_temp), 1)
            AI3.BackColor = Color.Silver
        End If
        UserGetReg_Short(5, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI4.Text = "broken"
            AI4.BackColor = Color.Red
        Else
            AI4.Text = float_str1(convert_7018(int16_temp), 1)
            AI4.BackColor = Color.Silver
        End If
        UserGetReg_Short(6, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI5.Text = "broken"
            AI5.BackColor = Color.Red
        Else
            AI5.Text = float_str1(convert_7018(int16_temp), 1)
            AI5.BackColor = Color.Silver
        End If
        UserGetReg_Short(7, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI6.Text = "broken"
            AI6.BackColor = Color.Red
        Else
            AI6.Text = float_str1(convert_7018(int16_temp), 1)
            AI6.BackColor = Color.Silver
        End If
        UserGetReg_Short(8, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI7.Text = "broken"
            AI7.BackColor = Color.Red
        Else
            AI7.Text = float_str1(convert_7018(int16_temp), 1)
            AI7.BackColor = Color.Silver
        End If
        UserGetReg_Short(9, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI8.Text = "broken"
            AI8.BackColor = Color.Red
        Else
            AI8.Text = float_str1(convert_7018(int16_temp), 1)
            AI8.BackColor = Color.Silver
        End If
        UserGetReg_Short(10, int16_temp)
        If convert_7018(int16_temp) = -1 Then
            AI9.Text = "broken"
            AI9.BackColor = Color.Red
        Else
            AI9.Text = float_str1(convert_7018(int16_temp), 1)
            AI9.BackColor = Color.Silver
        End If
    End Sub

    ''' <summary>
    ''' Coils 11 to 18 map to DO0 to DO7. Only a value of exactly 1 shows red, and any other byte
    ''' value shows black.
    ''' </summary>
    Private Sub ScanDO()
        Dim temp As Byte
        UserGetCoil(11, temp)
        If temp = 1 Then
            DO0.BackColor = Color.Red
        Else
            DO0.BackColor = Color.Black
        End If
        UserGetCoil(12, temp)
        If temp = 1 Then
            DO1.BackColor = Color.Red
        Else
            DO1.BackColor = Color.Black
        End If
        UserGetCoil(13, temp)
        If temp = 1 Then
            DO2.BackColor = Color.Red
        Else
            DO2.BackColor = Color.Black
        End If
        UserGetCoil(14, temp)
        If temp = 1 Then
            DO3.BackColor = Color.Red
        Else
            DO3.BackColor = Color.Black
        End If
        UserGetCoil(15, temp)
        If temp = 1 Then
            DO4.BackColor = Color.Red
        Else
            DO4.BackColor = Color.Black
        End If
        UserGetCoil(16, temp)
        If temp = 1 Then
            DO5.BackColor = Color.Red
        Else
            DO5.BackColor = Color.Black
        End If
        UserGetCoil(17, temp)
        If temp = 1 Then
            DO6.BackColor = Color.Red
        Else
            DO6.BackColor = Color.Black
        End If
        UserGetCoil(18, temp)
        If temp = 1 Then
            DO7.BackColor = Color.Red
        Else
            DO7.BackColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The parameter is an Int16, so these tests catch only the two extreme values 32767 and
    ''' -32768, which are reported as -1 (shown as "broken"). No integer input divided by 23.88
    ''' gives exactly -1, so the flag cannot clash with a real reading.
    ''' </summary>
    Private Function convert_7018(ByVal raw_val As Int16) As Single
        If raw_val >= 32767 Then
            convert_7018 = -1
        ElseIf raw_val <= -32768 Then
            convert_7018 = -1
        Else
            ' Example: a raw value of 2388 gives 100.0, and -478 gives about -20.02.
            convert_7018 = CType(raw_val / 23.88, Single)
        End If
    End Function

    ''' <summary>
    ''' Cuts the number's text to dot_num decimals without rounding, and pads it with zeros when it
    ''' has fewer decimals. Example: 4.1876 with 1 gives "4.1", and -12.39 gives "-12.3".
    ''' </summary>
    Private Function float_str1(ByVal float_val As Single, ByVal dot_num As Byte) As String
        Dim i As Int16
        Dim dot_index As Int16
        Dim num As Int16
        Dim string_val As String
        Dim string_val1 As String
        ' Values within one millionth of zero are forced to 0 before the text conversion.
        If float_val > 0 And float_val < 1 / 1000000 Then float_val = 0
        If float_val < 0 And float_val > -1 / 1000000 Then float_val = 0
        If dot_num < 0 Then dot_num = 0
        ' Decimal places are capped at 6.
        If dot_num > 6 Then dot_num = 6
        string_val = float_val.ToString
        num = string_val.Length
        dot_index = -1
        ' Finds the first "." in the text, and leaves dot_index at -1 when there is none.
        For i = 0 To num - 1
            If string_val.Substring(i, 1) = "." Then
                dot_index = i
                Exit For
            End If
        Next
        If dot_index <> -1 Then
            ' Example: for "4.1876" (length 6, dot at 1, dot_num 1), 1 < 5 holds, so Substring(0,
            ' 3) gives "4.1".
            If dot_index < string_val.Length - dot_num Then
                string_val1 = string_val.Substring(0, dot_index + 1 + dot_num)
            Else
                ' Example: for "4.5" with dot_num 2, num = 1 + 1 + 2 - 3 = 1, so one zero is added
                ' and the result is "4.50".
                num = dot_index + 1 + dot_num - string_val.Length
                string_val1 = string_val
                For i = 0 To num - 1
                    string_val1 = string_val1 & "0"
                Next
            End If
        Else
            ' Whole numbers have no dot in their text, so one is added before the zeros. For
            ' example, 5 with dot_num 1 gives "5.0".
            string_val1 = float_val.ToString & "."
            For i = 0 To dot_num - 1
                string_val1 = string_val1 & "0"
            Next
        End If
        float_str1 = string_val1
    End Function


    ''' <summary>
    ''' On and Off buttons exist only for coils 11 to 14 (DO0 to DO3). ScanDO polls those same
    ''' coils, so the indicator shows the new state on a later tick.
    ''' </summary>
    Private Sub DO0On_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO0On.Click
        UserSetCoil(11, 1)
    End Sub
    Private Sub DO1On_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO1On.Click
        UserSetCoil(12, 1)
    End Sub
    Private Sub DO2On_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO2On.Click
        UserSetCoil(13, 1)
    End Sub
    Private Sub DO3On_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO3On.Click
        UserSetCoil(14, 1)
    End Sub
    Private Sub DO0off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO0off.Click
        UserSetCoil(11, 0)
    End Sub
    Private Sub DO1off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO1off.Click
        UserSetCoil(12, 0)
    End Sub
    Private Sub DO2off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO2off.Click
        UserSetCoil(13, 0)
    End Sub
    Private Sub DO3off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DO3off.Click
        UserSetCoil(14, 0)
    End Sub


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim time_int As Int16
        ' Only 1 to 249 ms is taken as given. 0 and values of 250 or more run the timer at 250 ms,
        ' so polling never gets slower than at startup. A negative entry, or text that is empty, not
        ' a number, or outside -32768 to 32767, only shows a message and leaves the interval unchanged.
        If Not Int16.TryParse(TextBox1.Text, time_int) Then
            MsgBox("please input time>0")
        ElseIf (time_int < 250) And (time_int > 0) Then
            Timer1.Interval = time_int
            UserSetReg_Short(20, time_int)
        ElseIf (time_int < 0) Then
            MsgBox("please input time>0")
        Else
            ' Register 20 gets the value that was typed, not the interval actually used. For
            ' example, entering 1000 runs the timer at 250 but stores 1000.
            Timer1.Interval = 250
            UserSetReg_Short(20, time_int)
        End If
    End Sub

End Class
