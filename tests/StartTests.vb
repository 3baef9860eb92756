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

        Dim main As New frmDateWizard()
        main.Show()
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
End Class
