Option Explicit On 

Imports System.IO
Imports Microsoft.Win32


Partial Public Class Form1

    ''' <summary>
    ''' The resource names must match the embedded file names exactly, or creating the form fails.
    ''' </summary>
    Public ICON_PLAY As New System.Drawing.Icon(GetType(Form1).Assembly.GetManifestResourceStream("White_Noise_Player.WNP_16_PLAY.ico"))
    Public ICON_STOP As New System.Drawing.Icon(GetType(Form1).Assembly.GetManifestResourceStream("White_Noise_Player.WNP_16_STOP.ico"))
    ' -- ' --
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' -- ' --
    'Global menu exit
    Private Sub mnu1Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1Exit.Click
        'Menu -- exit
        NotifyIcon1.Visible = False
        ' The tray icon is hidden first so it does not linger in the tray after exit.
        ' Disposed, a once opened Options window can't cancel the exit from Form1_Closing.
        Me.Dispose()
        System.Windows.Forms.Application.Exit()
    End Sub
    ' -- ' --
    'Global options menu
    Private Sub mnu1Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1Options.Click
        'load text into options form
        myFillOptionsForm()
        'turn off sounds while in options menu 
        myTurnOffSound()
        'show options form
        StartHere.myMainForm.Show()
    End Sub
    ' -- ' --
    Private Shared WM_QUERYENDSESSION As Integer = &H11
    Private Shared systemShutdown As Boolean = False
    ' -- ' --
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Listen for operating system messages
        Select Case m.Msg
            ' Windows sends this message before logging off or shutting down. The flag lets
            ' Form1_Closing allow the close instead of hiding the form, which would otherwise
            ' cancel it and block the shutdown.
            Case WM_QUERYENDSESSION
                ' Cache the fact that the OS is shutting down
                systemShutdown = True
            Case Else
        End Select
        ' The base handler must still run for every message, including the end-session query, or
        ' default processing is lost.
        MyBase.WndProc(m)
    End Sub
    ' -- ' --
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If systemShutdown Then
            'Set the notifyicon visible property to false to remove
            'the icon from the system tray, then exit.
            NotifyIcon1.Visible = False
            System.Windows.Forms.Application.Exit()

        Else
            ' Closing event raised by clicking on the 'X' in the corner
            ' of the form, so remove the form from the screen but do
            ' not destroy the form
            e.Cancel = True
            Me.Hide()
        End If
    End Sub


    ' -- ' --
    'Bit of sloppy code, but whatever. 
    Public Sub myStopWav()
        StopLoopWave()
    End Sub
    ' -- ' --
    'Global Play menu main
    Private Sub mnu1Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1Play.Click
        'Call the sub to turn sounds on 
        myTurnOnSound()
    End Sub
    ' -- ' --
    'global stop
    Private Sub mnu1Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1Stop.Click
        'Code to stop Playback. 
        myTurnOffSound()
    End Sub
    ' -- ' --
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        'if it is not playing anything then use the cod. menu item click and play
        If mnu1Play.Checked = False Then
            ' The Checked state of mnu1Play is the playing flag. The designer starts with Stop
            ' checked, so the first double-click plays.
            myTurnOnSound()
        Else
            'Call the real proc to stop sounds
            myTurnOffSound()
        End If

    End Sub
    ' -- ' --
    Private Sub btnOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'write options to Registry
        myWriteOptions()
        Me.Hide()
    End Sub
    ' -- ' --
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        NotifyIcon1.ContextMenu = Me.ContextMenu1
        ' Close goes through Form1_Closing, which only hides this form unless shutdown was
        ' flagged, so the form stays usable for the next Options click.
        Me.Close()

    End Sub

    ' -- ' --
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myFileDialog As New System.Windows.Forms.OpenFileDialog()

        myFileDialog.InitialDirectory = "c:\"
        myFileDialog.Filter = "wav files (*.wav)|*.wav"
        myFileDialog.FilterIndex = 2
        myFileDialog.RestoreDirectory = True

        If myFileDialog.ShowDialog() = DialogResult.OK Then
            StartHere.myMainForm.txtSoundLocation.Text = myFileDialog.FileName
        End If

    End Sub
    ' -- ' --
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txtSoundLocation.Text = DEFAULTSOUNDLOCATION
    End Sub

    ' -- ' --
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click


        StartHere.myfrmAbout = New frmAbout()
        StartHere.myfrmAbout.ShowDialog()
    End Sub
    ' -- ' --
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With the Timer's default 100 ms interval, the restart comes after 6001 ticks, about 600
        ' seconds.
        ELAPSEDTIME += 1
        'If the elapsed time counter exceeds the set loop time 
        'Stop, reset, and restart the greatest wave file singularity that ever existed.
        If ELAPSEDTIME > 6000 Then

            Timer1.Stop()
            myTurnOffSound()
            ' The counter is reset before playback restarts, so the next loop counts from zero.
            ELAPSEDTIME = 0
            myTurnOnSound()
            Timer1.Start()
        End If
    End Sub
    ' -- ' --
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The help file is expected in the application folder.
        LaunchFile(AppPath() & "\whitenoiseplayer.chm")
    End Sub
    ' -- ' --

End Class
