Partial Class frmDateWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents calMain As System.Windows.Forms.MonthCalendar
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuReminders As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewDay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmails As System.Windows.Forms.MenuItem
    Friend WithEvents mnuServer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSound As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVisual As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpTop As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents niTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents tmrAlert As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.calMain = New System.Windows.Forms.MonthCalendar
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuReminders = New System.Windows.Forms.MenuItem
        Me.mnuAdd = New System.Windows.Forms.MenuItem
        Me.mnuViewDay = New System.Windows.Forms.MenuItem
        Me.mnuViewAll = New System.Windows.Forms.MenuItem
        Me.mnuBar = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.mnuEmails = New System.Windows.Forms.MenuItem
        Me.mnuServer = New System.Windows.Forms.MenuItem
        Me.mnuSound = New System.Windows.Forms.MenuItem
        Me.mnuVisual = New System.Windows.Forms.MenuItem
        Me.mnuHelpTop = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.niTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tmrAlert = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'calMain
        '
        Me.calMain.Location = New System.Drawing.Point(0, 0)
        Me.calMain.MaxSelectionCount = 1
        Me.calMain.Name = "calMain"
        Me.calMain.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuReminders, Me.mnuSettings, Me.mnuHelpTop})
        '
        'mnuReminders
        '
        Me.mnuReminders.Index = 0
        Me.mnuReminders.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAdd, Me.mnuViewDay, Me.mnuViewAll, Me.mnuBar, Me.mnuExit})
        Me.mnuReminders.Text = "&Reminders"
        '
        'mnuAdd
        '
        Me.mnuAdd.Index = 0
        Me.mnuAdd.Text = "&Add Reminder"
        '
        'mnuViewDay
        '
        Me.mnuViewDay.Index = 1
        Me.mnuViewDay.Text = "View &Day"
        '
        'mnuViewAll
        '
        Me.mnuViewAll.Index = 2
        Me.mnuViewAll.Text = "View A&ll"
        '
        'mnuBar
        '
        Me.mnuBar.Index = 3
        Me.mnuBar.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "E&xit"
        '
        'mnuSettings
        '
        Me.mnuSettings.Index = 1
        Me.mnuSettings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmails, Me.mnuServer, Me.mnuSound, Me.mnuVisual})
        Me.mnuSettings.Text = "&Settings"
        '
        'mnuEmails
        '
        Me.mnuEmails.Index = 0
        Me.mnuEmails.Text = "&E-mail Addresses"
        '
        'mnuServer
        '
        Me.mnuServer.Index = 1
        Me.mnuServer.Text = "E-mail &Server"
        '
        'mnuSound
        '
        Me.mnuSound.Index = 2
        Me.mnuSound.Text = "Alert S&ound"
        '
        'mnuVisual
        '
        Me.mnuVisual.Index = 3
        Me.mnuVisual.Text = "&Visual Alert"
        '
        'mnuHelpTop
        '
        Me.mnuHelpTop.Index = 2
        Me.mnuHelpTop.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp, Me.mnuAbout})
        Me.mnuHelpTop.Text = "&Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Text = "&About"
        '
        'niTray
        '
        Me.niTray.Text = "Date Wizard"
        '
        'tmrAlert
        '
        Me.tmrAlert.Interval = 10000
        '
        'frmDateWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.Controls.Add(Me.calMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmDateWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Date Wizard"
        Me.ResumeLayout(False)

    End Sub

End Class
