Imports System.Reflection

''' <summary>
''' Each Fact passes a Shared method to RunInProgram, which runs it in the program's own domain; the
''' Fact body itself touches nothing of the program.
''' </summary>
Public Class SoundTests
    ' Answers the first start's message, then plays the default sound from the tray menu.
    Private Shared Sub FirstStartAndPlay()
        ' With no saved settings, the first box to answer is the first-start message.
        Answer()
        ' Click is used rather than OnUi because Play opens the evaluation box modally and would
        ' block until that box is answered.
        Click(AddressOf myMainForm.mnu1Play.PerformClick)
        Assert.Contains("This is an Evaluation Version.", Answer())
    End Sub

    Private Shared Function ShowsPlaying() As Boolean
        ' All the indicators are read in one call on the program's thread, so they come from one
        ' moment: the tray icon, both menu checks and Timer1.
        Return OnUi(Function() myMainForm.NotifyIcon1.Icon Is myMainForm.ICON_PLAY AndAlso myMainForm.mnu1Play.Checked AndAlso
                        Not myMainForm.mnu1Stop.Checked AndAlso myMainForm.Timer1.Enabled)
    End Function

    Private Shared Function ShowsStopped() As Boolean
        ' A stop must also have reset ELAPSEDTIME to zero.
        Return OnUi(Function() myMainForm.NotifyIcon1.Icon Is myMainForm.ICON_STOP AndAlso myMainForm.mnu1Stop.Checked AndAlso
                        Not myMainForm.mnu1Play.Checked AndAlso Not myMainForm.Timer1.Enabled AndAlso ELAPSEDTIME = 0)
    End Function

    <Fact>
    Public Sub PlayNagsThenLoopsTheSound()
        RunInProgram(AddressOf Play)
    End Sub

    Private Shared Sub Play()
        FirstStartAndPlay()
        Assert.True(ShowsPlaying())
        Assert.Equal({"loop " & DEFAULTSOUNDLOCATION}, SoundCalls())
    End Sub

    <Fact>
    Public Sub StopEndsTheLoop()
        RunInProgram(AddressOf StopPlaying)
    End Sub

    Private Shared Sub StopPlaying()
        FirstStartAndPlay()
        ' OnUi is enough here because stopping opens no box.
        OnUi(AddressOf myMainForm.mnu1Stop.PerformClick)
        Assert.True(ShowsStopped())
        Assert.Equal({"loop " & DEFAULTSOUNDLOCATION, "stop"}, SoundCalls())
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheTrayIconPlaysThenStops()
        RunInProgram(AddressOf DoubleClickTrayIcon)
    End Sub

    Private Shared Sub DoubleClickTrayIcon()
        Answer()
        ' OnDoubleClick is protected, so reflection raises the tray icon's DoubleClick event as a
        ' real double click would.
        Dim doubleClick As Action = Sub() GetType(NotifyIcon).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(myMainForm.NotifyIcon1, {EventArgs.Empty})
        Click(doubleClick)
        Assert.Contains("This is an Evaluation Version.", Answer())
        Assert.True(ShowsPlaying())
        ' The second double click, made while the sound plays, stops it without a box, so the test
        ' can wait for it.
        OnUi(doubleClick)
        Assert.True(ShowsStopped())
        Assert.Equal({"loop " & DEFAULTSOUNDLOCATION, "stop"}, SoundCalls())
    End Sub

    <Fact>
    Public Sub MissingSoundFileIsReported()
        ' SavedRain points at a file that does not exist and skips the first-start message, so
        ' this test answers no opening box.
        RunInProgram(AddressOf PlayMissingFile, StartTests.SavedRain)
    End Sub

    Private Shared Sub PlayMissingFile()
        Click(AddressOf myMainForm.mnu1Play.PerformClick)
        Assert.Contains("This is an Evaluation Version.", Answer())
        Assert.StartsWith("/nowhere/rain.wav" & vbCr & "Could not be found.", Answer())
        Assert.False(OnUi(Function() myMainForm.mnu1Play.Checked))
        Assert.Empty(SoundCalls())
    End Sub

    <Fact>
    Public Sub EvaluationRestartsTheLoopAfterTenMinutes()
        RunInProgram(AddressOf EvaluationRestart)
    End Sub

    Private Shared Sub EvaluationRestart()
        FirstStartAndPlay()
        ' Moves the play-time counter on the program's thread so that Timer1's next tick treats
        ' the evaluation period as used up.
        OnUi(Sub() ELAPSEDTIME = 6000)
        ' Timer1's next tick stops the loop, nags again and starts it anew.
        Assert.Contains("This is an Evaluation Version.", Answer())
        Assert.True(ShowsPlaying())
        ' The restart reset the counter, and it may already have counted up again, so the check is
        ' less than 6000 rather than zero.
        Assert.True(OnUi(Function() ELAPSEDTIME < 6000))
        ' The first loop, its stop and the second loop, in that order.
        Assert.Equal({"loop " & DEFAULTSOUNDLOCATION, "stop", "loop " & DEFAULTSOUNDLOCATION}, SoundCalls())
    End Sub
End Class
