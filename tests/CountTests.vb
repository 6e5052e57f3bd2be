''' <summary>Job 3, and the count rules that the run rests on.</summary>
Public Class CountTests
    ''' <summary>
    ''' With From and To both at 1.5 minutes, the minutes mode builds the interval table for 90000
    ''' ms. Row 0 of the table holds running end times and row 2 holds each gap. The loop checks the
    ''' inner columns only, so the last gap is left free to make the total come out exact.
    ''' </summary>
    <Fact>
    Sub Count_ByMinutesFillsTheIntervalsUpToTheTime()
        UI.Run(Sub()
                   Dim f = UI.Start("[Variant1]" & vbCrLf & "MinutesCountFrom=1,5" & vbCrLf & "MinutesCountTo=1,5" & vbCrLf)
                   f.rbMinutes.PerformClick()
                   Dim arr = DirectCast(UI.Priv(f, "miArrIntervals"), Integer(,))
                   Dim last = arr.GetUpperBound(1)
                   ' 1.5 min × 60000 ms = 90000 ms, the end time in the last column.
                   Assert.Equal(90000, arr(0, last))
                   For i = 1 To last - 1
                       Assert.InRange(arr(2, i), 1000, 2000)
                       ' Each end time must be the previous end plus this column's gap, so row 0
                       ' is a running sum of row 2.
                       Assert.Equal(arr(0, i - 1) + arr(2, i), arr(0, i))
                   Next
                   ' 90000 ms is shown as whole minutes plus the leftover seconds.
                   Assert.Equal("1 мин 30 с", f.lblRemainMinutes.Text)
                   ' The choice of mode is saved as two flags: Signals cleared and Minutes=1. This
                   ' is a regex, so \r\n matches the ini's line ends.
                   Assert.Matches("Signals=\r\nMinutes=1\r\n", UI.Ini())
                   ' In minutes mode the signal count inputs are disabled.
                   Assert.False(f.nudSignalsFrom.Enabled)
                   ' 0.5 min has no whole minute, so only "30 с" shows; 2 min has no seconds, so
                   ' only "2 мин" shows.
                   f.nudMinutesFrom.Value = 0.5D
                   Assert.Equal("30 с", f.lblRemainMinutes.Text)
                   f.nudMinutesFrom.Value = 2
                   Assert.Equal("2 мин", f.lblRemainMinutes.Text)
                   ' With no signal time every gap is the pause: the gaps end exactly at the time.
                   f.nudIntervalSignal.Value = 0
                   Assert.Equal("2 мин", f.lblRemainMinutes.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' In "=" mode, setting From copies it to To. Each click of the mode button is written to the
    ''' ini at once.
    ''' </summary>
    <Fact>
    Sub Count_ModeButtonCyclesAndIsSaved_ToFollowsFromOnlyInEqualMode()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   f.nudSignalsFrom.Value = 7
                   Assert.Equal(7D, f.nudSignalsTo.Value)
                   Assert.Equal("7 сигналов", f.lblRemainSignals.Text)
                   ' Starting from "=", three clicks walk through Л, С and back to "=".
                   For Each mode In {"Л", "С", "="}
                       f.btnSignalsLER.PerformClick()
                       Assert.Equal(mode, f.btnSignalsLER.Text)
                       Assert.Contains("SignalsCountLER=" & mode & vbCrLf, UI.Ini())
                   Next
                   ' A fourth click leaves the button on Л, where To is independent, so setting it
                   ' to 12 does not move From off 7.
                   f.btnSignalsLER.PerformClick()
                   f.nudSignalsTo.Value = 12
                   Assert.Equal(7D, f.nudSignalsFrom.Value)
                   ' Restart reloads the form from the ini, so the saved Л comes back on the
                   ' button.
                   Assert.Equal("Л", UI.Restart().btnSignalsLER.Text)
               End Sub)
    End Sub

    ''' <summary>Russian forms after a count: 1 and 21 one form, 2-4 and 22 another, 5-20 and 25 the third.</summary>
    <Fact>
    Sub Rules_PluralFormsOfTheRemainingCounts()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   ' 11 and 12 take the third form even though they end in 1 and 2, and 114 ends
                   ' in 14, so it takes the third form too.
                   For Each c In {New With {.N = 1, .Sig = "1 сигнал", .Ser = "1 серия"},
                                  New With {.N = 2, .Sig = "2 сигнала", .Ser = "2 серии"},
                                  New With {.N = 5, .Sig = "5 сигналов", .Ser = "5 серий"},
                                  New With {.N = 11, .Sig = "11 сигналов", .Ser = "11 серий"},
                                  New With {.N = 12, .Sig = "12 сигналов", .Ser = "12 серий"},
                                  New With {.N = 21, .Sig = "21 сигнал", .Ser = "21 серия"},
                                  New With {.N = 22, .Sig = "22 сигнала", .Ser = "22 серии"},
                                  New With {.N = 114, .Sig = "114 сигналов", .Ser = "114 серий"}}
                       ' Both counts get the same N, so one pass checks the signal word and the
                       ' series word.
                       f.nudSignalsFrom.Value = c.N
                       f.nudSeriesFrom.Value = c.N
                       Assert.Equal(c.Sig, f.lblRemainSignals.Text)
                       Assert.Equal(c.Ser, f.lblRemainSeries.Text)
                   Next
               End Sub)
    End Sub

    ''' <summary>CountFromTo: "=" takes From; "Л" moves from From to To as series are used up; "С" draws between them.</summary>
    <Fact>
    Sub Rules_CountFromToInItsThreeModes()
        UI.Run(Sub()
                   ' The variant starts in Л mode, read from the ini.
                   Dim f = UI.Start("[Variant1]" & vbCrLf & "SignalsCountLER=Л" & vbCrLf)
                   f.nudSignalsFrom.Value = 5
                   f.nudSignalsTo.Value = 9
                   ' 10 series at the start and 4 remaining means 6 of 10, or 0.6, have been used.
                   UI.SetPriv(f, "miStartSeries", 10)
                   UI.SetPriv(f, "miRemainSeries", 4)
                   ' The private method is called by reflection with the two number boxes and the
                   ' mode button that selects the rule.
                   Dim count = Function() CDec(UI.Priv(f, "CountFromTo", f.nudSignalsFrom, f.nudSignalsTo, f.btnSignalsLER))
                   ' 5 + (9 − 5) × 0.6 = 7.4.
                   Assert.Equal(7.4D, count())
                   f.nudSignalsFrom.Value = 13
                   ' From now lies above To: 13 + (9 − 13) × 0.6 = 10.6, so Л also moves downward.
                   Assert.Equal(10.6D, count())
                   f.btnSignalsLER.PerformClick()
                   ' In С mode every draw falls from the lower bound 9 up to, but below, the upper
                   ' bound 13, whichever box holds the larger value.
                   For i = 1 To 20
                       Dim c = count()
                       Assert.True(c >= 9D AndAlso c < 13D, c.ToString())
                   Next
                   f.btnSignalsLER.PerformClick()
                   ' "=" returns From alone.
                   Assert.Equal(13D, count())
               End Sub)
    End Sub
End Class
