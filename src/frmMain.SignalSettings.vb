' Handles the signal-settings controls of the main form and the sound and messages at the end of a
' series or exercise. Most handlers first refresh dependent UI (tooltips, visibility, enabled
' state, preview panels) and then persist the changed value with SetINI, but only once
' IsFormLoad(Me, mbLoad) returns False. Sound has two paths chosen by a speaker button's ImageKey:
' SYS_SPK uses the system-speaker helpers, while ACT_SPK plays WAV files from gsSoundsPath with
' fallbacks. Each from/to NumericUpDown pair shares a button whose Text decides whether the "to"
' value mirrors "from".
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plays one signal sound in the mode shown by btnSpk.ImageKey; an ImageKey other than SYS_SPK
    ''' or ACT_SPK plays nothing.
    ''' </summary>
    Private Sub SoundStart(ByVal btnSpk As System.Windows.Forms.Button, ByVal nudSysSpkTon As System.Windows.Forms.NumericUpDown, ByVal nudSndDurFrom As System.Windows.Forms.NumericUpDown, ByVal nudSndDurTo As System.Windows.Forms.NumericUpDown, ByVal btnLER As System.Windows.Forms.Button, ByVal fnPlay As String, ByVal fnPlayDef As String)
        Dim SoundDuration As Decimal
        Select Case btnSpk.ImageKey
            Case SYS_SPK
                ' The duration comes from CountFromTo over the from/to pair and btnLER, so a zero
                ' or negative result skips the beep entirely.
                SoundDuration = CountFromTo(nudSndDurFrom, nudSndDurTo, btnLER)
                If SoundDuration > 0 Then
                    ' The tone is passed straight through, and the duration is scaled by
                    ' SEC_TO_MSEC before the beep call.
                    SystemConsoleBeep(nudSysSpkTon.Value, SoundDuration * SEC_TO_MSEC)
                End If
            Case ACT_SPK
                Try
                    ' Background mode returns without waiting for playback, so only a failure to
                    ' start the sound (for example a missing file) reaches the Catch and moves on
                    ' to the default file fnPlayDef.
                    My.Computer.Audio.Play(gsSoundsPath & B_S & fnPlay, AudioPlayMode.Background)
                Catch exp1 As Exception
                    Try
                        My.Computer.Audio.Play(gsSoundsPath & B_S & fnPlayDef, AudioPlayMode.Background)
                    Catch exp2 As Exception
                        Try
                            ' If both files fail, the Windows beep sound is tried, and
                            ' Console.Beep is the last resort, so some sound is always attempted.
                            System.Media.SystemSounds.Beep.Play()
                        Catch exp3 As Exception
                            System.Console.Beep()
                        End Try
                    End Try
                End Try
        End Select
    End Sub

    Private Sub btnSound1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSound1.Click
        ' GetFileName returns "" on cancel, so the Tag and the INI entry keep their previous value
        ' in that case.
        Dim sFilePath As String = GetFileName(FILTER_WAV, btnSound1.Tag, gsSoundsPath)
        If sFilePath.Length = 0 Then Exit Sub
        ' Only the bare name is kept in the Tag and persisted, so the extension of the chosen file
        ' is dropped.
        btnSound1.Tag = System.IO.Path.GetFileNameWithoutExtension(sFilePath)
        SetINI(KEY_SOUND_1_FILE_NAME, btnSound1.Tag, SETTINGS)
    End Sub

    Private Sub btnSound2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSound2.Click
        Dim sFilePath As String = GetFileName(FILTER_WAV, btnSound2.Tag, gsSoundsPath)
        If sFilePath.Length = 0 Then Exit Sub
        btnSound2.Tag = System.IO.Path.GetFileNameWithoutExtension(sFilePath)
        SetINI(KEY_SOUND_2_FILE_NAME, btnSound2.Tag, SETTINGS)
    End Sub

    ''' <summary>
    ''' Shows the shared open-file dialog preset with a filter, a default name and a start folder,
    ''' and returns just the file-name part of the selection or "" when cancelled.
    ''' </summary>
    Public Function GetFileName(ByVal sFilter As String, ByVal fn As String, ByVal sInitDir As String) As String
        ' A start folder that does not exist falls back to the application's startup folder rather
        ' than leaving the dialog's previous folder.
        If System.IO.Directory.Exists(sInitDir) Then
            ofdGetFileName.InitialDirectory = sInitDir
        Else
            ofdGetFileName.InitialDirectory = Application.StartupPath
        End If
        ofdGetFileName.FileName = fn
        ofdGetFileName.Filter = sFilter
        ' Any dialog result other than Cancel counts as acceptance, and the folder part of the
        ' chosen path is dropped, so only the name reaches callers.
        If ofdGetFileName.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            Return System.IO.Path.GetFileName(ofdGetFileName.FileName)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Fires once per finished series. When miRemainSeries is 0 the whole exercise ends, otherwise
    ''' only the series. Either way the timer is disabled and cmdStop_Click runs at the end.
    ''' </summary>
    Private Sub tmrSignalStop_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSignalStop.Tick
        Dim sVar As String
        If miRemainSeries = 0 Then
            frmSignal.FormSignalInitialise()
            EndMessage(END_OF_EXERCISE)
            Select Case btnSpk1.ImageKey
                Case SYS_SPK
                    SystemSpeakerStopPlay()
                Case ACT_SPK
                    Try
                        ' WaitToComplete blocks this handler until the end sound finishes, so
                        ' END_OF_EXERCISE stays visible during playback. The file name is read
                        ' from the INI (default SOUND_END_DEF) with EXT_WAV appended, and any
                        ' playback error falls back to the system-speaker melody.
                        My.Computer.Audio.Play(gsSoundsPath & B_S & GetINI(KEY_SOUND_END_FILE_NAME, SOUND_END_DEF, SETTINGS) & EXT_WAV, AudioPlayMode.WaitToComplete)
                    Catch exp1 As Exception
                        SystemSpeakerStopPlay()
                    End Try
            End Select
            ' Завершение упражнений
            If chkContinueExercises.Checked Then
                ' The next variant is drawn with CountFromTo and no equality button. CInt rounds
                ' the Decimal to even at halves, so 3.5 becomes "4" and 2.5 becomes "2".
                sVar = CInt(CountFromTo(nudVarFrom, nudVarTo, Nothing)).ToString
                ' Assigning the same Text would not change the selection, so the change handler is
                ' called directly to start the same variant again.
                If cbVar.Text.Equals(sVar) Then
                    cbVar_SelectedIndexChanged(Nothing, Nothing)
                Else
                    cbVar.Text = sVar
                End If
            End If
            ' The end message is cleared only after the end sound has finished and the next
            ' variant has been set up.
            EndMessage("")
        Else
            EndMessage(END_OF_SERIES)
            Select Case btnSpk1.ImageKey
                Case SYS_SPK
                    SystemSpeakerSeriesPlay()
                Case ACT_SPK
                    Try
                        ' Same blocking playback as the end sound, using the series sound name
                        ' from the INI (default SOUND_SER_DEF). On failure the system-speaker
                        ' series melody plays instead.
                        My.Computer.Audio.Play(gsSoundsPath & B_S & GetINI(KEY_SOUND_SER_FILE_NAME, SOUND_SER_DEF, SETTINGS) & EXT_WAV, AudioPlayMode.WaitToComplete)
                    Catch exp1 As Exception
                        SystemSpeakerSeriesPlay()
                    End Try
            End Select
            ' VIEWPOINT replaces END_OF_SERIES only after the series sound has finished playing.
            EndMessage(VIEWPOINT)
        End If
        ' The timer is one-shot: it is switched off here, and cmdStop_Click then runs the normal
        ' stop logic.
        tmrSignalStop.Enabled = False
        cmdStop_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows an end message. Only END_OF_EXERCISE is drawn in red and also resets the
    ''' remaining-series label to ZERO_SERIES. Every other text, including "", is drawn in green.
    ''' </summary>
    Private Sub EndMessage(ByVal sEndMsg As String)
        lblEnd.Text = sEndMsg
        If lblEnd.Text.Equals(END_OF_EXERCISE) Then
            lblEnd.ForeColor = Drawing.Color.Red
            lblRemainSeries.Text = ZERO_SERIES
            lblRemainSeries.Refresh()
        Else
            lblEnd.ForeColor = Drawing.Color.FromName("Green")
        End If
        ' Refresh repaints at once; this is needed because callers go on to block in
        ' WaitToComplete playback before the message loop could repaint.
        lblEnd.Refresh()
    End Sub

    Private Sub picSubReg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles picSubReg00.DoubleClick, picSubReg12.DoubleClick, picSubReg02.DoubleClick, _
                picSubReg10.DoubleClick, picSubReg11.DoubleClick, picSubReg01.DoubleClick
        ' Double-clicking a preview toggles between maximized and normal; a minimized window is
        ' left unchanged.
        Select Case WindowState
            Case FormWindowState.Maximized
                WindowState = FormWindowState.Normal
            Case FormWindowState.Normal
                WindowState = FormWindowState.Maximized
        End Select
    End Sub

    ''' <summary>
    ''' Same maximize/normal toggle as the preview double-click, for the layout panel itself.
    ''' </summary>
    Private Sub tlpRegsSignal_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tlpRegsSignal.MouseDoubleClick
        Select Case WindowState
            Case FormWindowState.Maximized
                WindowState = FormWindowState.Normal
            Case FormWindowState.Normal
                WindowState = FormWindowState.Maximized
        End Select
    End Sub

    Private Sub rbSignal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSignalFlash.CheckedChanged, rbSignalSize.CheckedChanged
        ' The "to" size controls are shown only in size mode, since flash mode uses a single size
        ' value.
        lblSizeFrom.Visible = rbSignalSize.Checked
        lblSizeTo.Visible = rbSignalSize.Checked
        nudSizeTo.Visible = rbSignalSize.Checked
        lblProcTo.Visible = rbSignalSize.Checked
        PanelSubRegsImages()

        ' During load only visibility and previews are updated, and nothing is persisted.
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        Select Case True
            Case rbSignalFlash.Checked
                ' In flash mode nudSizeFrom is passed as both ends of the range, so the tooltip
                ' describes a single value.
                NumericUpDownToolTipText(nudSizeFrom, nudSizeFrom, SIZE_SIGNAL, SIZE_SIGNAL, SIZE_SIGNAL)
            Case rbSignalSize.Checked
                NumericUpDownToolTipText(nudSizeFrom, nudSizeTo, SIZE_WAIT, SIZE_WAIT, SIZE_SIGNAL)
        End Select
        ' Switching radio buttons raises CheckedChanged on both of them, so each handler call
        ' writes its own key: "1" for the newly checked one and "" for the other.
        Select Case True
            Case sender Is rbSignalFlash
                SubRegsSignal(btnWindowColor)
                SetINI(KEY_SIGNAL_FLASH, IIf(rbSignalFlash.Checked, "1", ""), "")
            Case sender Is rbSignalSize
                SubRegsSignal(btnColor1)
                SetINI(KEY_SIGNAL_SIZE, IIf(rbSignalSize.Checked, "1", ""), "")
        End Select
    End Sub

    Private Sub chkImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImage.CheckedChanged
        ' The image button is usable only while the image option is checked, and the previews are
        ' rebuilt even during load.
        btnImage.Enabled = chkImage.Checked
        PanelSubRegsImages()
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        ' This key stores "0" when unchecked, whereas the other checkbox keys in this file store
        ' "".
        SetINI(KEY_SIGNAL_IMAGE, IIf(chkImage.Checked, "1", "0"), "")
        SubRegsSignal(btnColor1)
    End Sub

    Private Sub btnImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImage.Click
        Dim sFilePath As String = GetFileName(FILTER_JPG, chkImage.Tag, gsImagesPath)
        If sFilePath.Length = 0 Then Exit Sub
        ' The name is cut before the first U_LINE. For "abc" & U_LINE & "2.jpg" iPos is 3 and the
        ' Tag becomes "abc". A name with no U_LINE, or one starting with it (iPos 0), keeps the
        ' whole name without its extension.
        Dim iPos As Integer = sFilePath.IndexOf(U_LINE)
        If iPos < 1 Then
            chkImage.Tag = System.IO.Path.GetFileNameWithoutExtension(sFilePath)
        Else
            chkImage.Tag = sFilePath.Substring(0, iPos)
        End If
        SetINI(KEY_IMAGE_NAME, chkImage.Tag, "")
        PanelSubRegsImages()
        SubRegsSignal(btnColor1)
    End Sub

    Private Sub chkColorSignal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkColor1.CheckedChanged, chkColor2.CheckedChanged
        ' SignalEnabled and the colour previews run even during load; only the INI write is
        ' skipped then.
        SignalEnabled()
        PanelSubRegsColors()
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        Dim chkCur As System.Windows.Forms.CheckBox = CType(sender, System.Windows.Forms.CheckBox)
        Select Case True
            Case chkCur Is chkColor1 : SetINI(KEY_COLOR_SIGNAL_1, IIf(chkColor1.Checked, "1", ""), "")
            Case chkCur Is chkColor2 : SetINI(KEY_COLOR_SIGNAL_2, IIf(chkColor2.Checked, "1", ""), "")
        End Select
    End Sub

    Private Sub btnWindowColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWindowColor.Click
        cdColor.FullOpen = True
        ' The dialog opens on the button's current colour. sender is used late-bound here, so it
        ' must be a control with BackColor and Tag.
        cdColor.Color = sender.BackColor
        If cdColor.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            ' BackColor is set before SetINI because SetINI reads the colour back from sender. The
            ' button's Tag holds the INI key, and the colour is stored as its ARGB integer text.
            btnWindowColor.BackColor = cdColor.Color
            SetINI(sender.Tag, sender.BackColor.ToArgb.ToString, "")
            PanelSubRegsColors()
            SubRegsSignal(CType(sender, System.Windows.Forms.Button))
        End If
    End Sub

    ''' <summary>
    ''' Shared by both signal colour buttons. It works like the window colour handler but assigns
    ''' the chosen colour to whichever button raised the event.
    ''' </summary>
    Private Sub btnSignalColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColor1.Click, btnColor2.Click
        cdColor.FullOpen = True
        cdColor.Color = sender.BackColor
        If cdColor.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            sender.BackColor = cdColor.Color
            SetINI(sender.Tag, sender.BackColor.ToArgb.ToString, "")
            PanelSubRegsColors()
            SubRegsSignal(CType(sender, System.Windows.Forms.Button))
        End If
    End Sub

#Region "NudLostFocus"
    ''' <summary>
    ''' Keeps a from/to pair consistent when focus leaves either box. If btnLER shows EQUALS, "to"
    ''' is forced to the "from" value. Otherwise, when the two values happen to be equal (say both
    ''' 5), the button is switched back to EQUALS.
    ''' </summary>
    Private Sub NudLostFocus(ByVal nudFrom As System.Windows.Forms.NumericUpDown, _
ByVal nudTo As System.Windows.Forms.NumericUpDown, _
ByVal btnLER As System.Windows.Forms.Button)
        If btnLER.Text.Equals(EQUALS) Then
            ' от = до
            nudTo.Value = nudFrom.Value
        ElseIf nudFrom.Value = nudTo.Value Then
            ' не изменилось
            btnLER.Text = EQUALS
        End If
    End Sub

    Private Sub nud_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles nudMinutesFrom.LostFocus, nudMinutesTo.LostFocus, _
                                    nudSeriesFrom.LostFocus, nudSeriesTo.LostFocus, nudSignalsFrom.LostFocus, nudSignalsTo.LostFocus, _
                                    nudVarFrom.LostFocus, nudVarTo.LostFocus, _
                            nudClrDelFrom1.LostFocus, nudClrDelFrom2.LostFocus, _
                            nudClrDelTo1.LostFocus, nudClrDelTo2.LostFocus, _
                            nudClrDurFrom1.LostFocus, nudClrDurFrom2.LostFocus, _
                            nudClrDurTo1.LostFocus, nudClrDurTo2.LostFocus
        ' Either box of a pair maps to the same call with that pair and its equality button; boxes
        ' not listed, such as the sound pairs, are not handled here.
        Dim nudCur As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        Select Case True
            Case nudCur Is nudClrDelFrom1, nudCur Is nudClrDelTo1
                NudLostFocus(nudClrDelFrom1, nudClrDelTo1, btnClrDelLER1)
            Case nudCur Is nudClrDelFrom2, nudCur Is nudClrDelTo2
                NudLostFocus(nudClrDelFrom2, nudClrDelTo2, btnClrDelLER2)
            Case nudCur Is nudClrDurFrom1, nudCur Is nudClrDurTo1
                NudLostFocus(nudClrDurFrom1, nudClrDurTo1, btnClrDurLER1)
            Case nudCur Is nudClrDurFrom2, nudCur Is nudClrDurTo2
                NudLostFocus(nudClrDurFrom2, nudClrDurTo2, btnClrDurLER2)
            Case nudCur Is nudSignalsFrom, nudCur Is nudSignalsTo
                NudLostFocus(nudSignalsFrom, nudSignalsTo, btnSignalsLER)
            Case nudCur Is nudMinutesFrom, nudCur Is nudMinutesTo
                NudLostFocus(nudMinutesFrom, nudMinutesTo, btnMinutesLER)
            Case nudCur Is nudSeriesFrom, nudCur Is nudSeriesTo
                NudLostFocus(nudSeriesFrom, nudSeriesTo, btnSeriesLER)
            Case nudCur Is nudVarFrom, nudCur Is nudVarTo
                NudLostFocus(nudVarFrom, nudVarTo, btnVarsLER)
        End Select
    End Sub
#End Region

    Private Sub nudColorSound_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles nudClrDelFrom1.ValueChanged, nudClrDelFrom2.ValueChanged, _
        nudClrDelTo1.ValueChanged, nudClrDelTo2.ValueChanged, _
        nudClrDurFrom1.ValueChanged, nudClrDurFrom2.ValueChanged, _
        nudClrDurTo1.ValueChanged, nudClrDurTo2.ValueChanged, _
        nudSndDelFrom1.ValueChanged, nudSndDelFrom2.ValueChanged, _
        nudSndDelTo1.ValueChanged, nudSndDelTo2.ValueChanged, _
        nudSndDurFrom1.ValueChanged, nudSndDurFrom2.ValueChanged, _
        nudSndDurTo1.ValueChanged, nudSndDurTo2.ValueChanged

        ' All eight colour and sound tooltips are refreshed on every change, whichever box raised
        ' the event.
        NumericUpDownToolTipText(nudClrDelFrom1, nudClrDelTo1, DELAY_COLOR, DELAY_COLOR_MIN, DELAY_COLOR_MAX)
        NumericUpDownToolTipText(nudClrDelFrom2, nudClrDelTo2, DELAY_COLOR, DELAY_COLOR_MIN, DELAY_COLOR_MAX)
        NumericUpDownToolTipText(nudClrDurFrom1, nudClrDurTo1, DURATION_COLOR, DURATION_COLOR_MIN, DURATION_COLOR_MAX)
        NumericUpDownToolTipText(nudClrDurFrom2, nudClrDurTo2, DURATION_COLOR, DURATION_COLOR_MIN, DURATION_COLOR_MAX)
        NumericUpDownToolTipText(nudSndDelFrom1, nudSndDelTo1, DELAY_SOUND, DELAY_SOUND_MIN, DELAY_SOUND_MAX)
        NumericUpDownToolTipText(nudSndDelFrom2, nudSndDelTo2, DELAY_SOUND, DELAY_SOUND_MIN, DELAY_SOUND_MAX)
        NumericUpDownToolTipText(nudSndDurFrom1, nudSndDurTo1, DURATION_SOUND, DURATION_SOUND_MIN, DURATION_SOUND_MAX)
        NumericUpDownToolTipText(nudSndDurFrom2, nudSndDurTo2, DURATION_SOUND, DURATION_SOUND_MIN, DURATION_SOUND_MAX)

        PanelSubRegsColors()

        ' NudValueChanged receives the changed box first and its partner second, with the pair's
        ' equality button, so either side of a pair can drive the other.
        Dim nudCur As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        Select Case True
            Case nudCur Is nudClrDelFrom1 : NudValueChanged(nudCur, nudClrDelTo1, btnClrDelLER1, "", "")
            Case nudCur Is nudClrDelTo1 : NudValueChanged(nudCur, nudClrDelFrom1, btnClrDelLER1, "", "")
            Case nudCur Is nudClrDelFrom2 : NudValueChanged(nudCur, nudClrDelTo2, btnClrDelLER2, "", "")
            Case nudCur Is nudClrDelTo2 : NudValueChanged(nudCur, nudClrDelFrom2, btnClrDelLER2, "", "")

            Case nudCur Is nudClrDurFrom1 : NudValueChanged(nudCur, nudClrDurTo1, btnClrDurLER1, "", "")
            Case nudCur Is nudClrDurTo1 : NudValueChanged(nudCur, nudClrDurFrom1, btnClrDurLER1, "", "")
            Case nudCur Is nudClrDurFrom2 : NudValueChanged(nudCur, nudClrDurTo2, btnClrDurLER2, "", "")
            Case nudCur Is nudClrDurTo2 : NudValueChanged(nudCur, nudClrDurFrom2, btnClrDurLER2, "", "")

            Case nudCur Is nudSndDelFrom1 : NudValueChanged(nudCur, nudSndDelTo1, btnSndDelLER1, "", "")
            Case nudCur Is nudSndDelTo1 : NudValueChanged(nudCur, nudSndDelFrom1, btnSndDelLER1, "", "")
            Case nudCur Is nudSndDelFrom2 : NudValueChanged(nudCur, nudSndDelTo2, btnSndDelLER2, "", "")
            Case nudCur Is nudSndDelTo2 : NudValueChanged(nudCur, nudSndDelFrom2, btnSndDelLER2, "", "")

            Case nudCur Is nudSndDurFrom1 : NudValueChanged(nudCur, nudSndDurTo1, btnSndDurLER1, "", "")
            Case nudCur Is nudSndDurTo1 : NudValueChanged(nudCur, nudSndDurFrom1, btnSndDurLER1, "", "")
            Case nudCur Is nudSndDurFrom2 : NudValueChanged(nudCur, nudSndDurTo2, btnSndDurLER2, "", "")
            Case nudCur Is nudSndDurTo2 : NudValueChanged(nudCur, nudSndDurFrom2, btnSndDurLER2, "", "")
        End Select
        ' Tooltips, previews and pair syncing also run during load. The value is persisted only
        ' afterwards, under the INI key held in the box's Tag.
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        SetINI(nudCur.Tag, nudCur.Value.ToString, "")
    End Sub

    Private Sub nudSizeFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSizeFrom.ValueChanged, nudSizeTo.ValueChanged
        ' Uses the same tooltip rule as rbSignal_CheckedChanged, so the text stays in step with
        ' the current signal mode.
        Select Case True
            Case rbSignalFlash.Checked
                NumericUpDownToolTipText(nudSizeFrom, nudSizeFrom, SIZE_SIGNAL, SIZE_SIGNAL, SIZE_SIGNAL)
            Case rbSignalSize.Checked
                NumericUpDownToolTipText(nudSizeFrom, nudSizeTo, SIZE_WAIT, SIZE_WAIT, SIZE_SIGNAL)
        End Select

        ' The signal previews are redrawn on every size change, including during load.
        WindowSubRegsSignals()

        If IsFormLoad(Me, mbLoad) Then Exit Sub
        Select Case True
            Case sender Is nudSizeFrom : SetINI(KEY_SIZE_FROM, nudSizeFrom.Value.ToString, "")
            Case sender Is nudSizeTo : SetINI(KEY_SIZE_TO, nudSizeTo.Value.ToString, "")
        End Select
    End Sub

    Private Sub btnSpk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpk1.Click, btnSpk2.Click
        Dim btnCur As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        ' Toggles between the two speaker modes; any other ImageKey is left as it is. SoundStart
        ' and the end-of-series sounds branch on this key.
        Select Case btnCur.ImageKey
            Case SYS_SPK : btnCur.ImageKey = ACT_SPK
            Case ACT_SPK : btnCur.ImageKey = SYS_SPK
        End Select
        SignalEnabled()
        Select Case True
            Case btnCur Is btnSpk1 : SetINI(KEY_SPK_1, btnSpk1.ImageKey, "")
            Case btnCur Is btnSpk2 : SetINI(KEY_SPK_2, btnSpk2.ImageKey, "")
        End Select
    End Sub

    Private Sub chkSound_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound1.CheckedChanged, chkSound2.CheckedChanged
        ' This handler skips SignalEnabled as well as the INI write during load, unlike the colour
        ' checkboxes.
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        SignalEnabled()
        Dim chkCur As System.Windows.Forms.CheckBox = CType(sender, System.Windows.Forms.CheckBox)
        Select Case True
            Case chkCur Is chkSound1 : SetINI(KEY_SOUND_SIGNAL_1, IIf(chkSound1.Checked, "1", ""), "")
            Case chkCur Is chkSound2 : SetINI(KEY_SOUND_SIGNAL_2, IIf(chkSound2.Checked, "1", ""), "")
        End Select
    End Sub

    Private Sub nudSysSpkTon_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSysSpkTon1.ValueChanged, nudSysSpkTon2.ValueChanged
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        Dim nudCur As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        ' The box's Tag holds its INI key, so both tone boxes share this one line.
        SetINI(nudCur.Tag, nudCur.Value.ToString, "")
    End Sub

    Private Sub nudInterval_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudIntervalPause.ValueChanged, nudIntervalSignal.ValueChanged
        If IsFormLoad(Me, mbLoad) Then Exit Sub
        ' The maximum values are corrected before the intervals are refilled. FillingIntervals
        ' gets True whenever the start button does not show CMD_START.
        MaximumsCorrection()
        FillingIntervals(Not cmdStart.Text.Equals(CMD_START))
        Select Case True
            ' The pause interval is stored under KEY_INTERVAL_SILENCE, and the signal interval
            ' under KEY_INTERVAL_SIGNAL.
            Case sender Is nudIntervalPause : SetINI(KEY_INTERVAL_SILENCE, nudIntervalPause.Value.ToString, "")
            Case sender Is nudIntervalSignal : SetINI(KEY_INTERVAL_SIGNAL, nudIntervalSignal.Value.ToString, "")
        End Select
    End Sub


End Class
