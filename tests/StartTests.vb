Public Class StartTests
    <Fact>
    Sub Start_ReadsBothSectionsAndDefaults()
        UI.Run(Sub()
                   Dim f = UI.Start("[Variant1]" & vbCrLf & "SizeFrom=42" & vbCrLf & "[Settings]" & vbCrLf & "ContinueExercises=1" & vbCrLf)
                   Assert.Equal("LanneRa 1.00", f.Text)
                   Assert.Equal(42D, f.nudSizeFrom.Value)
                   Assert.True(f.chkContinueExercises.Checked)
                   Assert.Equal(90D, f.nudSizeTo.Value)
                   Assert.StartsWith("Версия файла 1.0.0.0", f.lblCopyRight.Text)
               End Sub)
    End Sub
End Class
