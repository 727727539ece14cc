''' <summary>
''' Wraps the winmm sndPlaySound call for one-shot, looping and stopped playback. It also holds the
''' shared program state that the other modules read and write: settings path, version, settings
''' dataset and row, registration flag and elapsed time. StartHere.Main creates the single settings
''' row, builds the main form, loads options into the row, sets the registration flag, and then runs
''' a message loop that has no main form.
''' </summary>
Module Module1
    ' LPTStr passes the name as a plain pointer, so vbNullString arrives as NULL on every runtime.
    Public Declare Auto Function sndPlaySound Lib "WINMM.DLL" Alias "sndPlaySound" (<MarshalAs(UnmanagedType.LPTStr)> ByVal FileName As String, ByVal Options As Integer) As Integer

    Private Const SND_SYNC As Long = 0
    Private Const SND_ASYNC As Long = 1
    Private Const SND_NODEFAULT As Long = 2
    Private Const SND_LOOP As Long = 8
    Private Const SND_NOSTOP As Long = 16
    Private Const SND_NOWAIT As Long = 8192
    Private Const SND_ALIAS As Long = 65536

    Public DEFAULTSOUNDLOCATION As String = AppPath() & "\" & "WNPDefault.wav"
    ''' <summary>
    ''' This is a relative path, so the settings file resolves against the current working
    ''' directory, whereas the default sound is placed beside the executable.
    ''' </summary>
    Public SETTINGSPATHNAME As String = "WNP.Settings"

    Public VERSIONNUMBER As String = "1.01"
    Public m_SETTINGSDATASET As New Settings
    Public m_SETTINGSROW As Settings.MainRow
    Public IS_PROGRAM_REGISTERED = False
    Public ELAPSEDTIME As Integer

    ''' <summary>
    ''' Plays synchronously MaxLoops times and blocks the caller until each play ends.
    ''' </summary>
    Sub PlayAWave(ByVal Soundfile As String, Optional ByVal MaxLoops As Integer = 1)
        For i As Integer = 1 To MaxLoops
            Call sndPlaySound(Soundfile, SND_SYNC)
        Next
    End Sub

    Sub LoopWave(ByVal Soundfile As String)
        Call sndPlaySound(Soundfile, SND_LOOP Or SND_ASYNC)
    End Sub

    ' Call this sub to stop the sound if you've used the LoopWave Sub
    Sub StopLoopWave()
        ' A null name stops whatever is playing, including a sound looped by LoopWave.
        Call sndPlaySound(vbNullString, SND_SYNC)
    End Sub

End Module

Module StartHere
    Public myMainForm As Form1
    Public myfrmAbout As frmAbout
    Public myfrmRegister As frmRegister

    <STAThread()> _
    Sub Main()
        ' The row must exist before myLoadOptions, which writes into it without creating one.
        m_SETTINGSROW = m_SETTINGSDATASET.Main.NewMainRow
        m_SETTINGSDATASET.Main.AddMainRow(m_SETTINGSROW)

        myMainForm = New Form1()
        myLoadOptions()
        If myValidateCode() Then
            IS_PROGRAM_REGISTERED = True
        End If
        Application.Run()

    End Sub

End Module
