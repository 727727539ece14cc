' Fills an about dialog on load with a title built from VERSIONNUMBER and with evaluation or
' registered wording chosen by IS_PROGRAM_REGISTERED. Its buttons close the form, open the
' vendor's site in the default browser, or show the registration dialog modally.
#Region "Imports Statements"

Imports System.Windows.Forms

#End Region 'Imports Statements

Public Class frmAbout
    Inherits System.Windows.Forms.Form

#Region "Class Variables"

#End Region 'Class Variables

#Region "Class Methods"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblTitle.Text = "White Noise Player " & VERSIONNUMBER
        ' Unregistered builds keep the register button enabled, while registered ones show the
        ' name from m_SETTINGSROW.RegName and disable it.
        If Not IS_PROGRAM_REGISTERED Then
            Me.lblMessage.Text = "Please take a couple of seconds and purchase the fully functional version of White Noise Player at DradeLin."
            Me.lblBuildType.Text = "Registered to:" & vbLf & "EVALUATION VERSION"
        Else
            Me.lblBuildType.Text = "Registered to:" & vbLf & m_SETTINGSROW.RegName
            Me.lblMessage.Text = "Thank you for your support of DradeLin!  Enjoy White Noise Player!"
            Me.btnAboutRegister.Enabled = False
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.DradeLin.com/")
    End Sub

    Private Sub btnAboutRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutRegister.Click
        ' Each click assigns a new instance to myfrmRegister, and ShowDialog blocks until that
        ' dialog closes.
        myfrmRegister = New frmRegister
        myfrmRegister.ShowDialog()
    End Sub

#End Region 'Class Methods

End Class
