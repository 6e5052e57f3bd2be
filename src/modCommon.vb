' Holds the program's shared constants, global settings and helpers: key and default names for an
' INI file, number strings written with a decimal comma, unit-conversion factors, two speaker beep
' tunes, and read/write wrappers over the Windows ANSI profile-string functions. GetINI and SetINI
' both use the path in gffnINI. When no section is given, both pick a section named from the text
' currently in frmMain.cbVar, so the file path must be set and the main form must exist before
' either is called.
Option Explicit On 
Option Strict On

Imports System.Runtime.InteropServices

Module modCommon
    Public TI As String = ""

    Public Const NS As String = ""
    Public Const S1 As Char = " "c
    Public Const S5 As String = "     "
    Public Const B_S As Char = "\"c
    Public Const U_LINE As Char = "_"c
    Public Const CHR_POINT As Char = "."c
    Public Const CHR_COMMA As Char = ","c
    Public Const CHR_0 As Char = "0"c
    Public Const CHR_1 As Char = "1"c
    Public Const CHR_2 As Char = "2"c
    Public Const CHR_3 As Char = "3"c
    Public Const CHR_4 As Char = "4"c
    Public Const CHR_5 As Char = "5"c
    Public Const CHR_7 As Char = "7"c
    ''' <summary>
    ''' Number strings are built from single-character constants with a comma as the decimal
    ''' separator, so STR_01 is "0,1" and STR_025 extends "0,2" to "0,25".
    ''' </summary>
    Public Const STR_01 As String = CHR_0 + CHR_COMMA + CHR_1
    Public Const STR_02 As String = CHR_0 + CHR_COMMA + CHR_2
    Public Const STR_025 As String = STR_02 + CHR_5
    Public Const STR_03 As String = CHR_0 + CHR_COMMA + CHR_3
    Public Const STR_04 As String = CHR_0 + CHR_COMMA + CHR_4
    Public Const STR_05 As String = CHR_0 + CHR_COMMA + CHR_5
    Public Const STR_07 As String = CHR_0 + CHR_COMMA + CHR_7
    Public Const STR_1 As String = CHR_1
    Public Const STR_10 As String = STR_1 + CHR_0
    Public Const STR_50 As String = CHR_5 + CHR_0
    Public Const STR_70 As String = CHR_7 + CHR_0
    Public Const STR_90 As String = "90"
    Public Const STR_100 As String = STR_1 + CHR_0 + CHR_0

    Public Const STR_440 As String = "440"
    Public Const STR_33 As String = CHR_3 + CHR_3
    Public Const S1_PROC As String = S1 + "%"

    Public Const SETTINGS As String = "Settings"
    Public Const VAR As String = "Variant"
    Public Const EXT_WAV As String = ".wav"
    Public Const EXT_JPG As String = ".jpg"
    Public Const FILTER_WAV As String = "Звуковые файлы (*.wav) | *.wav"
    Public Const FILTER_JPG As String = "Файлы изображений (*.jpg) | *.jpg"

    Public Const IMAGES As String = "Изображения"
    Public Const SOUNDS As String = "Звуки"

    Public Const KEY_WIN_LOC_SIZE As String = "WindowLocationAndSize"
    Public Const KEY_LAST_VAR As String = "LastVariant"
    Public Const KEY_SPK_1 As String = "Speaker1"        '90, 440, Hz
    Public Const KEY_SPK_2 As String = "Speaker2"        '10, 440, Hz
    Public Const SYS_SPK As String = "SysSpk"
    Public Const ACT_SPK As String = "ActSpk"
    ''' <summary>
    ''' Prefixing the base key gives "SystemSpeaker1" here and "ActiveSpeaker1" for KEY_ACT_SPK_1,
    ''' so each speaker has separate system and active entries.
    ''' </summary>
    Public Const KEY_SYS_SPK_1 As String = "System" & KEY_SPK_1
    Public Const KEY_SYS_SPK_2 As String = "System" & KEY_SPK_2
    Public Const KEY_ACT_SPK_1 As String = "Active" & KEY_SPK_1
    Public Const KEY_ACT_SPK_2 As String = "Active" & KEY_SPK_2
    Public Const KEY_SYS_SPK_TON_1 As String = "SystemSpeakerTon1"
    Public Const KEY_SYS_SPK_TON_2 As String = "SystemSpeakerTon2"
    Public Const KEY_SOUND_1_FILE_NAME As String = "Sound1FileName"
    Public Const KEY_SOUND_2_FILE_NAME As String = "Sound2FileName"
    Public Const KEY_SOUND_SER_FILE_NAME As String = "SoundSerFileName"
    Public Const KEY_SOUND_END_FILE_NAME As String = "SoundEndFileName"
    Public Const SOUND_1_DEF As String = "Connect"
    Public Const SOUND_2_DEF As String = "AuthDeny"
    Public Const SOUND_SER_DEF As String = "Drumroll"
    Public Const SOUND_END_DEF As String = "Otboi"

    Public Const RIGHT_1_JPG As String = "_right_1.jpg"
    Public Const RIGHT_2_JPG As String = "_right_2.jpg"
    Public Const LEFT_1_JPG As String = "_left_1.jpg"
    Public Const LEFT_2_JPG As String = "_left_2.jpg"

    Public Const MASK_ROW_0 As String = "*0"
    Public Const MASK_ROW_1 As String = "*1"
    Public Const MASK_ROW_2 As String = "*2"

    Public Const MASK_COL_0 As String = "*0#"
    Public Const MASK_COL_1 As String = "*1#"

    ''' <summary>
    ''' The Ansi declarations marshal .NET strings as null-terminated ANSI text, so the native side
    ''' sees each string only up to its first null character.
    ''' </summary>
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public gsImagesPath As String = ""
    Public gsSoundsPath As String = ""

    Public Const MIN_TO_SEC As Decimal = 60D
    Public Const MIN_TO_MSEC As Decimal = 60000D
    ''' <summary>
    ''' The division is worked out in Decimal when compiling, giving the constant one sixtieth to
    ''' Decimal precision.
    ''' </summary>
    Public Const SEC_TO_MIN As Decimal = 1 / 60D
    Public Const SEC_TO_MSEC As Decimal = 1000D
    Public Const MSEC_TO_SEC As Decimal = 0.001D


    ''' <summary>
    ''' Full path of the INI file that GetINI and SetINI pass to the profile functions; it must be
    ''' set before the first read or write.
    ''' </summary>
    Public gffnINI As String = ""
    Public giSignalStart_ms As Integer = 0
    Public gdSignalUnit_ms As Decimal = 0D
    Public gdLeftSound1 As Decimal = 0D
    Public gdLeftSound2 As Decimal = 0D
    Public gdWithSound1 As Decimal = 0D
    Public gdWithSound2 As Decimal = 0D

    ''' <summary>
    ''' Returns True if the caller's loading flag is set or the form is hidden, and False only for a
    ''' visible form after loading.
    ''' </summary>
    Public Function IsFormLoad(ByVal oForm As Form, ByVal bFormLoad As Boolean) As Boolean
        If bFormLoad Then
            Return True
        End If
        If Not oForm.Visible Then
            Return True
        End If
        Return False
    End Function

    Public Sub SystemSpeakerSeriesPlay()
        ' Each Console.Beep call blocks until its tone ends, so this tune holds the calling thread
        ' for about 1050 ms.
        Console.Beep(262, 150)
        Console.Beep(392, 150)
        Console.Beep(524, 150)
        Console.Beep(659, 600)
    End Sub
    Public Sub SystemSpeakerStopPlay()
        ' Two 2000 ms tones, so this call blocks for about four seconds.
        Console.Beep(523, 2000)
        Console.Beep(262, 2000)
    End Sub

    Public Function GetINI(ByVal sKey As String, ByVal sDefault As String, Optional ByVal sSect As String = "") As String
        Dim nLength As Integer
        Dim sSect1 As String
        ' A buffer of 255 spaces that the native call overwrites in place, and the same size is
        ' passed as nSize.
        Dim sRet As String = Space(255)
        ' IIf evaluates both of its arguments, so frmMain.cbVar.Text is read even when a section
        ' is passed; with cbVar showing "3" and no section, the section is "Variant3".
        sSect1 = CType(IIf(sSect.Length > 0, sSect, VAR + frmMain.cbVar.Text), String)
        nLength = GetPrivateProfileString(sSect1, sKey, sDefault, sRet, 255, gffnINI)
        ' The return value is the number of characters copied, not counting the terminating null,
        ' so Substring drops the unused rest of the buffer; a missing key yields sDefault.
        Return sRet.Substring(0, nLength)
    End Function
    Public Sub SetINI(ByVal sKey As String, ByVal sValue As String, Optional ByVal sSect As String = "")
        Dim sSect1 As String
        ' Line breaks become null characters, and because the native call stops at the first null,
        ' a multi-line value is stored only up to its first line break.
        sValue = sValue.Replace(vbCr, vbNullChar)
        sValue = sValue.Replace(vbLf, vbNullChar)
        sSect1 = CType(IIf(sSect.Length > 0, sSect, VAR + frmMain.cbVar.Text), String)
        ' The Integer result of the API call is ignored, so a failed write is not reported to the
        ' caller.
        WritePrivateProfileString(sSect1, sKey, sValue, gffnINI)
    End Sub

End Module
