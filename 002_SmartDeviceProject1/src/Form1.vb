' Polls a shared user area every 250 ms and shows what it reads on the form: ten analog channels
' as text with one decimal place, and eight digital outputs as red or black indicators. On each
' timer tick ScanAI runs first, then ScanDO. ScanAI reads addresses 1 to 10 through UserGetCoil,
' scales each reading with convert_7018 and formats it with float_str1. A channel whose conversion
' returns -1 shows "broken" on red instead. ScanDO reads addresses 11 to 18 into the indicators.
Imports Quicker.UserShare
Public Class form1
#Region "Setup Trigger"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ticks every 250 ms, so both scans run about four times a second. Polling is enabled
        ' here, so it starts only after the form has loaded.
        Timer1.Interval = 250
        Timer1.Enabled = True
    End Sub

#End Region

#Region "Timer"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' ScanAI covers addresses 1 to 10 and ScanDO covers 11 to 18, so each tick reads the two
        ' ranges without overlap.
        Call ScanAI()

        Call ScanDO()
    End Sub

#End Region

#Region "Method"

    'ScanAI
    'Convert 7018z value to float
    'Convert float value to string
    'ScanDO

    Private Sub ScanAI()
        Dim raw_val As Int16
        Dim coil_val As Byte

        'AI0
        ' Addresses run one above the channel number: AI0 is read from 1 and AI9 from 10. The Byte
        ' reading is widened into the Short that convert_7018 takes.
        UserGetCoil(1, coil_val)
        raw_val = coil_val

        ' convert_7018 runs twice per channel, once for this test and once for display. Both calls
        ' do the same arithmetic on the same raw_val, so they give the same result.
        If convert_7018(raw_val) = -1 Then
            AI0.Text = "broken"
            AI0.BackColor = System.Drawing.Color.Red
        Else
            AI0.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI1
        UserGetCoil(2, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI1.Text = "broken"
            AI1.BackColor = System.Drawing.Color.Red
        Else
            AI1.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI2
        UserGetCoil(3, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI2.Text = "broken"
            AI2.BackColor = System.Drawing.Color.Red
        Else
            AI2.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI3
        UserGetCoil(4, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI3.Text = "broken"
            AI3.BackColor = System.Drawing.Color.Red
        Else
            AI3.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI4
        UserGetCoil(5, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI4.Text = "broken"
            AI4.BackColor = System.Drawing.Color.Red
        Else
            AI4.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI5
        UserGetCoil(6, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI5.Text = "broken"
            AI5.BackColor = System.Drawing.Color.Red
        Else
            AI5.Text = float_str1(convert_7018(raw_val), 1)
        End If
        'AI6
        UserGetCoil(7, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI6.Text = "broken"
            AI6.BackColor = System.Drawing.Color.Red
        Else
            AI6.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI7
        UserGetCoil(8, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI7.Text = "broken"
            AI7.BackColor = System.Drawing.Color.Red
        Else
            AI7.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI8
        UserGetCoil(9, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI8.Text = "broken"
            AI8.BackColor = System.Drawing.Color.Red
        Else
            AI8.Text = float_str1(convert_7018(raw_val), 1)
        End If

        'AI9
        UserGetCoil(10, coil_val)
        raw_val = coil_val

        If convert_7018(raw_val) = -1 Then
            AI9.Text = "broken"
            AI9.BackColor = System.Drawing.Color.Red
        Else
            AI9.Text = float_str1(convert_7018(raw_val), 1)
        End If

    End Sub

    Private Sub ScanDO()
        ' val holds the address passed to UserGetCoil and rises by one for each indicator.
        Dim val As UInt16
        Dim coil_val As Byte

        ' Coils 11 to 18 feed the eight indicators in order; DO0off stands where 001 has DO7.
        ' Only a value of 1 shows red; any other value shows black.
        val = 11
        For Each indicator As System.Windows.Forms.Label In New System.Windows.Forms.Label() {DO0, DO1, DO2, DO3, DO4, DO5, DO6, DO0off}
            UserGetCoil(val, coil_val)
            If coil_val = 1 Then
                indicator.BackColor = System.Drawing.Color.Red
            Else
                indicator.BackColor = System.Drawing.Color.Black
            End If
            val = val + 1
        Next
    End Sub



    ''' <summary>
    ''' Divides the raw value by 23.88 and rounds it to a whole number, then returns it as a Single.
    ''' For example, 100 gives 100 / 23.88 ≈ 4.19, which rounds to 4. A value at either Short limit
    ''' returns -1, which ScanAI treats as a broken channel.
    ''' </summary>
    Private Function convert_7018(ByVal raw_val As Short) As Single
        If raw_val >= 32767 Then
            raw_val = -1
        ElseIf raw_val <= -32768 Then
            raw_val = -1
        Else
            ' CType rounds to the nearest whole number, with halves going to the even one, so the
            ' Single returned never has a fraction.
            raw_val = CType(raw_val / 23.88, Int16)
        End If
        Return raw_val
    End Function

    ''' <summary>
    ''' Formats a Single with exactly dot_num digits after the point. Extra digits are cut off, not
    ''' rounded.
    ''' </summary>
    Private Function float_str1(ByVal float_val As Single, ByVal dot_num As Byte) As String
        Dim float_string As String
        Dim length As Short
        Dim dot_index As Short

        ' Magnitudes below 0.000001 on either side of zero become 0, so they print as a plain "0"
        ' and not in exponent form.
        If ((float_val > 0) And (float_val < 0.000001)) Then
            float_val = 0
        End If
        If ((float_val < 0) And (float_val > -0.000001)) Then
            float_val = 0
        End If

        ' Caps the number of places at 6.
        If dot_num < 0 Then
            dot_num = 0
        ElseIf dot_num > 6 Then
            dot_num = 6
        End If

        float_string = float_val.ToString()
        length = float_string.Length
        dot_index = -1

        ' Looks for the first "." in the text. dot_index stays -1 when there is none.
        For index As Short = 0 To length - 1
            If float_string.Substring(index, 1) = "." Then
                dot_index = index
                Exit For
            End If
        Next

        If Not (dot_index = -1) Then
            ' For example, "12.345" with one place has its point at index 2, which is below 6 - 1.
            ' The substring keeps 2 + 1 + 1 = 4 characters, giving "12.3".
            If dot_index < (float_string.Length - dot_num) Then
                float_string = float_string.Substring(0, dot_index + 1 + dot_num)
            Else
                ' Pads short fractions with zeros. For example, "1.5" with three places needs 1 +
                ' 1 + 3 - 3 = 2 zeros, giving "1.500".
                length = dot_index + 1 + dot_num - float_string.Length
                For index As Short = 0 To length - 1
                    float_string = float_string + "0"
                Next
            End If
        Else
            ' A whole number has no point in its text, so one is added before the zeros. For
            ' example, 4 with one place becomes "4." and then "4.0".
            float_string = float_val.ToString + "."
            For index As Short = 0 To dot_num - 1
                float_string = float_string + "0"
            Next
        End If

        Return float_string
    End Function

#End Region

End Class
