''' <summary>
''' Works the add, edit, view and delete dialogs as a user would and reads the reminder file back,
''' checking date order, repeat rules, alert flags and the warnings for missing fields.
''' answerAddForm and workViewForm register replies with whenShown before the call that opens the
''' dialog, and addReminder chains both steps for the common case. Reminder numbers are 1-based and
''' follow date order, so tests name a reminder by its place after sorting and not by the order it
''' was added in.
''' </summary>
Public Class ReminderTests
    Inherits WizardTest

    ' Opens frmAddRem as the program does for the given date and fills it in before pressing Add.
    Private Shared Sub answerAddForm(ByVal onDate As Date, ByVal fill As Action(Of frmAddRem))
        ' Both fields are set as the calendar's DateChanged handler sets them, because the add
        ' form works from them.
        DWI.selectedDate = onDate
        DWI.selectedDay = onDate.Day.ToString
        whenShown(Function(f) TypeOf f Is frmAddRem, Sub(f)
                                                        Dim add As frmAddRem = f
                                                        fill(add)
                                                        ' btnUpdate confirms the form both when adding and
                                                        ' when editing.
                                                        add.btnUpdate.PerformClick()
                                                    End Sub)
    End Sub

    Private Shared Sub addReminder(ByVal onDate As Date, ByVal note As String, Optional ByVal rule As Action(Of frmAddRem) = Nothing)
        answerAddForm(onDate, Sub(add)
                                  ' Type index 1 is "Birthday", as the first test checks.
                                  add.cboType.SelectedIndex = 1
                                  add.txtRemNote.Text = note
                                  If rule IsNot Nothing Then rule(add)
                              End Sub)
        displayAddForm()
    End Sub

    <Fact>
    Public Sub AddedReminderIsSavedInDateOrderReadBackAndBold()
        ' A shown main window, so its calendar's bold dates can be checked.
        Dim main As frmDateWizard = showMain()
        Dim picture As System.Drawing.Image = Nothing
        answerAddForm(Today.AddDays(20), Sub(add)
                                             add.cboType.SelectedIndex = 1
                                             picture = add.picType.Image
                                             add.txtRemNote.Text = "later"
                                         End Sub)
        main.mnuAdd.PerformClick()
        ' Set on reminder 1 before an earlier reminder is added, after which that reminder becomes
        ' number 2 and keeps the flag, so flags move with their reminders.
        RemI.alerted(1, 1) = True
        addReminder(Today.AddDays(10), "sooner")

        Assert.NotNull(picture)
        reopenReminders()
        Assert.Equal(2S, RemI.numReminders)
        Assert.Equal({"sooner", "later"}, {RemI.reminderNote(1), RemI.reminderNote(2)})
        Assert.Equal(Today.AddDays(10), RemI.reminderDate(1))
        Assert.Equal("Birthday", RemI.reminderType(2))
        Assert.Equal({False, True}, {RemI.alerted(1, 1), RemI.alerted(1, 2)})
        ' mnuAdd rebuilt the bold dates after its dialog call returned.
        Assert.Contains(Today.AddDays(20), main.calMain.BoldedDates)
    End Sub

    <Fact>
    Public Sub EachRepeatRuleComesBackAsSaved()
        ' The end date is 1 March of next year, compared by date only.
        Dim until As New Date(Today.Year + 1, 3, 1)
        addReminder(Today.AddDays(1), "every third year", Sub(add)
                                                                add.chkRepeat.Checked = True
                                                                add.cbxRecurrence.SelectedIndex = 2
                                                                add.cbxFrequency.SelectedIndex = 3
                                                                add.rbtUntil.Checked = True
                                                                add.dtpUntil.Value = until
                                                            End Sub)
        addReminder(Today.AddDays(2), "second thursday", Sub(add)
                                                              add.chkRepeat.Checked = True
                                                              add.RbtRepeatOn.Checked = True
                                                              add.cbxOrder.SelectedIndex = 1
                                                              add.cbxDay.SelectedIndex = 4
                                                              add.cbxPeriod.SelectedIndex = 5
                                                          End Sub)
        addReminder(Today.AddDays(3), "once")

        reopenReminders()
        Assert.Equal({True, True, False}, {EVI.eventRepeats(1), EVI.eventRepeats(2), EVI.eventRepeats(3)})
        ' The repeat-every rule is rule set 0, and it keeps the combo indexes as they are:
        ' recurrence 2 and frequency 3.
        Assert.Equal({0S, 2S, 3S}, {EVI.eventRuleSet(1), EVI.eventRecurrence(1), EVI.eventFrequency(1)})
        ' rbtUntil was chosen, so there is an end date, while the second reminder, with no end
        ' chosen, has none.
        Assert.False(EVI.eventNoEnd(1))
        Assert.Equal(until, EVI.eventEndDate(1).Date)
        ' The repeat-on rule is rule set 1, with order 1, day 4 and period 5 taken straight from
        ' the combo indexes.
        Assert.Equal({1S, 1S, 4S, 5S}, {EVI.eventRuleSet(2), EVI.eventOrder(2), EVI.eventDay(2), EVI.eventPeriod(2)})
        Assert.True(EVI.eventNoEnd(2))
    End Sub

    ' Lists every reminder in frmViewRem, selects the given row, and lets act work the form.
    Private Shared Sub workViewForm(ByVal row As Integer, ByVal act As Action(Of frmViewRem))
        ' With every reminder listed in number order, row n is reminder n + 1, so row 1 is
        ' reminder 2.
        PF.viewAllRem = True
        whenShown(Function(f) TypeOf f Is frmViewRem, Sub(f)
                                                         Dim view As frmViewRem = f
                                                         view.lvwRem.Items(row).Selected = True
                                                         act(view)
                                                         ' Closed here, so displayViewForm returns once act
                                                         ' is done.
                                                         view.btnClose.PerformClick()
                                                     End Sub)
        displayViewForm()
    End Sub

    <Fact>
    Public Sub EditKeepsItsPlaceByDateAndItsRule()
        addReminder(Today.AddDays(5), "first")
        addReminder(Today.AddDays(10), "middle", Sub(add)
                                                     add.chkRepeat.Checked = True
                                                     add.RbtRepeatOn.Checked = True
                                                     add.cbxDay.SelectedIndex = 3
                                                 End Sub)
        addReminder(Today.AddDays(15), "last")

        Dim main As frmDateWizard = showMain()
        Dim listed As Integer
        workViewForm(1, Sub(view)
                            ' The date handed in stands for the one picked on the calendar before View All.
                            answerAddForm(Today.AddDays(1), Sub(add)
                                                                add.txtRemNote.Text = "middle, edited"
                                                                add.dtpNewDate.Value = Today.AddDays(12)
                                                            End Sub)
                            view.btnEdit.PerformClick()
                            ' Edit must not leave an extra row, so there are still three
                            ' reminders.
                            listed = view.lvwRem.Items.Count
                        End Sub)
        Dim addedOn As String = Nothing
        whenShown(Function(f) TypeOf f Is frmAddRem, Sub(f)
                                                        Dim add As frmAddRem = f
                                                        addedOn = add.lblDate.Text
                                                        add.btnCancel.PerformClick()
                                                    End Sub)
        ' The add form must show the picked date, Today + 1, again, which proves that Edit put
        ' DWI.selectedDate back after using the reminder's own date.
        main.mnuAdd.PerformClick()

        Assert.Equal(3, listed)
        Assert.Equal(Format(Today.AddDays(1), "dddd, MMMM dd, yyy"), addedOn)
        reopenReminders()
        Assert.Equal({"first", "middle, edited", "last"}, {RemI.reminderNote(1), RemI.reminderNote(2), RemI.reminderNote(3)})
        ' Moved from +10 to +12 days, it still falls between the others, so it stays reminder 2
        ' with its rule.
        Assert.Equal(Today.AddDays(12), RemI.reminderDate(2))
        Assert.True(EVI.eventRepeats(2))
        Assert.Equal({1S, 3S}, {EVI.eventRuleSet(2), EVI.eventDay(2)})
    End Sub

    <Fact>
    Public Sub DeletingTheMiddleReminderLeavesTheOthersTheirOwnRulesAndFlags()
        ' The middle reminder repeats, and the last uses repeat-on, rule set 1, and is given a
        ' mail flag below.
        addReminder(Today.AddDays(5), "first")
        addReminder(Today.AddDays(10), "middle", Sub(add) add.chkRepeat.Checked = True)
        addReminder(Today.AddDays(15), "last", Sub(add)
                                                   add.chkRepeat.Checked = True
                                                   add.RbtRepeatOn.Checked = True
                                               End Sub)
        RemI.alerted(2, 3) = True
        saveReminders()
        ' Turned on so the delete goes through frmDelWarn, which is answered Yes.
        DWP.showDelForm = True

        workViewForm(1, Sub(view)
                            whenShown(Function(f) TypeOf f Is frmDelWarn, Sub(f) CType(f, frmDelWarn).btnYes.PerformClick())
                            view.btnDelete.PerformClick()
                        End Sub)

        reopenReminders()
        ' After row 1, which is reminder 2, is deleted, last becomes reminder 2 and brings its
        ' repeat flag, rule set and mail flag with it, while first keeps none.
        Assert.Equal({"first", "last"}, {RemI.reminderNote(1), RemI.reminderNote(2)})
        Assert.Equal({False, True}, {EVI.eventRepeats(1), EVI.eventRepeats(2)})
        Assert.Equal(1S, EVI.eventRuleSet(2))
        Assert.Equal({False, True}, {RemI.alerted(2, 1), RemI.alerted(2, 2)})
    End Sub

    <Fact>
    Public Sub EmptyTypeOrNoteIsWarnedAndSavesNothing()
        Dim warnings As New List(Of String)
        For Each leaveOut As String In {"type", "note"}
            Dim missing As String = leaveOut
            answerAddForm(Today.AddDays(1), Sub(add)
                                                ' Leaving out the type sets only the note, and
                                                ' leaving out the note sets only type index 0.
                                                If missing = "note" Then add.cboType.SelectedIndex = 0 Else add.txtRemNote.Text = "no type"
                                                ' Each warning box's title starts with "No ", and it
                                                ' is closed before the add form is cancelled, so
                                                ' nothing is added.
                                                whenShown(Function(f) f.Text.StartsWith("No "), Sub(box)
                                                                                                   warnings.Add(box.Text)
                                                                                                   box.Close()
                                                                                                   add.btnCancel.PerformClick()
                                                                                               End Sub)
                                            End Sub)
            displayAddForm()
        Next
        Assert.Equal({"No Event Type!", "No Reminder Note!"}, warnings)
        reopenReminders()
        ' Neither attempt saved a reminder.
        Assert.Equal(0S, RemI.numReminders)
    End Sub
End Class
