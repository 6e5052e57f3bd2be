''' <summary>Job 9: window regions, and how a signal picks its cells in each mode.</summary>
Public Class RegionTests
    <Fact>
    Sub Regions_ModeAndBoxesAreSavedPerMode_BarsSetRowsAndColumns()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   ' Mode 2 is the default. Each mode keeps its own set of checked boxes:
                   ' unchecking 00 in mode 2 does not touch mode 3, and unchecking 12 in mode 3
                   ' does not touch mode 2.
                   Assert.True(f.rbReg2.Checked)
                   f.chkSubReg00.Checked = False
                   f.rbReg3.PerformClick()
                   Assert.True(f.chkSubReg00.Checked)
                   f.chkSubReg12.Checked = False
                   Assert.Contains("WindowRegion=3" & vbCrLf, UI.Ini())
                   f.rbReg2.PerformClick()
                   Assert.False(f.chkSubReg00.Checked)
                   Assert.True(f.chkSubReg12.Checked)
                   Assert.Equal("Слева-справа", f.lblRegions.Text)

                   ' Setting Value does not raise Scroll, so the test calls the handler itself.
                   f.vsbMiddleSubRegSize.Value = 20
                   UI.Priv(f, "vsbMiddleSubRegSize_Scroll", f.vsbMiddleSubRegSize, New ScrollEventArgs(ScrollEventType.ThumbPosition, 20))
                   ' The bar value is the two outer rows together, split evenly, and the middle
                   ' row takes the rest: 20 gives 10, 80, 10.
                   Assert.Equal({10.0F, 80.0F, 10.0F}, f.tlpRegsSignal.RowStyles.Cast(Of RowStyle).Select(Function(r) r.Height))
                   Assert.False(f.chkMiddleSubReg.Checked)
                   f.chkMiddleSubReg.Checked = True
                   ' Checking the middle box resets the bar to 67, which gives 33.5, 33, 33.5.
                   Assert.Equal(67, f.vsbMiddleSubRegSize.Value)
                   Assert.Equal({33.5F, 33.0F, 33.5F}, f.tlpRegsSignal.RowStyles.Cast(Of RowStyle).Select(Function(r) r.Height))

                   ' The column bar works the same way: 30 leaves 70 for the centre column. It is
                   ' saved under a key ending in the mode number 2, and checking the centre box
                   ' resets it to 50.
                   f.hsbCenterSubRegSize.Value = 30
                   UI.Priv(f, "hsbCenterSubRegSize_Scroll", f.hsbCenterSubRegSize, New ScrollEventArgs(ScrollEventType.ThumbPosition, 30))
                   Assert.Equal(70.0F, f.tlpRegsSignal.ColumnStyles(1).Width)
                   Assert.False(f.chkCenterSubReg.Checked)
                   Assert.Contains("CenterSubRegSize2=30" & vbCrLf, UI.Ini())
                   f.chkCenterSubReg.Checked = True
                   Assert.Equal(50, f.hsbCenterSubRegSize.Value)

                   ' Mode, boxes and bar values all survive a restart. Mode 3 brings back its own
                   ' unchecked 12 and its own middle value 33.
                   f = UI.Restart()
                   Assert.True(f.rbReg2.Checked)
                   Assert.False(f.chkSubReg00.Checked)
                   Assert.Equal(67, f.vsbMiddleSubRegSize.Value)
                   f.rbReg3.PerformClick()
                   Assert.False(f.chkSubReg12.Checked)
                   Assert.Equal(33, f.vsbMiddleSubRegSize.Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each mode gives the checked cells a share "k/n" of the draw: all at once, by column, by row
    ''' or cell by cell; a draw lights the cells of one share only.
    ''' </summary>
    <Fact>
    Sub Rules_FractionsPickTheCellsOfEachMode()
        UI.Run(Sub()
                   Dim f = UI.Start()
                   Dim boxes = {f.chkSubReg00, f.chkSubReg01, f.chkSubReg02, f.chkSubReg10, f.chkSubReg11, f.chkSubReg12}
                   ' Each call switches mode, then runs the cell assignment for colour 1, then
                   ' reads back the six box tags in order 00 to 12.
                   Dim tags = Function(rb As RadioButton) As String
                                  rb.PerformClick()
                                  UI.Priv(f, "SubRegsSignal", f.btnColor1)
                                  Return String.Join(" ", boxes.Select(Function(b) CStr(b.Tag)))
                              End Function
                   Assert.Equal("1/1 1/1 1/1 1/1 1/1 1/1", tags(f.rbReg1))
                   ' Mode 2 shares by the first digit and mode 3 by the second digit.
                   Assert.Equal("1/2 1/2 1/2 2/2 2/2 2/2", tags(f.rbReg2))
                   Assert.Equal("1/3 2/3 3/3 1/3 2/3 3/3", tags(f.rbReg3))
                   f.chkSubReg01.Checked = False
                   f.chkSubReg11.Checked = False
                   ' Unchecked boxes get an empty tag, and n counts only the positions still in
                   ' use: three positions drop to two.
                   Assert.Equal("1/2  2/2 1/2  2/2", tags(f.rbReg3))
                   ' The 0.3 draw lies in the first half and lights share 1/2 (box 10), while 0.8
                   ' lies in the second half and lights 2/2 (box 12).
                   Assert.True(CBool(UI.Priv(f, "SubRegShowColor", f.chkSubReg10, 0.3F)))
                   Assert.False(CBool(UI.Priv(f, "SubRegShowColor", f.chkSubReg12, 0.3F)))
                   Assert.True(CBool(UI.Priv(f, "SubRegShowColor", f.chkSubReg12, 0.8F)))
                   ' The picture of the unchecked cell 01 is tagged 0.
                   Assert.Equal(0, CInt(f.picSubReg01.Tag))
                   ' Mode 4 gives every checked cell its own share. Removing 00 leaves five
                   ' shares.
                   Assert.Equal("1/6 2/6 3/6 4/6 5/6 6/6", tags(f.rbReg4))
                   f.chkSubReg00.Checked = False
                   Assert.Equal(" 1/5 2/5 3/5 4/5 5/5", tags(f.rbReg4))
               End Sub)
    End Sub
End Class
