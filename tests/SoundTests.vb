''' <summary>Jobs 2, 6 and 12: sounds through the stand-in sound card (stubs/asound.conf).</summary>
Public Class SoundTests
    ''' <summary>Job 12: the dialog shows the four sounds, saves a choice in Settings and previews it.</summary>
    <Fact>
    Sub SoundSettings_ShowChooseAndPreview()
        UI.Run(Sub()
                   UI.Wav("TestSeries", 16000)
                   Dim f = UI.Start()
                   UI.WhenModal(Sub(dlg)
                                    Dim d = DirectCast(dlg, frmSetts)
                                    Assert.Equal({"Connect.wav", "AuthDeny.wav", "Drumroll.wav", "Otboi.wav"},
                                                 {d.btnSound1.Text, d.btnSound2.Text, d.btnSoundSer.Text, d.btnSoundEnd.Text})
                                    Assert.NotNull(d.cmdActSndSerPlay.Image)
                                    UI.PickFile("TestSeries.wav")
                                    d.btnSoundSer.PerformClick()
                                    Assert.Equal("TestSeries.wav", d.btnSoundSer.Text)
                                    IO.File.Delete(UI.RAW)
                                    d.cmdActSndSerPlay.PerformClick()
                                    Assert.True(UI.WaitFor(Function() IO.File.Exists(UI.RAW) AndAlso New IO.FileInfo(UI.RAW).Length >= 16000))
                                    d.Close()
                                End Sub)
                   f.mnuSetts.PerformClick()
                   Assert.Matches("\[Settings\]\r\n(.*\r\n)*SoundSerFileName=TestSeries\r\n", UI.Ini())
               End Sub)
    End Sub

    ''' <summary>Jobs 2 and 6: with speakers, a series end plays the series sound from the settings and goes on.</summary>
    <Fact>
    Sub SeriesEnd_PlaysTheChosenSeriesSoundAndGoesOn()
        UI.Run(Sub()
                   UI.Wav("TestSeries", 16000)
                   Dim f = UI.Start(RunTests.FAST & "SoundSignal1=" & vbCrLf & "[Settings]" & vbCrLf & "SoundSerFileName=TestSeries" & vbCrLf)
                   IO.File.Delete(UI.RAW)
                   f.cmdStart.PerformClick()
                   Assert.True(UI.WaitFor(Function() f.lblRemainSeries.Text = "Последняя серия"))
                   ' Two seconds of sound, far more than the default Drumroll.wav holds, and more than the
                   ' card's half-second buffer, so most of it has reached the file already.
                   Assert.InRange(New IO.FileInfo(UI.RAW).Length, 16000L, 32000L)
                   Assert.True(f.tmrSignal.Enabled)
               End Sub)
    End Sub
End Class
