' Drives the signal display: six picture-box cells in tlpRegsSignal, mirrored by six panel
' checkboxes, are lit, sized and given pictures for each signal. TimerStart arms a timer with a
' fixed, linearly drifting or random interval, records mStart_ms and can fire SubRegsSignal at
' once. SubRegsSignal writes "n/d" fraction tags onto the checkboxes by the chosen grouping, draws
' one random number and lights the checked cells whose slice holds it, marking them through the
' picture boxes' Tag. In size mode tmrFromTo then grows the marked cells from the From size to the
' To size, swapping pictures at the ends of the transition. Pictures are found by a prefix taken
' from chkImage.Tag, searched under msAppPath.
Imports System.Linq.Enumerable



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Timers"

    ' Таймер времени изменения цвета
    Private Sub tmrFromTo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFromTo.Tick

        Dim diff_ms As Integer = Now_Milliseconds() - mStart_ms ' протекшее время с начала перехода
        ' tmrFromTo.Tag serves as the transition length in milliseconds; e.g. Tag 1000 and 330 ms
        ' elapsed give a fraction of 0.33.
        Dim decFraction As Decimal = diff_ms / tmrFromTo.Tag

        ' A fraction outside 0..1, negative or overrun, ends the transition: marked cells return
        ' to the From size with the first image pair and the timer stops, with interval 1 left as
        ' a placeholder until the next start.
        If decFraction < 0 Or decFraction > 1 Then

            Dim sngSize As Single = nudSizeFrom.Value / 100

            ' Only cells whose picture Tag is above zero take part, that is those SubRegShowColor
            ' marked with 1 or SubRegImage tagged with 2; cells with Tag 0 are left as they are.
            If picSubReg00.Tag > 0 Then SubRegSize(picSubReg00, sngSize, RIGHT_1_JPG, LEFT_1_JPG)
            If picSubReg01.Tag > 0 Then SubRegSize(picSubReg01, sngSize, RIGHT_1_JPG, LEFT_1_JPG)
            If picSubReg02.Tag > 0 Then SubRegSize(picSubReg02, sngSize, RIGHT_1_JPG, LEFT_1_JPG)
            If picSubReg10.Tag > 0 Then SubRegSize(picSubReg10, sngSize, RIGHT_1_JPG, LEFT_1_JPG)
            If picSubReg11.Tag > 0 Then SubRegSize(picSubReg11, sngSize, RIGHT_1_JPG, LEFT_1_JPG)
            If picSubReg12.Tag > 0 Then SubRegSize(picSubReg12, sngSize, RIGHT_1_JPG, LEFT_1_JPG)

            tmrFromTo.Enabled = False
            tmrFromTo.Interval = 1

        ElseIf decFraction < 0.66D Then

            ' For the first 66% of the transition the size is interpolated linearly; e.g. From 50,
            ' To 100 and fraction 0.33 give 0.5 + 0.5 × 0.33 = 0.665. No file names are passed, so
            ' with images on SubRegImage makes the cell square and keeps its current picture.
            Dim sngSize As Single = nudSizeFrom.Value / 100 + (nudSizeTo.Value - nudSizeFrom.Value) / 100 * decFraction

            If picSubReg00.Tag > 0 Then SubRegSize(picSubReg00, sngSize)
            If picSubReg01.Tag > 0 Then SubRegSize(picSubReg01, sngSize)
            If picSubReg02.Tag > 0 Then SubRegSize(picSubReg02, sngSize)
            If picSubReg10.Tag > 0 Then SubRegSize(picSubReg10, sngSize)
            If picSubReg11.Tag > 0 Then SubRegSize(picSubReg11, sngSize)
            If picSubReg12.Tag > 0 Then SubRegSize(picSubReg12, sngSize)

            lblColorDuration1.Text = diff_ms.ToString

        ElseIf decFraction <= 1 Then

            ' The last third holds the To size and swaps in the second image pair.
            Dim sngSize As Single = nudSizeTo.Value / 100

            If picSubReg00.Tag > 0 Then SubRegSize(picSubReg00, sngSize, RIGHT_2_JPG, LEFT_2_JPG)
            If picSubReg01.Tag > 0 Then SubRegSize(picSubReg01, sngSize, RIGHT_2_JPG, LEFT_2_JPG)
            If picSubReg02.Tag > 0 Then SubRegSize(picSubReg02, sngSize, RIGHT_2_JPG, LEFT_2_JPG)
            If picSubReg10.Tag > 0 Then SubRegSize(picSubReg10, sngSize, RIGHT_2_JPG, LEFT_2_JPG)
            If picSubReg11.Tag > 0 Then SubRegSize(picSubReg11, sngSize, RIGHT_2_JPG, LEFT_2_JPG)
            If picSubReg12.Tag > 0 Then SubRegSize(picSubReg12, sngSize, RIGHT_2_JPG, LEFT_2_JPG)

            lblColorDuration1.Text = diff_ms.ToString

        End If

        ' Refresh repaints each cell and the table immediately instead of waiting for the message
        ' loop, so every tick is visible even when ticks come fast.
        picSubReg00.Refresh()
        picSubReg01.Refresh()
        picSubReg02.Refresh()
        picSubReg10.Refresh()
        picSubReg11.Refresh()
        picSubReg12.Refresh()
        tlpRegsSignal.Refresh()

    End Sub

