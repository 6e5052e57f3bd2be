''' <summary>
''' Lets the user choose and preview four WAV sounds. Each sound has a button whose Tag holds the
''' bare file name and whose Text shows it. Load fills the Tags from the settings store, falling
''' back to defaults. Each pick handler opens a dialog through frmMain.GetFileName and writes the
''' chosen name back to the settings. Each play handler passes a Tag to SoundPlay, which adds
''' gsSoundsPath and EXT_WAV.
''' </summary>
Public Class frmSetts
    ''' <summary>
    ''' True only while Load fills the four buttons.
    ''' </summary>
    Dim mbLoad As Boolean = False

    Private Sub frmSetts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mbLoad = True
        With btnSound1
            ' Tag keeps the name without extension, and Text adds EXT_WAV for display.
            .Tag = GetINI(KEY_SOUND_1_FILE_NAME, SOUND_1_DEF, SETTINGS)
            .Text = .Tag + EXT_WAV
        End With
        With btnSound2
            .Tag = GetINI(KEY_SOUND_2_FILE_NAME, SOUND_2_DEF, SETTINGS)
            .Text = .Tag + EXT_WAV
        End With
        With btnSoundSer
            .Tag = GetINI(KEY_SOUND_SER_FILE_NAME, SOUND_SER_DEF, SETTINGS)
            .Text = .Tag + EXT_WAV
        End With
        With btnSoundEnd
            .Tag = GetINI(KEY_SOUND_END_FILE_NAME, SOUND_END_DEF, SETTINGS)
            .Text = .Tag + EXT_WAV
        End With
        mbLoad = False
    End Sub

    Private Sub btnSound1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSound1.Click
        ' For sounds 1 and 2 the dialog starts from frmMain's button Tag rather than this form's.
        ' An empty result means the dialog was cancelled, so Tag, Text and settings stay as they
        ' were.
        Dim sFile As String = frmMain.GetFileName(FILTER_WAV, frmMain.btnSound1.Tag, gsSoundsPath)
        If sFile.Length = 0 Then Exit Sub
        ' Only the name is kept, so a pick like "...\beep.wav" becomes Tag "beep" and is always
        ' played from gsSoundsPath.
        btnSound1.Tag = System.IO.Path.GetFileNameWithoutExtension(sFile)
        ' Only sounds 1 and 2 are copied to frmMain's buttons; the other two are read from the
        ' settings at each end of a series or of the exercise.
        frmMain.btnSound1.Tag = btnSound1.Tag
        ' Unlike Load, Text shows the full returned path here.
        btnSound1.Text = sFile
        SetINI(KEY_SOUND_1_FILE_NAME, btnSound1.Tag, SETTINGS)
    End Sub

    Private Sub btnSound2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSound2.Click
        Dim sFile As String = frmMain.GetFileName(FILTER_WAV, frmMain.btnSound2.Tag, gsSoundsPath)
        If sFile.Length = 0 Then Exit Sub
        btnSound2.Tag = System.IO.Path.GetFileNameWithoutExtension(sFile)
        frmMain.btnSound2.Tag = btnSound2.Tag
        btnSound2.Text = sFile
        SetINI(KEY_SOUND_2_FILE_NAME, btnSound2.Tag, SETTINGS)
    End Sub

    Private Sub btnSoundSer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundSer.Click
        ' The dialogs for these two sounds start from this form's own Tag.
        Dim sFile As String = frmMain.GetFileName(FILTER_WAV, btnSoundSer.Tag, gsSoundsPath)
        If sFile.Length = 0 Then Exit Sub
        btnSoundSer.Tag = System.IO.Path.GetFileNameWithoutExtension(sFile)
        btnSoundSer.Text = sFile
        SetINI(KEY_SOUND_SER_FILE_NAME, btnSoundSer.Tag, SETTINGS)
    End Sub

    Private Sub btnSoundEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundEnd.Click
        Dim sFile As String = frmMain.GetFileName(FILTER_WAV, btnSoundEnd.Tag, gsSoundsPath)
        If sFile.Length = 0 Then Exit Sub
        btnSoundEnd.Tag = System.IO.Path.GetFileNameWithoutExtension(sFile)
        btnSoundEnd.Text = sFile
        SetINI(KEY_SOUND_END_FILE_NAME, btnSoundEnd.Tag, SETTINGS)
    End Sub

    Private Sub cmdActSnd1Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActSnd1Play.Click
        SoundPlay(btnSound1.Tag)
    End Sub

    Private Sub cmdActSnd2Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActSnd2Play.Click
        SoundPlay(btnSound2.Tag)
    End Sub

    Private Sub cmdActSndSerPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActSndSerPlay.Click
        SoundPlay(btnSoundSer.Tag)
    End Sub

    Private Sub cmdActSndEndPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActSndEndPlay.Click
        SoundPlay(btnSoundEnd.Tag)
    End Sub

    Private Function SoundPlay(ByVal fnPlay As String) As Boolean
        Try
            ' Background mode returns at once without waiting for playback.
            My.Computer.Audio.Play(System.IO.Path.Combine(gsSoundsPath, fnPlay + EXT_WAV), AudioPlayMode.Background)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
End Class
