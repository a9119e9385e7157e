''' <summary>
''' Tests timed paging. Auto builds a two-row, one-column grid of six items with the auto option on,
''' a half-second interval, and repeat taken from its argument. Each test then starts paging with a
''' click or a raised key. Until keeps the message loop running so the form's timers can tick.
''' ButtonsEnabled snapshots the five buttons, which stay locked while paging runs and come back
''' once it ends or Stop is pressed.
''' </summary>
Public Class AutoTests

    Private Function Auto(repeat As Boolean) As FlashMemory.Form1
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5", "a6"))
        f.RbtAuto.Checked = True
        f.CheckBox1.Checked = repeat
        f.NumericUpDown1.Value = 0.5D
        Return f
    End Function

    Private Function ButtonsEnabled(f As FlashMemory.Form1) As Boolean()
        Return {f.BtnOpen.Enabled, f.BtnSet.Enabled, f.BtnClear.Enabled, f.BtnBack.Enabled, f.BtnNext.Enabled}
    End Function

    <Fact>
    Public Sub AutoPagesOnATimerAndGivesTheButtonsBackAtTheEnd()
        Dim f = Auto(False)
        Dim clock = Diagnostics.Stopwatch.StartNew()
        f.BtnNext.PerformClick()
        Assert.Equal({False, False, False, False, False}, ButtonsEnabled(f))
        Assert.True(Until(Function() f.BtnNext.Enabled))
        ' Two ticks of half a second each: one to the last page, one past the end.
        Assert.InRange(clock.ElapsedMilliseconds, 900, 5000)
        Assert.Equal({"最後のアイテムです"}, Said())
        Assert.Equal({"a5", "a6"}, Cells(f))
        Assert.Equal({True, True, True, True, True}, ButtonsEnabled(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub AutoWithRepeatGoesOnFromTheStart()
        Dim f = Auto(True)
        f.BtnNext.PerformClick()
        ' Reaching a5 and then a1 shows the run wrapped to the first page instead of stopping, and
        ' the wrap raises no message box.
        Assert.True(Until(Function() Cells(f)(0) = "a5") AndAlso Until(Function() Cells(f)(0) = "a1"))
        Assert.Empty(Said())
        Assert.False(f.BtnNext.Enabled)
        f.BtnStop.PerformClick()
        f.Close()
    End Sub

    <Fact>
    Public Sub RightKeyStartsTimedPagingAndStopEndsIt()
        Dim f = SetGrid(1, 1, WordFile("a.txt", "a1", "a2", "a3"))
        f.RbtAuto.Checked = True
        Raise(f, "KeyUp", New KeyEventArgs(Keys.Right))
        Assert.True(Until(Function() f.Lbtime.Text = "1秒"))
        ' The interval of 3 seconds has not passed yet.
        Assert.Equal({"a2"}, Cells(f))
        f.BtnStop.PerformClick()
        Assert.False(f.Timer1.Enabled OrElse f.Timer2.Enabled)
        Assert.Equal({True, True, True, True, True}, ButtonsEnabled(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub IntervalStepBecomesATenthAtOneSecond()
        Dim f = Open()
        ' From 2, a step of one reaches 1. The next step down from 1 is a tenth, giving 0.9.
        f.NumericUpDown1.DownButton()
        Assert.Equal(2D, f.NumericUpDown1.Value)
        f.NumericUpDown1.DownButton()
        f.NumericUpDown1.DownButton()
        Assert.Equal(0.9D, f.NumericUpDown1.Value)
        f.Close()
    End Sub
End Class
