' Saves and loads program settings, starts and stops looped playback while keeping the tray icon
' and menu in step, and checks the registration code. All of these share the single settings row
' m_SETTINGSROW and the main form myMainForm. Loading copies each field from the XML file into the
' shared row and fills defaults for absent fields; if the file is missing, it writes a fresh one
' instead. Play and stop mirror each other, and for an unregistered copy they also start or stop
' the form's timer. Validation rebuilds the code from the stored name and compares it with the
' stored code.
Imports System.IO

Module GlobalFunctions

#Region " Option Functions"
    ''' <summary>
    ''' Takes the sound path from the form's text box, not from the row, so the text box must hold
    ''' the current path before this is called. Null registration fields become "EVAL", so the
    ''' written file always carries them.
    ''' </summary>
    Sub myWriteOptions()

        m_SETTINGSROW.Version = VERSIONNUMBER
        m_SETTINGSROW.SoundLocation = myMainForm.txtSoundLocation.Text.Trim()
        If m_SETTINGSROW.IsRegCodeNull() Then
            m_SETTINGSROW.RegCode = "EVAL"
        End If
        If m_SETTINGSROW.IsRegNameNull() Then
            m_SETTINGSROW.RegName = "EVAL"
        End If

        ' IgnoreSchema writes only the data, and myLoadOptions reads it back with the same mode.
        m_SETTINGSDATASET.WriteXml(SETTINGSPATHNAME, XmlWriteMode.IgnoreSchema)

    End Sub

    ''' <summary>
    ''' Reads into a temporary dataset and copies field by field into the shared row, which
    ''' StartHere.Main must create first. A file with no Main rows leaves the shared row as it was.
    ''' </summary>
    Sub myLoadOptions()
        Dim SettingsFile As New FileInfo(SETTINGSPATHNAME)
        Dim m_SETTINGSDATASETTEMP As New Settings
        Dim m_SETTINGSROW_TEMP As Settings.MainRow

        If SettingsFile.Exists = True Then
            m_SETTINGSDATASETTEMP.ReadXml(SETTINGSPATHNAME, XmlReadMode.IgnoreSchema)

            If m_SETTINGSDATASETTEMP.Main.Rows.Count > 0 Then
                ' Only the first row is used; any further rows are ignored.
                m_SETTINGSROW_TEMP = m_SETTINGSDATASETTEMP.Main.Rows.Item(0)

                If m_SETTINGSROW_TEMP.IsVersionNull = False Then
                    m_SETTINGSROW.Version = m_SETTINGSROW_TEMP.Version
                Else
                    m_SETTINGSROW.Version = VERSIONNUMBER
                End If

                If m_SETTINGSROW_TEMP.IsSoundLocationNull = False Then
                    m_SETTINGSROW.SoundLocation = m_SETTINGSROW_TEMP.SoundLocation
                Else
                    m_SETTINGSROW.SoundLocation = DEFAULTSOUNDLOCATION
                End If

                If m_SETTINGSROW_TEMP.IsRegNameNull = False Then
                    m_SETTINGSROW.RegName = m_SETTINGSROW_TEMP.RegName
                Else
                    m_SETTINGSROW.RegName = "EVAL"
                End If

                If m_SETTINGSROW_TEMP.IsRegCodeNull = False Then
                    m_SETTINGSROW.RegCode = m_SETTINGSROW_TEMP.RegCode
                Else
                    m_SETTINGSROW.RegCode = "EVAL"
                End If
            End If
        Else
            ' On first run the text box is seeded with the default location, because
            ' myWriteOptions reads the path from the text box and would otherwise store whatever
            ' it held.
            MsgBox("This is your first time running White Noise Player or the Settings" + Chr(10) + "file was deleted.  Resetting Default Program Options")

            myMainForm.txtSoundLocation.Text = DEFAULTSOUNDLOCATION
            myWriteOptions()

        End If
    End Sub

    ''' <summary>
    ''' For an unregistered copy, the nag message and the timer start before the file check, so they
    ''' happen even when the sound file is missing.
    ''' </summary>
    Sub myTurnOnSound()
        If IS_PROGRAM_REGISTERED = False Then
            NagScreen()
            myMainForm.Timer1.Start()
        End If


        Dim mySoundFile As New FileInfo(m_SETTINGSROW.SoundLocation)

        If mySoundFile.Exists = True Then
            ' LoopWave plays asynchronously in a loop and returns at once; the play item is then
            ' checked and stop becomes the tray's default action.
            Call LoopWave(m_SETTINGSROW.SoundLocation)

            myMainForm.NotifyIcon1.Icon = myMainForm.ICON_PLAY
            myMainForm.mnu1Play.Checked = True
            myMainForm.mnu1Stop.Checked = False

            myMainForm.mnu1Stop.DefaultItem = True

        Else
            MsgBox(m_SETTINGSROW.SoundLocation + Chr(13) + "Could not be found.  Please check that the filename" + Chr(13) + _
            "is correct in the options dialog box")

        End If

    End Sub

    ''' <summary>
    ''' Mirrors myTurnOnSound; ELAPSEDTIME is reset so the next play counts from zero.
    ''' </summary>
    Sub myTurnOffSound()
        If IS_PROGRAM_REGISTERED = False Then
            myMainForm.Timer1.Stop()
            ELAPSEDTIME = 0
        End If
        myMainForm.myStopWav()

        myMainForm.NotifyIcon1.Icon = myMainForm.ICON_STOP
        myMainForm.mnu1Stop.Checked = True
        myMainForm.mnu1Play.Checked = False

        myMainForm.mnu1Play.DefaultItem = True

    End Sub

    Sub myFillOptionsForm()
        myMainForm.txtSoundLocation.Text = m_SETTINGSROW.SoundLocation

    End Sub

