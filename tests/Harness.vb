Imports System.Reflection
Imports System.Threading

' Starts the program as the user does, by running its exe, but inside a new AppDomain: there
' AppPath() finds the exe's folder and every test begins with the module state of a new process.
' The working folder is new for each test (WNP.Settings lives there), and the WINMM.DLL stand-in
' writes the calls it gets to sound.log in it. A test body runs inside the program's domain and
' works its windows from the program's own thread.
Module Harness
    Private uiMarshal As Control
    Private uiThread As Thread

    ' Starts the program (with WNP.Settings holding savedSettings, if any) and runs test inside its
    ' domain. The test is a method of its own: Mono would otherwise set up the program's modules
    ' in the runner's domain, where there is no entry assembly, while compiling the calling test.
    Sub RunInProgram(ByVal test As CrossAppDomainDelegate, Optional ByVal savedSettings As String = Nothing)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        If savedSettings IsNot Nothing Then File.WriteAllText(Path.Combine(folder, "WNP.Settings"), savedSettings)
        Environment.CurrentDirectory = folder
        Environment.SetEnvironmentVariable("WNP_SOUND_LOG", Path.Combine(folder, "sound.log"))
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ShadowCopyFiles = "false"}
        Dim domain As AppDomain = AppDomain.CreateDomain(folder, Nothing, setup)
        domain.SetData("test", test)
        domain.DoCallBack(AddressOf StartProgramAndTest)
        ' xunit's assertion exceptions can't cross domains: their text does.
        Dim failure As Object = domain.GetData("failure")
        If failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(CStr(failure))
    End Sub

    Private Sub StartProgramAndTest()
        Try
            StartProgram()
            CType(AppDomain.CurrentDomain.GetData("test"), CrossAppDomainDelegate)()
        Catch ex As Exception
            AppDomain.CurrentDomain.SetData("failure", ex.ToString())
        End Try
    End Sub

    Private Sub StartProgram()
        Dim ready As New ManualResetEvent(False)
        uiThread = New Thread(Sub()
                                  uiMarshal = New Control()
                                  uiMarshal.CreateControl()
                                  ' Set by the program's first message loop, once Main has made its form.
                                  uiMarshal.BeginInvoke(New Action(Sub() ready.Set()))
                                  AppDomain.CurrentDomain.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WhiteNoisePlayer.exe"))
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        If Not ready.WaitOne(30000) Then Throw New Xunit.Sdk.XunitException("The program did not start")
    End Sub

    ' Runs work on the program's thread and waits for it; it must not open a modal window.
    Function OnUi(Of T)(ByVal work As Func(Of T)) As T
        Dim result As IAsyncResult = uiMarshal.BeginInvoke(work)
        If Not result.AsyncWaitHandle.WaitOne(10000) Then Throw New Xunit.Sdk.XunitException("The program's thread is not answering")
        Return CType(uiMarshal.EndInvoke(result), T)
    End Function

    Sub OnUi(ByVal work As Action)
        OnUi(Function()
                 work()
                 Return True
             End Function)
    End Sub

    ' A click on the program's thread that does not wait, since it may open a modal window.
    Sub Click(ByVal work As Action)
        uiMarshal.BeginInvoke(work)
    End Sub

    Function ProgramEnded() As Boolean
        Return uiThread.Join(10000)
    End Function

    Function WaitForWindow(ByVal typeName As String) As Form
        For i As Integer = 1 To 100
            Dim found As Form = OnUi(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(
                Function(f) f.GetType().Name = typeName AndAlso f.Visible))
            If found IsNot Nothing Then Return found
            Thread.Sleep(100)
        Next
        Throw New Xunit.Sdk.XunitException("No " & typeName & " window opened")
    End Function

    ' Waits for the message box, presses its OK button, waits until MsgBox has returned and returns
    ' the box's text.
    Function Answer() As String
        Dim box As Form = WaitForWindow("MessageBoxForm")
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim text As String = OnUi(Function()
                                      CType(box.GetType().GetField("buttons", flags).GetValue(box), Button())(0).PerformClick()
                                      Return CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box))
                                  End Function)
        For i As Integer = 1 To 100
            If Not OnUi(Function() box.Modal) Then Return text
            Thread.Sleep(100)
        Next
        Throw New Xunit.Sdk.XunitException("The message box stayed open: " & text)
    End Function

    ' The calls that the WINMM.DLL stand-in got so far.
    Function SoundCalls() As String()
        Dim log As String = Environment.GetEnvironmentVariable("WNP_SOUND_LOG")
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    Function SavedSettings() As String
        Return File.ReadAllText(SETTINGSPATHNAME)
    End Function
End Module
