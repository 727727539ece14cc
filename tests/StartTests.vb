''' <summary>
''' Checks the program's start with and without saved settings. Without WNP.Settings, the
''' first-start message is answered, the tray menu's order and icon are checked, and the written
''' file must hold the defaults: WNPDefault.wav in the exe's folder, version 1.01 and EVAL for the
''' name and code. SavedRain has no RegCode, so the loaded row keeps the saved version, sound and
''' name and gets EVAL as its code, no window opens and the program stays unregistered. SoundTests
''' and WindowTests reuse SavedRain for a start with no first-start message.
''' </summary>
Public Class StartTests
    Public Const SavedRain As String = "<Settings><Main><Version>0.9</Version><SoundLocation>/nowhere/rain.wav</SoundLocation><RegName>Someone</RegName></Main></Settings>"

    <Fact>
    Public Sub FirstStartWritesDefaultsAndShowsTrayMenu()
        RunInProgram(AddressOf FirstStart)
    End Sub

    Private Shared Sub FirstStart()
        Assert.Contains("first time running White Noise Player", Answer())
        Dim menu As String() = OnUi(Function() myMainForm.ContextMenu1.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text).ToArray())
        Assert.Equal({"Play", "Stop", "-", "About", "Help", "Options...", "-", "Exit"}, menu)
        Assert.True(OnUi(Function() myMainForm.NotifyIcon1.Visible))
        Dim saved As String = SavedSettings()
        Assert.Contains("<SoundLocation>" & AppPath() & "\WNPDefault.wav</SoundLocation>", saved)
        Assert.Contains("<Version>1.01</Version>", saved)
        Assert.Contains("<RegName>EVAL</RegName>", saved)
        Assert.Contains("<RegCode>EVAL</RegCode>", saved)
    End Sub

    <Fact>
    Public Sub LaterStartLoadsSavedValuesAndDefaultsTheMissingOnes()
        RunInProgram(AddressOf LaterStart, SavedRain)
    End Sub

    Private Shared Sub LaterStart()
        Dim loaded As String() = OnUi(Function() New String() {m_SETTINGSROW.Version, m_SETTINGSROW.SoundLocation, m_SETTINGSROW.RegName, m_SETTINGSROW.RegCode})
        Assert.Equal({"0.9", "/nowhere/rain.wav", "Someone", "EVAL"}, loaded)
        Assert.Equal(0, OnUi(Function() Application.OpenForms.Count))
        Assert.False(IS_PROGRAM_REGISTERED)
    End Sub
End Class
