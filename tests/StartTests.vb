''' <summary>Job 1: the main window starts from LanneRa.ini (kept by stubs/kernel32.c).</summary>
Public Class StartTests
    ''' <summary>
    ''' Checks that keys from both the [Variant1] and [Settings] sections reach their controls, and
    ''' that a key missing from the file takes its default.
    ''' </summary>
    <Fact>
    Sub Start_ReadsBothSectionsAndDefaults()
        UI.Run(Sub()
                   ' Start overwrites the INI with this text, so nothing from an earlier test
                   ' carries over.
                   Dim f = UI.Start("[Variant1]" & vbCrLf & "SizeFrom=42" & vbCrLf & "[Settings]" & vbCrLf & "ContinueExercises=1" & vbCrLf &
                                    "WindowLocationAndSize=10,20,1200,640" & vbCrLf)
                   Assert.Equal("LanneRa 1.00", f.Text)
                   Assert.StartsWith("Версия файла 1.0.0.0", f.lblCopyRight.Text)
                   Assert.EndsWith("©  2013", f.lblCopyRight.Text)
                   Assert.Equal(42D, f.nudSizeFrom.Value)
                   Assert.True(f.chkContinueExercises.Checked)
                   ' SizeTo is absent from the file, so 90 is its default.
                   Assert.Equal(90D, f.nudSizeTo.Value)
                   ' Mono centres the window after Load, so only the size shows here.
                   Assert.Equal(New Size(1200, 640), f.Size)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each control change is written to the INI at once: variant keys go under [Variant1], and
    ''' settings keys go under [Settings].
    ''' </summary>
    <Fact>
    Sub Settings_ChangeIsSavedInItsSectionAndReadBack()
        UI.Run(Sub()
                   Dim f = UI.Start("[Settings]" & vbCrLf & "Speaker1=ActSpk" & vbCrLf)
                   f.nudSizeFrom.Value = 60
                   f.chkContinueExercises.Checked = True
                   Dim ini = UI.Ini()
                   Assert.Matches("\[Variant1\]\r\n(.*\r\n)*SizeFrom=60\r\n", ini)
                   ' Speaker1 must stay first in [Settings], and that section must stay ahead of
                   ' the [Variant1] section added later.
                   Assert.Matches("\[Settings\]\r\nSpeaker1=ActSpk\r\n(.*\r\n)*ContinueExercises=1\r\n(.*\r\n)*\[Variant1\]", ini)
                   ' Restart keeps the file as it stands, unlike Start.
                   f = UI.Restart()
                   Assert.Equal(60D, f.nudSizeFrom.Value)
                   Assert.True(f.chkContinueExercises.Checked)
                   ' Speaker1 is a variant key: the one under Settings is not it.
                   Assert.Equal("SysSpk", f.btnSpk1.ImageKey)
               End Sub)
    End Sub

    ''' <summary>
    ''' Text that does not parse falls back to the default and does not stop the window loading.
    ''' </summary>
    <Fact>
    Sub Settings_UnreadableValuesTakeTheDefaults()
        UI.Run(Sub()
                   Dim f = UI.Start("[Variant1]" & vbCrLf & "SizeTo=много" & vbCrLf & "IntervalSilience=0,0" & vbCrLf &
                                    "SignalColor1=Red" & vbCrLf & "WindowRegion=9" & vbCrLf & "[Settings]" & vbCrLf &
                                    "VarFrom=x" & vbCrLf & "WindowLocationAndSize=1,2,x,4" & vbCrLf)
                   Assert.Equal(90D, f.nudSizeTo.Value)
                   ' The pause control is read from the key IntervalSilience, spelled as the file
                   ' has it.
                   Assert.Equal(1D, f.nudIntervalPause.Value)
                   Assert.Equal(Color.White.ToArgb(), f.btnColor1.BackColor.ToArgb())
                   Assert.True(f.rbReg2.Checked)
                   Assert.Equal("1", f.cbVar.Text)
                   ' A non-numeric part in WindowLocationAndSize leaves the window in its normal
                   ' state.
                   Assert.Equal(FormWindowState.Normal, f.WindowState)
               End Sub)
    End Sub
End Class
