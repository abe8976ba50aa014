' Base of both parts' tests: each test project compiles this file against its own form1.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class FormTest
    Implements IDisposable

    ' A table of this test process's own, so that the two test projects, and anything else on the
    ' machine, never share one.
    Private Shared ReadOnly TablePath As String = Path.GetTempFileName()

    Protected ReadOnly Display As SmartDeviceProject1.form1
    Private ticks As Integer

    ' Creates form1 and shows it, as the start does, so that Form1_Load starts Timer1.
    Protected Sub New()
        Environment.SetEnvironmentVariable("QUICKER_SHARE", TablePath)
        Display = New SmartDeviceProject1.form1()
        AddHandler Display.Timer1.Tick, Sub() ticks += 1
        Display.Show()
    End Sub

    ' Lets Timer1 tick once, so that ScanAI and ScanDO have read what the test wrote to the table.
    ' Handlers run in the order they were added, so the form's own Timer1_Tick has run first.
    Protected Sub NextTick()
        Dim seen As Integer = ticks
        Dim deadline As DateTime = DateTime.Now.AddSeconds(5)
        Do While ticks = seen
            Assert.True(DateTime.Now < deadline, "Timer1 did not tick")
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ' Coils 11 to 18 feed the eight indicators in order. One coil at a time holds 1 and the others
    ' 2: only its own indicator shows red.
    Protected Sub AssertCoils11To18Feed(ByVal indicators() As Label)
        For lit As Integer = 0 To 7
            For k As Integer = 0 To 7
                UserShare.UserSetCoil(11 + k, If(k = lit, 1, 2))
            Next
            NextTick()
            For k As Integer = 0 To 7
                Assert.Equal(If(k = lit, Color.Red, Color.Black), indicators(k).BackColor)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Start_ShowsTitleAndPollsEvery250ms()
        Assert.Equal("7018Z analog inputs and 7044 digital outputs", Display.Label1.Text)
        Assert.True(Display.Timer1.Enabled)
        Assert.Equal(250, Display.Timer1.Interval)
        NextTick()
    End Sub

    ' Deletes the table too, so that no run leaves it behind; the next test's first call makes it anew.
    Public Sub Dispose() Implements IDisposable.Dispose
        Display.Dispose()
        File.Delete(TablePath)
    End Sub

End Class
