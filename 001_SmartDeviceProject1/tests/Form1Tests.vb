''' <summary>
''' These tests drive form1 only through the shared I/O table and its own controls. Each check
''' writes registers or coils with UserShare, waits one Timer1 tick with NextTick so the form has
''' rescanned, then reads label text and colours. Button tests go the other way: a click writes the
''' table at once, and the indicator catches up only on the next tick.
''' </summary>
Public Class Form1Tests
    Inherits FormTest

    <Fact>
    Public Sub AnalogInputs_ShowRegisters1To10CutToOneDecimalOrBroken()
        ' Register k holds 239 * k, about k * 10.0, so a label fed by the wrong register shows.
        For k As Integer = 1 To 10
            UserShare.UserSetReg_Short(k, 239 * k)
        Next
        NextTick()
        For k As Integer = 1 To 10
            Assert.Equal(k * 10 & ".0", Display.Controls("AI" & (k - 1)).Text)
        Next

        UserShare.UserSetReg_Short(1, 2388)
        UserShare.UserSetReg_Short(2, 1234)
        UserShare.UserSetReg_Short(3, -239)
        UserShare.UserSetReg_Short(4, 32767)
        UserShare.UserSetReg_Short(5, -32768)
        NextTick()
        Assert.Equal("100.0", Display.AI0.Text)
        ' With 2388 giving 100.0, one unit is 23.88 counts, so 1234 is 51.67: showing 51.6 proves
        ' the value is cut, not rounded.
        Assert.Equal("51.6", Display.AI1.Text)
        Assert.Equal("-10.0", Display.AI2.Text)
        ' Both Int16 extremes, 32767 and -32768, must show as broken on red, not as a scaled
        ' number.
        Assert.Equal("broken", Display.AI3.Text)
        Assert.Equal(Color.Red, Display.AI3.BackColor)
        Assert.Equal("broken", Display.AI4.Text)
        Assert.Equal(Color.Red, Display.AI4.BackColor)

        ' A normal value after a broken one must bring back the number and the silver background.
        UserShare.UserSetReg_Short(4, 2388)
        NextTick()
        Assert.Equal("100.0", Display.AI3.Text)
        Assert.Equal(Color.Silver, Display.AI3.BackColor)
    End Sub

    <Fact>
    Public Sub DigitalOutputs_ShowCoils11To18RedOnlyFor1()
        AssertCoils11To18Feed({Display.DO0, Display.DO1, Display.DO2, Display.DO3, Display.DO4, Display.DO5, Display.DO6, Display.DO7})
    End Sub

    <Fact>
    Public Sub OnOffButtons_SwitchCoils11To14AndTheIndicatorFollows()
        Dim onButtons() As Button = {Display.DO0On, Display.DO1On, Display.DO2On, Display.DO3On}
        Dim offButtons() As Button = {Display.DO0off, Display.DO1off, Display.DO2off, Display.DO3off}
        Dim coil As Byte
        For k As Integer = 0 To 3
            onButtons(k).PerformClick()
            ' The coil is read back before any tick, so the click itself writes the table.
            UserShare.UserGetCoil(11 + k, coil)
            Assert.Equal(Of Byte)(1, coil)
            NextTick()
            Assert.Equal(Color.Red, Display.Controls("DO" & k).BackColor)

            offButtons(k).PerformClick()
            UserShare.UserGetCoil(11 + k, coil)
            Assert.Equal(Of Byte)(0, coil)
            NextTick()
            Assert.Equal(Color.Black, Display.Controls("DO" & k).BackColor)
        Next
    End Sub

    <Fact>
    Public Sub PollInterval_Takes1To249ElseRuns250AndWritesTheEntryToRegister20()
        Dim entries() As Int16 = {1, 0, 249, 250}
        ' Entries 0 and 250 fall outside 1 to 249 and run at 250, yet register 20 still gets the
        ' raw entry, 0 included.
        Dim intervals() As Integer = {1, 250, 249, 250}
        Dim register As Int16
        For k As Integer = 0 To 3
            Display.TextBox1.Text = entries(k).ToString()
            Display.Button9.PerformClick()
            Assert.Equal(intervals(k), Display.Timer1.Interval)
            UserShare.UserGetReg_Short(20, register)
            Assert.Equal(entries(k), register)
        Next

        ' Text that is not an Int16 only shows a message, closed here by a timer, and changes nothing.
        Dim messages As Integer = 0
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
        ' Closes every open form other than form1 and counts them, one per rejected entry.
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot SmartDeviceProject1.form1).ToList()
                                        box.Close()
                                        messages += 1
                                    Next
                                End Sub
        ' 100 differs from every interval set above, so an unchanged timer can be told apart from
        ' one reset to 250.
        Display.Timer1.Interval = 100
        For Each entry As String In {"", "abc", "40000"}
            Display.TextBox1.Text = entry
            Display.Button9.PerformClick()
            Assert.Equal(100, Display.Timer1.Interval)
            UserShare.UserGetReg_Short(20, register)
            ' Register 20 keeps 250, the last valid entry written in the first loop.
            Assert.Equal(Of Int16)(250, register)
        Next
        closer.Dispose()
        Assert.Equal(3, messages)
    End Sub

End Class
