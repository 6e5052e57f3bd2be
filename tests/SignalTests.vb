''' <summary>Jobs 4 to 8: interval, colours, sounds, signal kind and pictures.</summary>
Public Class SignalTests
    <Fact>
    Sub Interval_SmallerSilenceCapsColourDelaysAndRefillsIntervals()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   ' A 0.3 s pause becomes the maximum of these delays and durations, and any
                   ' larger values are cut down to it.
                   f.nudIntervalPause.Value = 0.3D
                   For Each n In {f.nudClrDelFrom1, f.nudClrDelTo1, f.nudClrDurFrom1, f.nudClrDurTo2, f.nudSndDelTo2}
                       Assert.Equal(0.3D, n.Maximum)
                       Assert.True(n.Value <= 0.3D, n.Name)
                   Next
                   Assert.Equal(0.3D, f.nudClrDelTo1.Value)
                   ' The sound 1 duration ends at 0.1.
                   Assert.Equal(0.1D, f.nudSndDurTo1.Value)
                   Dim arr = DirectCast(UI.Priv(f, "miArrIntervals"), Integer(,))
                   ' The table is rebuilt: every gap, the last one included, now lies in 300 to
                   ' 1300 ms.
                   For i = 1 To arr.GetUpperBound(1)
                       Assert.InRange(arr(2, i), 300, 1300)
                   Next
                   ' The decimal comma is written, with or without a trailing zero.
                   Assert.Matches("IntervalSilience=0,30?\r\n", UI.Ini())
                   Assert.Matches("ColorDelayTo1=0,30?\r\n", UI.Ini())
               End Sub)
    End Sub

    <Fact>
    Sub Colours_PickedColourIsSavedAsArgbAndReadBack()
        UI.Run(Sub()
                   Dim f = UI.Start("[Variant1]" & vbCrLf & "ColorSignal2=1" & vbCrLf)
                   ' The action runs when the colour dialog opens: it sets red and presses OK.
                   UI.WhenModal(Sub(d)
                                    f.cdColor.Color = Color.Red
                                    UI.Press(d, "OK")
                                End Sub)
                   f.btnColor2.PerformClick()
                   ' The colour is stored as its ARGB integer.
                   Assert.Contains("SignalColor2=-65536" & vbCrLf, UI.Ini())
                   Assert.Equal(Color.Red.ToArgb(), f.btnColor2.BackColor.ToArgb())
                   ' With colour 1 off, the regions panel takes colour 2, and ColorSignal1 is
                   ' saved empty.
                   f.chkColor1.Checked = False
                   Assert.Equal(Color.Red.ToArgb(), f.pnlRegions.BackColor.ToArgb())
                   Assert.Contains("ColorSignal1=" & vbCrLf, UI.Ini())
                   f = UI.Restart()
                   Assert.Equal(Color.Red.ToArgb(), f.btnColor2.BackColor.ToArgb())
                   ' After a restart, colour 2 stays red and the colour 1 button stays hidden.
                   Assert.False(f.btnColor1.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub Sounds_SpeakerToggleToneAndFileAreSaved()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   Assert.Equal(2, f.ImageList1.Images.Count)
                   Assert.False(f.btnSound1.Visible)
                   ' The centre pixel tells the two speaker icons apart.
                   Dim sys = DirectCast(f.ImageList1.Images("SysSpk"), Bitmap).GetPixel(8, 8)
                   f.btnSpk1.PerformClick()
                   ' Switching to ActSpk shows the sound file button and hides the tone box.
                   Assert.Equal("ActSpk", f.btnSpk1.ImageKey)
                   Assert.NotEqual(sys, DirectCast(f.ImageList1.Images(f.btnSpk1.ImageKey), Bitmap).GetPixel(8, 8))
                   Assert.True(f.btnSound1.Visible)
                   Assert.False(f.nudSysSpkTon1.Visible)
                   Assert.Contains("Speaker1=ActSpk" & vbCrLf, UI.Ini())
                   ' The name is queued for the next file dialog.
                   UI.PickFile("AuthDeny.wav")
                   f.btnSound1.PerformClick()
                   ' The tag keeps the base name without its extension, saved in the [Settings]
                   ' section. The regex allows other lines in between.
                   Assert.Equal("AuthDeny", f.btnSound1.Tag)
                   Assert.Matches("\[Settings\]\r\n(.*\r\n)*Sound1FileName=AuthDeny\r\n", UI.Ini())
                   f.btnSpk1.PerformClick()
                   Assert.Equal("SysSpk", f.btnSpk1.ImageKey)
                   f.nudSysSpkTon1.Value = 500
                   f.chkSound2.Checked = True
                   ' Turning on sound 2 enables its speaker button.
                   Assert.True(f.btnSpk2.Enabled)
                   f = UI.Restart()
                   Assert.Equal(500D, f.nudSysSpkTon1.Value)
                   Assert.True(f.chkSound2.Checked)
                   Assert.Equal("AuthDeny", f.btnSound1.Tag)
               End Sub)
    End Sub

    <Fact>
    Sub Kind_FlashHidesSizeToAndIsSaved()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   Assert.True(f.nudSizeTo.Visible)
                   ' Flash hides the size To box and its label. It is saved as SignalFlash=1 with
                   ' SignalSize empty.
                   f.rbSignalFlash.PerformClick()
                   Assert.False(f.nudSizeTo.Visible)
                   Assert.False(f.lblSizeTo.Visible)
                   Assert.Contains("SignalFlash=1" & vbCrLf, UI.Ini())
                   Assert.Contains("SignalSize=" & vbCrLf, UI.Ini())
                   f = UI.Restart()
                   Assert.True(f.rbSignalFlash.Checked)
                   Assert.False(f.nudSizeTo.Visible)
                   f.rbSignalSize.PerformClick()
                   Assert.True(f.nudSizeTo.Visible)
               End Sub)
    End Sub

    ''' <summary>The placeholder pictures are told apart by their fill: right ones red, left ones blue.</summary>
    Private Function IsRight(p As PictureBox) As Boolean
        ' The same shade in red and blue fails the test rather than counting as left.
        Dim c = DirectCast(p.Image, Bitmap).GetPixel(4, 4)
        Assert.NotEqual(c.R, c.B)
        Return c.R > c.B
    End Function

    <Fact>
    Sub Pictures_RightInTheFirstColumnLeftInTheSecond_SetChosenByBaseName()
        UI.Run(Sub()
                   Dim f = UI.Start(RunTests.FAST)
                   f.cmdStart.PerformClick()
                   ' A nonzero colour 1 duration shows that a signal has been drawn.
                   Assert.True(UI.WaitFor(Function() Not f.lblColorDuration1.Text.Equals("0")))
                   ' Cells 00 to 02 show right-hand pictures, and cells 10 to 12 show left-hand
                   ' ones.
                   For Each p In {f.picSubReg00, f.picSubReg01, f.picSubReg02}
                       Assert.True(IsRight(p), p.Name)
                   Next
                   For Each p In {f.picSubReg10, f.picSubReg11, f.picSubReg12}
                       Assert.False(IsRight(p), p.Name)
                   Next
                   ' A picture that a signal replaces is released (a disposed image has no size).
                   Dim shown = f.picSubReg00.Image
                   Assert.True(UI.WaitFor(Function() f.picSubReg00.Image IsNot shown))
                   ' Reading Width of a disposed GDI+ image throws ArgumentException.
                   Assert.Throws(Of ArgumentException)(Function() shown.Width)
                   f.cmdStop.PerformClick()
                   Dim dir = IO.Path.Combine(Application.StartupPath, "Изображения")
                   For Each suffix In {"_right_1.jpg", "_right_2.jpg", "_left_1.jpg", "_left_2.jpg"}
                       ' The four copies make a full set under the base name test.
                       IO.File.Copy(IO.Path.Combine(dir, "fist02" & suffix), IO.Path.Combine(dir, "test" & suffix), True)
                   Next
                   UI.PickFile("test_left_2.jpg")
                   f.btnImage.PerformClick()
                   ' Picking one file of the set stores only its base name, so the suffix decides
                   ' nothing.
                   Assert.Equal("test", f.chkImage.Tag)
                   Assert.Contains("ImageName=test" & vbCrLf, UI.Ini())
                   ' Turning pictures off clears them from both sides and saves SignalImage=0.
                   f.chkImage.Checked = False
                   Assert.True(UI.WaitFor(Function() f.picSubReg00.Image Is Nothing AndAlso f.picSubReg10.Image Is Nothing))
                   Assert.Contains("SignalImage=0" & vbCrLf, UI.Ini())
               End Sub)
    End Sub
End Class
