''' <summary>
''' Draws the stimulus timeline to scale. Every bar is measured from lblSignalVar.Left, and every
''' time is converted to milliseconds before it is scaled to pixels.
''' </summary>
Public Class frmSignal

    ''' <summary>
    ''' Bar colours are copied from frmMain's buttons, so frmMain's controls must exist before this
    ''' form loads.
    ''' </summary>
    Private Sub frmSignal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Перекрашиваем текст меток
        With frmMain
            lblClrDur1.BackColor = .btnColor1.BackColor
            lblClrDur1.ForeColor = .btnWindowColor.BackColor

            lblClrDur2.BackColor = .btnColor2.BackColor
            lblClrDur2.ForeColor = .btnWindowColor.BackColor

        End With

        'Для первоначальной отрисовки
        FormSignalInitialise()

    End Sub

    ''' <summary>
    ''' Setting Height here raises Resize once more, and that pass finds 300 and only redraws. This
    ''' keeps the height equal to MinimumSize.
    ''' </summary>
    Private Sub frmSignal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Если форма смещается по вертикали
        If Me.Height <> 300 Then
            ' То фиксируем высоту формы
            Me.Height = 300
        End If

        ' Отключаем возможность сворачивания формы 
        Me.WindowState = FormWindowState.Normal

        'при изменении размера
        FormSignalInitialise()

    End Sub

    Sub FormSignalInitialise()
        With frmMain

            'Рассчитываем значения в миллисекундах
            Dim nLenSignal_ms As Int32 = ((.nudIntervalPause.Value + .nudIntervalSignal.Value) * SEC_TO_MSEC) 'миллисекунд

            'Заполняем "шапку" и шкалу расчета
            lblSignal.Width = lblSignalVar.Width
            lblSignal.Text = Format(nLenSignal_ms * MSEC_TO_SEC, "0.00")

            'коэффициенты для перевода длительности сигнала в единицы для построения
            Dim dSignalUnit_mspl As Decimal

            ' Milliseconds per pixel. For example, pause 1000 ms plus signal 2000 ms over 628 px
            ' gives 3000 / 628 ≈ 4.777.
            dSignalUnit_mspl = nLenSignal_ms / lblSignalVar.Width

            'Цвет 1
            Dim iLeft1 As Integer

            Dim iLeft2 As Integer

            If .chkColor1.Checked Then

                ' Midpoint of the delay range. For example, 100..300 ms gives 200 ms.
                iLeft1 = (.nudClrDelFrom1.Value + .nudClrDelTo1.Value) * SEC_TO_MSEC / 2

                ' The delay bar starts at lblSignalVar.Left with the same scaled width, so the
                ' duration bar begins where the delay bar ends. For example, 200 / 4.777 ≈ 42
                ' px.
                lblClrDur1.Left = lblSignalVar.Left + iLeft1 / dSignalUnit_mspl

                'Цвет 1 (delay Color)
                LabelWidth(lblClrDel1, .nudClrDelFrom1, .nudClrDelTo1, dSignalUnit_mspl)

                'Цвет 1 (only Color)
                LabelWidth(lblClrDur1, .nudClrDurFrom1, .nudClrDurTo1, dSignalUnit_mspl)

            Else

                'Цвет 1
                LabelWidth(lblClrDel1, Nothing, Nothing, 0)

                'Color
                LabelWidth(lblClrDur1, Nothing, Nothing, 0)

            End If

            If .chkColor2.Checked Then

                iLeft2 = (.nudClrDelFrom2.Value + .nudClrDelTo2.Value) * SEC_TO_MSEC / 2

                lblClrDur2.Left = lblSignalVar.Left + iLeft2 / dSignalUnit_mspl

                'Цвет 2 (delay Color)
                LabelWidth(lblClrDel2, .nudClrDelFrom2, .nudClrDelTo2, dSignalUnit_mspl)

                'Цвет 2 (only Color)
                LabelWidth(lblClrDur2, .nudClrDurFrom2, .nudClrDurTo2, dSignalUnit_mspl)
            Else

                'Цвет 2
                LabelWidth(lblClrDel2, Nothing, Nothing, 0)

                'Color
                LabelWidth(lblClrDur2, Nothing, Nothing, 0)

            End If

            'InTerval между цветами
            lblBetweenClr.Visible = .chkColor1.Checked And .chkColor2.Checked
            If lblBetweenClr.Visible Then
                ' This must run after both colour bars have been placed and sized, because it
                ' reads their Left and Width.
                LabelBetween(lblClrDur1, lblClrDur2, lblBetweenClr, dSignalUnit_mspl)
            End If


            'Звук 1
            Dim iLeftS1 As Integer

            'Звук 2
            Dim iLeftS2 As Integer

            If .chkSound1.Checked Then
                iLeftS1 = (.nudSndDelFrom1.Value + .nudSndDelTo1.Value) * SEC_TO_MSEC / 2

                lblSndDur1.Left = lblSignalVar.Left + iLeftS1 / dSignalUnit_mspl

                'Звук 1 (delay Sound)
                LabelWidth(lblSndDel1, .nudSndDelFrom1, .nudSndDelTo1, dSignalUnit_mspl)

                'Звук 1 (only Sound)
                If .btnSpk1.ImageKey.Equals(SYS_SPK) Then
                    ' The duration bar is drawn only when the speaker image key is "SysSpk".
                    ' Otherwise it is collapsed.
                    LabelWidth(lblSndDur1, .nudSndDurFrom1, .nudSndDurTo1, dSignalUnit_mspl)
                Else
                    LabelWidth(lblSndDur1, Nothing, Nothing, 0)
                End If

            Else
                'Звук 1 (delay Sound)
                LabelWidth(lblSndDel1, Nothing, Nothing, 0)

                'Звук 1 (only Sound)
                LabelWidth(lblSndDur1, Nothing, Nothing, 0)

            End If

            If .chkSound2.Checked Then
                iLeftS2 = (.nudSndDelFrom2.Value + .nudSndDelTo2.Value) * SEC_TO_MSEC / 2

                lblSndDur2.Left = lblSignalVar.Left + iLeftS2 / dSignalUnit_mspl

                'Звук 2 (delay Sound)
                LabelWidth(lblSndDel2, .nudSndDelFrom2, .nudSndDelTo2, dSignalUnit_mspl)

                'Звук 2 (only Sound)
                If .btnSpk2.ImageKey.Equals(SYS_SPK) Then
                    LabelWidth(lblSndDur2, .nudSndDurFrom2, .nudSndDurTo2, dSignalUnit_mspl)
                Else
                    LabelWidth(lblSndDur2, Nothing, Nothing, 0)
                End If


            Else
                'Звук 2 (delay Sound)
                LabelWidth(lblSndDel2, Nothing, Nothing, 0)

                'Звук 2 (only Sound)
                LabelWidth(lblSndDur2, Nothing, Nothing, 0)

            End If

            'InTerval между Snd
            lblBetweenSnd.Visible = .chkSound1.Checked And .chkSound2.Checked
            If lblBetweenSnd.Visible Then
                ' This must run after both sound bars have been placed and sized.
                LabelBetween(lblSndDur1, lblSndDur2, lblBetweenSnd, dSignalUnit_mspl)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Give both NumericUpDown controls, or neither. With neither, the bar collapses to 1 px at the
    ''' origin with no text. With both, the width is the midpoint of the range, and the text shows
    ''' one value or "from...to" in ms.
    ''' </summary>
    Private Sub LabelWidth(ByVal lbl As Windows.Forms.Label, Optional ByVal nudFrom As NumericUpDown = Nothing, Optional ByVal nudTo As NumericUpDown = Nothing, Optional ByVal dSignalUnit_mspl As Decimal = Nothing)
        With lbl
            If nudFrom Is Nothing And nudTo Is Nothing Then

                .Width = 1
                .Text = ""
                .Left = lblSignalVar.Left

            Else '2 параметр задан

                Dim iWidthFrom_ms As Integer = nudFrom.Value * SEC_TO_MSEC 'миллисекунд, до наименьшей величины разрешения экрана
                Dim iWidthTo_ms As Integer = nudTo.Value * SEC_TO_MSEC 'миллисекунд, до наименьшей величины разрешения экрана

                .Width = (iWidthFrom_ms + iWidthTo_ms) / 2 / dSignalUnit_mspl

                If iWidthFrom_ms = iWidthTo_ms Then
                    .Text = Format(iWidthFrom_ms * MSEC_TO_SEC, "0.00")
                Else
                    .Text = Format(iWidthFrom_ms * MSEC_TO_SEC, "0.00") & "..." & Format(iWidthTo_ms * MSEC_TO_SEC, "0.00")
                End If

            End If
            .Refresh()

        End With
    End Sub

    Private Sub LabelBetween(ByVal lblDur1 As Windows.Forms.Label, ByVal lblDur2 As Windows.Forms.Label, ByVal lblBetween As Windows.Forms.Label, ByVal dSignalUnit_mspl As Decimal)
        With lblBetween
            ' The gap is measured in pixels and converted back, so its text is rounded to the
            ' pixel grid. For example, 50 px × 4.777 ms × 0.001 ≈ 0.24 s. Overlapping bars collapse
            ' the gap to 1 px.
            If (lblDur1.Left + lblDur1.Width) <= lblDur2.Left Then
                .Left = lblDur1.Left + lblDur1.Width
                .Width = lblDur2.Left - (lblDur1.Left + lblDur1.Width)
                .Text = Format(.Width * dSignalUnit_mspl * MSEC_TO_SEC, "0.00")

            ElseIf (lblDur2.Left + lblDur2.Width) <= lblDur1.Left Then
                .Left = lblDur2.Left + lblDur2.Width
                .Width = lblDur1.Left - (lblDur2.Left + lblDur2.Width)
                .Text = Format(.Width * dSignalUnit_mspl * MSEC_TO_SEC, "0.00")
            Else
                .Left = lblSignalVar.Left
                .Width = 1
                .Text = ""

            End If

            .Refresh()

        End With

    End Sub


    Private Sub lblSoundDelay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSndDel2.Click

    End Sub

    Private Sub lblSoundDelay2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSndDel2.TextChanged

    End Sub


End Class
