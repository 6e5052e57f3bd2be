' Holds the main window's settings controls, its text and key constants and the fields that keep
' its state between event handlers, and provides the Shared Main entry point. Main runs the
' message loop on the My.Forms default instance, and building that instance calls
' InitializeComponent before any control field can be used. The constants fall into groups:
' display text with number-ending patterns, setting keys for the LanneRa.ini file and control
' Tags, texts describing each setting, and fractions. The initial field values set the state
' before the first start.
Imports LanneRa.clsUtil
Imports LanneRa.frmMain.enumVar

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning another control to the
    ''' field moves that event wiring to it automatically.
    ''' </summary>
    Friend WithEvents nudSndDurFrom2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSndDurFrom1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSysSpkTon1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTon As System.Windows.Forms.Label
    Friend WithEvents nudSysSpkTon2 As System.Windows.Forms.NumericUpDown
    'Примечание: следующая процедура является обязательной для конструктора форм     Windows
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Константы: Значения файла настроек LanneRa.ini"

    ' === Файл настроек LanneRa.ini

    ' Имя файла
    Private Const LANNERA_INI As String = "LanneRa.ini"

#End Region

#Region "Константы: Текст компонентов"

    ' === Текст компонентов

    Private Const CMD_START As String = "&Старт"
    ''' <summary>
    ''' Each command text pairs with the TTT_ text of the same state. The "&amp;" marks the next
    ''' letter as the button's Alt mnemonic, so two buttons shown at once should not share that
    ''' letter.
    ''' </summary>
    Private Const CMD_PAUSE As String = "&Пауза"
    Private Const CMD_CONTINUE As String = "&Далее"
    Private Const TTT_START As String = "Начать"
    Private Const TTT_PAUSE As String = "Приостановить"
    Private Const TTT_CONTINUE As String = "Продолжить"
    Private Const END_OF_SERIES As String = "Конец серии"
    Private Const END_OF_EXERCISE As String = "Конец упражнения"
    Private Const LINEAR As String = "Л"
    Private Const RANDOM As String = "С"
    Private Const EQUALS As String = "="
    ''' <summary>
    ''' Fragments carry their own spaces so that a number can be joined straight in, e.g. "Следующий
    ''' сигнал через " &amp; 5 &amp; " с" gives "Следующий сигнал через 5 с".
    ''' </summary>
    Private Const NEXT_SIGNAL_S1 As String = "Следующий сигнал через "
    Private Const S1_SEC As String = " с"
    ''' <summary>
    ''' The ready-made zero texts give a fixed result without going through any pattern.
    ''' </summary>
    Private Const ZERO_SEC As String = "0 с"
    Private Const S1_MIN As String = " мин"
    Private Const VIEWPOINT As String = "*"
    ''' <summary>
    ''' These are VB Like patterns on a number's last digits: 25 matches *[056789], 12 matches
    ''' *1[1234], 21 matches *1 and 3 matches *[234]. The number 11 matches both *1[1234] and *1, so
    ''' which one wins depends on which pattern is tested first.
    ''' </summary>
    Private Const MSK_056789 As String = "*[056789]"
    Private Const MSK_1_1234 As String = "*1[1234]"
    Private Const MSK_1 As String = "*1"
    Private Const MSK_234 As String = "*[234]"
    ''' <summary>
    ''' The three noun forms share a leading space, so each one can follow a number directly, as in
    ''' "3" &amp; S1_SIGNALA.
    ''' </summary>
    Private Const S1_SIGNAL As String = " сигнал"
    Private Const S1_SIGNALA As String = " сигнала"
    Private Const S1_SIGNALOV As String = " сигналов"
    Private Const S1_SERIYA As String = " серия"
    Private Const S1_SERII As String = " серии"
    Private Const S1_SERIY As String = " серий"
    Private Const LAST_SERIES As String = "Последняя серия"
    Private Const ZERO_SERIES As String = "0 серий"
    Private Const ZERO_SIGNALOV As String = "0 сигналов"

#End Region

#Region "Константы: Значения Tag элементов управления"

    ' === Значения Tag элементов управления

    Private Const KEY_SIGNAL_FLASH As String = "SignalFlash"
    ''' <summary>
    ''' The string values, not the constant names, are what gets matched when a setting or Tag is
    ''' looked up, so changing one makes values stored under the old key unreachable.
    ''' </summary>
    Private Const KEY_SIGNAL_SIZE As String = "SignalSize"
    Private Const KEY_SIGNAL_IMAGE As String = "SignalImage"
    Private Const KEY_IMAGE_NAME As String = "ImageName"
    ''' <summary>
    ''' The defaults are used when a stored value is absent.
    ''' </summary>
    Private Const IMAGE_NAME_DEF As String = "fist02"
    Private Const KEY_SIZE_FROM As String = "SizeFrom"
    Private Const KEY_SIZE_TO As String = "SizeTo"
    Private Const KEY_COLOR_SIGNAL_1 As String = "ColorSignal1"
    Private Const KEY_COLOR_SIGNAL_2 As String = "ColorSignal2"
    Private Const KEY_SOUND_SIGNAL_1 As String = "SoundSignal1"
    Private Const KEY_SOUND_SIGNAL_2 As String = "SoundSignal2"
    Private Const KEY_SIGNAL_COLOR_1 As String = "SignalColor1"
    Private Const KEY_SIGNAL_COLOR_2 As String = "SignalColor2"
    Private Const KEY_WINDOW_COLOR As String = "WindowColor"
    ''' <summary>
    ''' "Black" and "White" are known System.Drawing color names, so they resolve through
    ''' Color.FromName.
    ''' </summary>
    Private Const COLOR_WINDOW_DEF As String = "Black"
    Private Const COLOR_SIGNAL_DEF As String = "White"
    Private Const KEY_CLR_DEL_FROM_1 As String = "ColorDelayFrom1"
    Private Const KEY_CLR_DEL_FROM_2 As String = "ColorDelayFrom2"
    Private Const KEY_CLR_DEL_TO_1 As String = "ColorDelayTo1"
    Private Const KEY_CLR_DEL_TO_2 As String = "ColorDelayTo2"
    Private Const KEY_SND_DEL_FROM_1 As String = "SoundDelayFrom1"
    Private Const KEY_SND_DEL_FROM_2 As String = "SoundDelayFrom2"
    Private Const KEY_SND_DEL_TO_1 As String = "SoundDelayTo1"
    Private Const KEY_SND_DEL_TO_2 As String = "SoundDelayTo2"
    Private Const KEY_CLR_DUR_FROM_1 As String = "ColorDurationFrom1"
    Private Const KEY_CLR_DUR_TO_1 As String = "ColorDurationTo1"
    Private Const KEY_CLR_DUR_FROM_2 As String = "ColorDurationFrom2"
    Private Const KEY_CLR_DUR_TO_2 As String = "ColorDurationTo2"
    Private Const KEY_SND_DUR_FROM_1 As String = "SoundDurationFrom1"
    Private Const KEY_SND_DUR_TO_1 As String = "SoundDurationTo1"
    Private Const KEY_SND_DUR_FROM_2 As String = "SoundDurationFrom2"
    Private Const KEY_SND_DUR_TO_2 As String = "SoundDurationTo2"
    ''' <summary>
    ''' The key text must stay exactly as stored, spelling included, or saved values under it are no
    ''' longer found.
    ''' </summary>
    Private Const KEY_INTERVAL_SILENCE As String = "IntervalSilience"
    Private Const KEY_INTERVAL_SIGNAL As String = "IntervalSignal"
    ''' <summary>
    ''' The defaults are kept as strings, like every other value read for a key, and are converted
    ''' to a number where they are used.
    ''' </summary>
    Private Const KEY_INTERVAL_SILENCE_DEF As String = "1"
    Private Const KEY_INTERVAL_SIGNAL_DEF As String = "1"
    Private Const KEY_WINDOW_REGION As String = "WindowRegion"
    Private Const KEY_WINDOW_SUBREGION As String = "WindowSubRegion"
    Private Const KEY_WINDOW_SUBREG As String = "WindowSubReg"
    Private Const KEY_MIDDLE_SUBREG_SIZE As String = "MiddleSubRegSize"
    Private Const KEY_CENTER_SUBREG_SIZE As String = "CenterSubRegSize"
    Private Const KEY_SIGNALS As String = "Signals"
    Private Const KEY_MINUTES As String = "Minutes"
    Private Const KEY_SERIES_FROM As String = "SeriesCountFrom"
    Private Const KEY_SERIES_TO As String = "SeriesCountTo"
    Private Const KEY_SIGNALS_FROM As String = "SignalsCountFrom"
    Private Const KEY_SIGNALS_TO As String = "SignalsCountTo"
    Private Const KEY_MINUTES_FROM As String = "MinutesCountFrom"
    Private Const KEY_MINUTES_TO As String = "MinutesCountTo"
    Private Const KEY_VAR_FROM As String = "VarFrom"
    Private Const KEY_VAR_TO As String = "VarTo"
    Private Const KEY_CONTINUE_EXERCISES As String = "ContinueExercises"
    ''' <summary>
    ''' These keys follow the same From/To/LER naming as the ones above, one key per setting and per
    ''' channel 1 or 2.
    ''' </summary>
    Private Const KEY_CLR_DEL_LER_1 As String = "ColorDelayLER1"
    Private Const KEY_CLR_DEL_LER_2 As String = "ColorDelayLER2"
    Private Const KEY_CLR_DUR_LER_1 As String = "ColorDurationLER1"
    Private Const KEY_CLR_DUR_LER_2 As String = "ColorDurationLER2"
    Private Const KEY_SND_DEL_LER_1 As String = "SoundDelayLER1"
    Private Const KEY_SND_DEL_LER_2 As String = "SoundDelayLER2"
    Private Const KEY_SND_DUR_LER_1 As String = "SoundDurationLER1"
    Private Const KEY_SND_DUR_LER_2 As String = "SoundDurationLER2"
    Private Const KEY_SIGNALS_LER As String = "SignalsCountLER"
    Private Const KEY_MINUTES_LER As String = "MinutesCountLER"
    Private Const KEY_SERIES_LER As String = "SeriesCountLER"
    Private Const KEY_VARS_LER As String = "VarsCountLER"

