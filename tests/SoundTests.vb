''' <summary>Jobs 2, 6 and 12: sounds through the stand-in sound card (stubs/asound.conf).</summary>
Public Class SoundTests
    Const RAW As String = "/tmp/LanneRa-sound.raw"

    ''' <summary>Writes a silent wav of its own length, so the played data tells which file it was.</summary>
    Private Function Wav(name As String, samples As Integer) As String
        Dim path = IO.Path.Combine(Application.StartupPath, "Звуки", name & ".wav")
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + samples * 2) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000)
            w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(samples * 2)
            w.Write(New Byte(samples * 2 - 1) {})
        End Using
        Return path
    End Function

    <Fact>
    Sub SeriesEnd_PlaysTheSeriesSoundChosenInTheDialog()
        UI.Run(Sub()
                   Wav("TestSeries", 16000)
                   Dim f = UI.Start(RunTests.FAST & "SoundSignal1=" & vbCrLf)
                   UI.WhenModal(Sub(dlg)
                                    UI.PickFile("TestSeries.wav")
                                    DirectCast(dlg, frmSetts).btnSoundSer.PerformClick()
                                    dlg.Close()
                                End Sub)
                   f.mnuSetts.PerformClick()
                   Assert.Contains("SoundSerFileName=TestSeries", UI.Ini())
                   IO.File.Delete(RAW)
                   f.cmdStart.PerformClick()
                   Assert.True(UI.WaitFor(Function() f.lblRemainSeries.Text = "Последняя серия"))
                   ' Two seconds of sound, far more than the default Drumroll.wav holds, and more than the
                   ' card's half-second buffer, so most of it has reached the file already.
                   Assert.InRange(New IO.FileInfo(RAW).Length, 16000L, 32000L)
                   Assert.True(f.tmrSignal.Enabled)
               End Sub)
    End Sub
End Class
