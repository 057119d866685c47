Imports DorviRia

Public Class Module1Tests

    <Fact>
    Public Sub ToBinaryGivesTheBinaryDigits()
        ' 5 is 4 + 1, giving the digits 101. Zero gives a single "0", not an empty string.
        Assert.Equal("101", Module1.ToBinary(5))
        Assert.Equal("0", Module1.ToBinary(0))
    End Sub

    <Fact>
    Public Sub WaitPumpsMessagesForTheGivenTime()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       Module1.intLastSliderKeyCode = Keys.W
                       Dim watch As Stopwatch = Stopwatch.StartNew()
                       ' With a slider key recorded, the slider-key timer can only tick if Wait
                       ' pumps messages rather than sleeping. The upper bound allows the pump to
                       ' overrun.
                       Module1.Wait(300)
                       Assert.InRange(watch.ElapsedMilliseconds, 300, 2000)
                       ' The slider-key timer ticked during the wait.
                       Assert.Equal(Color.Lime, main.Button2.BackColor)
                   End Sub)
    End Sub

End Class
