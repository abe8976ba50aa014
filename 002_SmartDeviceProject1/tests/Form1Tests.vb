Public Class Form1Tests
    Inherits FormTest

    <Fact>
    Public Sub AnalogInputs_ShowCoils1To10RoundedToAWholeNumber()
        ' Coil k holds 24 * k - 12, which divides to k - 0.5 and a little more: rounding shows
        ' "k.0" where cutting would show "(k - 1).5", and a label fed by the wrong coil shows.
        For k As Integer = 1 To 10
            UserShare.UserSetCoil(k, 24 * k - 12)
        Next
        NextTick()
        For k As Integer = 1 To 10
            Assert.Equal(k & ".0", Display.Controls("AI" & (k - 1)).Text)
        Next
    End Sub

    <Fact>
    Public Sub DigitalOutputs_ShowCoils11To18RedOnlyFor1()
        ' The last indicator, where 001 has DO7, is named DO0off here.
        AssertCoils11To18Feed({Display.DO0, Display.DO1, Display.DO2, Display.DO3, Display.DO4, Display.DO5, Display.DO6, Display.DO0off})
    End Sub

End Class
