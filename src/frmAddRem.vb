''' <summary>
''' Adds a new reminder or edits an existing one. The form's controls write into the working fields
''' of RemI (remDate, remType and so on) and EVI (evRepeats, evRuleSet and so on). On confirm, those
''' fields are copied into the parallel per-reminder arrays. Load lists the event types, seeds the
''' EVI rule fields from the controls' starting state and, when editing, loads the stored reminder.
''' updateAdd checks the input, removes the old entry when editing, raises RemI.numReminders,
''' inserts the new entry in date order, saves, and hides the form. State is shared with the rest of
''' the program through DWI.selectedDate, DWI.makeDateBold and the PF flags.
''' </summary>
Public Class frmAddRem

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        SNDFX(BTNSND)
        updateAdd()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SNDFX(CLSSND)
        ' Cancel also ends with DialogResult.OK through closeAddForm. Clearing makeDateBold here
        ' is what sets it apart from a successful add, which sets the flag True.
        DWI.makeDateBold = False
        closeAddForm()
    End Sub

    Private Sub chkAllDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllDay.CheckedChanged
        ' setRemStructure still stores the start-time picker's hour and minute for an all-day
        ' reminder; only remAllDay records the all-day choice.
        If chkAllDay.Checked Then
            gbxTime.Enabled = False
        Else

            gbxTime.Enabled = True
        End If
    End Sub

    Private Sub chkRepeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRepeat.CheckedChanged
        ' setReminder later copies evRepeats into eventRepeats, so this checkbox alone decides
        ' whether the stored reminder repeats.
        gbxRules.Enabled = chkRepeat.Checked
        EVI.evRepeats = chkRepeat.Checked
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        ' eventTypes is 1-based, as listEventTypes shows, while the combo index is 0-based.
        ' The image is read through a stream, which takes the same paths as FileOpen; it throws if
        ' no image exists for that type.
        picType.Image = System.Drawing.Image.FromStream(System.IO.File.OpenRead(imagePath & eventTypes(cboType.SelectedIndex + 1) & ".bmp"))
    End Sub
    ''' <summary>
    ''' These five handlers share one pattern: each copies its list's index into the matching EVI
    ''' field and skips -1 (no selection), so the field keeps its last valid value.
    ''' </summary>
    Private Sub cbxRecurrence_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxRecurrence.SelectedIndexChanged
        If cbxRecurrence.SelectedIndex > -1 Then EVI.evRecurrence = cbxRecurrence.SelectedIndex
    End Sub
    Private Sub cbxFrequency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxFrequency.SelectedIndexChanged
        If cbxFrequency.SelectedIndex > -1 Then EVI.evFrequency = cbxFrequency.SelectedIndex
    End Sub
    Private Sub cbxOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxOrder.SelectedIndexChanged
        If cbxOrder.SelectedIndex > -1 Then EVI.evOrder = cbxOrder.SelectedIndex
    End Sub
    Private Sub cbxDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDay.SelectedIndexChanged
        If cbxDay.SelectedIndex > -1 Then EVI.evDay = cbxDay.SelectedIndex
    End Sub
    Private Sub cbxPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxPeriod.SelectedIndexChanged
        If cbxPeriod.SelectedIndex > -1 Then EVI.evPeriod = cbxPeriod.SelectedIndex
    End Sub

    Private Sub dtpNewDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpNewDate.ValueChanged
        ' dtpNewDate is shown only in view-all mode. The date picked here becomes remDate and the
        ' date part of remTime in setRemStructure.
        lblDate.Text = Format(dtpNewDate.Value, "dddd, MMMM dd, yyy")
        DWI.selectedDate = dtpNewDate.Value
    End Sub

    Private Sub dtpUntil_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpUntil.ValueChanged
        txtUntil.Text = Format(dtpUntil.Value, "dddd, MMMM d, yyyy")
        ' The end date is stored even while "no end" is chosen; evNoEnd decides whether it
        ' applies.
        EVI.evEndDate = dtpUntil.Value
    End Sub

    Private Sub frmAddRem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon file name depends on DWI.selectedDay: a value of 5 gives iconPath &
        ' "datewiz5.ico". New Icon throws if that file does not exist.
        Dim iconFile As String = iconPath & "datewiz" & DWI.selectedDay & ".ico"
        Me.Icon = New System.Drawing.Icon(iconFile)
        ' cboType gets no selection here, so a new reminder starts with an empty type, and
        ' updateAdd refuses it until one is chosen.
        listEventTypes()
        ' Setting these fires the SelectedIndexChanged handlers, which seeds the EVI rule fields
        ' with each list's first choice; the lines below seed the rest from the form's own controls.
        ' An edit then shows the reminder's own settings.
        cbxRecurrence.SelectedIndex = 0
        cbxFrequency.SelectedIndex = 0
        cbxOrder.SelectedIndex = 0
        cbxDay.SelectedIndex = 0
        cbxPeriod.SelectedIndex = 0
        ' CheckedChanged fires only on a change, so these handlers are called directly to copy the
        ' designer's starting state into evRepeats, evRuleSet and evNoEnd.
        chkRepeat_CheckedChanged(chkRepeat, e)
        rbtRepeat_CheckedChanged(rbtRepeat, e)
        rbtNoEnd_CheckedChanged(rbtNoEnd, e)
        ' ValueChanged has not fired for the picker's starting value, so evEndDate is seeded by
        ' hand.
        EVI.evEndDate = dtpUntil.Value
        ' There are three modes. Editing loads reminder RemI.reminderNum. View-all mode adds a
        ' reminder for a date picked on this form. Otherwise the reminder is added for the
        ' DWI.selectedDate already chosen.
        If PF.editRem Then
            lblDate.Text = Format(DWI.selectedDate, "dddd, MMMM dd, yyy")
            listCurrentSettings(RemI.reminderNum)
            Me.Text = "Date Wizard - Edit Reminder"
            btnUpdate.Text = "Update"
        ElseIf PF.viewAllRem Then
            lblDate.Text = "Select a date"
            Me.Text = "Date Wizard - Add Reminder"
            btnUpdate.Text = "Add"
        Else
            lblDate.Text = Format(DWI.selectedDate, "dddd, MMMM dd, yyy")
            Me.Text = "Date Wizard - Add Reminder"
            btnUpdate.Text = "Add"
        End If
        dtpNewDate.Visible = PF.viewAllRem
    End Sub

    Private Sub picDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDonate.Click
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_xclick&business=payee%40mail%2eexample&item_name=Date%20Wizard&item_number=DW001&no_shipping=0&no_note=1&tax=0&currency_code=USD&lc=US&bn=PP%2dDonationsBF&charset=UTF%2d8")
    End Sub

    ''' <summary>
    ''' Rule set 0 repeats by recurrence and frequency, rule set 1 on the n-th day of a period.
    ''' </summary>
    Private Sub rbtRepeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtRepeat.CheckedChanged
        EVI.evRuleSet = IIf(rbtRepeat.Checked, 0, 1)
        ' Only the active rule set's lists are shown. The hidden lists keep their indexes, and
        ' setReminder stores all five rule fields whichever set is active.
        If rbtRepeat.Checked Then
            cbxRecurrence.Visible = True
            cbxFrequency.Visible = True
            cbxOrder.Visible = False
            cbxDay.Visible = False
            lblMonth.Visible = False
            cbxPeriod.Visible = False
        Else
            cbxRecurrence.Visible = False
            cbxFrequency.Visible = False
            cbxOrder.Visible = True
            cbxDay.Visible = True
            lblMonth.Visible = True
            cbxPeriod.Visible = True
        End If
    End Sub

    Private Sub rbtNoEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtNoEnd.CheckedChanged
        ' Hiding the until-date controls leaves EVI.evEndDate unchanged.
        If rbtNoEnd.Checked Then
            txtUntil.Visible = False
            dtpUntil.Visible = False
            EVI.evNoEnd = True
        Else
            txtUntil.Visible = True
            dtpUntil.Visible = True
            EVI.evNoEnd = False
        End If
    End Sub

    Private Sub updateAdd()
        ' Both type and note are required. Each missing one gets its own warning, so two boxes
        ' appear in turn when both are empty, and the form stays open.
        If Not cboType.Text = "" And Not txtRemNote.Text = "" Then
            ' An edit deletes entry DWI.SR and then adds the edited values as a new entry, so it
            ' is sorted again and its alerted flags are reset by setReminder.
            If PF.editRem Then deleteThisReminder(DWI.SR)
            ' sortReminders writes index numReminders, so the working fields are filled, the count
            ' raised and reDimReminders called before it runs.
            setRemStructure()
            RemI.numReminders += 1
            reDimReminders()
            sortReminders()
            DWI.makeDateBold = True
            saveReminders()
            PF.remindersListed = False
            closeAddForm()
        Else
            If cboType.Text = "" Then MessageBox.Show("Please choose an event type to proceed.", "No Event Type!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If txtRemNote.Text = "" Then MessageBox.Show("Please include a reminder note to proceed.", "No Reminder Note!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub setRemStructure()
        RemI.remDate = DWI.selectedDate
        RemI.remType = cboType.Text
        RemI.remAllDay = chkAllDay.Checked
        ' The time joins the selected day with the picker's hour and minute and zero seconds. A
        ' start time of 14:30 gives that day at 14:30:00.
        RemI.remTime = New Date(DWI.selectedDate.Year, DWI.selectedDate.Month, DWI.selectedDate.Day, dtpStartTime.Value.Hour, dtpStartTime.Value.Minute, 0)
        ' The whole picker Date is stored, but listCurrentSettings reads back only its hour and
        ' minute.
        RemI.remLength = dtpLength.Value
        RemI.remNote = txtRemNote.Text
    End Sub
    Private Sub closeAddForm()
        ' The form is hidden here, not closed or disposed. Its DialogResult ends ShowDialog, which
        ' under Mono also enables again the windows beneath; hiding alone leaves them disabled.
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub listEventTypes()
        cboType.Items.Clear()
        ' eventTypes is read from 1 to numEvents, so combo index i-1 holds eventTypes(i). When
        ' numEvents is 0 the list stays empty.
        For i As Short = 1 To numEvents
            cboType.Items.Add(eventTypes(i))
        Next
    End Sub

    Private Sub listCurrentSettings(ByVal myNum As Short)
        ' Selecting the stored type string fires cboType_SelectedIndexChanged, which loads that
        ' type's image.
        cboType.SelectedItem = RemI.reminderType(myNum)
        txtRemNote.Text = RemI.reminderNote(myNum)
        Dim remHour As Short = RemI.reminderTime(myNum).Hour
        Dim remMinute As Short = RemI.reminderTime(myNum).Minute
        ' The pickers show only a time, so hour and minute are placed on a fixed placeholder day.
        dtpStartTime.Value = New Date(2000, 1, 1, remHour, remMinute, 0)
        remHour = RemI.reminderLength(myNum).Hour
        remMinute = RemI.reminderLength(myNum).Minute
        dtpLength.Value = New Date(2000, 1, 1, remHour, remMinute, 0)
        chkAllDay.Checked = RemI.reminderAllDay(myNum)
        ' Setting the controls fires their handlers, which carry the rule into EVI.
        If EVI.eventRepeats(myNum) Then
            chkRepeat.Checked = True
            RbtRepeatOn.Checked = EVI.eventRuleSet(myNum) <> 0
            ' If a stored index equals the current 0, no event fires, but Load already seeded that
            ' EVI field with 0, so it still matches.
            cbxRecurrence.SelectedIndex = EVI.eventRecurrence(myNum)
            cbxFrequency.SelectedIndex = EVI.eventFrequency(myNum)
            cbxOrder.SelectedIndex = EVI.eventOrder(myNum)
            cbxDay.SelectedIndex = EVI.eventDay(myNum)
            cbxPeriod.SelectedIndex = EVI.eventPeriod(myNum)
            rbtUntil.Checked = Not EVI.eventNoEnd(myNum)
            ' The same holds here: if the stored end date equals the picker's value, evEndDate
            ' already matches because Load set it.
            dtpUntil.Value = EVI.eventEndDate(myNum)
        End If
    End Sub

    ''' <summary>
    ''' Insertion step on 1-based parallel arrays that are already date-sorted. The new entry goes
    ''' into the last slot first. Walking down, each later-dated entry moves up one slot and the new
    ''' entry is rewritten into the freed slot. For dates 3, 5, 8 and a new 6: it is written at slot
    ''' 4, 8 moves to slot 4 and 6 to slot 3, and 5 stops further moves. A strict &lt; places the
    ''' new entry after existing entries with the same date.
    ''' </summary>
    Private Sub sortReminders()
        setReminder(RemI.numReminders)
        For i As Short = RemI.numReminders - 1 To 1 Step -1
            If RemI.remDate < RemI.reminderDate(i) Then
                moveDateBack(i)
                setReminder(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every per-reminder array must be shifted here and also written in setReminder. An array
    ''' added to only one of them leaves its entries out of step with the rest after a sort.
    ''' </summary>
    Private Sub moveDateBack(ByVal myNum As Short)
        RemI.reminderDate(myNum + 1) = RemI.reminderDate(myNum)
        RemI.reminderType(myNum + 1) = RemI.reminderType(myNum)
        RemI.reminderAllDay(myNum + 1) = RemI.reminderAllDay(myNum)
        RemI.reminderTime(myNum + 1) = RemI.reminderTime(myNum)
        RemI.reminderLength(myNum + 1) = RemI.reminderLength(myNum)
        RemI.reminderNote(myNum + 1) = RemI.reminderNote(myNum)
        RemI.alerted(0, myNum + 1) = RemI.alerted(0, myNum)
        RemI.alerted(1, myNum + 1) = RemI.alerted(1, myNum)
        RemI.alerted(2, myNum + 1) = RemI.alerted(2, myNum)
        EVI.eventRepeats(myNum + 1) = EVI.eventRepeats(myNum)
        EVI.eventRuleSet(myNum + 1) = EVI.eventRuleSet(myNum)
        EVI.eventRecurrence(myNum + 1) = EVI.eventRecurrence(myNum)
        EVI.eventFrequency(myNum + 1) = EVI.eventFrequency(myNum)
        EVI.eventOrder(myNum + 1) = EVI.eventOrder(myNum)
        EVI.eventDay(myNum + 1) = EVI.eventDay(myNum)
        EVI.eventPeriod(myNum + 1) = EVI.eventPeriod(myNum)
        EVI.eventNoEnd(myNum + 1) = EVI.eventNoEnd(myNum)
        EVI.eventEndDate(myNum + 1) = EVI.eventEndDate(myNum)
    End Sub

    Private Sub setReminder(ByVal myNum As Short)
        RemI.reminderDate(myNum) = RemI.remDate
        RemI.reminderType(myNum) = RemI.remType
        RemI.reminderAllDay(myNum) = RemI.remAllDay
        RemI.reminderTime(myNum) = RemI.remTime
        RemI.reminderLength(myNum) = RemI.remLength
        RemI.reminderNote(myNum) = RemI.remNote
        ' The alerted flags for the new or edited entry are cleared in all three slots.
        RemI.alerted(0, myNum) = False
        RemI.alerted(1, myNum) = False
        RemI.alerted(2, myNum) = False
        EVI.eventRepeats(myNum) = EVI.evRepeats
        EVI.eventRuleSet(myNum) = EVI.evRuleSet
        EVI.eventRecurrence(myNum) = EVI.evRecurrence
        EVI.eventFrequency(myNum) = EVI.evFrequency
        EVI.eventOrder(myNum) = EVI.evOrder
        EVI.eventDay(myNum) = EVI.evDay
        EVI.eventPeriod(myNum) = EVI.evPeriod
        EVI.eventNoEnd(myNum) = EVI.evNoEnd
        EVI.eventEndDate(myNum) = EVI.evEndDate
    End Sub

End Class
