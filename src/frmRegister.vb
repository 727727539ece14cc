''' <summary>
''' Dialog that stores the entered name and code in the shared settings row and checks them with
''' myValidateCode. On a match it marks the program registered, saves the settings and closes both
''' itself and the About form.
''' </summary>
Public Class frmRegister
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Entries are stored before they are checked, so a rejected entry stays in the shared row
        ' in memory; only a success writes the file here.
        m_SETTINGSROW.RegName = txtRegName.Text
        m_SETTINGSROW.RegCode = txtRegCode.Text
        ' Both boxes must be non-empty; either empty gives the same message as a wrong code.
        If txtRegName.Text <> "" And txtRegCode.Text <> "" Then
            If myValidateCode() Then
                MsgBox("SUCCESS!!  Registration Code Accepted!" & Chr(13) & "Thank you for purchasing White Noise Player!!", MsgBoxStyle.Information)
                IS_PROGRAM_REGISTERED = True
                myWriteOptions()
                Me.Close()
                myfrmAbout.Close()
            Else
                MsgBox("Invalid Registration Code" & Chr(13) & "Please check your registration code and try again", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Invalid Registration Code" & Chr(13) & "Please check your registration code and try again", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
