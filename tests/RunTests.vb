''' <summary>Job 2: an exercise runs on the program's own timers.</summary>
Public Class RunTests
    ''' <summary>Two series of two signals, 0.5 s apart, sounds from the speakers (stand-in card).</summary>
    Friend Const FAST As String = "[Variant1]" & vbCrLf & "IntervalSilience=0,5" & vbCrLf & "IntervalSignal=0" & vbCrLf &
        "SignalsCountFrom=2" & vbCrLf & "SignalsCountTo=2" & vbCrLf & "SeriesCountFrom=2" & vbCrLf & "SeriesCountTo=2" & vbCrLf &
        "Speaker1=ActSpk" & vbCrLf

    <Fact>
    Sub Run_StartPauseContinueStop()
        UI.Run(Sub()
                   Dim f = UI.Start(FAST)
                   f.cmdStart.PerformClick()
                   Assert.True(f.tmrSignal.Enabled)
                   Assert.Equal("&Пауза", f.cmdStart.Text)
                   Assert.StartsWith("Следующий сигнал через 0,5", f.lblStatus.Text)
                   Assert.True(UI.WaitFor(Function() f.lblRemainSignals.Text = "1 сигнал"))
                   f.cmdStart.PerformClick()
                   Assert.Equal("&Далее", f.cmdStart.Text)
                   Assert.False(f.tmrSignal.Enabled)
                   f.cmdStart.PerformClick()
                   Assert.True(f.tmrSignal.Enabled)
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
                   Dim seen As New List(Of String)
                   AddHandler f.lblEnd.TextChanged, Sub() seen.Add(f.lblEnd.Text)
                   f.mnuCmdStart.PerformClick()
                   Assert.True(UI.WaitFor(Function() f.lblRemainSeries.Text = "1 серия"))
                   Assert.True(UI.WaitFor(Function() f.lblRemainSeries.Text = "Последняя серия"))
                   Assert.Contains("Конец серии", seen)
                   Assert.True(f.tmrSignal.Enabled)
                   Assert.True(UI.WaitFor(Function() seen.Contains("Конец упражнения")))
                   UI.WaitFor(Function() f.cmdStart.Text = "&Старт")
                   Assert.False(f.tmrSignal.Enabled)
               End Sub)
    End Sub
End Class