#End Region

#Region "ChangeTheImage"

    ''' <summary>
    ''' Sets tmrValue's interval from nudValue seconds, enables it to match chkSignal and returns
    ''' the interval in ms. When nudEndValue is given, btnLER must be given too, because its caption
    ''' chooses how the end value changes the interval.
    ''' </summary>
    Private Function TimerStart(ByVal chkSignal As CheckBox,
                                ByVal nudValue As NumericUpDown,
                                ByVal tmrValue As Timer,
                                Optional ByVal btnColor As Button = Nothing,
                                Optional ByVal nudEndValue As NumericUpDown = Nothing,
                                Optional ByVal btnLER As Button = Nothing) As Integer

        ' Base interval: the start value in seconds converted to milliseconds.
        Dim iInterval As Integer = nudValue.Value * SEC_TO_MSEC

        If chkSignal.Checked = True And nudValue.Value > 0 Then

            If nudEndValue IsNot Nothing Then

                Dim decFraction As Decimal

                ' EQUALS keeps the base interval, and so does a caption matching none of the
                ' cases.
                Select Case btnLER.Text

                    Case EQUALS

                    Case LINEAR
                        ' Линейная функция от количества серий, пока линейно - остаток серий(2) делим на количество серий в начале сеанса(1).
                        decFraction = (miStartSeries - miRemainSeries) / miStartSeries
                        ' Example: start 2, end 6, 10 series at the start and 5 remaining give a
                        ' fraction of 0.5, so the interval becomes (2 + 4 × 0.5) × SEC_TO_MSEC.
                        iInterval = iInterval + (nudEndValue.Value - nudValue.Value) * decFraction * SEC_TO_MSEC

                    Case RANDOM
                        ' Случайный интервал
                        Select Case True
                            ' The interval is uniform between the two values whichever is larger;
                            ' equal values match neither case and keep the base interval.
                            Case nudValue.Value > nudEndValue.Value
                                iInterval = (nudEndValue.Value + (nudValue.Value - nudEndValue.Value) * Rnd()) * SEC_TO_MSEC
                            Case nudValue.Value < nudEndValue.Value
                                iInterval = (nudValue.Value + (nudEndValue.Value - nudValue.Value) * Rnd()) * SEC_TO_MSEC
                        End Select

                End Select

            End If

            If btnColor IsNot Nothing Then SubRegsSignal(btnColor) ' Меняем цвет подсветки на следующем такте

            ' Время старта
            If iInterval < 1 Then iInterval = 1
            ' The clamp above keeps the value legal, since a Windows Forms Timer rejects an
            ' interval below 1.
            tmrValue.Interval = iInterval
            ' mStart_ms is the reference that tmrFromTo_Tick subtracts from to measure elapsed
            ' time.
            mStart_ms = Now_Milliseconds()

        Else

            ' Unchecked box or zero value: interval 1 is only a placeholder.
            iInterval = 1
            tmrValue.Interval = iInterval

        End If

        ' Enabled follows the checkbox alone, so a checked box with a zero value leaves the timer
        ' firing every 1 ms.
        tmrValue.Enabled = chkSignal.Checked

        Return iInterval

    End Function

#End Region

#Region "Subregions"

    ' Выбраны фон главного окна и для окна
    Private Sub WindowSubRegsSignals()

        ' Flash mode lights selected cells with the window color button, size mode with btnColor1;
        ' with neither radio checked nothing is drawn.
        Select Case True
            Case rbSignalFlash.Checked
                SubRegsSignal(btnWindowColor)
            Case rbSignalSize.Checked
                SubRegsSignal(btnColor1)
        End Select

    End Sub

    ''' <summary>
    ''' Recomputes the fraction tags, picks the cells for this signal and paints them: selected
    ''' cells get btnColor, other checked cells btnWindowColor, and unchecked cells are reset.
    ''' </summary>
    Private Sub SubRegsSignal(ByVal btnColor As Button)

        Select Case True

            ' rbReg1 lights every checked cell, rbReg2 and rbReg3 split the cells into groups of
            ' three or of two, and rbReg4 makes each checked cell its own group; otherwise tags
            ' are cleared and no cell is selected.
            Case rbReg1.Checked
                AddFractions1()

            Case rbReg2.Checked
                AddFractions2()

            Case rbReg3.Checked
                AddFractions3()

            Case rbReg4.Checked
                AddFractions4()

            Case Else
                AddFractions0()

        End Select

        ' One draw serves all six cells, and because the slices (n-1)/d..n/d do not overlap it
        ' selects at most one group; e.g. with tags 1/3, 2/3 and 3/3 a draw of 0.5 picks the group
        ' tagged 2/3.
        Dim sngRnd As Single = Rnd()

        ' IIf evaluates all its arguments, but SubRegShowColor still runs once per cell, and that
        ' call also sets the cell's picture Tag.
        SubRegSignal(picSubReg00, IIf(SubRegShowColor(chkSubReg00, sngRnd), btnColor, IIf(chkSubReg00.Checked, btnWindowColor, Nothing)))
        SubRegSignal(picSubReg01, IIf(SubRegShowColor(chkSubReg01, sngRnd), btnColor, IIf(chkSubReg01.Checked, btnWindowColor, Nothing)))
        SubRegSignal(picSubReg02, IIf(SubRegShowColor(chkSubReg02, sngRnd), btnColor, IIf(chkSubReg02.Checked, btnWindowColor, Nothing)))

        SubRegSignal(picSubReg10, IIf(SubRegShowColor(chkSubReg10, sngRnd), btnColor, IIf(chkSubReg10.Checked, btnWindowColor, Nothing)))
        SubRegSignal(picSubReg11, IIf(SubRegShowColor(chkSubReg11, sngRnd), btnColor, IIf(chkSubReg11.Checked, btnWindowColor, Nothing)))
        SubRegSignal(picSubReg12, IIf(SubRegShowColor(chkSubReg12, sngRnd), btnColor, IIf(chkSubReg12.Checked, btnWindowColor, Nothing)))

        picSubReg00.Refresh()
        picSubReg01.Refresh()
        picSubReg02.Refresh()
        picSubReg10.Refresh()
        picSubReg11.Refresh()
        picSubReg12.Refresh()
        tlpRegsSignal.Refresh()

        ' Only size mode keeps tmrFromTo running after the signal; flash mode stops it.
        tmrFromTo.Enabled = rbSignalSize.Checked

    End Sub

    ''' <summary>
    ''' Paints one cell. Nothing resets it to the window background, drops its picture and sets Tag
    ''' 0 so that tmrFromTo_Tick skips it.
    ''' </summary>
    Private Sub SubRegSignal(ByVal picSubReg As PictureBox, ByVal btnColor As Button)

        If btnColor Is Nothing Then

            With picSubReg
                .BackColor = btnWindowColor.BackColor
                .Image = Nothing
                .Tag = 0
            End With

        Else

            Dim sngSize As Single

            Select Case True

                ' Flash mode shows the cell at the From size; only cells painted with btnColor1
                ' get the second image pair when images are on.
                Case rbSignalFlash.Checked
                    sngSize = nudSizeFrom.Value / 100
                    picSubReg.BackColor = btnColor.BackColor
                    If chkImage.Checked And btnColor Is btnColor1 Then
                        SubRegSize(picSubReg, sngSize, RIGHT_2_JPG, LEFT_2_JPG, btnColor)
                    Else
                        ' SubRegSize without file names keeps whatever picture the cell had, so
                        ' the picture is cleared right after.
                        SubRegSize(picSubReg, sngSize)
                        picSubReg.Image = Nothing
                    End If

                Case rbSignalSize.Checked
                    ' In size mode a checked but unselected cell is shown in btnColor1 at the From
                    ' size with the first image pair; the selected cell only takes its color here
                    ' and is grown later by tmrFromTo.
                    If btnColor Is btnWindowColor Then
                        ' Фон окна
                        picSubReg.BackColor = btnColor1.BackColor
                        SubRegSize(picSubReg, nudSizeFrom.Value / 100, RIGHT_1_JPG, LEFT_1_JPG, btnColor1)
                    Else
                        ' Радно-кнопочная подсветка
                        picSubReg.BackColor = btnColor.BackColor
                    End If

            End Select

        End If

    End Sub

    ' Размеры подрегиона
    Private Sub SubRegSize(ByVal picSubReg As PictureBox,
                           ByVal sngSize As Single,
                           Optional ByVal fnRight As String = "",
                           Optional ByVal fnLeft As String = "",
                           Optional ByVal btnColor As Button = Nothing)

        ' Height follows the row share from SubRegHeight and width is half the table width, both
        ' scaled by sngSize; e.g. a 600 px wide table at 0.5 gives 150 px. SubRegImage then
        ' decides the final width, square or iWidth.
        With picSubReg
            Dim iHeight As Integer = SubRegHeight(.Name, sngSize)
            Dim iWidth As Integer = tlpRegsSignal.Width / 2 * sngSize
            SubRegImage(picSubReg, fnRight, fnLeft, iHeight, iWidth)
            .Height = iHeight
        End With

    End Sub

    ''' <summary>
    ''' Scales the row's RowStyles height, read as a percentage of the table height, by sngSize;
    ''' e.g. table 400 px, row 30 and size 0.5 give 30 × 4 × 0.5 = 60. A name matching no row mask
    ''' returns 0.
    ''' </summary>
    Private Function SubRegHeight(ByVal sSubRegName As String,
                                  ByVal sngSize As Single) As Integer

        Dim sngScale As Single
        With tlpRegsSignal
            sngScale = .Height / 100
            If sSubRegName Like MASK_ROW_0 Then
                Return .RowStyles(0).Height * sngScale * sngSize
            ElseIf sSubRegName Like MASK_ROW_1 Then
                Return .RowStyles(1).Height * sngScale * sngSize
            ElseIf sSubRegName Like MASK_ROW_2 Then
                Return .RowStyles(2).Height * sngScale * sngSize
            End If
        End With

    End Function

    ''' <summary>
    ''' Empty tags mean SubRegShowColor selects no cell.
    ''' </summary>
    Private Sub AddFractions0()

        chkSubReg00.Tag = ""
        chkSubReg01.Tag = ""
        chkSubReg02.Tag = ""
        chkSubReg10.Tag = ""
        chkSubReg11.Tag = ""
        chkSubReg12.Tag = ""

    End Sub

    ' Все подрегионы - не по дробному признаку
    Private Sub AddFractions1()

        ' 1/1 covers the whole 0..1 range, so each checked cell lights on every signal.
        chkSubReg00.Tag = IIf(chkSubReg00.Checked, "1/1", "")
        chkSubReg01.Tag = IIf(chkSubReg01.Checked, "1/1", "")
        chkSubReg02.Tag = IIf(chkSubReg02.Checked, "1/1", "")
        chkSubReg10.Tag = IIf(chkSubReg10.Checked, "1/1", "")
        chkSubReg11.Tag = IIf(chkSubReg11.Checked, "1/1", "")
        chkSubReg12.Tag = IIf(chkSubReg12.Checked, "1/1", "")

    End Sub

    ' По столбцам
    Private Sub AddFractions2()

        Dim iNumerator As Integer = 0 ' Числитель
        Dim iDenominator As Integer = 0 ' Знаменатель

        ' The denominator counts only groups with at least one checked cell, so empty groups take
        ' no slice; e.g. with only 01 and 12 checked the tags are 1/2 and 2/2.
        iDenominator += IIf(chkSubReg00.Checked Or chkSubReg01.Checked Or chkSubReg02.Checked, 1, 0)
        iDenominator += IIf(chkSubReg10.Checked Or chkSubReg11.Checked Or chkSubReg12.Checked, 1, 0)
        AddFraction(chkSubReg00, iNumerator, iDenominator, chkSubReg01, chkSubReg02)
        AddFraction(chkSubReg10, iNumerator, iDenominator, chkSubReg11, chkSubReg12)

    End Sub

    ' По строкам
    Private Sub AddFractions3()

        Dim iNumerator As Integer = 0 ' Числитель
        Dim iDenominator As Integer = 0 ' Знаменатель

        ' Three groups of two cells, each pairing one cell from 00–02 with one from 10–12; e.g.
        ' with all cells checked the tags are 1/3, 2/3 and 3/3.
        iDenominator += IIf(chkSubReg00.Checked Or chkSubReg10.Checked, 1, 0)
        iDenominator += IIf(chkSubReg01.Checked Or chkSubReg11.Checked, 1, 0)
        iDenominator += IIf(chkSubReg02.Checked Or chkSubReg12.Checked, 1, 0)
        AddFraction(chkSubReg00, iNumerator, iDenominator, chkSubReg10)
        AddFraction(chkSubReg01, iNumerator, iDenominator, chkSubReg11)
        AddFraction(chkSubReg02, iNumerator, iDenominator, chkSubReg12)

    End Sub

    ''' <summary>
    ''' Each checked cell is its own group, so with four checked cells each lights on about a
    ''' quarter of the signals.
    ''' </summary>
    Private Sub AddFractions4()

        Dim iNumerator As Integer = 0 ' Числитель
        Dim iDenominator As Integer = 0 ' Знаменатель

        iDenominator += IIf(chkSubReg00.Checked, 1, 0)
        iDenominator += IIf(chkSubReg01.Checked, 1, 0)
        iDenominator += IIf(chkSubReg02.Checked, 1, 0)
        iDenominator += IIf(chkSubReg10.Checked, 1, 0)
        iDenominator += IIf(chkSubReg11.Checked, 1, 0)
        iDenominator += IIf(chkSubReg12.Checked, 1, 0)
        AddFraction(chkSubReg00, iNumerator, iDenominator)
        AddFraction(chkSubReg01, iNumerator, iDenominator)
        AddFraction(chkSubReg02, iNumerator, iDenominator)
        AddFraction(chkSubReg10, iNumerator, iDenominator)
        AddFraction(chkSubReg11, iNumerator, iDenominator)
        AddFraction(chkSubReg12, iNumerator, iDenominator)

    End Sub

    ''' <summary>
    ''' The ByRef numerator rises only for groups with a checked cell, and the denominator is the
    ''' number of such groups. Tags come out as 1/n, 2/n and so on; e.g. rows 0 and 2 checked in
    ''' AddFractions3 give "1/2", "" and "2/2".
    ''' </summary>
    Private Sub AddFraction(ByRef chkSubReg1 As CheckBox,
                            ByRef iNumerator As Integer,
                            ByVal iDenominator As Integer,
                            Optional ByRef chkSubReg2 As CheckBox = Nothing,
                            Optional ByRef chkSubReg3 As CheckBox = Nothing)

        ' A group counts as checked if any of its members is checked.
        Dim bChecked As Boolean = chkSubReg1.Checked
        If Not bChecked Then
            If chkSubReg2 IsNot Nothing Then bChecked = chkSubReg2.Checked
            If Not bChecked Then
                If chkSubReg3 IsNot Nothing Then bChecked = chkSubReg3.Checked
            End If
        End If

        If bChecked Then

            iNumerator += 1
            Dim sFraction As String = iNumerator.ToString & "/" & iDenominator.ToString
            ' Every member, checked or not, shares the tag; SubRegShowColor reads it only for
            ' checked cells.
            chkSubReg1.Tag = sFraction
            If chkSubReg2 IsNot Nothing Then chkSubReg2.Tag = sFraction
            If chkSubReg3 IsNot Nothing Then chkSubReg3.Tag = sFraction

        Else

            ' Groups with no checked member get empty tags and use up no numerator value.
            chkSubReg1.Tag = ""
            If chkSubReg2 IsNot Nothing Then chkSubReg2.Tag = ""
            If chkSubReg3 IsNot Nothing Then chkSubReg3.Tag = ""

        End If

    End Sub

    ''' <summary>
    ''' Decides whether a checked cell lights for this draw and records the answer in the matching
    ''' picture box Tag as 1 or 0; unchecked cells return False and leave that Tag unchanged.
    ''' </summary>
    Private Function SubRegShowColor(ByVal chkSubReg As CheckBox,
                                     ByVal sngRnd As Single) As Boolean

        Dim bResult As Boolean

        If chkSubReg.Checked Then

            ' The tag must already be set by an AddFractions call, as SubRegsSignal does before
            ' calling this.
            Dim sTag As String = chkSubReg.Tag
            If sTag.Length > 0 Then

                Dim iDenominator As Integer
                Dim iNumerator As Integer

                ' The numerator is read from the first character only, which is enough because
                ' there are at most six groups; the denominator is everything after the slash.
                iNumerator = sTag.Substring(0, 1)
                iDenominator = sTag.Substring(2)

                Dim f1 As Single = (iNumerator - 1) / iDenominator
                Dim f2 As Single = iNumerator / iDenominator

                ' The slice is ((n-1)/d, n/d]; e.g. 2/3 covers draws above 0.333 up to 0.667.
                bResult = sngRnd > f1 And sngRnd <= f2

            End If

            ' The checkbox is paired to its picture box by the two-digit suffix of its name.
            Select Case True
                Case chkSubReg.Name Like "*00"
                    picSubReg00.Tag = IIf(bResult, 1, 0)
                Case chkSubReg.Name Like "*01"
                    picSubReg01.Tag = IIf(bResult, 1, 0)
                Case chkSubReg.Name Like "*02"
                    picSubReg02.Tag = IIf(bResult, 1, 0)
                Case chkSubReg.Name Like "*10"
                    picSubReg10.Tag = IIf(bResult, 1, 0)
                Case chkSubReg.Name Like "*11"
                    picSubReg11.Tag = IIf(bResult, 1, 0)
                Case chkSubReg.Name Like "*12"
                    picSubReg12.Tag = IIf(bResult, 1, 0)
            End Select

        End If

        Return bResult

    End Function

    ''' <summary>
    ''' Chooses the picture and width of one cell: cells matching MASK_COL_0 use the right-hand file
    ''' and the others the left-hand one.
    ''' </summary>
    Private Sub SubRegImage(ByVal picSubReg As PictureBox,
                            ByVal fnRight As String,
                            ByVal fnLeft As String,
                            ByVal iHeight As Integer,
                            ByVal iWidth As Integer)

        Dim ffnRight As String
        Dim ffnLeft As String

        With picSubReg
            If chkImage.Checked Then

                If .Name Like MASK_COL_0 Then

                    ' An empty name keeps the current picture, makes the cell square (width equals
                    ' height) and sets Tag 2, which keeps the cell in tmrFromTo_Tick's set.
                    If fnRight.Length = 0 Then

                        .Width = iHeight

                        .Tag = 2

                    Else

                        ffnRight = ImageFullFileName(chkImage.Tag, fnRight)

                        If ffnRight.Length > 0 Then
                            ' The previous picture is disposed before the new one is loaded, so
                            ' its resources are released.
                            If .Image IsNot Nothing Then .Image.Dispose()
                            .Image = Image.FromFile(ffnRight)
                            .Width = iHeight
                        Else
                            ' No matching file: fall back to a plain cell with the computed width.
                            .Image = Nothing
                            .Width = iWidth
                        End If

                    End If

                Else

                    If fnLeft.Length = 0 Then

                        .Width = iHeight

                        .Tag = 2

                    Else

                        ffnLeft = ImageFullFileName(chkImage.Tag, fnLeft)

                        If ffnLeft.Length > 0 Then
                            If .Image IsNot Nothing Then .Image.Dispose()
                            .Image = Image.FromFile(ffnLeft)
                            .Width = iHeight
                        Else
                            .Image = Nothing
                            .Width = iWidth
                        End If

                    End If

                End If

            Else

                ' Images off: a plain colored cell with the computed width.
                .Image = Nothing
                .Width = iWidth

            End If
        End With

    End Sub

    ''' <summary>
    ''' Looks for a JPG under msAppPath and its subfolders whose name starts with fn; a path
    ''' containing a separator followed by fn and fnSuff wins, otherwise the first match is
    ''' returned. A missing or empty fn, or no match at all, gives an empty string, which callers
    ''' treat as no picture.
    ''' </summary>
    Private Function ImageFullFileName(ByVal fn As String,
                                       ByVal fnSuff As String) As String

        If fn Is Nothing Then
            Return ""
        Else
            If fn.Length = 0 Then Return ""
        End If

        Dim files() As String = System.IO.Directory.GetFiles(msAppPath, fn & "*" & EXT_JPG, System.IO.SearchOption.AllDirectories)
        If files Is Nothing Then Return ""
        If files.Length = 0 Then Return ""

        Dim fnSegment As String = System.IO.Path.DirectorySeparatorChar & fn & fnSuff
        For Each f As String In files
            ' The match is case-insensitive and anchored on the separator, so fnSuff has to follow
            ' fn directly at the start of the file name.
            If f.IndexOf(fnSegment, StringComparison.CurrentCultureIgnoreCase) > 0 Then Return f
        Next

        Return files(0)

    End Function

