Imports System.Web.Mail

''' <summary>
''' The main window: a calendar styled and placed from DWP, a tray icon that brings it back, menus
''' that open the other dialogs, and a timer that delivers due reminders. Closing the window only
''' hides it, and exitWizard is what ends the program.
''' </summary>
Public Class frmDateWizard
    ''' <summary>
    ''' Set only by exitWizard, just before Application.Exit, so the Closing handler lets that close
    ''' go through instead of cancelling it.
    ''' </summary>
    Private leaving As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.ShowInTaskbar = DWP.showInTaskBar
    End Sub

    Private Sub frmDateWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        calMain.TitleBackColor = Color.FromArgb(DWP.clTitleBackColor)
        calMain.TitleForeColor = Color.FromArgb(DWP.clTitleForeColor)
        calMain.TrailingForeColor = Color.FromArgb(DWP.clTrailingForeColor)
        calMain.BackColor = Color.FromArgb(DWP.clBackColor)
        calMain.ForeColor = Color.FromArgb(DWP.clForeColor)
        calMain.Font = New Font(DWP.clFontName, DWP.clFontSize, CType(DWP.clFontStyle, FontStyle))
        ' Sized after the font is set, so the window fits the calendar as it is drawn with that
        ' font.
        Me.ClientSize = calMain.Size
        Me.Opacity = DWP.opacityLevel
        Me.TopMost = DWP.stayOnTop
        Me.Location = New Point(DWP.dwLeft, DWP.dwTop)
        ' The icon file is picked by the day of the month, e.g. on the 7th it is iconPath &
        ' "datewiz7.ico", and New Icon needs that file to exist.
        DWI.currentIcon = iconPath & "datewiz" & Today.Day & ".ico"
        Me.Icon = New Icon(DWI.currentIcon)
        niTray.Icon = Me.Icon
        niTray.Visible = True
        ' Called directly with no event args, so DWI.selectedDate and selectedDay hold the
        ' calendar's starting selection before any menu can use them.
        calMain_DateChanged(calMain, Nothing)
        DWI.makeDateBold = True
        boldDates()
        ' Enabled last, once the selection and the bold dates are in place, and each tick runs
        ' deliverReminders.
        tmrAlert.Enabled = True
    End Sub

    Private Sub calMain_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calMain.DateChanged
        DWI.selectedDate = calMain.SelectionStart
        DWI.selectedDay = calMain.SelectionStart.Day.ToString
    End Sub

    ''' <summary>
    ''' Bolds the dates that have reminders, once a dialog has added, edited or deleted one.
    ''' </summary>
    Private Sub boldDates()
        If DWI.makeDateBold Or PF.remindersUpdated Then
            Dim c As Short
            ' The bold list is rebuilt from nothing each time, so a deleted reminder loses its
            ' bold; with numReminders 0 the loop does not run and nothing stays bold.
            calMain.RemoveAllBoldedDates()
            For c = 1 To RemI.numReminders
                calMain.AddBoldedDate(RemI.reminderDate(c))
            Next c
            calMain.UpdateBoldedDates()
            ' Both flags are cleared, so later calls do nothing until a dialog sets
            ' PF.remindersUpdated again.
            DWI.makeDateBold = False
            PF.remindersUpdated = False
        End If
    End Sub

    ' The warning dialogs place themselves from these.
    Private Sub frmDateWizard_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
        DWP.dwTop = Me.Top
        DWP.dwLeft = Me.Left
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        PF.viewAllRem = False
        displayAddForm()
        boldDates()
    End Sub

    Private Sub mnuView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewDay.Click, mnuViewAll.Click
        ' One handler serves both menu items, and the sender chooses between the selected day and
        ' all reminders.
        PF.viewAllRem = sender Is mnuViewAll
        displayViewForm()
        boldDates()
    End Sub

    Private Sub mnuEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmails.Click
        Dim f As New frmEmails()
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub mnuServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServer.Click
        Dim f As New frmServer()
        f.ShowDialog()
        f.Dispose()
    End Sub

    ' Keep closes the dialog with OK; savePrefs then keeps the chosen sound in sound.txt.
    Private Sub mnuSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSound.Click
        Dim f As New frmSounds()
        If f.ShowDialog() = DialogResult.OK Then savePrefs()
    End Sub

    Private Sub mnuVisual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVisual.Click
        Dim f As New frmVisualSetup()
        f.ShowDialog()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        displayHelp(helpFile)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim f As New frmAbout()
        f.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        exitWizard()
    End Sub

    Private Sub niTray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles niTray.Click
        Me.Show()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Closing the window hides it to the tray, unless the close button is set to exit.
    ''' </summary>
    Private Sub frmDateWizard_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If leaving Then Exit Sub
        ' Every other close is cancelled, even when the exit path runs and the user then declines
        ' at the warning.
        e.Cancel = True
        If DWP.exitClick Then
            exitWizard()
        Else
            Me.Hide()
            If DWP.showSysForm Then
                Dim f As New frmSystrayWarn()
                f.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives up unless the warning, when DWP.showExitForm is on, is answered Yes. It then saves the
    ''' location if asked, marks leaving, and removes the tray icon before the program ends.
    ''' </summary>
    Private Sub exitWizard()
        If DWP.showExitForm Then
            Dim f As New frmExitWarn()
            If f.ShowDialog() <> DialogResult.Yes Then Exit Sub
        End If
        If DWP.saveLocation Then saveLoc()
        leaving = True
        niTray.Visible = False
        Application.Exit()
    End Sub

    Private Sub tmrAlert_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAlert.Tick
        deliverReminders()
    End Sub

    ''' <summary>
    ''' For each reminder whose time has come (its date, for an all-day one), sends each alert that
    ''' is switched on and not yet sent, and keeps the alerted flags in the reminder file. A flag is
    ''' set before its alert goes out, so an alert that fails is not tried again. DWI.SR is put back
    ''' afterwards, as an edit that is open names its reminder there.
    ''' </summary>
    Public Sub deliverReminders()
        Dim c, i As Short, delivered As Boolean, f As frmVisualAlert, editing As Short = DWI.SR
        Try
            For c = 1 To RemI.numReminders
                ' All-day reminders are due from the start of their date, even once it has passed,
                ' and timed ones from their time on. For example, a timed reminder set a minute
                ' ago is due now, and one set for tomorrow is not.
                If (RemI.reminderAllDay(c) And RemI.reminderDate(c).Date <= Today) Or (Not RemI.reminderAllDay(c) And RemI.reminderTime(c) <= Now) Then
                    ' DWI.SR names reminder c while its alerts run, so the alert forms built below
                    ' describe it.
                    DWI.SR = c
                    ' The first index of alerted is the kind of alert: 0 for sound, 1 for the
                    ' pop-up and 2 for mail.
                    If DWP.rmAudio And Not RemI.alerted(0, c) Then
                        RemI.alerted(0, c) = True
                        delivered = True
                        playSound(soundPath & alertSounds(DWP.alertSound) & ".wav")
                    End If
                    If DWP.rmVisual And Not RemI.alerted(1, c) Then
                        RemI.alerted(1, c) = True
                        delivered = True
                        f = New frmVisualAlert()
                        f.Show()
                    End If
                    If DWP.rmEmail And Not RemI.alerted(2, c) Then
                        RemI.alerted(2, c) = True
                        delivered = True
                        ' The mail says what the pop-up says.
                        f = New frmVisualAlert()
                        f.setStart()
                        SmtpMail.SmtpServer = EMI.serverName
                        For i = 1 To EMI.numEmails
                            ' The EMI arrays are 1-based, and each ticked address gets its own
                            ' mail. If Send throws, the exception leaves this method, but the flag
                            ' is already set and the Finally block still saves it.
                            If EMI.selEmails(i) Then SmtpMail.Send(EMI.sendEmailAddr, EMI.myEmails(i), "Date Wizard Reminder", f.lblRemData.Text)
                        Next i
                    End If
                End If
            Next c
        Finally
            DWI.SR = editing
            If delivered Then saveReminders()
        End Try
    End Sub

End Class
