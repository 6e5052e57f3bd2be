''' <summary>Job 2: an exercise runs on the program's own timers.</summary>
Public Class RunTests
    ''' <summary>Two series of two signals, 0.5 s apart, sounds from the speakers (stand-in card).</summary>
    Friend Const FAST As String = "[Variant1]" & vbCrLf & "IntervalSilience=0,5" & vbCrLf & "IntervalSignal=0" & vbCrLf &
        "SignalsCountFrom=2" & vbCrLf & "SignalsCountTo=2" & vbCrLf & "SeriesCountFrom=2" & vbCrLf & "SeriesCountTo=2" & vbCrLf &
        "Speaker1=ActSpk" & vbCrLf

    <Fact>
    Sub Run_StartPauseContinueStop()
        UI.Run(Sub()
                   ' FAST gives a 0.5 s pause, so the first signal comes quickly. The start button
                   ' cycles Пауза, Далее and back, turning the signal timer off and on.
                   Dim f = UI.Start(FAST)
                   f.cmdStart.PerformClick()
                   Assert.True(f.tmrSignal.Enabled)
                   Assert.Equal("&Пауза", f.cmdStart.Text)
                   Assert.StartsWith("Следующий сигнал через 0,5", f.lblStatus.Text)
                   ' WaitFor keeps polling until the first of two signals has been counted.
                   Assert.True(UI.WaitFor(Function() f.lblRemainSignals.Text = "1 сигнал"))
                   f.cmdStart.PerformClick()
                   Assert.Equal("&Далее", f.cmdStart.Text)
                   Assert.False(f.tmrSignal.Enabled)
                   f.cmdStart.PerformClick()
                   Assert.True(f.tmrSignal.Enabled)
                   ' Stop resets the start button, stops the timer and disables itself.
                   f.cmdStop.PerformClick()
                   Assert.Equal("&Старт", f.cmdStart.Text)
                   Assert.False(f.tmrSignal.Enabled)
                   Assert.False(f.cmdStop.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub Run_SeriesEndGoesOnAndLastEndsExercise()
        UI.Run(Sub()
                   Dim f = UI.Start(FAST)
                   ' Every lblEnd text is collected, because the series-end message may be
                   ' replaced before a poll could see it.
                   Dim seen As New List(Of String)
                   AddHandler f.lblEnd.TextChanged, Sub() seen.Add(f.lblEnd.Text)
                   ' The menu item starts the run the same way as the button.
                   f.mnuCmdStart.PerformClick()
                   Assert.True(UI.WaitFor(Function() f.lblRemainSeries.Text = "1 серия"))
                   ' With two series the count goes from "1 серия" to the last-series text instead
                   ' of a number.
                   Assert.True(UI.WaitFor(Function() f.lblRemainSeries.Text = "Последняя серия"))
                   Assert.Contains("Конец серии", seen)
                   ' A series end does not stop the timer; only the end of the exercise does.
                   Assert.True(f.tmrSignal.Enabled)
                   Assert.True(UI.WaitFor(Function() seen.Contains("Конец упражнения")))
                   ' The result is not asserted; the wait only gives the stop time to happen
                   ' before the timer check.
                   UI.WaitFor(Function() f.cmdStart.Text = "&Старт")
                   Assert.False(f.tmrSignal.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub Run_SignalLightsBothColoursAndPlaysSound1()
        UI.Run(Sub()
                   ' The raw output checked later must reach at least the length given here.
                   UI.Wav("TestSound", 16000)
                   ' The settings are a 1 s pause, a flash signal, colour 1 with no delay, and
                   ' colour 2 (red, ARGB −65536) delayed by up to 0.8 s. Sound 1 is a file.
                   Dim f = UI.Start(FAST.Replace("IntervalSilience=0,5", "IntervalSilience=1") & "SignalFlash=1" & vbCrLf & "SignalSize=" & vbCrLf &
                                    "ColorDelayTo1=0" & vbCrLf & "ColorSignal2=1" & vbCrLf & "ColorDelayTo2=0,8" & vbCrLf &
                                    "SignalColor2=-65536" & vbCrLf & "[Settings]" & vbCrLf & "Sound1FileName=TestSound" & vbCrLf)
                   f.mnuShowSignal.PerformClick()
                   UI.Pump(500)
                   Dim s = Global.LanneRa.My.MyProject.Forms.frmSignal
                   ' Deleting the raw file first means the later check sees only sound written by
                   ' this run.
                   IO.File.Delete(UI.RAW)
                   f.cmdStart.PerformClick()
                   ' A colour counts as lit when any cell picture has that exact ARGB back colour.
                   Dim lit = Function(c As Color) f.tlpRegsSignal.Controls.OfType(Of PictureBox).Any(Function(p) p.BackColor.ToArgb() = c.ToArgb())
                   Assert.True(UI.WaitFor(Function() lit(Color.White)))
                   Assert.True(UI.WaitFor(Function() lit(Color.Red)))
                   ' Colour 2 starts about 0.4 s after colour 1 ends: the timeline shows the gap.
                   Assert.True(UI.WaitFor(Function() s.lblBetweenClr.Width > 1 AndAlso s.lblBetweenClr.Text.StartsWith("0,")))
                   ' Both colours must go off again before the next signal.
                   Assert.True(UI.WaitFor(Function() Not lit(Color.White) AndAlso Not lit(Color.Red)))
                   Assert.True(UI.WaitFor(Function() IO.File.Exists(UI.RAW) AndAlso New IO.FileInfo(UI.RAW).Length >= 16000))
                   f.cmdStop.PerformClick()
               End Sub)
    End Sub


    ''' <summary>Job 11: colour 2 starting while colour 1 still shows keeps the live gap bar on the scale.</summary>
    <Fact>
    Sub Run_OverlappingColoursKeepTheGapBarOnTheScale()
        UI.Run(Sub()
                   ' Colour 1 starts at once and lasts up to 0.9 s, while colour 2 starts after up
                   ' to 0.1 s, so the two overlap. The empty SoundSignal1 turns the sound off.
                   Dim f = UI.Start(FAST.Replace("IntervalSilience=0,5", "IntervalSilience=1") & "ColorDelayTo1=0" & vbCrLf & "ColorDurationTo1=0,9" & vbCrLf &
                                    "ColorSignal2=1" & vbCrLf & "ColorDelayTo2=0,1" & vbCrLf & "SoundSignal1=" & vbCrLf)
                   f.mnuShowSignal.PerformClick()
                   UI.Pump(500) ' the window manager places the window; its resize redraws the scale
                   Dim s = Global.LanneRa.My.MyProject.Forms.frmSignal
                   f.cmdStart.PerformClick()
                   ' Both duration timers running at once is the overlap under test.
                   Assert.True(UI.WaitFor(Function() f.tmrColorDuration2.Enabled))
                   Assert.True(f.tmrColorDuration1.Enabled)
                   ' No end time of colour 1 in this signal yet: the bar stays within the scale (a
                   ' stale one gave a width past X11's limit, which ended the program under Mono).
                   Assert.InRange(s.lblBetweenClr.Width, 1, s.lblSignalVar.Width)
                   f.cmdStop.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Job 10: with "Продолжать упражн." a start goes to VarFrom, and the end of an exercise loads the next.</summary>
    <Fact>
    Sub Run_ContinueExercisesStartsAtVarFromAndGoesOn()
        UI.Run(Sub()
                   ' Variant 2 has one series and a size of 55. The settings continue exercises
                   ' from variant 2 to 2, and the last variant used was 1.
                   Dim f = UI.Start(FAST.Replace("Variant1", "Variant2").
                                    Replace("SeriesCountFrom=2", "SeriesCountFrom=1").Replace("SeriesCountTo=2", "SeriesCountTo=1") &
                                    "SizeFrom=55" & vbCrLf & "[Settings]" & vbCrLf & "ContinueExercises=1" & vbCrLf & "VarFrom=2" & vbCrLf &
                                    "VarTo=2" & vbCrLf & "LastVariant=1" & vbCrLf)
                   Dim seen As New List(Of String)
                   AddHandler f.lblEnd.TextChanged, Sub() seen.Add(f.lblEnd.Text)
                   Assert.Equal("1", f.cbVar.Text)
                   f.cmdStart.PerformClick()
                   ' Start switches to VarFrom and loads its saved size before running.
                   Assert.Equal("2", f.cbVar.Text)
                   Assert.Equal(55D, f.nudSizeFrom.Value)
                   Assert.True(UI.WaitFor(Function() f.lblRemainSignals.Text = "1 сигнал"))
                   ' With a single series, the first series is already the last one, so no
                   ' series-end message appears.
                   Assert.Equal("Последняя серия", f.lblRemainSeries.Text)
                   Assert.True(UI.WaitFor(Function() seen.Contains("Конец упражнения")))
                   Assert.DoesNotContain("Конец серии", seen)
                   ' After the exercise ends, the next one is loaded and starts by itself, and the
                   ' button shows Пауза again.
                   Assert.True(UI.WaitFor(Function() f.tmrSignal.Enabled))
                   Assert.Equal("&Пауза", f.cmdStart.Text)
                   f.cmdStop.PerformClick()
               End Sub)
    End Sub
End Class