#End Region

#Region "SubRegions"

    ''' <summary>
    ''' Fills the panel checkboxes with preview pictures: 00–02 take the first right-hand picture
    ''' and 10–12 the first left-hand one, and each file is looked up once per group.
    ''' </summary>
    Private Sub PanelSubRegsImages()

        Dim ffn As String

        ffn = ImageFullFileName(chkImage.Tag, RIGHT_1_JPG)
        PanelSubRegImage(chkSubReg00, ffn)
        PanelSubRegImage(chkSubReg01, ffn)
        PanelSubRegImage(chkSubReg02, ffn)

        ffn = ImageFullFileName(chkImage.Tag, LEFT_1_JPG)
        PanelSubRegImage(chkSubReg10, ffn)
        PanelSubRegImage(chkSubReg11, ffn)
        PanelSubRegImage(chkSubReg12, ffn)

    End Sub

    ''' <summary>
    ''' The old background is disposed first; a checked cell with images on and a found file shows
    ''' the picture over the window color, and every other case falls back to PanelSubRegColor.
    ''' </summary>
    Private Sub PanelSubRegImage(ByVal chkSubReg As CheckBox,
                                 ByVal ffnImage As String)

        With chkSubReg
            If .BackgroundImage IsNot Nothing Then .BackgroundImage.Dispose()
            If .Checked And chkImage.Checked Then
                If ffnImage.Length > 0 Then
                    .BackgroundImage = Image.FromFile(ffnImage)
                    .BackColor = btnWindowColor.BackColor
                Else
                    .BackgroundImage = Nothing
                    PanelSubRegColor(chkSubReg)
                End If
            Else
                .BackgroundImage = Nothing
                PanelSubRegColor(chkSubReg)
            End If
        End With

    End Sub

#End Region

#Region "Interface"

    ''' <summary>
    ''' Console.Beep plays synchronously, so the calling thread waits for iDuration_msec.
    ''' </summary>
    Private Sub SystemConsoleBeep(ByVal iFrequency_Hertz As Integer,
                                  ByVal iDuration_msec As Integer)

        Console.Beep(iFrequency_Hertz, iDuration_msec)

    End Sub

#End Region

End Class
