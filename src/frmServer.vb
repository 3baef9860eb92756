Option Strict On
Imports System.Text.RegularExpressions
Public Class frmServer

    Public Sub New()
        MyBase.New()

        '´The Windows Form Designer requires this call.
        InitializeComponent()

        '´Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Both flags are reset first so a result left over from an earlier Save cannot let this one
    ''' through. The server is checked only after the email is accepted, and the dialog hides only
    ''' when both pass.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SNDFX(BTNSND)
        PF.emailOK = False
        PF.serverOK = False
        checkEmailAddr()
        If PF.emailOK = True Then
            checkServerName()
            If PF.serverOK = True Then
                saveServer()
                closeMe()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SNDFX(CLSSND)
        PF.serverOK = False
        closeMe()
    End Sub

    ''' <summary>
    ''' Needs "smtp.", exactly one middle label, then a 2 or 3 character last label. For example,
    ''' "smtp.host.net" matches, but "mail.host.net" and "smtp.a.host.net" do not.
    ''' </summary>
    Private serverExp As Regex = New Regex("^(smtp)\.([\w\-]+)\.[\w\-]{2,3}$")
    Private emailExp As Regex = New Regex("^([\w\-]+\.)*[\w\-]+@([\w\-]+\.)+([\w\-]{2,3})$")
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    ' Description	:	Validates the format of the user's email address.
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub checkEmailAddr()
        If emailExp.IsMatch(txtEmail.Text) = True Then
            EMI.sendEmailAddr = txtEmail.Text
            PF.emailOK = True
            Exit Sub
        Else
            ' The user may keep a non-matching address. No clears the box and leaves emailOK
            ' False, which stops Save.
            If MessageBox.Show("This appears to be an invalid email address, do you wish to continue?", "Invailid Email Address!", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                EMI.sendEmailAddr = txtEmail.Text
                PF.emailOK = True
            Else
                txtEmail.Text = "" ' clear textbox on invalid entry
                PF.emailOK = False
            End If
        End If
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    ' Description	:	Determines the basic validity of the name of the user's email server based on format.
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub checkServerName()
        If serverExp.IsMatch(txtServer.Text) = True Then
            EMI.serverName = txtServer.Text
            PF.serverOK = True
            Exit Sub
        Else
            If MessageBox.Show("This appears to be an invalid SMTP server, do you wish to continue?", "Invailid SMTP Server!", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                EMI.serverName = txtServer.Text
                PF.serverOK = True
            Else
                txtServer.Text = "" ' clear textbox on invalid entry
                PF.serverOK = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the instance and its text boxes remain for the next showing. Its
    ''' DialogResult ends ShowDialog, which under Mono also enables again the windows beneath.
    ''' </summary>
    Public Sub closeMe()
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub frmServer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The fields are filled only when a server name is stored. A stored email address alone is
        ' not shown.
        If EMI.serverName <> "" Then
            txtEmail.Text = EMI.sendEmailAddr
            txtServer.Text = EMI.serverName
        End If
    End Sub

End Class
