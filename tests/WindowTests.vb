''' <summary>
''' Drives the program's windows after a SavedRain start. Opening Options stops the sound, and
''' Button2 puts the default location in the text box; Cancel leaves the file exactly as SavedRain,
''' while OK writes the choice. The About and Register windows are modal, so they open through Click
''' and WaitForWindow; five wrong name and code pairs are each refused, and the program stays
''' unregistered. Help checks that the shipped file has the ITSF header and, with the file moved
''' away, that its absence is reported, putting the file back in Finally. Exit, after Options, must
''' end the program's thread and hide the tray icon.
''' </summary>
Public Class WindowTests
    Private Shared Function OptionsShown() As String
        Return OnUi(Function() If(myMainForm.Visible, myMainForm.txtSoundLocation.Text, "(hidden)"))
    End Function

    <Fact>
    Public Sub OptionsCancelKeepsTheSavedSoundAndOkWritesTheChoice()
        RunInProgram(AddressOf Options, StartTests.SavedRain)
    End Sub

    Private Shared Sub Options()
        OnUi(AddressOf myMainForm.mnu1Options.PerformClick)
        Assert.Equal({"stop"}, SoundCalls())
        Assert.Equal("/nowhere/rain.wav", OptionsShown())
        OnUi(AddressOf myMainForm.Button2.PerformClick)
        Assert.Equal(DEFAULTSOUNDLOCATION, OptionsShown())
        OnUi(AddressOf myMainForm.btnCancel.PerformClick)
        Assert.Equal("(hidden)", OptionsShown())
        Assert.Equal(StartTests.SavedRain, SavedSettings())

        OnUi(AddressOf myMainForm.mnu1Options.PerformClick)
        Assert.Equal("/nowhere/rain.wav", OptionsShown())
        OnUi(AddressOf myMainForm.Button2.PerformClick)
        OnUi(AddressOf myMainForm.btnOK.PerformClick)
        Assert.Equal("(hidden)", OptionsShown())
        Assert.Contains("<SoundLocation>" & DEFAULTSOUNDLOCATION & "</SoundLocation>", SavedSettings())
    End Sub

    Private Shared Function OpenAbout() As frmAbout
        Click(AddressOf myMainForm.MenuItem4.PerformClick)
        Return WaitForWindow("frmAbout")
    End Function

    <Fact>
    Public Sub AboutShowsTheVersionAndEvaluation()
        RunInProgram(AddressOf About, StartTests.SavedRain)
    End Sub

    Private Shared Sub About()
        Dim about As frmAbout = OpenAbout()
        Dim shown As String() = OnUi(Function() New String() {about.lblTitle.Text, about.lblBuildType.Text, about.btnAboutRegister.Enabled.ToString()})
        Assert.Equal({"White Noise Player 1.01", "Registered to:" & vbLf & "EVALUATION VERSION", "True"}, shown)
        OnUi(AddressOf about.OKButton.PerformClick)
        Assert.False(OnUi(Function() about.Visible))
    End Sub

    <Fact>
    Public Sub RegisterRefusesWrongAndEmptyEntries()
        RunInProgram(AddressOf RegisterWrongEntries, StartTests.SavedRain)
    End Sub

    Private Shared Sub RegisterWrongEntries()
        Dim about As frmAbout = OpenAbout()
        Click(AddressOf about.btnAboutRegister.PerformClick)
        Dim register As frmRegister = WaitForWindow("frmRegister")
        For Each entry As String() In {({"Jo Bloggs", "WNP123-456"}), ({"1234", "WNP123-456"}), ({"   ", "WNP123-456"}), ({"Jo Bloggs", ""}), ({"", "WNP123-456"})}
            Click(Sub()
                      register.txtRegName.Text = entry(0)
                      register.txtRegCode.Text = entry(1)
                      register.Button2.PerformClick()
                  End Sub)
            Assert.StartsWith("Invalid Registration Code", Answer())
            Assert.False(OnUi(Function() CBool(IS_PROGRAM_REGISTERED)))
        Next
    End Sub

    <Fact>
    Public Sub HelpFileShipsAndItsAbsenceIsReported()
        RunInProgram(AddressOf HelpWithoutFile, StartTests.SavedRain)
    End Sub

    Private Shared Sub HelpWithoutFile()
        Dim help As String = Path.Combine(AppPath(), "whitenoiseplayer.chm")
        Assert.Equal("ITSF", System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(help), 0, 4))
        ' Opening the file itself is left out: Mono's Process.Start can't open documents.
        File.Move(help, help & ".away")
        Try
            Click(AddressOf myMainForm.MenuItem1.PerformClick)
            Assert.Equal(AppPath() & "\whitenoiseplayer.chm Does not exist", Answer())
        Finally
            File.Move(help & ".away", help)
        End Try
    End Sub

    <Fact>
    Public Sub ExitRemovesTheTrayIconAndEndsTheProgram()
        RunInProgram(AddressOf ExitProgram, StartTests.SavedRain)
    End Sub

    Private Shared Sub ExitProgram()
        ' Once Options has been open, its window must not hold the program back.
        OnUi(AddressOf myMainForm.mnu1Options.PerformClick)
        OnUi(AddressOf myMainForm.btnCancel.PerformClick)
        Click(AddressOf myMainForm.mnu1Exit.PerformClick)
        Assert.True(ProgramEnded())
        Assert.False(myMainForm.NotifyIcon1.Visible)
    End Sub
End Class
