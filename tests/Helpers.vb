' Helpers for the tests: a UI thread for each test, answers to the dialogs the program opens, and
' the stand-in meter (stubs/meter) on a COM port in the current folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers

    ''' <summary>The default instance of the main window, as ModFvmE8 and the dialogs reach it.</summary>
    ReadOnly Property Main As FrmFVM80AMain
        Get
            Return FVM_RSComPro2012.My.MyProject.Forms.FrmFVM80AMain
        End Get
    End Property

    ReadOnly Property SavedSettings As FVM_RSComPro2012.My.MySettings
        Get
            Return FVM_RSComPro2012.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Titles of the dialogs answered, in order.</summary>
    Public Answered As New List(Of String)

    ''' <summary>
    ''' Runs Body on a new STA thread, where the default form instances are new, and closes every
    ''' form it left open.
    ''' </summary>
    Sub OnUiThread(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Answered.Clear()
        Dim T As New Thread(Sub()
                                Try
                                    Body()
                                Catch ex As Exception
                                    Failure = ex
                                Finally
                                    For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        F.Dispose()
                                    Next
                                End Try
                            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        If Not T.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The UI thread did not finish.")
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Shows the main window as a later run whose settings skip the start-up dialogs, after Change
    ''' has set the saved settings it needs.
    ''' </summary>
    Sub ShowMain(Optional ByVal Change As Action(Of FVM_RSComPro2012.My.MySettings) = Nothing)
        SavedSettings.Reset()
        SavedSettings.Startset = 1
        SavedSettings.Openset = 1
        If Change IsNot Nothing Then Change(SavedSettings)
        Main.Show()
    End Sub

    ''' <summary>Acts on the modal dialogs that open next, one act each, in order.</summary>
    Sub OnDialogs(ByVal ParamArray Acts As Action(Of Form)())
        Dim Left As New Queue(Of Action(Of Form))(Acts)
        Dim Seen As Form = Nothing
        Dim T As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim D = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(F) F.Modal AndAlso F.Visible)
                               If D Is Nothing OrElse D Is Seen Then Exit Sub
                               Seen = D
                               Answered.Add(D.Text)
                               Left.Dequeue()(D)
                               If Left.Count = 0 Then T.Dispose()
                           End Sub
        T.Start()
    End Sub

    ''' <summary>Answers the next dialogs, a message box each, with Results in order.</summary>
    Sub Answer(ByVal ParamArray Results As DialogResult())
        OnDialogs(Results.Select(Function(R) New Action(Of Form)(Sub(D) D.DialogResult = R)).ToArray())
    End Sub

    ''' <summary>Picks Name in a file dialog and presses its Save or Open button.</summary>
    Sub ChooseFile(ByVal D As Form, ByVal Name As String)
        D.Controls.OfType(Of ComboBox).First(Function(C) C.GetType() Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = Name
        D.Controls.OfType(Of Button).First(Function(B) B.Text = "Save" Or B.Text = "Open").PerformClick()
    End Sub

    ''' <summary>Clicks C as a user would, for controls that have no PerformClick.</summary>
    Sub ClickOn(ByVal C As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the window run until Done holds, for at most Seconds.</summary>
    Sub PumpUntil(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 60)
        Dim Deadline = Date.Now.AddSeconds(Seconds)
        Do Until Done()
            If Date.Now > Deadline Then Throw New TimeoutException("The window did not get there in time.")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Port set, Start, and the run until it stops by itself.</summary>
    Sub MeasureToEnd()
        Main.PortSetB.PerformClick()
        Main.StartB.PerformClick()
        PumpUntil(Function() Not Main.Timer2.Enabled)
    End Sub

    ''' <summary>The tests' folder at the top of the project.</summary>
    ReadOnly Property ProjectRoot As String
        Get
            Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        End Get
    End Property

End Module

''' <summary>
''' The stand-in meter, started by its own start script on COM(Port) in the current folder, answering
''' with Replies; stopped on Dispose.
''' </summary>
Class StandInMeter
    Implements IDisposable

    Private ReadOnly Port As Integer
    Private ReadOnly Socat As Process

    Sub New(ByVal Port As Integer, ByVal ParamArray Replies As String())
        Me.Port = Port
        File.WriteAllLines($"replies{Port}.txt", Replies)
        File.Delete($"meter{Port}.log")
        File.Delete($"COM{Port}")
        Socat = Process.Start(New ProcessStartInfo("sh", $"{ProjectRoot}/stubs/meter/start.sh {Port} replies{Port}.txt meter{Port}.log") With {.UseShellExecute = False})
        PumpUntil(Function() File.Exists($"COM{Port}"), 10)
    End Sub

    ''' <summary>The commands the meter received, one a line.</summary>
    ReadOnly Property Log As String()
        Get
            Return If(File.Exists($"meter{Port}.log"), File.ReadAllLines($"meter{Port}.log"), New String() {})
        End Get
    End Property

    Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", CStr(Socat.Id)).WaitForExit()
        Socat.WaitForExit(5000)
    End Sub
End Class
