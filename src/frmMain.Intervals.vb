' Turns the form's settings into a schedule of signal times and shows it as text. FillingIntervals
' fills miArrIntervals, a two-row array of per-column gaps and running totals in milliseconds
' indexed by I_INTERVAL and I_TIME, using CountFromTo to pick the count or the total, and sets
' miNextSignal; RemainMinutesText then reads the column at miNextSignal. A call with
' bIntervalChange True in signals mode refills columns up to miNextSignal, so an earlier call with
' it False must already have sized the array. SignalEnabled and MaximumsCorrection keep the color
' and sound controls in step with their checkboxes, speaker choice and pause length.
Imports LanneRa.modCommon

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the remaining-time text from the running total at miNextSignal, showing minutes and
    ''' seconds and leaving out a part that is zero.
    ''' </summary>
    Private Function RemainMinutesText() As String
        Dim s1 As String
        Dim dTotalSec = miArrIntervals(I_TIME, miNextSignal) * MSEC_TO_SEC
        ' Convert.ToInt64 rounds to the nearest whole second, which can push the total into the
        ' next minute; the check below undoes that. If MIN_TO_SEC is 60, 119.6 s becomes 120,
        ' giving 2, and 2 > 1.99 brings iMin back to 1 with 59.6 s left over.
        Dim iMin As Integer = Convert.ToInt64(dTotalSec) \ MIN_TO_SEC
        If iMin > dTotalSec / MIN_TO_SEC Then iMin -= 1
        Dim dSec As Decimal = dTotalSec - iMin * MIN_TO_SEC
        ' Decimal.Compare compares values, not scale, so 12.04 gives 12.0 against 12, which are
        ' equal and are shown as "12". A value of 59.6 stays at one decimal.
        If Decimal.Compare(Decimal.Round(dSec, 1, MidpointRounding.ToEven), Decimal.Round(dSec, 0, MidpointRounding.ToEven)) = 0 Then
            dSec = Decimal.Round(dSec, 0, MidpointRounding.ToEven)
        Else
            dSec = Decimal.Round(dSec, 1, MidpointRounding.ToEven)
        End If
        s1 = If(iMin > 0, iMin.ToString, "")
        If s1.Length > 0 Then s1 &= S1_MIN
        Dim s2 As String = dSec.ToString & S1_SEC
        ' Refreshes lblStatus as a side effect, but only when cmdStart does not show CMD_START.
        If Not cmdStart.Text.Equals(CMD_START) Then
            ' The status line shows the gap of the following column without moving the field; at
            ' the upper bound the current column is used.
            Dim iNextSignal As Integer = miNextSignal
            If miNextSignal < miArrIntervals.GetUpperBound(1) Then iNextSignal += 1
            lblStatus.Text = NEXT_SIGNAL_S1 & (miArrIntervals(I_INTERVAL, iNextSignal) * MSEC_TO_SEC).ToString & S1_SEC
        End If
        ' The first true case wins. When iMin and dSec are both zero, the text is just "0" with
        ' the seconds unit.
        Select Case True
            Case iMin = 0 : RemainMinutesText = s2
            Case dSec = 0 : RemainMinutesText = s1
            Case Else : RemainMinutesText = s1 & " " & s2
        End Select
    End Function

    ''' <summary>
    ''' Picks the word ending for the remaining series count by testing its digits against Like
    ''' masks. The order matters: a number matching MSK_1_1234 takes S1_SERIY before MSK_1 or
    ''' MSK_234 are tried, and zero shows LAST_SERIES instead of a number.
    ''' </summary>
    Private Function RemainSeriesText() As String
        Dim s1 As String = miRemainSeries.ToString
        Select Case True
            Case s1 Like CHR_0 : RemainSeriesText = LAST_SERIES
            Case s1 Like MSK_056789 : RemainSeriesText = s1 & S1_SERIY
            Case s1 Like MSK_1_1234 : RemainSeriesText = s1 & S1_SERIY
            Case s1 Like MSK_1 : RemainSeriesText = s1 & S1_SERIYA
            Case s1 Like MSK_234 : RemainSeriesText = s1 & S1_SERII
            Case Else : RemainSeriesText = s1 & S1_SERIY
        End Select

    End Function

    Private Sub SignalEnabled()
        With Me
            .btnColor1.Visible = .chkColor1.Checked
            .btnColor2.Visible = .chkColor2.Checked
            .nudClrDelFrom1.Enabled = .chkColor1.Checked
            .btnClrDelLER1.Enabled = .chkColor1.Checked
            .nudClrDelTo1.Enabled = .chkColor1.Checked
            .nudClrDelFrom2.Enabled = .chkColor2.Checked
            .btnClrDelLER2.Enabled = .chkColor2.Checked
            .nudClrDelTo2.Enabled = .chkColor2.Checked
            .nudClrDurFrom1.Enabled = .chkColor1.Checked
            .btnClrDurLER1.Enabled = .chkColor1.Checked
            .nudClrDurTo1.Enabled = .chkColor1.Checked
            .nudClrDurFrom2.Enabled = .chkColor2.Checked
            .btnClrDurLER2.Enabled = .chkColor2.Checked
            .nudClrDurTo2.Enabled = .chkColor2.Checked

            .lblColorDuration1.Visible = .chkColor1.Checked
            .lblColorDuration2.Visible = .chkColor2.Checked

            ' These Enabled values are replaced further down by the chkSound assignments, so the
            ' speaker key decides only visibility here.
            .btnSound1.Enabled = .btnSpk1.ImageKey.Equals(ACT_SPK)
            .btnSound2.Enabled = .btnSpk2.ImageKey.Equals(ACT_SPK)
            .nudSndDelFrom1.Enabled = .chkSound1.Checked
            .btnSndDelLER1.Enabled = .chkSound1.Checked
            .nudSndDelTo1.Enabled = .chkSound1.Checked
            .nudSndDelFrom2.Enabled = .chkSound2.Checked
            .btnSndDelLER2.Enabled = .chkSound2.Checked
            .nudSndDelTo2.Enabled = .chkSound2.Checked
            ' Sound duration can only be set when the system speaker (SYS_SPK) is chosen.
            .nudSndDurFrom1.Enabled = .chkSound1.Checked And .btnSpk1.ImageKey.Equals(SYS_SPK)
            .btnSndDurLER1.Enabled = .chkSound1.Checked And .btnSpk1.ImageKey.Equals(SYS_SPK)
            .nudSndDurTo1.Enabled = .chkSound1.Checked And .btnSpk1.ImageKey.Equals(SYS_SPK)
            .nudSndDurFrom2.Enabled = .chkSound2.Checked And .btnSpk2.ImageKey.Equals(SYS_SPK)
            .btnSndDurLER2.Enabled = .chkSound2.Checked And .btnSpk2.ImageKey.Equals(SYS_SPK)
            .nudSndDurTo2.Enabled = .chkSound2.Checked And .btnSpk2.ImageKey.Equals(SYS_SPK)

            .btnSpk1.Enabled = .chkSound1.Checked
            .btnSpk2.Enabled = .chkSound2.Checked

            .btnSound1.Enabled = .chkSound1.Checked
            .btnSound2.Enabled = .chkSound2.Checked

            .btnSound1.Visible = .btnSpk1.ImageKey.Equals(ACT_SPK)
            .btnSound2.Visible = .btnSpk2.ImageKey.Equals(ACT_SPK)

            .nudSysSpkTon1.Enabled = .chkSound1.Checked
            .nudSysSpkTon2.Enabled = .chkSound2.Checked
            .nudSysSpkTon1.Visible = .btnSpk1.ImageKey.Equals(SYS_SPK)
            .nudSysSpkTon2.Visible = .btnSpk2.ImageKey.Equals(SYS_SPK)
            ' Must come after the tone boxes are updated, because it reads their new Visible and
            ' Enabled states.
            .lblTon.Visible = (.nudSysSpkTon1.Visible And .nudSysSpkTon1.Enabled) Or (.nudSysSpkTon2.Visible And .nudSysSpkTon2.Enabled)
        End With

    End Sub
#Region "START"

    ''' <summary>
    ''' Returns a value between the two boxes. LINEAR moves from nudFrom toward nudTo as series are
    ''' used up, EQUALS returns nudFrom, and a missing button or any other text gives a random point
    ''' in the range. With start 10, remain 5 and values 2 to 6, LINEAR gives 2 + 4 × 0.5 = 4.
    ''' </summary>
    Private Function CountFromTo(nudFrom As NumericUpDown, nudTo As NumericUpDown,
                                 Optional ByVal btnLER As Button = Nothing) As Decimal
        Dim dVar As Decimal = Rnd()
        If Not btnLER Is Nothing Then
            Select Case btnLER.Text
                Case LINEAR : dVar = (miStartSeries - miRemainSeries) / miStartSeries
                    Select Case True
                        Case nudFrom.Value > nudTo.Value : CountFromTo = nudFrom.Value - (nudFrom.Value - nudTo.Value) * dVar
                        Case nudFrom.Value < nudTo.Value : CountFromTo = nudFrom.Value + (nudTo.Value - nudFrom.Value) * dVar
                        Case nudFrom.Value = nudTo.Value : CountFromTo = nudFrom.Value
                    End Select
                    Exit Function
                Case EQUALS : CountFromTo = nudFrom.Value
                    Exit Function
            End Select
        End If
        Select Case True
            ' When nudFrom is larger, the random result lies between nudTo and nudFrom.
            Case nudFrom.Value > nudTo.Value : CountFromTo = nudTo.Value + (nudFrom.Value - nudTo.Value) * dVar
            Case nudFrom.Value < nudTo.Value : CountFromTo = nudFrom.Value + (nudTo.Value - nudFrom.Value) * dVar
            Case nudFrom.Value = nudTo.Value : CountFromTo = nudFrom.Value
        End Select
    End Function

    Private Sub FillingIntervals(Optional ByVal bIntervalChange As Boolean = False)
        ' Pause and signal settings are in seconds and are converted to milliseconds. Each gap is
        ' the pause plus a random share of the signal time.
        Dim dIntervalPause As Decimal = nudIntervalPause.Value * SEC_TO_MSEC,
            dIntervalSignal As Decimal = nudIntervalSignal.Value * SEC_TO_MSEC, iIntervalMin As Int32
        Dim I As Integer = 0, iLastSignal As Integer = 0, iTotal_ms As Integer = 0
        Select Case True
            Case rbSignals.Checked
                If bIntervalChange Then
                    iLastSignal = miNextSignal
                Else
                    iLastSignal = CountFromTo(nudSignalsFrom, nudSignalsTo, btnSignalsLER)
                    ' The first dimension gets upper bound I_INTERVAL, so I_TIME must not exceed
                    ' it. Column 0 stays zero as the base for the running totals.
                    ReDim miArrIntervals(I_INTERVAL, iLastSignal)
                End If
                For I = 1 To iLastSignal
                    miArrIntervals(I_INTERVAL, I) = dIntervalPause +
                        dIntervalSignal * Rnd()
                    miArrIntervals(I_TIME, I) = miArrIntervals(I_TIME, I - 1) + miArrIntervals(I_INTERVAL, I)
                Next
                If Not bIntervalChange Then miNextSignal = I - 1

            Case rbMinutes.Checked

                iIntervalMin = dIntervalPause
                If bIntervalChange Then
                    iTotal_ms = miArrIntervals(I_TIME, miNextSignal)
                Else
                    iTotal_ms = CountFromTo(nudMinutesFrom, nudMinutesTo, btnMinutesLER) * MIN_TO_MSEC 'объём
                End If

                ' The most columns possible if every gap were only the pause. Assigning the
                ' quotient to an Integer rounds it: 10000 / 3000 gives 3.
                iLastSignal = iTotal_ms / iIntervalMin
                ReDim miArrIntervals(I_INTERVAL, iLastSignal)
                miArrIntervals(I_INTERVAL, 0) = 0
                miArrIntervals(I_TIME, 0) = 0
                ' Kept when no column passes the total, e.g. with no signal time every gap is the pause.
                miNextSignal = iLastSignal
                For I = 1 To iLastSignal
                    miArrIntervals(I_INTERVAL, I) = dIntervalPause +
                        dIntervalSignal * Rnd()
                    miArrIntervals(I_TIME, I) = miArrIntervals(I_TIME, I - 1) + miArrIntervals(I_INTERVAL, I)
                    ' The first column that passes the total is dropped. The column before it is
                    ' set to the total exactly and becomes the last column. For example, times
                    ' 4000, 7500 and 11700 against 10000 leave columns 0–2, with column 2 holding
                    ' 10000.
                    If miArrIntervals(I_TIME, I) > iTotal_ms Then
                        miNextSignal = I - 1
                        miArrIntervals(I_TIME, miNextSignal) = iTotal_ms
                        ' ReDim Preserve may only resize the last dimension, which is the column
                        ' index here.
                        ReDim Preserve miArrIntervals(I_INTERVAL, miNextSignal)
                        Exit For
                    End If
                Next
        End Select

        ' Runs in both modes after the array and miNextSignal are final.
        RemainTexts()
    End Sub
