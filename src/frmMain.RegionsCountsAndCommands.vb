' Handles the form's settings for window regions, signal counts and run control, and keeps the
' layout, colours, tooltips and the INI file in step with the controls. A change to a radio
' button, scroll bar, check box or up-down control first redraws what depends on it. Then, unless
' IsFormLoad reports loading, it writes the new value through SetINI under a key that usually
' carries the active region's digit or the control's Tag. The start, pause and stop buttons drive
' tmrSignal and share the series counters miRemainSeries and miStartSeries. The mode buttons cycle
' through EQUALS, LINEAR and RANDOM and also decide whether a From/To pair is kept equal.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub rbReg_CheckedChanged(ByVal sender As _
        System.Object, _
        ByVal e As System.EventArgs) Handles rbReg1.CheckedChanged, _
        rbReg2.CheckedChanged, rbReg3.CheckedChanged, _
        rbReg4.CheckedChanged

        ' Each of the four region buttons gets a new Font built from its own, so only the checked
        ' one shows bold and the rest revert to regular.
        rbReg1.Font = New Font(rbReg1.Font, IIf(rbReg1.Checked, FontStyle.Bold, FontStyle.Regular))
        rbReg2.Font = New Font(rbReg2.Font, IIf(rbReg2.Checked, FontStyle.Bold, FontStyle.Regular))
        rbReg3.Font = New Font(rbReg3.Font, IIf(rbReg3.Checked, FontStyle.Bold, FontStyle.Regular))
        rbReg4.Font = New Font(rbReg4.Font, IIf(rbReg4.Checked, FontStyle.Bold, FontStyle.Regular))

        ' Each sub-region box reads a key made of KEY_WINDOW_SUBREG, the sender's Tag and the
        ' box's tooltip text; with no stored value the default "1" leaves the box checked.
        chkSubReg00.Checked = GetINI(KEY_WINDOW_SUBREG + sender.Tag + ToolTip1.GetToolTip(chkSubReg00), "1", "").Equals("1")
        chkSubReg01.Checked = GetINI(KEY_WINDOW_SUBREG + sender.Tag + ToolTip1.GetToolTip(chkSubReg01), "1", "").Equals("1")
        chkSubReg02.Checked = GetINI(KEY_WINDOW_SUBREG + sender.Tag + ToolTip1.GetToolTip(chkSubReg02), "1", "").Equals("1")
        chkSubReg10.Checked = GetINI(KEY_WINDOW_SUBREG + sender.Tag + ToolTip1.GetToolTip(chkSubReg10), "1", "").Equals("1")
        chkSubReg11.Checked = GetINI(KEY_WINDOW_SUBREG + sender.Tag + ToolTip1.GetToolTip(chkSubReg11), "1", "").Equals("1")
        chkSubReg12.Checked = GetINI(KEY_WINDOW_SUBREG + sender.Tag + ToolTip1.GetToolTip(chkSubReg12), "1", "").Equals("1")

        ' The handler also runs for the button that was just unchecked, so only the checked one
        ' updates the caption, reloads the sizes and saves the choice.
        If sender.Checked Then
            lblRegions.Text = ToolTip1.GetToolTip(sender)
        End If
        PanelSubRegsColors()
        PanelSubRegsImages()
        WindowSubRegsSignals()

        If sender.Checked Then
            ' An unreadable or out-of-range stored size falls back to 33, which gives a middle row
            ' of 67 percent; the Scroll handler is then called by hand because setting Value does
            ' not raise Scroll.
            Try : vsbMiddleSubRegSize.Value = CInt(GetINI(KEY_MIDDLE_SUBREG_SIZE + sender.Tag, STR_33, ""))
            Catch ex As Exception : vsbMiddleSubRegSize.Value = 33 : End Try
            vsbMiddleSubRegSize_Scroll(vsbMiddleSubRegSize, Nothing)

            Try : hsbCenterSubRegSize.Value = CInt(GetINI(KEY_CENTER_SUBREG_SIZE + sender.Tag, STR_50, ""))
            Catch ex As Exception : hsbCenterSubRegSize.Value = 50 : End Try
            hsbCenterSubRegSize_Scroll(hsbCenterSubRegSize, Nothing)
        End If

        ' Everything above also restores the view while the form loads; only the saving below is
        ' skipped then.
        If IsFormLoad(Me, mbLoad) Then Exit Sub

        If sender.Checked Then SetINI(KEY_WINDOW_REGION, sender.Tag, "")
    End Sub

    Private Sub vsbMiddleSubRegSize_Scroll(ByVal sender _
        As System.Object, _
        ByVal e As System.Windows.Forms.ScrollEventArgs) _
        Handles vsbMiddleSubRegSize.Scroll

        If Not e Is Nothing Then If e.OldValue <> e.OldValue Then Exit Sub

        ' The bar's value is the share left for the outer rows, so the middle row gets the rest: a
        ' value of 40 gives a middle of 60 and outer rows of 20 each.
        Dim sngMiddle As Single = 100 - vsbMiddleSubRegSize.Value
        tlpRegsSignal.RowStyles(1).Height = sngMiddle
        tlpRegsSignal.RowStyles(0).Height = (100 - sngMiddle) / 2
        tlpRegsSignal.RowStyles(2).Height = (100 - sngMiddle) / 2

        tlpRegions.RowStyles(1).Height = sngMiddle
        tlpRegions.RowStyles(0).Height = (100 - sngMiddle) / 2
        tlpRegions.RowStyles(2).Height = (100 - sngMiddle) / 2

        ToolTip1.SetToolTip(vsbMiddleSubRegSize, "Высота средней области окна — " _
            & sngMiddle.ToString & S1_PROC)

        ' The box is ticked only at the even split, a middle of 33; setting it here raises
        ' chkMiddleSubReg_CheckedChanged, which makes no further change.
        chkMiddleSubReg.Checked = sngMiddle = 33

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        SubRegsSignal(btnColor1)

        ' If no region button is checked, sReg stays empty and the size is saved under the bare
        ' key with no digit.
        Dim sReg As String = ""
        Select Case True
            Case rbReg1.Checked : sReg = "1"
            Case rbReg2.Checked : sReg = "2"
            Case rbReg3.Checked : sReg = "3"
            Case rbReg4.Checked : sReg = "4"
        End Select
        SetINI(KEY_MIDDLE_SUBREG_SIZE & sReg, vsbMiddleSubRegSize.Value.ToString, "")
    End Sub

    Private Sub chkMiddleSubReg_CheckedChanged(ByVal sender As _
        System.Object, ByVal e As _
        System.EventArgs) Handles chkMiddleSubReg.CheckedChanged

        ' A bar value of 67 (middle 33) forces the box back on, so the user cannot untick it at
        ' that size. Ticking it at any other size resets the bar to 67 and redraws through the
        ' Scroll handler, which ticks the box again without a new change.
        If vsbMiddleSubRegSize.Value = 67 Then
            chkMiddleSubReg.Checked = True
        ElseIf chkMiddleSubReg.Checked Then
            vsbMiddleSubRegSize.Value = 67
            vsbMiddleSubRegSize_Scroll(vsbMiddleSubRegSize, Nothing)
        End If
    End Sub

    Private Sub hsbCenterSubRegSize_Scroll(ByVal sender As _
        System.Object, ByVal e As _
        System.Windows.Forms.ScrollEventArgs) Handles _
        hsbCenterSubRegSize.Scroll

        If Not e Is Nothing Then If e.OldValue <> e.OldValue Then Exit Sub

        ' Only one row is split here, into left and right columns: a value of 30 gives widths of
        ' 30 and 70.
        Dim sngCenter As Single = hsbCenterSubRegSize.Value

        tlpRegsSignal.ColumnStyles(0).Width = sngCenter
        tlpRegsSignal.ColumnStyles(1).Width = 100 - sngCenter

        tlpRegions.ColumnStyles(0).Width = sngCenter
        tlpRegions.ColumnStyles(1).Width = 100 - sngCenter

        ToolTip1.SetToolTip(hsbCenterSubRegSize, "Смещение середины окна — " _
            & sngCenter.ToString & S1_PROC)

        ' Ticked only when the split is 50/50; chkCenterSubReg_CheckedChanged follows the same
        ' pattern as the middle-size box.
        chkCenterSubReg.Checked = sngCenter = 50

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        SubRegsSignal(btnColor1)

        Dim sReg As String = ""
        Select Case True
            Case rbReg1.Checked : sReg = "1"
            Case rbReg2.Checked : sReg = "2"
            Case rbReg3.Checked : sReg = "3"
            Case rbReg4.Checked : sReg = "4"
        End Select
        SetINI(KEY_CENTER_SUBREG_SIZE & sReg, hsbCenterSubRegSize.Value.ToString, "")
    End Sub

    Private Sub chkCenterSubReg_CheckedChanged(ByVal _
        sender As System.Object, ByVal e As _
        System.EventArgs) Handles chkCenterSubReg.CheckedChanged

        ' At 50 the box is forced back on. Ticking it at any other value snaps the bar to 50 and
        ' applies the layout through the Scroll handler.
        If hsbCenterSubRegSize.Value = 50 Then
            chkCenterSubReg.Checked = True
        ElseIf chkCenterSubReg.Checked Then
            hsbCenterSubRegSize.Value = 50
            hsbCenterSubRegSize_Scroll(hsbCenterSubRegSize, Nothing)
        End If
    End Sub

    Private Sub chkSubReg_CheckedChanged(ByVal sender As _
        System.Object, ByVal e As System.EventArgs) Handles _
        chkSubReg12.CheckedChanged, chkSubReg11.CheckedChanged, _
        chkSubReg10.CheckedChanged, chkSubReg02.CheckedChanged, _
        chkSubReg01.CheckedChanged, chkSubReg00.CheckedChanged

        ' The view is redrawn first so that it still follows the boxes while they are set during
        ' loading or when the region changes.
        PanelSubRegsImages()
        PanelSubRegsColors()
        WindowSubRegsSignals()

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        Dim chkSubReg As CheckBox = DirectCast(sender, CheckBox)

        Dim sReg As String = ""
        Select Case True
            Case rbReg1.Checked : sReg = "1"
            Case rbReg2.Checked : sReg = "2"
            Case rbReg3.Checked : sReg = "3"
            Case rbReg4.Checked : sReg = "4"
        End Select
        ' The state is stored as CHR_1 or CHR_0 under the same key pattern rbReg_CheckedChanged
        ' reads: the region digit plus the box's tooltip text.
        SetINI(KEY_WINDOW_SUBREG & sReg & ToolTip1.GetToolTip(chkSubReg), _
            IIf(chkSubReg.Checked, CHR_1, CHR_0), "")
    End Sub

    ''' <summary>
    ''' The sub-region colours are set first; both layout panels then take the window colour so that
    ''' only the checked sub-region boxes stand out.
    ''' </summary>
    Private Sub PanelSubRegsColors()

        PanelSubRegColors()

        tlpRegions.BackColor = btnWindowColor.BackColor
        tlpRegsSignal.BackColor = btnWindowColor.BackColor

    End Sub

    Private Sub PanelSubRegColors()
        Dim clr1 As Drawing.Color = btnColor1.BackColor
        Dim clr2 As Drawing.Color = btnColor2.BackColor

        ' With both colours on, clr1 and clr2 keep their own buttons' colours. With one on, both
        ' take that colour, and with neither on, both take the window colour.
        Select Case True
            Case chkColor1.Checked And chkColor2.Checked

            Case chkColor1.Checked : clr2 = clr1
            Case chkColor2.Checked : clr1 = clr2
            Case Else
                clr1 = btnWindowColor.BackColor
                clr2 = btnWindowColor.BackColor
        End Select

        ' The pair whose delay starts no later is shown: From1 = 2 and From2 = 5 picks clr1, and
        ' equal values also pick clr1.
        If nudClrDelFrom1.Value <= nudClrDelFrom2.Value Then _
            pnlRegions.BackColor = clr1 _
        Else _
            pnlRegions.BackColor = clr2

        PanelSubRegColor(chkSubReg00)
        PanelSubRegColor(chkSubReg01)
        PanelSubRegColor(chkSubReg02)
        PanelSubRegColor(chkSubReg10)
        PanelSubRegColor(chkSubReg11)
        PanelSubRegColor(chkSubReg12)
    End Sub

    ''' <summary>
    ''' An unchecked box, or one with a background image, always gets the window colour. Otherwise
    ''' the colour follows the same choice as PanelSubRegColors, including the delay comparison when
    ''' both colours are on.
    ''' </summary>
    Private Sub PanelSubRegColor(ByVal chkSubReg As CheckBox)
        With chkSubReg
            If .Checked Then
                If chkSubReg.BackgroundImage Is Nothing Then

                    Select Case True

                        Case chkColor1.Checked And chkColor2.Checked

                            If nudClrDelFrom1.Value <= nudClrDelFrom2.Value Then _
                                .BackColor = btnColor1.BackColor _
                            Else _
                                .BackColor = btnColor2.BackColor

                        Case chkColor1.Checked : .BackColor = btnColor1.BackColor
                        Case chkColor2.Checked : .BackColor = btnColor2.BackColor
                        Case Else : .BackColor = btnWindowColor.BackColor
                    End Select
                Else : .BackColor = btnWindowColor.BackColor
                End If
            Else : .BackColor = btnWindowColor.BackColor
            End If
        End With
    End Sub

    Private Sub nudSignals_ValueChanged(ByVal sender _
        As System.Object, ByVal e As System.EventArgs) Handles _
        nudSignalsFrom.ValueChanged, nudMinutesFrom.ValueChanged, _
        nudSignalsTo.ValueChanged, nudMinutesTo.ValueChanged

        ' Both pairs are refreshed whichever control changed, so the tooltips for signals and
        ' minutes stay right after any change.
        NumericUpDownToolTipText(nudSignalsFrom, nudSignalsTo, _
           SIGNALS_COUNT, SIGNALS_COUNT_MIN, SIGNALS_COUNT_MAX)
        NumericUpDownToolTipText(nudMinutesFrom, nudMinutesTo, _
           MINUTES_COUNT, MINUTES_COUNT_MIN, MINUTES_COUNT_MAX)

        ' Each control is paired with its partner and its mode button so that NudValueChanged can
        ' mirror the value in EQUALS mode. Setting the partner raises this handler once more,
        ' which copies the same value back and makes no further change.
        Dim nud As NumericUpDown = DirectCast(sender, NumericUpDown)

        Select Case True

            Case nud Is nudSignalsFrom
                NudValueChanged(nud, nudSignalsTo, _
                    btnSignalsLER)

            Case nud Is nudSignalsTo
                NudValueChanged(nud, nudSignalsFrom, _
                    btnSignalsLER)

            Case nud Is nudMinutesFrom
                NudValueChanged(nud, nudMinutesTo, _
                    btnMinutesLER)

            Case nud Is nudMinutesTo
                NudValueChanged(nud, nudMinutesFrom, _
                    btnMinutesLER)
        End Select

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        ' The intervals are rebuilt before the value is saved under the control's own Tag, which
        ' serves as the INI key.
        FillingIntervals(False)

        SetINI(CStr(nud.Tag), nud.Value.ToString, "")
    End Sub

    ''' <summary>
    ''' The partner follows only when the mode button reads EQUALS. Saving happens only when a key
    ''' is passed, and the handlers in this class pass none.
    ''' </summary>
    Private Sub NudValueChanged(ByVal nud As NumericUpDown, ByVal nudOther As NumericUpDown, _
                        ByVal btnLER As Button, Optional ByVal sKey As String = "", _
                        Optional ByVal sSect As String = "")
        If btnLER.Text.Equals(EQUALS) Then nudOther.Value = nud.Value
        If sKey.Length > 0 Then SetINI(sKey, nud.Value.ToString, sSect)
    End Sub

    ''' <summary>
    ''' The smaller value gets sForLesser and the larger gets sForBigger, whichever control holds
    ''' it: From = 3 and To = 7 gives From the lesser text and To the bigger. Equal values give both
    ''' controls sForEqual.
    ''' </summary>
    Private Sub NumericUpDownToolTipText(ByVal nud1 As NumericUpDown, _
        ByVal nud2 As NumericUpDown, ByVal sForEqual As String, _
        ByVal sForLesser As String, ByVal sForBigger As String)

        Select Case True
            Case nud1.Value < nud2.Value
                ToolTip1.SetToolTip(nud1, sForLesser)
                ToolTip1.SetToolTip(nud2, sForBigger)
            Case nud1.Value > nud2.Value
                ToolTip1.SetToolTip(nud1, sForBigger)
                ToolTip1.SetToolTip(nud2, sForLesser)
            Case Else
                ToolTip1.SetToolTip(nud1, sForEqual)
                ToolTip1.SetToolTip(nud2, sForEqual)
        End Select

    End Sub

    Private Sub rbSignalsOrMinutes_CheckedChanged(ByVal sender As _
        System.Object, ByVal e As System.EventArgs) Handles _
        rbMinutes.CheckedChanged, rbSignals.CheckedChanged

        ' Only the controls of the chosen mode stay editable. The handler runs for both radio
        ' buttons, so after a switch both calls leave the same state.
        nudSignalsFrom.Enabled = rbSignals.Checked
        nudSignalsTo.Enabled = rbSignals.Checked
        btnSignalsLER.Enabled = rbSignals.Checked

        nudMinutesFrom.Enabled = rbMinutes.Checked
        nudMinutesTo.Enabled = rbMinutes.Checked
        btnMinutesLER.Enabled = rbMinutes.Checked

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        FillingIntervals(False)

        ' Each mode is stored as CHR_1 when chosen and as an empty string when not.
        SetINI(KEY_SIGNALS, IIf(rbSignals.Checked, CHR_1, ""), "")
        SetINI(KEY_MINUTES, IIf(rbMinutes.Checked, CHR_1, ""), "")
    End Sub

    Private Sub chkContinueExercises_CheckedChanged(ByVal _
        sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkContinueExercises.CheckedChanged

        nudVarFrom.Enabled = chkContinueExercises.Checked
        nudVarTo.Enabled = chkContinueExercises.Checked

        ' Unlike most keys here, this one is stored in the SETTINGS section.
        If IsFormLoad(Me, mbLoad) Then Exit Sub

        SetINI(KEY_CONTINUE_EXERCISES, IIf(chkContinueExercises.Checked, CHR_1, ""), SETTINGS)
    End Sub

    Private Sub nudSeriesCount_ValueChanged(ByVal sender As _
        System.Object, ByVal e As System.EventArgs) Handles _
        nudSeriesFrom.ValueChanged, nudSeriesTo.ValueChanged

        NumericUpDownToolTipText(nudSeriesFrom, nudSeriesTo, _
            SERIES_COUNT, SERIES_COUNT_MIN, SERIES_COUNT_MAX)

        Dim nud As NumericUpDown = DirectCast(sender, NumericUpDown)

        Select Case True

            Case nud Is nudSeriesFrom
                NudValueChanged(nud, nudSeriesTo, btnSeriesLER)

            Case nud Is nudSeriesTo
                NudValueChanged(nud, nudSeriesFrom, btnSeriesLER)
        End Select

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        ' The remaining and starting series counts are recalculated from the new range, and the
        ' labels are redrawn through RemainTexts.
        miRemainSeries = CInt(CountFromTo(nudSeriesFrom, nudSeriesTo, Nothing))
        miStartSeries = miRemainSeries
        RemainTexts()
        SetINI(CStr(nud.Tag), nud.Value.ToString, "")
    End Sub

    Private Sub cbVar_SelectedIndexChanged(ByVal sender As _
        System.Object, ByVal e As System.EventArgs) Handles _
        cbVar.SelectedIndexChanged

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        ' Choosing another variant reloads the whole form through frmMain_Load.
        frmMain_Load(Me, Nothing)
    End Sub

    Private Sub btnLinearEqualRandom_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
        Handles btnClrDurLER1.Click, btnClrDurLER2.Click, btnSndDelLER1.Click, _
        btnSndDelLER2.Click, btnSignalsLER.Click, _
        btnMinutesLER.Click, btnSeriesLER.Click, btnVarsLER.Click, _
        btnClrDelLER2.Click, btnClrDelLER1.Click, btnSndDurLER2.Click, _
        btnSndDurLER1.Click

        Dim btnLER As Button = DirectCast(sender, Button)

        ' The flag is set only while btnLinearEqualRandom_TextChanged calls this handler; then the
        ' text has already changed and only needs saving, so it is not cycled again. Text outside
        ' the three modes is left as it is.
        If Not mbButtonLERTextChanged Then
            Select Case btnLER.Text
                Case EQUALS : btnLER.Text = LINEAR
                Case LINEAR : btnLER.Text = RANDOM
                Case RANDOM : btnLER.Text = EQUALS
            End Select
        End If

        If IsFormLoad(Me, mbLoad) Then Exit Sub

        Select Case True

            Case btnLER Is btnClrDelLER1 : SetINI(KEY_CLR_DEL_LER_1, btnLER.Text, "")
            Case btnLER Is btnClrDelLER2 : SetINI(KEY_CLR_DEL_LER_2, btnLER.Text, "")

            Case btnLER Is btnClrDurLER1 : SetINI(KEY_CLR_DUR_LER_1, btnLER.Text, "")
            Case btnLER Is btnClrDurLER2 : SetINI(KEY_CLR_DUR_LER_2, btnLER.Text, "")

            Case btnLER Is btnSndDelLER1 : SetINI(KEY_SND_DEL_LER_1, btnLER.Text, "")
            Case btnLER Is btnSndDelLER2 : SetINI(KEY_SND_DEL_LER_2, btnLER.Text, "")

            Case btnLER Is btnSndDurLER1 : SetINI(KEY_SND_DUR_LER_1, btnLER.Text, "")
            Case btnLER Is btnSndDurLER2 : SetINI(KEY_SND_DUR_LER_2, btnLER.Text, "")

            Case btnLER Is btnSignalsLER : SetINI(KEY_SIGNALS_LER, btnLER.Text, "")
            Case btnLER Is btnMinutesLER : SetINI(KEY_MINUTES_LER, btnLER.Text, "")

            Case btnLER Is btnSeriesLER : SetINI(KEY_SERIES_LER, btnLER.Text, "")

            ' The variants mode is the only one stored in the SETTINGS section.
            Case btnLER Is btnVarsLER : SetINI(KEY_VARS_LER, btnLER.Text, SETTINGS)
        End Select

    End Sub

    ''' <summary>
    ''' Leaving a mode button that reads EQUALS copies its From value into To, so a pair switched to
    ''' EQUALS becomes equal at once: From 4 and To 9 become 4 and 4.
    ''' </summary>
    Private Sub btnLinearEqualRandom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnClrDelLER2.LostFocus, btnClrDelLER1.LostFocus, btnSndDelLER2.LostFocus, _
            btnSndDelLER1.LostFocus, btnSignalsLER.LostFocus, btnMinutesLER.LostFocus, _
            btnSeriesLER.LostFocus, btnVarsLER.LostFocus, btnClrDurLER1.LostFocus, _
            btnClrDurLER2.LostFocus
        Dim btn As Button = DirectCast(sender, Button)

        If Not btn.Text.Equals(EQUALS) Then Exit Sub

        Select Case True

            Case btn Is btnClrDelLER1 : nudClrDelTo1.Value = nudClrDelFrom1.Value
            Case btn Is btnClrDelLER2 : nudClrDelTo2.Value = nudClrDelFrom2.Value

            Case btn Is btnClrDurLER1 : nudClrDurTo1.Value = nudClrDurFrom1.Value
            Case btn Is btnClrDurLER2 : nudClrDurTo2.Value = nudClrDurFrom2.Value

            Case btn Is btnSndDelLER1 : nudSndDelTo1.Value = nudSndDelFrom1.Value
            Case btn Is btnSndDelLER2 : nudSndDelTo2.Value = nudSndDelFrom2.Value

            Case btn Is btnSignalsLER : nudSignalsTo.Value = nudSignalsFrom.Value
            Case btn Is btnMinutesLER : nudMinutesTo.Value = nudMinutesFrom.Value

            Case btn Is btnSeriesLER : nudSeriesTo.Value = nudSeriesFrom.Value

            Case btn Is btnVarsLER : nudVarTo.Value = nudVarFrom.Value
        End Select

    End Sub

    Private Sub btnLinearEqualRandom_TextChanged(ByVal sender _
        As Object, ByVal e As System.EventArgs) _
        Handles btnClrDelLER2.TextChanged, btnClrDelLER1.TextChanged, _
            btnSndDelLER2.TextChanged, btnSndDelLER1.TextChanged, btnSignalsLER.TextChanged, _
            btnMinutesLER.TextChanged, btnSeriesLER.TextChanged, btnVarsLER.TextChanged, _
            btnClrDurLER1.TextChanged, btnClrDurLER2.TextChanged

        ' A change of text (from a click or from code at load) is routed through the click handler
        ' only to save it. The flag stops that handler from moving to the next mode.
        mbButtonLERTextChanged = True

        btnLinearEqualRandom_Click(sender, Nothing)

        mbButtonLERTextChanged = False
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdStop.Click

        rbMinutes.Enabled = True
        rbSignals.Enabled = True

        chkContinueExercises.Enabled = True

        cmdStart.Text = CMD_START
        mnuCmdStart.Text = CMD_START
        ToolTip1.SetToolTip(cmdStart, TTT_START)

        cmdStop.Enabled = False
        mnuCmdStop.Enabled = False
        tmrSignal.Enabled = False
        ' The timer interval is refilled from nudIntervalSignal, scaled by SEC_TO_MSEC. A value of
        ' zero leaves it unchanged, since Timer.Interval must be positive.
        If nudIntervalSignal.Value > 0 Then _
            tmrSignal.Interval = CInt(nudIntervalSignal.Value * SEC_TO_MSEC)

        lblStatus.Text = ""

        cmdStart.Focus()

        ' A call from code with no sender ends a series. When none remain, the count is reset from
        ' the range; otherwise one is used up and the next series starts through cmdStart_Click
        ' with no sender, which does not count it a second time.
        If sender Is Nothing Then
            If miRemainSeries = 0 Then
                miRemainSeries = CInt(CountFromTo(nudSeriesFrom, nudSeriesTo, Nothing))
                miStartSeries = miRemainSeries
            Else
                miRemainSeries -= 1
                cmdStart_Click(Nothing, Nothing)
            End If
        Else
            ' A user's stop discards the run and resets the series count from the range.
            miRemainSeries = CInt(CountFromTo(nudSeriesFrom, nudSeriesTo, Nothing))

            miStartSeries = miRemainSeries
            EndMessage("")
        End If
        FillingIntervals(False)
    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdStart.Click

        ' Only a fresh start shows the wait before the next signal, taken from miArrIntervals at
        ' miNextSignal and scaled by MSEC_TO_SEC.
        If cmdStart.Text.Equals(CMD_START) Then
            If Not sender Is Nothing Then
                If chkContinueExercises.Checked Then
                    cbVar.Text = nudVarFrom.Value.ToString()
                End If
                ' Counted after the variant switch, whose reload sets the series count anew.
                miRemainSeries -= 1
            End If
            lblStatus.Text = NEXT_SIGNAL_S1 & (miArrIntervals(I_INTERVAL, miNextSignal) * MSEC_TO_SEC).ToString & S1_SEC
            EndMessage(VIEWPOINT)
        End If

        ' The button text is the state: START or CONTINUE runs the timer and shows PAUSE, and
        ' PAUSE stops the timer and shows CONTINUE.
        Select Case cmdStart.Text
            Case CMD_START, CMD_CONTINUE
                cmdStart.Text = CMD_PAUSE
                mnuCmdStart.Text = CMD_PAUSE
                ToolTip1.SetToolTip(cmdStart, TTT_PAUSE)
                tmrSignal.Enabled = True
                cmdStop.Enabled = True
                mnuCmdStop.Enabled = True

                ' While running, the mode that was not chosen is locked; cmdStop_Click enables
                ' both again.
                Select Case True
                    Case rbSignals.Checked : rbMinutes.Enabled = False
                    Case rbMinutes.Checked : rbSignals.Enabled = False
                End Select

                chkContinueExercises.Enabled = False

                EndMessage(VIEWPOINT)

            Case CMD_PAUSE
                cmdStart.Text = CMD_CONTINUE
                mnuCmdStart.Text = CMD_CONTINUE
                ToolTip1.SetToolTip(cmdStart, TTT_CONTINUE)
                tmrSignal.Enabled = False
                EndMessage("")
        End Select
    End Sub

    Private Sub lblLink_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblLink.Click

        ' Process.Start passes the address to the shell, which opens it in the default browser.
        Process.Start("http://www.progs.example/progs.htm")

    End Sub

    Private Sub RemainTexts()

        Dim bLastSeries As Boolean = False

        Dim clrRemain As Drawing.Color
        ' The series label is filled first, because its text decides the colour: red on
        ' LAST_SERIES, otherwise the system ControlText colour.
        With lblRemainSeries
            .Text = RemainSeriesText()
            bLastSeries = .Text.Equals(LAST_SERIES)
        End With
        If bLastSeries Then
            clrRemain = Drawing.Color.Red
        Else
            clrRemain = Drawing.Color.FromName("ControlText")
        End If
        lblRemainSeries.ForeColor = clrRemain
        fraRemainSeries.ForeColor = clrRemain

        ' The signals and minutes labels and both frames take the same colour, so the whole
        ' remaining panel turns red on the last series.
        With lblRemainSignals
            .Text = RemainSignalsText()
            .ForeColor = clrRemain
        End With

        With lblRemainMinutes
            .Text = RemainMinutesText()
            .ForeColor = clrRemain
        End With

        fraRemain.ForeColor = clrRemain
    End Sub

    Private Function RemainSignalsText() As String

        ' The suffix is chosen by matching the decimal text of miNextSignal against the masks in
        ' order, so a number that matches an earlier mask never reaches a later one. A number that
        ' matches none takes S1_SIGNALOV.
        Dim sNextSignal As String = miNextSignal.ToString()

        Select Case True

            Case sNextSignal Like MSK_056789 : Return sNextSignal & S1_SIGNALOV

            Case sNextSignal Like MSK_1_1234 : Return sNextSignal & S1_SIGNALOV
            Case sNextSignal Like MSK_1 : Return sNextSignal & S1_SIGNAL

            Case sNextSignal Like MSK_234 : Return sNextSignal & S1_SIGNALA

            Case Else : Return sNextSignal & S1_SIGNALOV
        End Select

    End Function

End Class
