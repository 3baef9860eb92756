Public Class StartTests
    Inherits WizardTest

    <Fact>
    Public Sub StartLoadsShippedDataAndEachMenuItemOpensItsWindow()
        Assert.Equal(4S, numEvents)
        Assert.Equal("Appointment", eventTypes(1))
        Assert.Equal(3S, numSounds)
        Assert.Equal(0S, EMI.numEmails)
        Assert.Equal(2S, HP.numMainNodes)
        Assert.Equal(2S, HP.numSubNodes_2)

        DWP.showExitForm = True
        Dim main As frmDateWizard = showMain()
        Assert.True(main.Visible)
        Assert.Equal(Today, DWI.selectedDate)
        Assert.Equal(Today.Day.ToString, DWI.selectedDay)

        Dim opened As New List(Of String)
        For Each item As MenuItem In {main.mnuAdd, main.mnuViewDay, main.mnuViewAll, main.mnuEmails, main.mnuServer, main.mnuSound, main.mnuVisual, main.mnuAbout, main.mnuExit}
            whenShown(Function(f) f IsNot main, Sub(f)
                                                   opened.Add(f.Name)
                                                   f.Close()
                                               End Sub)
            item.PerformClick()
        Next
        main.mnuHelp.PerformClick()
        Assert.Equal({"frmAddRem", "frmViewRem", "frmViewRem", "frmEmails", "frmServer", "frmSounds", "frmVisualSetup", "frmAbout", "frmExitWarn"}, opened)
        Assert.NotNull(shownForm(Of frmHelp)())
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndBothWarningsKeepTheirChoice()
        Dim main As frmDateWizard = showMain()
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
        whenShown(Function(f) TypeOf f Is frmExitWarn, Sub(f)
                                                          CType(f, frmExitWarn).chkShow.Checked = False
                                                          CType(f, frmExitWarn).btnNo.PerformClick()
                                                      End Sub)
        main.mnuExit.PerformClick()
        Assert.True(main.Visible)
        openPrefs()
        Assert.False(DWP.showSysForm)
        Assert.False(DWP.showExitForm)
    End Sub
End Class
