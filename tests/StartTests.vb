''' <summary>
''' Checks start-up from the base class's fresh start: the counts of the shipped data, then each
''' menu item opening its window and closing it again, then closing to the tray and the two warning
''' dialogs. Every modal window is answered by arming whenShown before the click that opens it,
''' because that click does not return while the dialog is open. The second test checks the warning
''' choices in DWP after calling openPrefs.
''' </summary>
Public Class StartTests
    Inherits WizardTest

    <Fact>
    Public Sub StartLoadsShippedDataAndEachMenuItemOpensItsWindow()
        ' Expected counts of the data present once the base constructor has run; eventTypes is
        ' read here at index 1.
        Assert.Equal(4S, numEvents)
        Assert.Equal("Appointment", eventTypes(1))
        Assert.Equal(3S, numSounds)
        Assert.Equal(0S, EMI.numEmails)
        Assert.Equal(2S, HP.numMainNodes)
        Assert.Equal(2S, HP.numSubNodes_2)

        ' Set so that mnuExit opens frmExitWarn, which the loop then answers with No.
        DWP.showExitForm = True
        Dim main As frmDateWizard = showMain()
        Assert.True(main.Visible)
        Assert.Equal(Today, DWI.selectedDate)
        Assert.Equal(Today.Day.ToString, DWI.selectedDay)

        ' Each window is closed with its own button; the main window must answer again afterwards.
        Dim opened As New List(Of String)
        ' A Dictionary with no removals is walked in the order the entries were added. The list of
        ' names asserted after the loop depends on that order.
        Dim closeWith As New Dictionary(Of MenuItem, Func(Of Form, Button)) From {
            {main.mnuAdd, Function(f) CType(f, frmAddRem).btnCancel},
            {main.mnuViewDay, Function(f) CType(f, frmViewRem).btnClose},
            {main.mnuViewAll, Function(f) CType(f, frmViewRem).btnClose},
            {main.mnuEmails, Function(f) CType(f, frmEmails).btnDone},
            {main.mnuServer, Function(f) CType(f, frmServer).btnCancel},
            {main.mnuSound, Function(f) CType(f, frmSounds).btnCancel},
            {main.mnuVisual, Function(f) CType(f, frmVisualSetup).btnCancel},
            {main.mnuAbout, Function(f) CType(f, frmAbout).btnOK},
            {main.mnuExit, Function(f) CType(f, frmExitWarn).btnNo}}
        For Each item As MenuItem In closeWith.Keys
            ' A new timer is armed for each item before its click. The filter skips main, so only
            ' the newly opened window is answered.
            whenShown(Function(f) f IsNot main, Sub(f)
                                                   opened.Add(f.Name)
                                                   closeWith(item)(f).PerformClick()
                                               End Sub)
            item.PerformClick()
            ' The last recorded name becomes the failure message, naming the window after which
            ' main stopped answering.
            Assert.True(main.Enabled, opened.Last())
        Next
        ' Help has no close button in the table. Its window is found afterwards with shownForm and
        ' is left for Dispose.
        main.mnuHelp.PerformClick()
        Assert.Equal({"frmAddRem", "frmViewRem", "frmViewRem", "frmEmails", "frmServer", "frmSounds", "frmVisualSetup", "frmAbout", "frmExitWarn"}, opened)
        Assert.NotNull(shownForm(Of frmHelp)())
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndBothWarningsKeepTheirChoice()
        Dim main As frmDateWizard = showMain()
        ' With exitClick False, closing the main window must only hide it.
        DWP.exitClick = False
        DWP.showSysForm = True
        DWP.showExitForm = True
        whenShown(Function(f) TypeOf f Is frmSystrayWarn, Sub(f)
                                                             CType(f, frmSystrayWarn).chkShow.Checked = False
                                                             CType(f, frmSystrayWarn).btnOk.PerformClick()
                                                         End Sub)
        main.Close()
        Assert.False(main.Visible)

        main.Show()
        Assert.True(main.Enabled)
        whenShown(Function(f) TypeOf f Is frmExitWarn, Sub(f)
                                                          CType(f, frmExitWarn).chkShow.Checked = False
                                                          CType(f, frmExitWarn).btnNo.PerformClick()
                                                      End Sub)
        main.mnuExit.PerformClick()
        Assert.True(main.Visible)
        Assert.True(main.Enabled)
        ' Both dialogs were answered with their boxes cleared, so both flags must read False here.
        openPrefs()
        Assert.False(DWP.showSysForm)
        Assert.False(DWP.showExitForm)
    End Sub
End Class
