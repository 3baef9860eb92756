
''' <summary>
''' Checks reminder delivery, the e-mail list, the SMTP server and sound settings, and the visual
''' alert style by pressing the real forms' buttons and then reading back the shared state and the
''' saved files. Replies to a form are registered with whenShown before the call that opens it, so
''' each test arranges its answers first and then clicks. MailListener answers SMTP on the loopback
''' port 25 and keeps each session it is sent, so a test can look at the mail that went out. A test
''' that starts one stops it once its sending is done.
''' </summary>
Public Class AlertTests
    Inherits WizardTest

    ''' <summary>
    ''' A plain SMTP listener on 127.0.0.1 port 25 that keeps each message it is sent.
    ''' </summary>
    Private Class MailListener
        Public ReadOnly Messages As New List(Of String)
        ''' <summary>
        ''' Port 25 on loopback is fixed, so Start fails if another program already holds it.
        ''' </summary>
        Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 25)

        Public Sub New()
            listener.Start()
            Dim t As New Threading.Thread(AddressOf serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Private Sub serve()
            Try
                Do
                    ' Clients are served one at a time, and Using closes each connection once its
                    ' session ends.
                    Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                        Dim reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                        Dim message As New Text.StringBuilder(), line As String
                        ' The client waits for this 220 greeting before it sends anything.
                        writer.WriteLine("220 localhost")
                        line = reader.ReadLine()
                        ' Every line the client sends goes into message, so it holds the whole
                        ' session, including the recipient address in angle brackets that the
                        ' tests look for. Each command gets 250, DATA gets 354 first, and QUIT
                        ' ends the session with 221.
                        Do While line IsNot Nothing AndAlso Not line.StartsWith("QUIT")
                            message.AppendLine(line)
                            If line = "DATA" Then
                                writer.WriteLine("354 go on")
                                Do
                                    line = reader.ReadLine()
                                    message.AppendLine(line)
                                Loop Until line = "."
                                SyncLock Messages
                                    Messages.Add(message.ToString())
                                End SyncLock
                            End If
                            writer.WriteLine("250 OK")
                            line = reader.ReadLine()
                        Loop
                        writer.WriteLine("221 bye")
                    End Using
                Loop
            Catch ex As SocketException
            Catch ex As ObjectDisposedException
            End Try
        End Sub

        Public Sub [Stop]()
            listener.Stop()
        End Sub
    End Class

    <Fact>
    Public Sub DueReminderIsDeliveredOnceForEachKindThatIsOn()
        ' Reminder 1 is due, timed a minute ago, while reminder 2 is tomorrow and must not alert.
        RemI.numReminders = 2
        reDimReminders()
        RemI.reminderDate(1) = Today
        RemI.reminderTime(1) = Now.AddMinutes(-1)
        RemI.reminderType(1) = "Meeting"
        RemI.reminderNote(1) = "Bring the plans"
        RemI.reminderDate(2) = Today.AddDays(1)
        RemI.reminderTime(2) = Now.AddDays(1)
        saveReminders()
        EMI.numEmails = 2
        ' The EMI arrays are 1-based, so index 0 is left blank, and only the first address is
        ' ticked.
        EMI.myEmails = {"", "ticked@example.com", "unticked@example.com"}
        EMI.selEmails = {False, True, False}
        EMI.serverName = "localhost"
        EMI.sendEmailAddr = "wizard@example.com"
        DWP.rmAudio = True
        DWP.rmVisual = True
        DWP.rmEmail = True
        Dim mail As New MailListener()
        Try
            Dim main As New frmDateWizard()
            ' DWI.SR is set as an open edit would set it, and it must be 2 again afterwards.
            DWI.SR = 2
            main.deliverReminders()
            ' The second call finds every flag of reminder 1 set and sends nothing more, so one
            ' mail and one visible pop-up show that each kind went out once.
            main.deliverReminders()
            Assert.Equal(2S, DWI.SR)

            Assert.Single(mail.Messages)
            Assert.Contains("<ticked@example.com>", mail.Messages(0))
            Assert.DoesNotContain("unticked", mail.Messages(0))
            Assert.Contains("Bring the plans", mail.Messages(0))
            ' Only visible alert forms count, as the mail path builds one that it never shows.
            Dim shown As List(Of frmVisualAlert) = Application.OpenForms.OfType(Of frmVisualAlert).Where(Function(f) f.Visible).ToList()
            Assert.Single(shown)
            Assert.Contains("Event: Meeting", shown(0).lblRemData.Text)
            ' Reading the file back shows the flags were saved and not only set in memory.
            reopenReminders()
            Assert.Equal({True, True, True}, {RemI.alerted(0, 1), RemI.alerted(1, 1), RemI.alerted(2, 1)})
            Assert.Equal({False, False, False}, {RemI.alerted(0, 2), RemI.alerted(1, 2), RemI.alerted(2, 2)})
        Finally
            mail.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AlertThatFailsIsKeptAsSentAndNotTriedAgain()
        RemI.numReminders = 1
        reDimReminders()
        RemI.reminderDate(1) = Today
        RemI.reminderTime(1) = Now.AddMinutes(-1)
        EMI.numEmails = 1
        EMI.myEmails = {"", "ticked@example.com"}
        EMI.selEmails = {False, True}
        EMI.serverName = "localhost"
        DWP.rmEmail = True
        Dim main As New frmDateWizard()

        ' No listener is running, so sending to localhost fails and the exception comes out of
        ' deliverReminders.
        Assert.ThrowsAny(Of Exception)(Sub() main.deliverReminders())
        ' This call must not throw, because the mail flag was set and saved before the failed
        ' send, so the mail is not tried again.
        main.deliverReminders()
        reopenReminders()
        Assert.True(RemI.alerted(2, 1))
    End Sub

    ' Closes the next message box over the given form, keeping its title.
    Private Shared Sub closeNextBox(ByVal over As Form, ByVal titles As List(Of String))
        whenShown(Function(box) box IsNot over, Sub(box)
                                                    titles.Add(box.Text)
                                                    box.Close()
                                                End Sub)
    End Sub

    <Fact>
    Public Sub EmailListAddsRefusesDuplicatesUpdatesRemovesAndSaves()
        Dim f As New frmEmails()
        f.Show()
        Dim refused As New List(Of String)
        For Each address As String In {"Anna@Example.com", "anna@example.com", "bob@example.com"}
            ' Only the second address, the same as the first in lower case, raises a box that must
            ' be closed.
            If address = "anna@example.com" Then closeNextBox(f, refused)
            f.txtEmail.Text = address
            f.btnAdd.PerformClick()
        Next
        ' The first address was kept in lower case and the duplicate was refused.
        Assert.Equal({"anna@example.com", "bob@example.com"}, f.clbEmail.Items.Cast(Of String))

        ' Update checks the address as Add does, and keeps it in lower case.
        f.clbEmail.SelectedIndex = 0
        For Each address As String In {"Bob@example.com", "carol@", "Carol@Example.com"}
            If address <> "Carol@Example.com" Then closeNextBox(f, refused)
            f.txtEmail.Text = address
            f.btnUpdate.PerformClick()
        Next
        Assert.Equal({"Email Found.", "Email Found.", "Invalid Entry!"}, refused)
        f.clbEmail.SelectedIndex = 1
        ' Index 1 is bob, so carol is the one address left.
        f.btnRemove.PerformClick()
        ' A box ticked while nothing is selected marks its own address.
        f.clbEmail.SetItemChecked(0, True)
        f.btnDone.PerformClick()

        ' Zeroed, so the assertions below can only pass by reading the saved file.
        EMI.numEmails = 0
        openEmails()
        Assert.Equal(1S, EMI.numEmails)
        Assert.Equal("carol@example.com", EMI.myEmails(1))
        Assert.True(EMI.selEmails(1))
    End Sub

    <Fact>
    Public Sub TestMailGoesToTheChosenAddressOrSaysWhyNot()
        EMI.numEmails = 2
        EMI.myEmails = {"", "anna@example.com", "bob@example.com"}
        EMI.selEmails = {False, False, False}
        EMI.serverName = "localhost"
        EMI.sendEmailAddr = "wizard@example.com"
        Dim f As New frmEmails()
        f.Show()
        Dim told As New List(Of String)
        Dim mail As New MailListener()
        ' With the listener up, the test mail to the second address, bob, is sent; selEmails is
        ' all false, so the ticks play no part.
        closeNextBox(f, told)
        f.clbEmail.SelectedIndex = 1
        f.btnTest.PerformClick()
        ' Once the listener stops, the same test fails and the box says so.
        mail.Stop()
        closeNextBox(f, told)
        f.clbEmail.SelectedIndex = 1
        f.btnTest.PerformClick()

        Assert.Equal({"Email Sent", "Email Not Sent"}, told)
        Assert.Single(mail.Messages)
        Assert.Contains("<bob@example.com>", mail.Messages(0))
    End Sub

    <Fact>
    Public Sub ServerKeptByYesIsSavedAndShownAtTheNextStart()
        Dim f As New frmServer()
        f.Show()
        f.txtEmail.Text = "wizard@example.com"
        f.txtServer.Text = "localhost"
        ' The warning about the server is answered Yes, which keeps the settings anyway.
        whenShown(Function(box) box.Text = "Invailid SMTP Server!", Sub(box) box.DialogResult = DialogResult.Yes)
        f.btnSave.PerformClick()

        openWizard()
        Dim again As New frmServer()
        again.Show()
        Assert.Equal("localhost", again.txtServer.Text)
        Assert.Equal("wizard@example.com", again.txtEmail.Text)
    End Sub

    <Fact>
    Public Sub KeptSoundIsShownAndSurvivesARestart()
        Dim main As New frmDateWizard()
        Dim shownFirst As String = Nothing
        whenShown(Function(f) TypeOf f Is frmSounds, Sub(f)
                                                        Dim sounds As frmSounds = f
                                                        shownFirst = sounds.cboSounds.Text
                                                        ' Combo index 2 is "Alarm", and it is kept as
                                                        ' DWP.alertSound 3, one more than the index.
                                                        sounds.cboSounds.SelectedIndex = 2
                                                        sounds.btnKeep.PerformClick()
                                                    End Sub)
        main.mnuSound.PerformClick()
        ' Reloading the preferences shows that the choice was written and not only set in memory.
        openPrefs()

        Assert.Equal("Bell", shownFirst)
        Assert.Equal(3S, DWP.alertSound)
        Dim again As New frmSounds()
        again.Show()
        Assert.Equal("Alarm", again.cboSounds.Text)
    End Sub

    <Fact>
    Public Sub VisualStyleSaveKeepsItCancelPutsItBackAndTestShowsIt()
        Dim setup As New frmVisualSetup()
        setup.Show()
        setup.cboBorderStyle.SelectedIndex = 2
        Dim testBorder As BorderStyle
        whenShown(Function(f) TypeOf f Is frmVisualAlert, Sub(f)
                                                             testBorder = CType(f, frmVisualAlert).lblTitle.BorderStyle
                                                             CType(f, frmVisualAlert).btnOK.PerformClick()
                                                         End Sub)
        ' Test shows an alert with the chosen border before Save is pressed, and index 2 gives
        ' Fixed3D.
        setup.btnTest.PerformClick()
        setup.btnSave.PerformClick()

        Dim cancelled As New frmVisualSetup()
        cancelled.Show()
        cancelled.cboBorderStyle.SelectedIndex = 0
        ' Cancel after choosing index 0 must leave the saved style at 2.
        cancelled.btnCancel.PerformClick()

        Assert.Equal(BorderStyle.Fixed3D, testBorder)
        Assert.Equal(2S, VAI.cBorderStyle)
        ' Zeroed, so openVAstyle can only bring back 2 from the file.
        VAI.cBorderStyle = 0
        openVAstyle()
        Assert.Equal(2S, VAI.cBorderStyle)
    End Sub
End Class
