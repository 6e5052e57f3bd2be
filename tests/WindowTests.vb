''' <summary>Jobs 10, 11, 13 and 14: variants, the signal window, the main window and the link.</summary>
Public Class WindowTests
    <Fact>
    Sub Variants_PickingOneReloadsItsSettings_LastOneComesBack()
        UI.Run(Sub()
                   Dim f = UI.Start("[Variant3]" & vbCrLf & "SizeFrom=55" & vbCrLf & "ColorSignal2=1" & vbCrLf)
                   f.cbVar.SelectedItem = "3"
                   Assert.Equal(55D, f.nudSizeFrom.Value)
                   Assert.True(f.chkColor2.Checked)
                   f.nudSizeTo.Value = 95
                   Assert.Matches("\[Variant3\]\r\n(.*\r\n)*SizeTo=95", UI.Ini())
                   f.cbVar.SelectedItem = "1"
                   Assert.Equal(70D, f.nudSizeFrom.Value)
                   Assert.False(f.chkColor2.Checked)
                   f.cbVar.SelectedItem = "3"
                   f.mnuFileExit.PerformClick()
                   Assert.True(UI.WaitFor(Function() f.IsDisposed OrElse Not f.Visible))
                   Assert.Contains("LastVariant=3", UI.Ini())
                   f = UI.Restart()
                   Assert.Equal("3", f.cbVar.Text)
                   Assert.Equal(95D, f.nudSizeTo.Value)
                   ' Only a saved "=" collapses the variant range to the last variant; "Л" keeps it.
                   f = UI.Start("[Settings]" & vbCrLf & "ContinueExercises=0" & vbCrLf & "VarFrom=1" & vbCrLf & "VarTo=3" & vbCrLf &
                                "VarsCountLER=Л" & vbCrLf & "LastVariant=2" & vbCrLf)
                   Assert.Equal({1D, 3D}, {f.nudVarFrom.Value, f.nudVarTo.Value})
               End Sub)
    End Sub

    <Fact>
    Sub SignalWindow_OpensToScaleAndClosesOnSecondClick()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   f.mnuShowSignal.PerformClick()
                   Dim s = Global.LanneRa.My.MyProject.Forms.frmSignal
                   Assert.True(s.Visible)
                   ' Delay 0.5 s of a 2 s signal (1 s silence + 1 s signal): a quarter of the scale.
                   Assert.InRange(s.lblClrDel1.Width, s.lblSignalVar.Width \ 4 - 1, s.lblSignalVar.Width \ 4 + 1)
                   Assert.Equal("0,50", s.lblClrDel1.Text)
                   Assert.Equal(s.lblSignalVar.Left + s.lblClrDel1.Width, s.lblClrDur1.Left)
                   Assert.Equal(1, s.lblClrDel2.Width)
                   s.Width += 200
                   Assert.InRange(s.lblClrDel1.Width, s.lblSignalVar.Width \ 4 - 1, s.lblSignalVar.Width \ 4 + 1)
                   f.mnuShowSignal.PerformClick()
                   Assert.False(s.Visible)
                   ' Live during a run: the signal bar shows the interval just drawn, not the 1.5 s of the scale.
                   f.Close()
                   f = UI.Start(RunTests.FAST.Replace("IntervalSignal=0", "IntervalSignal=1"))
                   f.mnuShowSignal.PerformClick()
                   s = Global.LanneRa.My.MyProject.Forms.frmSignal
                   Assert.Equal("1,50", s.lblSignal.Text)
                   f.cmdStart.PerformClick()
                   Assert.True(UI.WaitFor(Function() f.lblRemainSignals.Text = "1 сигнал"))
                   Assert.Equal(Format(f.tmrSignal.Interval * 0.001D, "0.00"), s.lblSignal.Text)
                   Assert.NotEqual("1,50", s.lblSignal.Text)
                   f.cmdStop.PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Maximising is the window manager's work (openbox, started by tests/run.sh). Mono keeps
    ''' reporting the window as normal, so the double-click is seen by the window filling the screen.
    ''' </summary>
    <Fact>
    Sub Window_DoubleClickMaximises_MoveIsSaved()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   f.Location = New Point(30, 40)
                   Assert.Contains("WindowLocationAndSize=30,40," & f.Width & "," & f.Height, UI.Ini())
                   UI.Raise(f.picSubReg11, "OnDoubleClick")
                   Dim screen = Windows.Forms.Screen.PrimaryScreen.Bounds
                   Assert.True(UI.WaitFor(Function() f.Width >= screen.Width AndAlso f.Height >= screen.Height - 40), f.Bounds.ToString())
               End Sub)
    End Sub

    ''' <summary>Job 14: the link asks the system to open the page; Mono here refuses it.</summary>
    <Fact>
    Sub Link_AsksTheSystemToOpenTheAuthorsPage()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   Assert.Throws(Of ComponentModel.Win32Exception)(Sub() f.lblLink.PerformClick())
               End Sub)
    End Sub
End Class
