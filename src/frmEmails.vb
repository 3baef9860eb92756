' Keeps addresses in the EMI arrays at slots 1 to numEmails, with slot 0 unused, and mirrors them
' in clbEmail, where position n maps to slot n plus one. Each button plays a sound and runs one
' action, which edits the arrays, rebuilds the list with listEmails and clears the selection with
' selectNone. EMI.emailNum holds the chosen slot, with 0 meaning none, and Update, Test and Remove
' all require it. Done saves the list and closes.
Imports System.Web.Mail

Public Class frmEmails

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Standard Procedures "

    Private emailAdd As String
    Private emailFound As Boolean
    ''' <summary>
    ''' Allows optional dot-separated parts before the @, then one or more domain labels each
    ''' followed by a dot, then a final part of exactly 2 or 3 word characters or hyphens, so a
    ''' four-letter ending fails.
    ''' </summary>
    Private emailExp As New System.Text.RegularExpressions.Regex("^([\w\-]+\.)*[\w\-]+@([\w\-]+\.)+([\w\-]{2,3})$")

#End Region

#Region " Button Click Events "

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        SNDFX(BTNSND)
        addAnEmail()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        SNDFX(BTNSND)
        editAnEmail()

    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        SNDFX(BTNSND)
        testAnEmail()

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        SNDFX(BTNSND)
        removeAnEmail()

    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        SNDFX(CLSSND)
        doneHere()

    End Sub

    Private Sub frmEmails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setStart()

    End Sub

    Private Sub clbEmail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbEmail.SelectedIndexChanged

        ' Clearing the selection reports -1, which is skipped; otherwise position 0 maps to slot
        ' 1, so the text box shows the chosen address.
        If clbEmail.SelectedIndex > -1 Then
            EMI.emailNum = CShort(clbEmail.SelectedIndex + 1)
            txtEmail.Text = EMI.myEmails(EMI.emailNum)
        End If

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes, so an unchecked reading at that position means it is
    ''' being checked. The flag is written at the item's own slot, which need not be the selected one.
    ''' </summary>
    Private Sub clbEmail_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmail.ItemCheck

        If clbEmail.GetItemChecked(e.Index) = False Then
            EMI.selEmails(e.Index + 1) = True
        Else
            EMI.selEmails(e.Index + 1) = False
        End If

    End Sub

#End Region

#Region " Done Here! "

    ''' <summary>
    ''' Saving happens before Close, and both PF flags are raised on every exit through Done,
    ''' whether or not anything was edited.
    ''' </summary>
    Public Sub doneHere()

        saveEmails()
        PF.prefsChanged = True
        PF.emailAdded = True
        Close()

    End Sub

#End Region

#Region " Add, Update, Delete, Removes Emails "

#Region " Add Procedures "

    Public Sub addAnEmail()

        ' Comparing with Nothing treats an empty box as Nothing, so blank input fails here and the
        ' box is cleared along with the error.
        If txtEmail.Text <> Nothing And emailExp.IsMatch(txtEmail.Text) = True Then
            emailAdd = txtEmail.Text
            findEmail()
            If emailFound = False Then
                addEmail()
                listEmails()
                selectNone()
            Else
                MessageBox.Show("You have already added this email address.", "Email Found.", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("You have entered an invalid email address", "Invalid Entry!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtEmail.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The scan ignores case and covers slots 1 to numEmails without stopping at a hit; with no
    ''' addresses the loop is skipped and emailFound stays False.
    ''' </summary>
    Public Sub findEmail()

        Dim x As Short
        emailFound = False

        For x = 1 To EMI.numEmails
            If LCase(emailAdd) = LCase(EMI.myEmails(x)) = True Then emailFound = True
        Next x

    End Sub

    ''' <summary>
    ''' Both arrays grow together to stay parallel: going from 2 to 3 addresses gives upper bound 3,
    ''' the lowercased address lands in slot 3, and its check flag starts False.
    ''' </summary>
    Public Sub addEmail()

        EMI.numEmails = CShort(EMI.numEmails + 1)
        ReDim Preserve EMI.myEmails(EMI.numEmails)
        ReDim Preserve EMI.selEmails(EMI.numEmails)
        EMI.myEmails(EMI.numEmails) = LCase(emailAdd)

    End Sub

#End Region

#Region " Update Email "

    Public Sub editAnEmail()

        If EMI.emailNum > 0 Then
            ' The new address goes through the same checks as Add.
            emailAdd = txtEmail.Text
            ' The scan includes the selected slot, so resubmitting that entry's current address,
            ' in any case, is reported as already added.
            findEmail()
            If txtEmail.Text = Nothing Or emailExp.IsMatch(txtEmail.Text) = False Then
                MessageBox.Show("You have entered an invalid email address", "Invalid Entry!", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf emailFound Then
                MessageBox.Show("You have already added this email address.", "Email Found.", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                EMI.myEmails(EMI.emailNum) = LCase(emailAdd)
                listEmails()
                selectNone()
            End If
        Else
            MessageBox.Show("Please choose an Email to Update.", "No Email Selected!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

#End Region

#Region " Test Emails "

    Public Sub testAnEmail()

        If EMI.emailNum > 0 Then
            testEmail()
            selectNone()
        Else
            MessageBox.Show("Please choose an Email to Test.", "No Email Selected!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Public Sub testEmail()

        Dim mailMessage As String
        Dim sendThis As String
        Dim toEmail As String
        Dim mailSubj As String

        ' The slot is checked again here so this can be called without going through testAnEmail;
        ' when it is 0 nothing is sent.
        If EMI.emailNum > 0 Then

            sendThis = EMI.sendEmailAddr
            toEmail = EMI.myEmails(EMI.emailNum)
            mailSubj = "Test Mail For Date Wizard"
            mailMessage = "This is a test E-mail for your Date Wizard Reminders."
            ' SmtpServer is shared, so it is set before every send. If Send throws, the user is told
            ' why instead of the confirmation.
            Try
                System.Web.Mail.SmtpMail.SmtpServer = EMI.serverName
                System.Web.Mail.SmtpMail.Send(sendThis, toEmail, mailSubj, mailMessage)

                MessageBox.Show("Your test Email has been sent", "Email Sent", MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Your test Email could not be sent: " & ex.Message, "Email Not Sent", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If


    End Sub

#End Region

#Region " Remove Emails "

    Public Sub removeAnEmail()

        If EMI.emailNum > 0 Then
            ' The item is removed at its 0-based position, though listEmails rebuilds the whole
            ' list right after.
            clbEmail.Items.RemoveAt(EMI.emailNum - 1)
            deleteEmail()
            listEmails()
            selectNone()
        Else
            MessageBox.Show("Please choose an Email to Remove.", "No Email Selected!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Shifts later entries down one slot, flags with them, then trims both arrays. With 4
    ''' addresses and slot 2 removed, slots 2 and 3 take the old 3 and 4 and the bound becomes 3;
    ''' removing the last slot skips the shift.
    ''' </summary>
    Public Sub deleteEmail()

        Dim x As Short

        If EMI.emailNum <> EMI.numEmails Then
            For x = EMI.emailNum To CShort(EMI.numEmails - 1)
                EMI.myEmails(x) = EMI.myEmails(x + 1)
                EMI.selEmails(x) = EMI.selEmails(x + 1)
            Next x
        End If

        EMI.numEmails = CShort(EMI.numEmails - 1)
        ReDim Preserve EMI.myEmails(EMI.numEmails)
        ReDim Preserve EMI.selEmails(EMI.numEmails)

    End Sub

#End Region

#Region " List and Set Selected Emails "

    ''' <summary>
    ''' Checking an item fires ItemCheck, which rewrites the same True flag, and setting
    ''' SelectedIndex fires SelectedIndexChanged, so the last checked address ends up selected with
    ''' emailNum set until the caller runs selectNone.
    ''' </summary>
    Public Sub listEmails()

        Dim x As Short

        clbEmail.Items.Clear()

        For x = 1 To EMI.numEmails
            clbEmail.Items.Add(EMI.myEmails(x))
            If EMI.selEmails(x) = True Then
                clbEmail.SelectedIndex = x - 1
                clbEmail.SetItemChecked(x - 1, True)
            End If
        Next x

    End Sub

#End Region

#Region " Set Starting Email "

    Public Sub setStart()

        listEmails()
        selectNone()

    End Sub

    ''' <summary>
    ''' Setting -1 raises SelectedIndexChanged, which its guard ignores, so emailNum stays 0.
    ''' </summary>
    Public Sub selectNone()

        EMI.emailNum = 0
        clbEmail.SelectedIndex = -1
        txtEmail.Text = ""

    End Sub


#End Region

#End Region

End Class
