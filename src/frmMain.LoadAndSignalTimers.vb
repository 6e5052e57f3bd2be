' Loads the main window's saved settings from the INI file into its controls at startup, and saves
' the last variant and the window placement as they change. It also runs each signal with a chain
' of timers. tmrSignal ticks once per signal, sets the time scale and start time, and starts the
' sound and color delay timers. Each delay tick then starts a duration timer or a sound, and the
' color duration ticks restore the previous color. SignalLabelStart and SignalLabelEnd turn
' millisecond times into label widths and texts on frmSignal, using gdSignalUnit_ms and
' giSignalStart_ms, so they rely on tmrSignal_Tick having run for the current signal.
Option Explicit On

Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Load reads this value back under KEY_LAST_VAR when cbVar is empty at startup.
        SetINI(KEY_LAST_VAR, cbVar.Text, SETTINGS)
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' frmMain_Resize exits while mbLoad is True, so setting Left, Top, Width and Height below
        ' does not write a half-restored placement back to the INI.
        mbLoad = True
        msAppName = Application.ProductName
        msAppPath = Application.StartupPath
        Dim arrV() As String = Split(Application.ProductVersion, CHR_POINT)
        ' The title uses only the first two version parts, with the second padded to two digits,
        ' so version 3.7.x.x shows "3" then CHR_POINT then "07".
        TI = msAppName & S1 & arrV(0) & CHR_POINT & Format(CInt(arrV(1)), "00")
        Me.Text = TI
        gsImagesPath = System.IO.Path.Combine(msAppPath, IMAGES)
        gsSoundsPath = System.IO.Path.Combine(msAppPath, SOUNDS)
        gffnINI = msAppPath & B_S & LANNERA_INI
        With My.Application.Info
            lblCopyRight.Text = String.Format("Версия файла {0}", .Version.ToString) & S5 & .Copyright
        End With

        ' The stored value is either a FormWindowState name or four comma-separated numbers. The
        ' default "0" splits into one part, matches neither case and leaves the designer
        ' placement.
        Dim sWindowLocationAndSize As String = GetINI(KEY_WIN_LOC_SIZE, "0", SETTINGS)
        Select Case sWindowLocationAndSize
            Case Windows.Forms.FormWindowState.Minimized.ToString
                Me.WindowState = FormWindowState.Minimized
            Case Windows.Forms.FormWindowState.Maximized.ToString
                Me.WindowState = FormWindowState.Maximized
            Case Else
                Try
                    Dim aPosSize() As String = Split(sWindowLocationAndSize, CHR_COMMA)
                    ' Any other count leaves the placement as it is. A non-numeric part makes CInt
                    ' throw and the form falls back to Normal, but the assignments made before the
                    ' failing one stay applied.
                    If aPosSize.Length = 4 Then
                        Me.Left = CInt(aPosSize(0))
                        Me.Top = CInt(aPosSize(1))
                        Me.Width = CInt(aPosSize(2))
                        Me.Height = CInt(aPosSize(3))
                    End If
                Catch ex As Exception
                    Me.WindowState = Windows.Forms.FormWindowState.Normal
                End Try
        End Select

        ' Flags are stored as "1" or "0", and any other text reads as unchecked.
        chkContinueExercises.Checked = GetINI(KEY_CONTINUE_EXERCISES, "0", SETTINGS).Equals("1")
        btnVarsLER.Text = GetINI(KEY_VARS_LER, EQUALS, SETTINGS)
        nudVarFrom.Tag = KEY_VAR_FROM
        nudVarTo.Tag = KEY_VAR_TO
        Try
            ' GetINI returns text, which is converted implicitly. Text that is not a number, or a
            ' value outside the control's Minimum..Maximum, throws and falls back to 1.
            nudVarFrom.Value = GetINI(CStr(nudVarFrom.Tag), STR_1, SETTINGS)
        Catch ex As Exception
            nudVarFrom.Value = 1
        End Try
        Try
            nudVarTo.Value = GetINI(CStr(nudVarTo.Tag), STR_1, SETTINGS)
        Catch ex As Exception
            nudVarTo.Value = 1
        End Try
        ' The variant is read from the INI only when cbVar is still empty, and empty stored text
        ' falls back to the lower bound of the range.
        If cbVar.Text.Length = 0 Then
            Try
                cbVar.Text = GetINI(KEY_LAST_VAR, nudVarFrom.Value.ToString, SETTINGS)
                If cbVar.Text.Length = 0 Then cbVar.Text = nudVarFrom.Value.ToString
            Catch ex As Exception
                cbVar.Text = STR_1
            End Try
        End If
        If Not chkContinueExercises.Checked Then
            ' When exercises do not continue and btnVarsLER shows EQUALS, both bounds are set to
            ' the current variant, so cbVar must hold a number here.
            If btnVarsLER.Text.Equals(EQUALS) Then
                nudVarFrom.Value = CDec(cbVar.Text)
                nudVarTo.Value = nudVarFrom.Value
            End If
        End If

        ' Each LER button keeps its state as its Text, with EQUALS as the default. TimerStart and
        ' SoundStart receive these buttons together with their From/To pair.
        btnClrDelLER1.Text = GetINI(KEY_CLR_DEL_LER_1, EQUALS, "")
        btnClrDelLER2.Text = GetINI(KEY_CLR_DEL_LER_2, EQUALS, "")
        btnClrDurLER1.Text = GetINI(KEY_CLR_DUR_LER_1, EQUALS, "")
        btnClrDurLER2.Text = GetINI(KEY_CLR_DUR_LER_2, EQUALS, "")
        btnSndDelLER1.Text = GetINI(KEY_SND_DEL_LER_1, EQUALS, "")
        btnSndDelLER2.Text = GetINI(KEY_SND_DEL_LER_2, EQUALS, "")
        btnSndDurLER1.Text = GetINI(KEY_SND_DUR_LER_1, EQUALS, "")
        btnSndDurLER2.Text = GetINI(KEY_SND_DUR_LER_2, EQUALS, "")
        btnSignalsLER.Text = GetINI(KEY_SIGNALS_LER, EQUALS, "")
        btnMinutesLER.Text = GetINI(KEY_MINUTES_LER, EQUALS, "")
        btnSeriesLER.Text = GetINI(KEY_SERIES_LER, EQUALS, "")

        ' Seeds Rnd from the system timer, so the random values drawn later differ between runs.
        Randomize()

        ' The first index selects the I_TIME or I_INTERVAL row and the second index selects a
        ' signal. This leaves one zeroed column until FillingIntervals rebuilds the array at the
        ' end of Load.
        ReDim miArrIntervals(I_INTERVAL, 0)
        miArrIntervals(I_TIME, 0) = 0
        miArrIntervals(I_INTERVAL, 0) = 0

        rbSignalFlash.Checked = GetINI(KEY_SIGNAL_FLASH, "0", "").Equals("1")
        rbSignalSize.Checked = GetINI(KEY_SIGNAL_SIZE, "1", "").Equals("1")
        chkImage.Tag = GetINI(KEY_IMAGE_NAME, IMAGE_NAME_DEF, "")
        chkImage.Checked = GetINI(KEY_SIGNAL_IMAGE, "1", "").Equals("1")

        Try
            nudSizeFrom.Value = GetINI(KEY_SIZE_FROM, STR_70, "")
        Catch ex As Exception
            nudSizeFrom.Value = 70
        End Try
        Try
            nudSizeTo.Value = GetINI(KEY_SIZE_TO, STR_90, "")
        Catch ex As Exception
            nudSizeTo.Value = 90
        End Try

        chkColor1.Checked = GetINI(KEY_COLOR_SIGNAL_1, "1", "").Equals("1")
        chkColor2.Checked = GetINI(KEY_COLOR_SIGNAL_2, "0", "").Equals("1")
        chkSound1.Checked = GetINI(KEY_SOUND_SIGNAL_1, "1", "").Equals("1")
        chkSound2.Checked = GetINI(KEY_SOUND_SIGNAL_2, "0", "").Equals("1")
        btnColor1.Tag = KEY_SIGNAL_COLOR_1
        Try
            ' The color is stored as an ARGB integer in text form. Text that cannot be converted
            ' makes FromArgb fail, and the default is then used as a named color.
            btnColor1.BackColor = Color.FromArgb(GetINI(CStr(btnColor1.Tag), COLOR_SIGNAL_DEF, ""))
        Catch ex As Exception
            btnColor1.BackColor = Color.FromName(COLOR_SIGNAL_DEF)
        End Try
        btnColor2.Tag = KEY_SIGNAL_COLOR_2
        Try
            btnColor2.BackColor = Color.FromArgb(GetINI(CStr(btnColor2.Tag), COLOR_SIGNAL_DEF, ""))
        Catch ex As Exception
            btnColor2.BackColor = Color.FromName(COLOR_SIGNAL_DEF)
        End Try
        ' Runs only once both signal button colors are set.
        PanelSubRegsColors()
        btnWindowColor.Tag = KEY_WINDOW_COLOR
        Try
            btnWindowColor.BackColor = Color.FromArgb(GetINI(CStr(btnWindowColor.Tag), COLOR_SIGNAL_DEF, ""))
        Catch ex As Exception
            btnWindowColor.BackColor = Color.FromName(COLOR_WINDOW_DEF)
        End Try
        ' Applies the window color, the same state the color duration ticks return to when neither
        ' color is still shown.
        SubRegsSignal(btnWindowColor)
        ' ImageKey holds SYS_SPK or another key. The sound delay ticks compare it with SYS_SPK to
        ' decide whether the sound's duration is drawn at once.
        btnSpk1.ImageKey = GetINI(KEY_SPK_1, SYS_SPK, "")
        btnSpk2.ImageKey = GetINI(KEY_SPK_2, SYS_SPK, "")
        NudGetINI(nudSysSpkTon1, KEY_SYS_SPK_TON_1, STR_440)
        NudGetINI(nudSysSpkTon2, KEY_SYS_SPK_TON_2, STR_440)

        ' Tag holds a sound file name without extension, and the sound delay ticks append EXT_WAV
        ' to it.
        btnSound1.Tag = GetINI(KEY_SOUND_1_FILE_NAME, SOUND_1_DEF, SETTINGS)
        btnSound2.Tag = GetINI(KEY_SOUND_2_FILE_NAME, SOUND_2_DEF, SETTINGS)
        PanelSubRegsImages()

        Try
            nudIntervalPause.Value = GetINI(KEY_INTERVAL_SILENCE, KEY_INTERVAL_SILENCE_DEF, "")
        Catch ex As Exception
            nudIntervalPause.Value = 1
        End Try
        Try
            nudIntervalSignal.Value = GetINI(KEY_INTERVAL_SIGNAL, KEY_INTERVAL_SIGNAL_DEF, "")
        Catch ex As Exception
            nudIntervalSignal.Value = 1
        End Try
        ' Called only after both interval controls hold their values.
        MaximumsCorrection()

        NudGetINI(nudClrDelFrom1, KEY_CLR_DEL_FROM_1, "0")
        NudGetINI(nudClrDelTo1, KEY_CLR_DEL_TO_1, STR_05)
        NudGetINI(nudClrDelFrom2, KEY_CLR_DEL_FROM_2, "0")
        NudGetINI(nudClrDelTo2, KEY_CLR_DEL_TO_2, STR_05)
        NudGetINI(nudClrDurFrom1, KEY_CLR_DUR_FROM_1, STR_04)
        NudGetINI(nudClrDurTo1, KEY_CLR_DUR_TO_1, STR_04)
        NudGetINI(nudClrDurFrom2, KEY_CLR_DUR_FROM_2, STR_04)
        NudGetINI(nudClrDurTo2, KEY_CLR_DUR_TO_2, STR_04)

        NudGetINI(nudSndDelFrom1, KEY_SND_DEL_FROM_1, STR_03)
        NudGetINI(nudSndDelTo1, KEY_SND_DEL_TO_1, STR_03)
        NudGetINI(nudSndDelFrom2, KEY_SND_DEL_FROM_2, STR_03)
        NudGetINI(nudSndDelTo2, KEY_SND_DEL_TO_2, STR_03)
        NudGetINI(nudSndDurFrom1, KEY_SND_DUR_FROM_1, STR_01)
        NudGetINI(nudSndDurTo1, KEY_SND_DUR_TO_1, STR_01)
        NudGetINI(nudSndDurFrom2, KEY_SND_DUR_FROM_2, STR_01)
        NudGetINI(nudSndDurTo2, KEY_SND_DUR_TO_2, STR_01)
        ' Runs after every color and sound control has been loaded.
        SignalEnabled()
        ' An unknown stored value falls back to region 2, the same as the default.
        Select Case GetINI(KEY_WINDOW_REGION, "2", "")
            Case "1" : rbReg1.Checked = True
            Case "2" : rbReg2.Checked = True
            Case "3" : rbReg3.Checked = True
            Case "4" : rbReg4.Checked = True
            Case Else : rbReg2.Checked = True
        End Select
        EndMessage("")
        rbSignals.Checked = GetINI(KEY_SIGNALS, "1", "").Equals("1")
        rbMinutes.Checked = GetINI(KEY_MINUTES, "", "").Equals("1")
        ' Guarantees that one mode is selected even when neither flag was stored as "1".
        If Not rbSignals.Checked And Not rbMinutes.Checked Then rbSignals.Checked = True

        NudGetINI(nudSeriesFrom, KEY_SERIES_FROM, "5")
        NudGetINI(nudSeriesTo, KEY_SERIES_TO, "5")
        ' The series count is taken from the From/To range after both bounds are loaded, and
        ' miStartSeries keeps the starting value.
        miRemainSeries = CountFromTo(nudSeriesFrom, nudSeriesTo, Nothing)
        miStartSeries = miRemainSeries
        NudGetINI(nudSignalsFrom, KEY_SIGNALS_FROM, STR_10)
        NudGetINI(nudSignalsTo, KEY_SIGNALS_TO, STR_10)
        NudGetINI(nudMinutesFrom, KEY_MINUTES_FROM, STR_1)
        NudGetINI(nudMinutesTo, KEY_MINUTES_TO, STR_1)

        ' Builds the interval table only after every range it may read has been loaded.
        FillingIntervals(False)
        lblStatus.Text = ""
        ' From here on, Move and Resize save the window placement.
        mbLoad = False
    End Sub

    Private Sub frmMain_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' Moving the window saves the placement through the same path as resizing.
        frmMain_Resize(Nothing, Nothing)
    End Sub

    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Nothing is saved during Load or while the form is hidden.
        If mbLoad Or Not Me.Visible Then Exit Sub
        WindowSubRegsSignals()
        SetINI(KEY_WIN_LOC_SIZE, MainWinLocSize, SETTINGS)
    End Sub

    ''' <summary>
    ''' Tag keeps the INI key next to the control. In the fallback, sDefault itself must be numeric
    ''' and within the control's range, or CDec or the assignment throws outside the Try.
    ''' </summary>
    Private Sub NudGetINI(nud As NumericUpDown, sKey As String, sDefault As String)
        nud.Tag = sKey
        Try
            nud.Value = GetINI(CStr(nud.Tag), sDefault, "")
        Catch ex As Exception
            nud.Value = CDec(sDefault)
        End Try
    End Sub

    Private Sub mnuFileExit_Click(sender As Object, e As EventArgs) Handles mnuFileExit.Click
        Application.Exit()
    End Sub

    Private Sub mnuCmdStart_Click(sender As Object, e As EventArgs) Handles mnuCmdStart.Click
        ' The menu reuses the button handler and passes the button as the sender.
        cmdStart_Click(cmdStart, Nothing)
    End Sub

    Private Sub mnuCmdStop_Click(sender As Object, e As EventArgs) Handles mnuCmdStop.Click
        cmdStop_Click(cmdStop, Nothing)
    End Sub

    Private Sub mnuShowSignal_Click(sender As Object, e As EventArgs) Handles mnuShowSignal.Click
        ' An exception while checking visibility is swallowed, so the code falls through to
        ' showing the form. A visible frmSignal is closed instead, which makes this item a toggle.
        Try
            If frmSignal.Visible Then
                frmSignal.Close()
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Try
            ' If Show with frmMain as owner throws, the form is made visible without an owner.
            frmSignal.Show(Me)
        Catch ex As Exception
            frmSignal.Visible = True
        End Try
        frmSignal.TopLevel = True
    End Sub

    Private Sub mnuSetts_Click(sender As Object, e As EventArgs) Handles mnuSetts.Click
        frmSetts.ShowDialog()
    End Sub

    Private Sub tmrSignal_Tick(sender As Object, e As EventArgs) Handles tmrSignal.Tick

        ' miNextSignal counts down, so intervals are used from the highest column toward 1. The
        ' tick after column 1 has been used stops at 0, so column 0 is never read here.
        tmrSignal.Interval = miArrIntervals(I_INTERVAL, miNextSignal)
        frmSignal.lblSignal.Text = (tmrSignal.Interval * MSEC_TO_SEC).ToString

        ' Milliseconds per pixel of lblSignalVar across one pause plus one signal. If SEC_TO_MSEC
        ' is 1000, 1 s + 1 s over a 400 px label gives 2000/400 = 5 ms per pixel.
        gdSignalUnit_ms = (nudIntervalPause.Value + nudIntervalSignal.Value) * SEC_TO_MSEC / frmSignal.lblSignalVar.Width
        giSignalStart_ms = Now_Milliseconds()
        ' Passing now minus the interval as the start makes lblSignal as wide as the interval in
        ' pixels. For example, 2000 ms at 5 ms/px gives 400 px.
        SignalLabelEnd(frmSignal.lblSignal, giSignalStart_ms - tmrSignal.Interval, Nothing, Nothing)
        miNextSignal = miNextSignal - 1
        RemainTexts()

        ' Starts the delay timers for the sounds and colors. Their ticks then start the matching
        ' duration timers or sounds.
        TimerStart(chkSound1, nudSndDelFrom1, tmrSoundDelay1, Nothing, nudSndDelTo1, btnSndDelLER1)
        TimerStart(chkSound2, nudSndDelFrom2, tmrSoundDelay2, Nothing, nudSndDelTo2, btnSndDelLER2)
        TimerStart(chkColor1, nudClrDelFrom1, tmrColorDelay1, Nothing, nudClrDelTo1, btnClrDelLER1)
        TimerStart(chkColor2, nudClrDelFrom2, tmrColorDelay2, Nothing, nudClrDelTo2, btnClrDelLER2)
        ' After the last signal, tmrSignalStop fires one interval later so the final signal gets
        ' its full time, and tmrSignal stops.
        If miNextSignal = 0 Then
            tmrSignalStop.Interval = tmrSignal.Interval
            tmrSignalStop.Enabled = True
            tmrSignal.Enabled = False
            lblStatus.Text = ""
        End If
    End Sub

    Private Function Now_Milliseconds() As Integer
        ' Milliseconds since midnight from one reading of the clock, so a signal that runs over a
        ' full hour keeps counting up. At 12:34:56.789 it gives 45,296,789.
        Return CInt(Now.TimeOfDay.TotalMilliseconds)
    End Function

    ''' <summary>
    ''' When color 1 ends while color 2 is still on, color 2 stays visible. The end time goes into
    ''' lblBetweenClr.Tag, which SignalLabelStart reads when color 2 starts. tmrFromTo, enabled when
    ''' color 1 started, is stopped here.
    ''' </summary>
    Private Sub tmrColorDuration1_Tick(sender As Object, e As EventArgs) Handles tmrColorDuration1.Tick
        If tmrColorDuration2.Enabled Then
            SubRegsSignal(btnColor2)
        Else
            SubRegsSignal(btnWindowColor)
        End If
        SignalLabelEnd(frmSignal.lblClrDur1, miColor1Start_ms, frmSignal.lblBetweenClr, Nothing)
        tmrColorDuration1.Enabled = False
        tmrFromTo.Enabled = False
    End Sub

    ''' <summary>
    ''' No lblBetween is passed because the gap is measured only from the end of color 1 to the
    ''' start of color 2.
    ''' </summary>
    Private Sub tmrColorDuration2_Tick(sender As Object, e As EventArgs) Handles tmrColorDuration2.Tick
        If tmrColorDuration1.Enabled Then
            SubRegsSignal(btnColor1)
        Else
            SubRegsSignal(btnWindowColor)
        End If
        SignalLabelEnd(frmSignal.lblClrDur2, miColor2Start_ms, Nothing, Nothing)
        tmrColorDuration2.Enabled = False
    End Sub

    Private Sub tmrColorDelay1_Tick(sender As Object, e As EventArgs) Handles tmrColorDelay1.Tick
        ' tmrFromTo runs only while color 1 is on, and its Tag takes TimerStart's return value.
        tmrFromTo.Enabled = True
        miColor1Start_ms = SignalLabelStart(frmSignal.lblClrDel1, frmSignal.lblClrDur1, Nothing)
        tmrFromTo.Tag = TimerStart(chkColor1, nudClrDurFrom1, tmrColorDuration1, btnColor1, nudClrDurTo1, btnClrDurLER1)
        tmrColorDelay1.Enabled = False
        lblColorDuration1.Text = "0"
    End Sub

    Private Sub tmrColorDelay2_Tick(sender As Object, e As EventArgs) Handles tmrColorDelay2.Tick
        ' Passing lblBetweenClr draws the gap after color 1's end, or 1 px when the two overlap.
        miColor2Start_ms = SignalLabelStart(frmSignal.lblClrDel2, frmSignal.lblClrDur2, frmSignal.lblBetweenClr)
        TimerStart(chkColor2, nudClrDurFrom2, tmrColorDuration2, btnColor2, nudClrDurTo2, btnClrDurLER2)
        tmrColorDelay2.Enabled = False
        lblColorDuration2.Text = "0"
    End Sub

    Private Sub tmrSoundDelay1_Tick(sender As Object, e As EventArgs) Handles tmrSoundDelay1.Tick
        miSound1Start_ms = SignalLabelStart(frmSignal.lblSndDel1, frmSignal.lblSndDur1, Nothing)
        ' Tag is an Object, so + concatenates it with EXT_WAV. The default name with the extension
        ' is passed as well.
        SoundStart(btnSpk1, nudSysSpkTon1, nudSndDurFrom1, nudSndDurTo1, btnSndDurLER1, btnSound1.Tag + EXT_WAV, SOUND_1_DEF & EXT_WAV)
        tmrSoundDelay1.Enabled = False
        ' The duration is drawn here only for the system speaker. Other sounds do not draw it in
        ' this handler.
        If btnSpk1.ImageKey.Equals(SYS_SPK) Then SignalLabelEnd(frmSignal.lblSndDur1, miSound1Start_ms, frmSignal.lblBetweenSnd, Nothing)
    End Sub

    Private Sub tmrSoundDelay2_Tick(sender As Object, e As EventArgs) Handles tmrSoundDelay2.Tick
        miSound2Start_ms = SignalLabelStart(frmSignal.lblSndDel2, frmSignal.lblSndDur2, frmSignal.lblBetweenSnd)
        SoundStart(btnSpk2, nudSysSpkTon2, nudSndDurFrom2, nudSndDurTo2, btnSndDurLER2, btnSound2.Tag + EXT_WAV, SOUND_2_DEF & EXT_WAV)
        tmrSoundDelay2.Enabled = False
        ' As for sound 1, the duration bar is closed here only when the system speaker is used.
        If btnSpk2.ImageKey.Equals(SYS_SPK) Then SignalLabelEnd(frmSignal.lblSndDur2, miSound2Start_ms, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Draws the delay from the signal's start and places a 1 px duration bar at that point. It
    ''' returns the current time, which the caller keeps and later passes to SignalLabelEnd.
    ''' </summary>
    Private Function SignalLabelStart(lblDelay As Label, lblDuration As Label, Optional lblBetween As Label = Nothing) As Integer
        Dim iNow_ms As Integer = Now_Milliseconds()
        Dim iLabelStart_ms As Integer
        With lblDelay
            ' With 5 ms/px, a start 600 ms after the signal gives 120 px. The text is seconds with
            ' two decimals, "0.60" if MSEC_TO_SEC is 0.001.
            .Width = CInt((iNow_ms - giSignalStart_ms) / gdSignalUnit_ms)
            .Text = Format((iNow_ms - giSignalStart_ms) * MSEC_TO_SEC, "0.00")
            .Refresh()
        End With
        With lblDuration
            ' The bar begins at lblSignal's left edge plus the delay in pixels, so both bars share
            ' lblSignal's time scale.
            .Left = CInt(frmSignal.lblSignal.Left + (iNow_ms - giSignalStart_ms) / gdSignalUnit_ms)
            .Width = 1
            .Refresh()
        End With
        ' lblBetween.Tag holds the end time of the first signal, set by SignalLabelEnd. A gap is
        ' drawn only if the first signal ended in this signal, before this one starts; an end time
        ' from an earlier signal, or none yet, means they overlap. When they overlap, the label
        ' shrinks to 1 px with no text.
        If Not lblBetween Is Nothing Then
            iLabelStart_ms = CInt(lblBetween.Tag)
            With lblBetween
                If iLabelStart_ms >= giSignalStart_ms Then
                    ' For example, a first signal that ended 300 ms before this start gives 60 px
                    ' at 5 ms/px.
                    .Width = CInt((iNow_ms - iLabelStart_ms) / gdSignalUnit_ms)
                    .Text = Format((iNow_ms - iLabelStart_ms) * MSEC_TO_SEC, "0.00")
                Else
                    .Width = 1
                    .Text = ""
                End If
                .Refresh()
            End With
        End If
        Return iNow_ms
    End Function

    ''' <summary>
    ''' Widens the duration bar from iStart_ms to now using the same scale. When lblBetween is
    ''' given, it is moved to the bar's right edge and stamped with the end time for
    ''' SignalLabelStart.
    ''' </summary>
    Private Sub SignalLabelEnd(lblDuration As Label, iStart_ms As Integer, Optional lblBetween As Label = Nothing, Optional lblDelay As Label = Nothing)
        Dim iNow_ms As Integer = Now_Milliseconds()
        With lblDuration
            .Width = CInt((iNow_ms - iStart_ms) / gdSignalUnit_ms)
            .Text = Format((iNow_ms - iStart_ms) * MSEC_TO_SEC, "0.00")
            .Refresh()
        End With
        If Not lblBetween Is Nothing Then
            With lblBetween
                .Left = lblDuration.Left + lblDuration.Width
                ' The gap check in SignalLabelStart compares this stamp with giSignalStart_ms to
                ' tell whether the end belongs to the current signal.
                .Tag = iNow_ms
                .Refresh()
            End With
        End If
    End Sub
End Class
