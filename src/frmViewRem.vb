''' <summary>
''' Lists reminders from the shared RemI arrays and lets the user add, edit or delete them through
''' the shared dialogs, listing again afterwards. PF.viewAllRem, set before the form opens, decides
''' both the title and whether every reminder or only those on DWI.selectedDate is listed. Each
''' row's Tag holds its reminder number, which Edit and Delete pass on. listReminders sets
''' PF.remindersListed, so Add and Edit list again only if that flag has been cleared by the time
''' their dialog call returns.
''' </summary>
Public Class frmViewRem

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmViewRem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PF.viewAllRem Then
            Me.Text = "Date Wizard - All Reminders"
        Else
            Me.Text = "Date Wizard - " & Format(DWI.selectedDate, "dddd, MMMM dd, yyy")
        End If
        listReminders()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        SNDFX(BTNSND)
        displayAddForm()
        If Not PF.remindersListed Then listReminders()
    End Sub

    ''' <summary>
    ''' The edit form works on RemI.reminderNum and deletes DWI.SR before it adds the edited
    ''' reminder again, so both name the chosen reminder.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        SNDFX(BTNSND)
        If lvwRem.SelectedItems.Count > 0 Then
            RemI.reminderNum = lvwRem.SelectedItems(0).Tag
            DWI.SR = RemI.reminderNum
            ' The calendar's picked date is kept and put back, because the edit form is handed the
            ' reminder's own date in the meantime.
            Dim pickedDate As Date = DWI.selectedDate
            DWI.selectedDate = RemI.reminderDate(RemI.reminderNum)
            displayEditForm()
            DWI.selectedDate = pickedDate
            If Not PF.remindersListed Then listReminders()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        SNDFX(BTNSND)
        If lvwRem.SelectedItems.Count > 0 Then
            If DWP.showDelForm Then
                Dim f As New frmDelWarn()
                If f.ShowDialog() <> DialogResult.Yes Then Exit Sub
            End If
            ' Reminder numbers after the deleted one shift down, so the row tags go out of date,
            ' and the list is rebuilt at once rather than waiting on the flag.
            deleteThisReminder(lvwRem.SelectedItems(0).Tag)
            saveReminders()
            listReminders()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        SNDFX(CLSSND)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the reminders of the selected date, or all of them, each tagged with its number.
    ''' </summary>
    Private Sub listReminders()
        Dim c As Short, itm As ListViewItem
        lvwRem.Items.Clear()
        For c = 1 To RemI.numReminders
            ' Only the date parts are compared, so a timed reminder matches its day.
            If PF.viewAllRem Or RemI.reminderDate(c).Date = DWI.selectedDate.Date Then
                itm = lvwRem.Items.Add(Format(RemI.reminderDate(c), "ddd, MMM d, yyyy"))
                If RemI.reminderAllDay(c) Then
                    itm.SubItems.Add("All Day")
                Else
                    itm.SubItems.Add(Format(RemI.reminderTime(c), "h:mm tt"))
                End If
                itm.SubItems.Add(RemI.reminderType(c))
                itm.SubItems.Add(RemI.reminderNote(c))
                itm.Tag = c
            End If
        Next c
        PF.remindersListed = True
    End Sub

End Class
