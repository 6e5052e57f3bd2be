Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: every test body runs on one thread that owns the program's forms, as the
''' program's own message loop would, and starts the program from a LanneRa.ini it writes.
''' </summary>
Friend Module UI
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(body As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             StepError = Nothing
                             body()
                         Catch ex As Exception
                             err = ex
                         End Try
                         If StepError IsNot Nothing Then err = StepError
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Pumps messages until the condition holds or the time is up.</summary>
    Function WaitFor(cond As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim until = Now.AddSeconds(seconds)
        Do Until cond() OrElse Now > until
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
        Return cond()
    End Function

    Sub Pump(ms As Integer)
        WaitFor(Function() False, ms / 1000)
    End Sub

    ReadOnly Property IniPath As String
        Get
            Return IO.Path.Combine(Application.StartupPath, "LanneRa.ini")
        End Get
    End Property

    ''' <summary>What the stand-in sound card (stubs/asound.conf) writes.</summary>
    Public Const RAW As String = "/tmp/LanneRa-sound.raw"

    ''' <summary>Writes a silent wav of its own length into Звуки, so the played data tells which file it was.</summary>
    Sub Wav(name As String, samples As Integer)
        Dim path = IO.Path.Combine(Application.StartupPath, "Звуки", name & ".wav")
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + samples * 2) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000)
            w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(samples * 2)
            w.Write(New Byte(samples * 2 - 1) {})
        End Using
    End Sub

    Function Ini() As String
        Return IO.File.ReadAllText(IniPath)
    End Function

    ''' <summary>Closes the program's windows and starts the main window anew from this INI text.</summary>
    Function Start(Optional text As String = "") As frmMain
        Quit()
        IO.File.WriteAllText(IniPath, text)
        Return Restart()
    End Function

    ''' <summary>Starts the main window anew from the INI file as it stands.</summary>
    Function Restart() As frmMain
        Quit()
        ' As in a new process: no settings file is known before Load names it.
        Global.LanneRa.modCommon.gffnINI = ""
        Dim f = Global.LanneRa.My.MyProject.Forms.frmMain
        f.Show()
        Pump(100)
        Return f
    End Function

    Sub Quit()
        Global.LanneRa.My.MyProject.Forms.frmSetts = Nothing
        Global.LanneRa.My.MyProject.Forms.frmSignal = Nothing
        Global.LanneRa.My.MyProject.Forms.frmMain = Nothing
    End Sub

    Private Const ANY As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Reads a private field or calls a private method of the form.</summary>
    Function Priv(o As Object, name As String, ParamArray args() As Object) As Object
        Dim m = o.GetType().GetMethod(name, ANY)
        If m IsNot Nothing Then Return m.Invoke(o, args)
        Return o.GetType().GetField(name, ANY).GetValue(o)
    End Function

    Sub SetPriv(o As Object, name As String, value As Object)
        o.GetType().GetField(name, ANY).SetValue(o, value)
    End Sub

    ''' <summary>Raises a control's event as the user's action would, e.g. "OnDoubleClick".</summary>
    Sub Raise(c As Control, onEvent As String)
        GetType(Control).GetMethod(onEvent, ANY, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    Private StepError As Exception

    ''' <summary>Runs the step, which answers it as a person would, once the next modal window is open.</summary>
    Sub WhenModal(stepAction As Action(Of Form))
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not before.Contains(x))
                               If f Is Nothing Then Return
                               t.Dispose()
                               Try
                                   stepAction(f)
                               Catch ex As Exception
                                   StepError = ex
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    Sub Press(dlg As Form, text As String)
        dlg.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>Answers the next file dialog: types the file name and presses Open.</summary>
    Sub PickFile(name As String)
        WhenModal(Sub(d)
                      ' As a person would, let the dialog finish listing the folder (Mono's thumbnails).
                      Pump(500)
                      d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                      Press(d, "Open")
                  End Sub)
    End Sub
End Module