#End Region

#Region "Path Functions"
    ''' <summary>
    ''' Returns the folder of the entry executable, which DEFAULTSOUNDLOCATION uses to place the
    ''' default sound beside the program.
    ''' </summary>
    Function AppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location)
    End Function

#End Region

#Region "Registration Functions"
    Function NagScreen()
        MsgBox("This is an Evaluation Version." + Chr(10) + "Please register if you plan to" + Chr(10) + "use White Noise Player often." + Chr(10) + Chr(10) + "Click OK to Continue", MsgBoxStyle.Exclamation)
    End Function

    ''' <summary>
    ''' Returns False if either field is empty. Otherwise it compares the code generated from the
    ''' name with the trimmed stored code; the name needs no trim here because GenerateCode trims
    ''' it.
    ''' </summary>
    Function myValidateCode()
        If m_SETTINGSROW.RegCode = "" Or m_SETTINGSROW.RegName = "" Then
            Return False
        End If
        Dim tempString As String = GenerateCode(m_SETTINGSROW.RegName)
        If tempString = Trim(m_SETTINGSROW.RegCode) Then
            Return True
        Else
            Return False
        End If
    End Function

    Function GenerateCode(ByVal passedName As String)
        Dim tempName As String
        Dim firstStr As String
        Dim validName As String
        Dim mySeed As Integer = 0
        Dim firstCode As Integer
        Dim secCode As Integer
        Dim tempCodeString As String
        Dim RetCodeString As String
        Dim myCollection As New Collection

        ' Normalises the name by trimming, lower-casing, removing spaces and then keeping only a
        ' to z, so "Ann Lee" and "annlee" give the same code; an empty result returns "".
        tempName = Trim(passedName)
        tempName = tempName.ToLower
        tempName = tempName.Replace(" ", "")
        If tempName Is "" Then
            Return ""
        End If

        For i As Integer = 0 To tempName.Length - 1
            firstStr = tempName.Chars(i)
            If firstStr >= "a" And firstStr <= "z" Then
                validName = validName & firstStr
            Else
                validName = validName & ""
            End If
        Next
        If validName Is "" Then
            Return ""
        End If

        ' Each letter a to z gets a fixed weight keyed by that letter; the loops below look
        ' weights up by character.
        myCollection.Add(16, "a")
        myCollection.Add(15, "b")
        myCollection.Add(12, "c")
        myCollection.Add(62, "d")
        myCollection.Add(54, "e")
        myCollection.Add(11, "f")
        myCollection.Add(19, "g")
        myCollection.Add(18, "h")
        myCollection.Add(12, "i")
        myCollection.Add(11, "j")
        myCollection.Add(24, "k")
        myCollection.Add(72, "l")
        myCollection.Add(56, "m")
        myCollection.Add(16, "n")
        myCollection.Add(31, "o")
        myCollection.Add(9, "p")
        myCollection.Add(54, "q")
        myCollection.Add(18, "r")
        myCollection.Add(4, "s")
        myCollection.Add(34, "t")
        myCollection.Add(26, "u")
        myCollection.Add(77, "v")
        myCollection.Add(26, "w")
        myCollection.Add(34, "x")
        myCollection.Add(75, "y")
        myCollection.Add(44, "z")

        mySeed = 3258
        tempCodeString = "WNP"
        firstCode = 0
        secCode = 0

        For Each myChar As Char In validName
            ' Per letter, firstCode adds weight plus seed and secCode adds weight times seed. For
            ' two letters with weights w1 and w2 the result is "WNP" & (w1+w2+6516) & "-" &
            ' (3258*(w1+w2)).
            firstCode = firstCode + (myCollection.Item(myChar) + mySeed)
        Next

        For Each myChar As Char In validName
            secCode = secCode + (myCollection.Item(myChar) * mySeed)
        Next

        RetCodeString = tempCodeString & firstCode & "-" & secCode

        Return RetCodeString
    End Function
#End Region

#Region " Launch file"

    ''' <summary>
    ''' Opens an existing file with its associated program through Process.Start, or reports that
    ''' the file does not exist.
    ''' </summary>
    Function LaunchFile(ByVal LaunchFileName As String)
        Dim HelpFile As New FileInfo(LaunchFileName)
        If HelpFile.Exists = True Then
            Process.Start(LaunchFileName)
        Else
            MsgBox(LaunchFileName & " Does not exist")
        End If
    End Function

#End Region

End Module