#End Region

#Region "Константы: Установки элементов управления"

    ' === Установки элементов управления
    Private Const DELAY_COLOR As String = "Задержка цветового сигнала"
    ''' <summary>
    ''' Each setting has three texts: a plain one, a minimum one and a maximum one.
    ''' </summary>
    Private Const DELAY_COLOR_MIN As String = "Минимальная задержка цветового сигнала"
    Private Const DELAY_COLOR_MAX As String = "Максимальная задержка цветового сигнала"
    Private Const DURATION_COLOR As String = "Длительность цветового сигнала"
    Private Const DURATION_COLOR_MIN As String = "Минимальная длительность цветового сигнала"
    Private Const DURATION_COLOR_MAX As String = "Максимальная длительность цветового сигнала"
    Private Const DELAY_SOUND As String = "Задержка звука"
    Private Const DELAY_SOUND_MIN As String = "Минимальная задержка звука"
    Private Const DELAY_SOUND_MAX As String = "Максимальная задержка звука"
    Private Const DURATION_SOUND As String = "Длительность звука"
    Private Const DURATION_SOUND_MIN As String = "Минимальная длительность звука"
    Private Const DURATION_SOUND_MAX As String = "Максимальная длительность звука"
    Private Const SIZE_SIGNAL As String = "Размер сигнала"
    Private Const SIZE_WAIT As String = "Размер ожидания"
    Private Const SERIES_COUNT As String = "Количество серий сигналов"
    Private Const SERIES_COUNT_MIN As String = "Минимальное количество серий сигналов"
    Private Const SERIES_COUNT_MAX As String = "Максимальное количество серий сигналов"
    Private Const SIGNALS_COUNT As String = "Количество сигналов в одной серии"
    Private Const SIGNALS_COUNT_MIN As String = "Минимальное количество сигналов в одной серии"
    Private Const SIGNALS_COUNT_MAX As String = "Максимальное количество сигналов в одной серии"
    Private Const MINUTES_COUNT As String = "Продолжительность одной серии сигналов"
    Private Const MINUTES_COUNT_MIN As String = "Минимальная продолжительность одной серии сигналов"
    Private Const MINUTES_COUNT_MAX As String = "Максимальная продолжительность одной серии сигналов"

#End Region

#Region "Константы: Относительные единицы"

    ' === Относительные единицы
    Private Const ONE_HALF As Single = 1 / 2
    ''' <summary>
    ''' The / operator divides in floating point, so ONE_THIRD holds about 0.3333333 as a Single,
    ''' not the 0 that integer division would give.
    ''' </summary>
    Private Const ONE_THIRD As Single = 1 / 3
    Private Const TWO_THIRDS As Single = 2 / 3

#End Region

#Region "Private Variables"
    Private miNextSignal As Integer = 0
    ''' <summary>
    ''' This starts at 1, not 0, so a check on the remaining count sees one series pending before
    ''' any count is set.
    ''' </summary>
    Private miRemainSeries As Integer = 1
    Private miStartSeries As Integer = 0
    ''' <summary>
    ''' The array stays Nothing until it is allocated, and indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private miArrIntervals(,) As Integer = Nothing
    ''' <summary>
    ''' Row indices of miArrIntervals.
    ''' </summary>
    Private Const I_TIME As Integer = 0
    Private Const I_DURATION As Integer = 1
    Private Const I_INTERVAL As Integer = 2
    Private msAppName As String = ""
    Private msAppPath As String = ""
    ''' <summary>
    ''' Each field holds a start moment in milliseconds, one per colour and sound channel. They are
    ''' Integer, not Long, so they share Integer's range.
    ''' </summary>
    Private miColor1Start_ms As Integer = 0
    Private miColor2Start_ms As Integer = 0
    Private miSound1Start_ms As Integer = 0
    Private miSound2Start_ms As Integer = 0
    ''' <summary>
    ''' The Boolean flags stay False until code sets them, which gives handlers that run first a
    ''' known state to test.
    ''' </summary>
    Private mbButtonLERTextChanged As Boolean = False
    Private mbLoad As Boolean = False
    Private mStart_ms As Integer = 0
    Private mRnd As Single = 0.3
#End Region

#Region " Windows Form Designer generated code "

    'Для запуска программы
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run blocks until the form closes. The <STAThread()> attribute on Main is
        ' required for Windows Forms, whose clipboard and common dialogs need a single-threaded
        ' apartment.
        Application.Run(My.Forms.frmMain)
    End Sub

#End Region 'Windows Form Designer generated code

End Class