#End Region

    Private Sub MaximumsCorrection()
        MaximumCorrection(nudClrDelFrom1) : MaximumCorrection(nudClrDelTo1)
        MaximumCorrection(nudClrDelFrom2) : MaximumCorrection(nudClrDelTo2)
        MaximumCorrection(nudClrDurFrom1) : MaximumCorrection(nudClrDurTo1)
        MaximumCorrection(nudClrDurFrom2) : MaximumCorrection(nudClrDurTo2)
        MaximumCorrection(nudSndDelFrom1) : MaximumCorrection(nudSndDelFrom2)
        MaximumCorrection(nudSndDelTo1) : MaximumCorrection(nudSndDelTo2)
        MaximumCorrection(nudSndDurFrom1) : MaximumCorrection(nudSndDurTo1)
        MaximumCorrection(nudSndDurFrom2) : MaximumCorrection(nudSndDurTo2)
    End Sub

    ''' <summary>
    ''' Caps the box at the current pause in seconds. The value is lowered before Maximum changes,
    ''' and Maximum is always set to the pause, so a longer pause raises the cap again.
    ''' </summary>
    Private Sub MaximumCorrection(ByVal oNumericUpDown As NumericUpDown)
        Dim dPause As Decimal = nudIntervalPause.Value
        With oNumericUpDown
            If dPause < .Maximum And dPause < .Value Then .Value = dPause
            .Maximum = dPause
        End With
    End Sub

    ''' <summary>
    ''' Gives the window placement for saving: the state name when maximized or minimized, otherwise
    ''' left, top, width and height separated by CHR_COMMA.
    ''' </summary>
    Private Function MainWinLocSize() As String
        Select Case Me.WindowState
            Case FormWindowState.Maximized : MainWinLocSize = FormWindowState.Maximized.ToString
            Case FormWindowState.Minimized : MainWinLocSize = FormWindowState.Minimized.ToString
            Case Else
                MainWinLocSize = Me.Left.ToString & CHR_COMMA & Me.Top.ToString & CHR_COMMA &
                    Me.Width.ToString & CHR_COMMA & Me.Height.ToString
        End Select
    End Function

    ''' <summary>
    ''' Each box passes its partner to NudValueChanged. The value is not saved while the form is
    ''' loading, and afterwards it is stored in the SETTINGS section under the box's Tag.
    ''' </summary>
    Private Sub nudVar_ValueChanged(sender As Object, e As EventArgs) Handles nudVarTo.ValueChanged, nudVarFrom.ValueChanged
        Dim oNUD As NumericUpDown = CType(sender, NumericUpDown)
        Select Case True
            Case oNUD Is nudVarFrom : Me.NudValueChanged(oNUD, nudVarTo, btnVarsLER, "", "")
            Case oNUD Is nudVarTo : Me.NudValueChanged(oNUD, nudVarFrom, btnVarsLER, "", "")
        End Select
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        SetINI(oNUD.Tag, oNUD.Value.ToString, SETTINGS)
    End Sub

    Private Sub lblRemainSignals_Click(sender As Object, e As EventArgs) Handles lblRemainSignals.Click

    End Sub

End Class
