' Holds the program's shared state in module-level fields, and loads and saves it. Preferences and
' file locations live in the registry. Reminders, emails, sounds, style and help nodes live in
' delimited text files under the startup folder. Main calls openWizard, which opens the per-user
' and machine-wide registry keys and runs each loader before the main window starts, so forms find
' these globals already filled. Reminders are parallel arrays in RemI and EVI, indexed by reminder
' number from 1 with slot 0 unused. Each save routine that writes a text file writes its fields in
' the order its matching open routine reads them.
Option Explicit On 
Option Strict On

Imports Microsoft.Win32
Imports System.Data
Imports System.IO

Module modMain

    'Registry key
    Public myKey As RegistryKey
    ''' <summary>
    ''' masterKey is the machine-wide key shared by all users of the machine. It holds the
    ''' masterFile flag and the masterFileLoc path that point users at one shared reminder file.
    ''' </summary>
    Public masterKey As RegistryKey

    ' Registry Data
    Public RegData As registryData = New registryData()
    Public RegDataA As regDataAll = New regDataAll()

    ' Where is the app run from?
    Public AppPath As String = Application.StartupPath
    ''' <summary>
    ''' Each folder path ends in a backslash, so the file names below are simply appended to it.
    ''' </summary>
    Public filePath As String = AppPath + "\files\"
    Public imagePath As String = AppPath + "\images\"
    Public pimgPath As String = AppPath + "\programimages\"
    Public iconPath As String = AppPath + "\icons\"
    Public soundPath As String = AppPath + "\sounds\"
    Public helpPath As String = AppPath + "\helppage\"

    Public prefsFile As String = filePath + "prefs.txt"
    Public locFile As String = filePath + "loc.txt"
    Public remFile As String = filePath + "remfile.txt"
    Public defRemFile As String = filePath + "reminders.txt"
    ''' <summary>
    ''' These files are read with the Input runtime function and written with Write, which use
    ''' comma-delimited fields with quoted strings.
    ''' </summary>
    Public eventFile As String = filePath + "eventlist.txt"
    Public emailFile As String = filePath + "emaillist.txt"
    Public serverFile As String = filePath + "server.txt"
    Public soundsFile As String = filePath + "sounds.txt"
    Public soundFile As String = filePath + "sound.txt"
    Public currentStyleFile As String = filePath + "currentstyle.txt"
    Public styleListFile As String = filePath + "stylelist.txt"

    ' HELP Variables
    Public mainnodes As String = helpPath + "mainnodes.txt"
    ''' <summary>
    ''' openNodes reads the three node files in this order to build the help tree.
    ''' </summary>
    Public subnodes1 As String = helpPath + "subnodes1.txt"
    Public subnodes2 As String = helpPath + "subnodes2.txt"
    Public helpFile As String = helpPath + "index.htm"

    ' Date Wizard i page variables and structures
    Public DWI As dateWizardItem
    Public strDay As String
    Public clickCount As Short

    ' Date Wizard p page variables and structures
    Public DWP As dateWizardPrefs


    ' Reminder items
    Public VAI As VisualAlertItem
    Public RemI As reminderItem

    ' Events
    Public eventTypes(30) As String
    Public EVI As eventItem
    ''' <summary>
    ''' numEvents is read from eventlist.txt and indexes eventTypes from 1. Because eventTypes has
    ''' bounds 0 to 30, the file may list at most 30 types.
    ''' </summary>
    Public numEvents As Short

    ' Email
    Public EMI As EmailItem

    ' Alert Sounds
    Public alertSounds(30) As String
    ''' <summary>
    ''' numSounds indexes alertSounds from 1 and, with bounds 0 to 30, allows at most 30 sound
    ''' names.
    ''' </summary>
    Public numSounds As Short

    ' Program Flags
    Public PF As ProgramFlags
    ''' <summary>
    ''' WRAP is a carriage return plus line feed pair for building multi-line text.
    ''' </summary>
    Public WRAP As String = vbCrLf

    Public weekOf As Date

    Public alrNum As Short

    Public HP As helpPages

    ''' <summary>
    ''' Loads all settings and lists before the first window is created, then runs the message loop
    ''' until frmDateWizard closes.
    ''' </summary>
    Public Sub Main()
        openWizard()
        Application.Run(New frmDateWizard())
    End Sub

    ''' <summary>
    ''' Opens both registry keys, then loads the settings and lists that the windows read.
    ''' </summary>
    Public Sub openWizard()
        ' CreateSubKey opens the per-user key writable and creates it on first run, so later
        ' SetValue calls on myKey have a target.
        myKey = Registry.CurrentUser.CreateSubKey(registryData.RegistryPath)
        Try
            masterKey = Registry.LocalMachine.CreateSubKey(registryData.RegistryPath)
        Catch ex As UnauthorizedAccessException
            ' A user who may not write the machine-wide hive still reads it.
            masterKey = Registry.LocalMachine.OpenSubKey(registryData.RegistryPath)
        End Try
        ' openPrefs must come first: it sets DWP.masterFile, which openReminders needs, through
        ' openRemFile, to choose between the shared and the per-user reminder file.
        openPrefs()
        openEventTypes()
        openAlertSounds()
        openEmails()
        openServer()
        openVAstyle()
        openReminders()
        openNodes()
    End Sub

    ''' <summary>
    ''' Resizes every per-reminder array in RemI and EVI to an upper bound of numReminders, keeping
    ''' existing values; with slot 0 unused, 3 reminders give bounds 0 to 3. Callers change
    ''' numReminders first and then call this.
    ''' </summary>
    Public Sub reDimReminders()

        ' Redimension Reminders
        ReDim Preserve RemI.reminderDate(RemI.numReminders)
        ReDim Preserve RemI.reminderType(RemI.numReminders)
        ReDim Preserve RemI.reminderAllDay(RemI.numReminders)
        ReDim Preserve RemI.reminderTime(RemI.numReminders)
        ReDim Preserve RemI.reminderLength(RemI.numReminders)
        ReDim Preserve RemI.reminderNote(RemI.numReminders)
        ReDim Preserve RemI.reminderIndex(RemI.numReminders)
        ' ReDim Preserve may change only the last dimension, which is why the reminder number is
        ' the second index of alerted and its first dimension stays fixed at 0 to 2.
        ReDim Preserve RemI.alerted(2, RemI.numReminders)
        Dim c As Short
        ' Every entry is reset to its own position, so any reordering held in reminderIndex is
        ' lost on each resize.
        For c = 1 To RemI.numReminders     ' Redimension index array when reseting index
            RemI.reminderIndex(c) = c
        Next c

        ReDim Preserve EVI.eventRepeats(RemI.numReminders)
        ReDim Preserve EVI.eventRuleSet(RemI.numReminders)
        ReDim Preserve EVI.eventRecurrence(RemI.numReminders)
        ReDim Preserve EVI.eventFrequency(RemI.numReminders)
        ReDim Preserve EVI.eventOrder(RemI.numReminders)
        ReDim Preserve EVI.eventDay(RemI.numReminders)
        ReDim Preserve EVI.eventPeriod(RemI.numReminders)

        ReDim Preserve EVI.eventNoEnd(RemI.numReminders)
        ReDim Preserve EVI.eventEndDate(RemI.numReminders)
    End Sub

    ''' <summary>
    ''' Removes reminder remNum by shifting each later record down one slot across all parallel
    ''' arrays, then dropping the last slot. With 5 reminders and remNum 2, records 3, 4 and 5 move
    ''' to 2, 3 and 4, the count becomes 4, and the resize discards old slot 5.
    ''' </summary>
    Public Sub deleteThisReminder(ByVal remNum As Short)

        ' Deleting the last reminder needs no shift; shrinking the count alone removes it.
        If remNum <> RemI.numReminders Then
            Dim c As Short
            For c = remNum To CShort(RemI.numReminders - 1)
                RemI.reminderDate(c) = RemI.reminderDate(c + 1)
                RemI.reminderType(c) = RemI.reminderType(c + 1)
                RemI.reminderAllDay(c) = RemI.reminderAllDay(c + 1)
                RemI.reminderTime(c) = RemI.reminderTime(c + 1)
                RemI.reminderLength(c) = RemI.reminderLength(c + 1)
                RemI.reminderNote(c) = RemI.reminderNote(c + 1)
                RemI.alerted(0, c) = RemI.alerted(0, c + 1)
                RemI.alerted(1, c) = RemI.alerted(1, c + 1)
                RemI.alerted(2, c) = RemI.alerted(2, c + 1)
                ' Repeat-rule fields move too, including those the reminder's rule set does not
                ' use, so EVI stays aligned with RemI.
                EVI.eventRepeats(c) = EVI.eventRepeats(c + 1)
                EVI.eventRuleSet(c) = EVI.eventRuleSet(c + 1)
                EVI.eventRecurrence(c) = EVI.eventRecurrence(c + 1)
                EVI.eventFrequency(c) = EVI.eventFrequency(c + 1)
                EVI.eventOrder(c) = EVI.eventOrder(c + 1)
                EVI.eventDay(c) = EVI.eventDay(c + 1)
                EVI.eventPeriod(c) = EVI.eventPeriod(c + 1)
                EVI.eventNoEnd(c) = EVI.eventNoEnd(c + 1)
                EVI.eventEndDate(c) = EVI.eventEndDate(c + 1)
            Next c
        End If

        ' Short minus the Integer literal 1 gives an Integer, so Option Strict requires CShort to
        ' narrow it back.
        RemI.numReminders = CShort(RemI.numReminders - 1)

        reDimReminders()

    End Sub

    ''' <summary>
    ''' Reads a count followed by that many event type names into eventTypes from index 1.
    ''' Exceptions from a missing or short file propagate to the caller.
    ''' </summary>
    Public Sub openEventTypes()

        Dim fn As Integer = FreeFile()

        FileOpen(fn, eventFile, OpenMode.Input)
        Input(fn, numEvents)

        Dim c As Short
        For c = 1 To numEvents
            Input(fn, eventTypes(c))
        Next c
        FileClose(fn)

    End Sub

    ''' <summary>
    ''' Loads the file chosen by openRemFile into RemI and EVI. Each record holds nine RemI fields
    ''' and the repeat flag, followed by the rule fields read by InputRules when that flag is True.
    ''' Any failure, including an empty path, leaves numReminders at 0.
    ''' </summary>
    Public Sub openReminders()

        Dim c As Short, fn As Integer

        Try
            openRemFile()

            fn = FreeFile()
            FileOpen(fn, DWI.rFile, OpenMode.Input)
            ' The count comes first so the arrays can be sized before any record is read.
            Input(fn, RemI.numReminders)

            Call reDimReminders()

            If RemI.numReminders > 0 Then
                For c = 1 To RemI.numReminders
                    Input(fn, RemI.reminderDate(c))
                    Input(fn, RemI.reminderType(c))
                    Input(fn, RemI.reminderAllDay(c))
                    Input(fn, RemI.reminderTime(c))
                    Input(fn, RemI.reminderLength(c))
                    Input(fn, RemI.reminderNote(c))
                    Input(fn, RemI.alerted(0, c))
                    Input(fn, RemI.alerted(1, c))
                    Input(fn, RemI.alerted(2, c))
                    ' The display index starts out in file order.
                    RemI.reminderIndex(c) = c
                    Input(fn, EVI.eventRepeats(c))

                    ' Non-repeating reminders have no rule fields in the file, so this branch must
                    ' match the one in saveReminders exactly, or every later field is read out of
                    ' place.
                    If EVI.eventRepeats(c) Then
                        Call InputRules(CShort(fn), c)
                    End If
                Next c
            End If

            FileClose(fn)

        Catch ex As Exception
            ' Only the count is reset; arrays sized before the failure keep their length and any
            ' records already read.
            RemI.numReminders = 0
        End Try
    End Sub

    ''' <summary>
    ''' Reads one reminder's repeat rule. Rule set 0 stores recurrence and frequency, and any other
    ''' value stores order, day and period; both end with the no-end flag and the end date. This must
    ''' mirror writeRules field for field.
    ''' </summary>
    Public Sub InputRules(ByVal fn As Short, ByVal remNum As Short)
        Input(fn, EVI.eventRuleSet(remNum))

        ' Only the chosen branch's fields are on disk, so the other branch's slots for this
        ' reminder keep whatever values the arrays already held.
        Select Case EVI.eventRuleSet(remNum)
            Case 0    ' Repeats on specific days (defined in Recurrence)
                Input(fn, EVI.eventRecurrence(remNum)) ' Specific days (indicated by an integer 2^n of selected days)
                Input(fn, EVI.eventFrequency(remNum))  ' How frequently the event should occur (e.g. every 3 days, weeks or months
            Case Else
                Input(fn, EVI.eventOrder(remNum))    ' Which occurrence of the definied days to repeat on
                Input(fn, EVI.eventDay(remNum))      ' Which day of the week
                Input(fn, EVI.eventPeriod(remNum))   ' The interval requested (year, month)
        End Select
        Input(fn, EVI.eventNoEnd(remNum))
        Input(fn, EVI.eventEndDate(remNum))

    End Sub

    ''' <summary>
    ''' Overwrites DWI.rFile with the count and then each record, in the order openReminders reads
    ''' them. The path comes from openRemFile, so that must have run first.
    ''' </summary>
    Public Sub saveReminders()

        Dim c As Short, fn As Integer

        fn = FreeFile()
        FileOpen(fn, DWI.rFile, OpenMode.Output)
        Write(fn, RemI.numReminders)
        If RemI.numReminders > 0 Then
            For c = 1 To RemI.numReminders
                Write(fn, RemI.reminderDate(c))
                Write(fn, RemI.reminderType(c))
                Write(fn, RemI.reminderAllDay(c))
                Write(fn, RemI.reminderTime(c))
                Write(fn, RemI.reminderLength(c))
                Write(fn, RemI.reminderNote(c))
                Write(fn, RemI.alerted(0, c))
                Write(fn, RemI.alerted(1, c))
                Write(fn, RemI.alerted(2, c))
                Write(fn, EVI.eventRepeats(c))

                ' Rule fields are written only for repeating reminders, matching the branch in
                ' openReminders.
                If EVI.eventRepeats(c) Then
                    Call writeRules(CShort(fn), c)
                End If
            Next
        End If

        FileClose(fn)
        ' Set once the file is closed, marking that the reminders on disk have changed.
        PF.remindersUpdated = True

    End Sub

    ''' <summary>
    ''' Writes one reminder's repeat rule: the rule set, then its branch fields, then the end
    ''' fields. InputRules reads the same fields in the same order, so a field added here must be
    ''' added there too.
    ''' </summary>
    Public Sub writeRules(ByVal fn As Short, ByVal remNum As Short)
        Write(fn, EVI.eventRuleSet(remNum))

        Select Case EVI.eventRuleSet(remNum)
            Case 0    ' Repeats on specific days (defined in Recurrence)
                Write(fn, EVI.eventRecurrence(remNum)) ' Specific days (indicated by an integer 2^n of selected days)
                Write(fn, EVI.eventFrequency(remNum))  ' How frequently the event should occur (e.g. every 3 days, weeks or months
            Case Else
                Write(fn, EVI.eventOrder(remNum))    ' Which occurrence of the definied days to repeat on
                Write(fn, EVI.eventDay(remNum))      ' Which day of the week
                Write(fn, EVI.eventPeriod(remNum))   ' The interval requested (year, month)
        End Select
        Write(fn, EVI.eventNoEnd(remNum))
        Write(fn, EVI.eventEndDate(remNum))

    End Sub

    ' **********************************************************
    '   E m a i l   E v e n t   A d d r e s s e s   H a n d l i n g
    ' **********************************************************************************

    Public Sub openEmails()

        ' Reads a count and then address/selected pairs into 1-based arrays. ReDim without
        ' Preserve discards the previous lists, so a reload replaces them; a count of 0 leaves
        ' each array with only the unused slot 0.
        Dim fn As Integer = FreeFile(), c As Short
        FileOpen(fn, emailFile, OpenMode.Input)
        Input(fn, EMI.numEmails)

        ReDim EMI.myEmails(EMI.numEmails)
        ReDim EMI.selEmails(EMI.numEmails)
        If EMI.numEmails > 0 Then
            For c = 1 To EMI.numEmails
                Input(fn, EMI.myEmails(c))
                Input(fn, EMI.selEmails(c))
            Next c
        End If

        FileClose(fn)

    End Sub

    ''' <summary>
    ''' Writes the count and then each address with its selected flag, the layout openEmails reads.
    ''' </summary>
    Public Sub saveEmails()

        Dim c As Short, fn As Integer

        fn = FreeFile()
        FileOpen(fn, emailFile, OpenMode.Output)
        Write(fn, EMI.numEmails)

        If EMI.numEmails > 0 Then
            For c = 1 To EMI.numEmails
                Write(fn, EMI.myEmails(c))
                Write(fn, EMI.selEmails(c))
            Next

        End If

        FileClose(fn)

    End Sub

    ''' <summary>
    ''' Reads a sound count and then that many sound names into alertSounds from index 1.
    ''' </summary>
    Public Sub openAlertSounds()

        Dim c As Short, fn As Integer

        fn = FreeFile()
        FileOpen(fn, soundsFile, OpenMode.Input)
        Input(fn, numSounds)

        If numSounds > 0 Then
            For c = 1 To numSounds
                Input(fn, alertSounds(c))
            Next c
        End If
        FileClose(fn)

    End Sub

    ''' <summary>
    ''' sound.txt holds a single value, the selected alert sound number, which saveSound writes
    ''' back.
    ''' </summary>
    Public Sub openSound()

        Dim fn As Integer

        fn = FreeFile()
        FileOpen(fn, soundFile, OpenMode.Input)
        Input(fn, DWP.alertSound)

        FileClose(fn)

    End Sub

    Public Sub saveSound()
        Dim fn As Integer
        fn = FreeFile()
        FileOpen(fn, soundFile, OpenMode.Output)

        Write(fn, DWP.alertSound)

        FileClose(fn)

    End Sub

    ''' <summary>
    ''' Reads the five c-prefixed style fields in the order saveVAstyle writes them. Neither routine
    ''' touches the o-prefixed fields.
    ''' </summary>
    Public Sub openVAstyle()

        Dim fn As Integer

        fn = FreeFile()
        FileOpen(fn, currentStyleFile, OpenMode.Input)
        Input(fn, VAI.cBorderStyle)
        Input(fn, VAI.cTitleBackColor)
        Input(fn, VAI.cTitleForeColor)
        Input(fn, VAI.cFormBackColor)
        Input(fn, VAI.cPhoto)

        FileClose(fn)

    End Sub

    Public Sub saveVAstyle()
        Dim fn As Integer
        fn = FreeFile()
        FileOpen(fn, currentStyleFile, OpenMode.Output)

        Write(fn, VAI.cBorderStyle)
        Write(fn, VAI.cTitleBackColor)
        Write(fn, VAI.cTitleForeColor)
        Write(fn, VAI.cFormBackColor)
        Write(fn, VAI.cPhoto)

        FileClose(fn)

    End Sub

    ''' <summary>
    ''' Loads the window location and alert sound first, then every preference from the registry.
    ''' Each GetValue carries a default that is used when the value is absent, as on first run.
    ''' </summary>
    Public Sub openPrefs()

        openLoc()
        openSound()

        ' rmNum and rmTime use slots 1 to 3 only, so bounds of 0 to 3 are needed before the reads
        ' below.
        ReDim DWP.rmNum(3)
        ReDim DWP.rmTime(3)


        ' savePrefs stores most numbers as text, and CInt, CShort and CSng parse that text back.
        DWP.clTitleBackColor = CInt(myKey.GetValue("clTitleBackColor", &HFF0000FF))
        DWP.clTitleForeColor = CInt(myKey.GetValue("clTitleForeColor", &HFFFFFFFF))
        DWP.clTrailingForeColor = CInt(myKey.GetValue("clTrailingForeColor", &HFFC0C0C0))
        DWP.clBackColor = CInt(myKey.GetValue("clBackColor", &HFFFFFFFF))
        DWP.clForeColor = CInt(myKey.GetValue("clForeColor", &HFF000000))
        DWP.clFontName = CStr(myKey.GetValue("clFontName", "Times New Roman"))
        DWP.clFontSize = CSng(myKey.GetValue("clFontSize", 8.25))
        DWP.clFontStyle = CShort(myKey.GetValue("clFontStyle", 0))

        DWP.opacityLevel = CSng(myKey.GetValue("opacityLevel", 1))
        DWP.exitClick = CBool(myKey.GetValue("exitClick", False))
        DWP.stayOnTop = CBool(myKey.GetValue("stayOnTop", True))
        soundMod.useSound(0) = CBool(myKey.GetValue("useSound0", True))
        soundMod.useSound(1) = CBool(myKey.GetValue("useSound1", True))
        soundMod.useSound(2) = CBool(myKey.GetValue("useSound2", True))
        soundMod.useSound(3) = CBool(myKey.GetValue("useSound3", True))
        soundMod.useSound(4) = CBool(myKey.GetValue("useSound4", True))
        soundMod.useSound(5) = CBool(myKey.GetValue("useSound5", True))
        DWP.showInTaskBar = CBool(myKey.GetValue("showIntaskBar", False))
        DWP.saveLocation = CBool(myKey.GetValue("saveLocation", False))
        DWP.whichClick = CShort(myKey.GetValue("whichClick", 4))
        DWP.dcSpeed = CShort(myKey.GetValue("dcSpeed", 20))
        DWP.numSounds = CShort(myKey.GetValue("numSounds", 3))
        DWP.showSysForm = CBool(myKey.GetValue("showSysForm", True))
        DWP.showExitForm = CBool(myKey.GetValue("showExitForm", True))
        DWP.showDelForm = CBool(myKey.GetValue("showDelForm", True))
        DWP.autoDelete = CBool(myKey.GetValue("autoDelete", True))
        DWP.repeatLength = CShort(myKey.GetValue("repeatLength", 3))
        ' masterFile is read from the machine-wide key, so the choice of a shared reminder file
        ' applies to every user of the machine.
        DWP.masterFile = CBool(masterKey.GetValue("masterFile", False))

        ' Reminder Parameters
        DWP.numAlerts = CShort(myKey.GetValue("numAlerts", 0))
        DWP.rmAudio = CBool(myKey.GetValue("rmAudio", True))
        DWP.rmVisual = CBool(myKey.GetValue("rmVisual", True))
        DWP.rmEmail = CBool(myKey.GetValue("rmEmail", True))
        DWP.rmNum(1) = CShort(myKey.GetValue("rmNum1", 0))
        DWP.rmNum(2) = CShort(myKey.GetValue("rmNum2", 0))
        DWP.rmNum(3) = CShort(myKey.GetValue("rmNum3", 4))
        DWP.rmTime(1) = CShort(myKey.GetValue("rmTime1", 0))
        DWP.rmTime(2) = CShort(myKey.GetValue("rmTime2", 1))
        DWP.rmTime(3) = CShort(myKey.GetValue("rmTime3", 0))

    End Sub

    ''' <summary>
    ''' Saves the sound choice to its file and everything else to the registry, under the value
    ''' names openPrefs reads. Booleans passed to SetValue are stored as the text True or False,
    ''' which CBool reads back.
    ''' </summary>
    Public Sub savePrefs()

        saveSound()

        myKey.SetValue("clTitleBackColor", DWP.clTitleBackColor.ToString)
        myKey.SetValue("clTitleForeColor", DWP.clTitleForeColor.ToString)
        myKey.SetValue("clTrailingForeColor", DWP.clTrailingForeColor.ToString)
        myKey.SetValue("clBackColor", DWP.clBackColor.ToString)
        myKey.SetValue("clForeColor", DWP.clForeColor.ToString)
        myKey.SetValue("clFontName", DWP.clFontName)
        myKey.SetValue("clFontSize", DWP.clFontSize.ToString)
        myKey.SetValue("clFontStyle", DWP.clFontStyle.ToString)

        myKey.SetValue("opacityLevel", DWP.opacityLevel.ToString)
        myKey.SetValue("exitClick", DWP.exitClick)
        myKey.SetValue("stayOnTop", DWP.stayOnTop)
        myKey.SetValue("useSound0", soundMod.useSound(0))
        myKey.SetValue("useSound1", soundMod.useSound(1))
        myKey.SetValue("useSound2", soundMod.useSound(2))
        myKey.SetValue("useSound3", soundMod.useSound(3))
        myKey.SetValue("useSound4", soundMod.useSound(4))
        myKey.SetValue("useSound5", soundMod.useSound(5))
        myKey.SetValue("showIntaskBar", DWP.showInTaskBar)
        myKey.SetValue("saveLocation", DWP.saveLocation)
        myKey.SetValue("whichClick", DWP.whichClick.ToString)
        myKey.SetValue("dcSpeed", DWP.dcSpeed.ToString)
        myKey.SetValue("numSounds", DWP.numSounds.ToString)
        myKey.SetValue("showSysForm", DWP.showSysForm)
        myKey.SetValue("showExitForm", DWP.showExitForm)
        myKey.SetValue("showDelForm", DWP.showDelForm)
        myKey.SetValue("autoDelete", DWP.autoDelete)
        myKey.SetValue("repeatLength", DWP.repeatLength)
        ' This write goes to the machine-wide key and needs openWizard to have opened that key
        ' writable.
        masterKey.SetValue("masterFile", DWP.masterFile)

        ' Reminder Parameters
        myKey.SetValue("numAlerts", DWP.numAlerts)
        myKey.SetValue("rmAudio", DWP.rmAudio)
        myKey.SetValue("rmVisual", DWP.rmVisual)
        myKey.SetValue("rmEmail", DWP.rmEmail)
        myKey.SetValue("rmNum1", DWP.rmNum(1).ToString)
        myKey.SetValue("rmNum2", DWP.rmNum(2).ToString)
        myKey.SetValue("rmNum3", DWP.rmNum(3).ToString)
        myKey.SetValue("rmTime1", DWP.rmTime(1).ToString)
        myKey.SetValue("rmTime2", DWP.rmTime(2).ToString)
        myKey.SetValue("rmTime3", DWP.rmTime(3).ToString)

    End Sub

    ''' <summary>
    ''' saveLoc passes Short values, which the registry keeps as text, and CShort parses them back;
    ''' the defaults apply until a location is saved.
    ''' </summary>
    Public Sub openLoc()
        DWP.dwTop = CShort(myKey.GetValue("dwTop", 527))
        DWP.dwLeft = CShort(myKey.GetValue("dwLeft", 669))
    End Sub

    Public Sub saveLoc()
        myKey.SetValue("dwTop", DWP.dwTop)
        myKey.SetValue("dwLeft", DWP.dwLeft)

    End Sub

    Public Sub openServer()
        EMI.sendEmailAddr = CStr(myKey.GetValue("sendEmailAddr", ""))
        EMI.serverName = CStr(myKey.GetValue("serverName", ""))
    End Sub

    Public Sub saveServer()
        myKey.SetValue("sendEmailAddr", EMI.sendEmailAddr)
        myKey.SetValue("serverName", EMI.serverName)
    End Sub

    ''' <summary>
    ''' Uses the master path when masterFile is set and the per-user path otherwise. An absent master
    ''' value gives an empty path, and an absent per-user value gives defRemFile.
    ''' </summary>
    Public Sub openRemFile()
        ' Check to see if user is using a Master File...
        If DWP.masterFile Then
            DWI.rFile = CStr(masterKey.GetValue("masterFileLoc", ""))
        Else
            DWI.rFile = RegData.remFileLoc
        End If

        ' A nonempty path clears the count before openReminders reads the file. With an empty path
        ' the count is left as is, but openReminders then fails to open the file and sets the
        ' count to 0.
        If DWI.rFile <> "" Then
            RemI.numReminders = 0
        End If
    End Sub

    ''' <summary>
    ''' Saves the path to the key chosen by the current masterFile flag, the same key openRemFile
    ''' reads it from. If the flag changes later, the path stored in the other key is used.
    ''' </summary>
    Public Sub saveRemFile()

        If DWP.masterFile Then
            masterKey.SetValue("masterFileLoc", DWI.rFile)
        Else
            myKey.SetValue("remFileLoc", DWI.rFile)
        End If

    End Sub

    ''' <summary>
    ''' No defaults are passed, so an absent value comes back as Nothing and converts to an empty
    ''' font name and a size and style of 0.
    ''' </summary>
    Public Sub openFont()
        RemI.remFont = CStr(myKey.GetValue("remFont"))
        RemI.remFontSize = CSng(myKey.GetValue("remFontSize"))
        RemI.remFontStyle = CShort(myKey.GetValue("remFontStyle"))
    End Sub

    Public Sub saveFont()
        myKey.SetValue("remFont", RemI.remFont)
        myKey.SetValue("remFontSize", RemI.remFontSize)
        ' Registry value names are case-insensitive, so remFontstyle here and remFontStyle in
        ' openFont name the same value.
        myKey.SetValue("remFontstyle", RemI.remFontStyle)
    End Sub

    Public Sub openDetailsHidden()
        ' An absent value gives Nothing, which CBool converts to False.
        PF.detailsHidden = CBool(myKey.GetValue("detailsHidden"))
    End Sub

    Public Sub saveDetailsHidden()
        myKey.SetValue("detailsHidden", PF.detailsHidden)
    End Sub

    ' **********************************************************
    '   D I S P L A Y   F R O M   P R O C E D U R E S
    ' **********************************************************************************

    Public Sub displayAddForm()
        ' The add and edit routines differ only in this flag, which is set before the form is
        ' created and stays in PF for frmAddRem to read.
        PF.editRem = False
        Dim f As New frmAddRem()
        ' ShowDialog blocks until the form closes, so Dispose runs only after the user has
        ' finished with it.
        f.ShowDialog()
        f.Dispose()

    End Sub

    Public Sub displayEditForm()
        PF.editRem = True
        Dim f As New frmAddRem()
        f.ShowDialog()
        f.Dispose()

    End Sub

    Public Sub displayViewForm()
        Dim f As New frmViewRem()
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shows help modelessly, so this returns at once while the window stays open. The requested
    ''' page is passed through HP.helpPage.
    ''' </summary>
    Public Sub displayHelp(ByVal showpage As String)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim f As New frmHelp()
        HP.helpPage = showpage
        f.Show()

    End Sub

    ' **********************************************************
    '   H E L P   F I L E   P R O C E D U R E S
    ' **********************************************************************************

    Public Structure helpPages

        ' Help Page Variables
        Public helpPage As String
        ''' <summary>
        ''' openNodes fills these counts and arrays. All arrays here are 0-based, unlike the
        ''' reminder arrays.
        ''' </summary>
        Public numMainNodes As Short
        Public numSubNodes_1 As Short
        Public numSubNodes_2 As Short
        ''' <summary>
        ''' Each row of locSubNode_1 holds a main-node index and a count. Each row of locSubNode_2
        ''' holds a main-node index, a level-1 index and a count.
        ''' </summary>
        Public locSubNode_1(,) As Short
        Public locSubNode_2(,) As Short
        Public mainNode() As String
        Public mainPage() As String
        Public subNode_1() As String
        Public subPage_1() As String
        Public subNode_2() As String
        Public subPage_2() As String
    End Structure

    ''' <summary>
    ''' Reads the three help files in turn, each a count followed by that many records, into 0-based
    ''' arrays sized count minus 1; a count of 4 gives bounds 0 to 3. A count of 0 gives empty
    ''' arrays, and that loop does not run.
    ''' </summary>
    Public Sub openNodes()

        ' Open the main_node file to fill the title array and web pages array
        Dim fn As Short = CShort(FreeFile())
        FileOpen(fn, mainnodes, OpenMode.Input)
        Input(fn, HP.numMainNodes)
        ' Redimension the main and sub nodes array
        ReDim HP.mainNode(HP.numMainNodes - 1)
        ReDim HP.mainPage(HP.numMainNodes - 1)

        Dim c As Short

        ' Read in the Main Node data
        For c = 0 To CShort(HP.numMainNodes - 1)
            Input(fn, HP.mainNode(c))
            Input(fn, HP.mainPage(c))   ' Start Page for Main Nods
        Next c

        ' Close the Main Node file
        FileClose(fn)

        ' Open the Sub nodes file to fill the 1 level node web pages array

        fn = CShort(FreeFile())
        FileOpen(fn, subnodes1, OpenMode.Input)

        Input(fn, HP.numSubNodes_1)
        ReDim HP.subNode_1(HP.numSubNodes_1 - 1)
        ReDim HP.subPage_1(HP.numSubNodes_1 - 1)
        ' Two columns per level-1 node, matching the two leading values of each record.
        ReDim HP.locSubNode_1(HP.numSubNodes_1 - 1, 1)

        For c = 0 To CShort(HP.numSubNodes_1 - 1)
            Input(fn, HP.locSubNode_1(c, 0))    ' Points to level 0 node
            Input(fn, HP.locSubNode_1(c, 1))    ' Number of nodes in leve 0 node...
            Input(fn, HP.subNode_1(c))
            Input(fn, HP.subPage_1(c))
        Next c

        ' Close the file
        FileClose(fn)

        ' Open the Sub nodes file to fill the 2 level node web pages array

        fn = CShort(FreeFile())
        FileOpen(fn, subnodes2, OpenMode.Input)

        Input(fn, HP.numSubNodes_2)
        ReDim HP.subNode_2(HP.numSubNodes_2 - 1)
        ReDim HP.subPage_2(HP.numSubNodes_2 - 1)
        ' Three columns per level-2 node, matching the three leading values of each record.
        ReDim HP.locSubNode_2(HP.numSubNodes_2 - 1, 2)

        For c = 0 To CShort(HP.numSubNodes_2 - 1)
            Input(fn, HP.locSubNode_2(c, 0))    ' Points to level 0 node
            Input(fn, HP.locSubNode_2(c, 1))    ' Points to level 1 node
            Input(fn, HP.locSubNode_2(c, 2))    ' Number of nodes in level 1 node...
            Input(fn, HP.subNode_2(c))
            Input(fn, HP.subPage_2(c))
        Next c

        ' Close the file
        FileClose(fn)

    End Sub

    ''' <summary>
    ''' myEmails and selEmails are parallel, 1-based and sized by openEmails. serverName and
    ''' sendEmailAddr come from the registry through openServer.
    ''' </summary>
    Public Structure EmailItem
        Public numEmails As Short
        Public emailNum As Short
        Public myEmails() As String
        Public selEmails() As Boolean
        Public serverName As String
        Public sendEmailAddr As String
    End Structure

    Public Structure ProgramFlags
        Public hideFlag As Boolean
        Public reminderFound As Boolean
        Public remindersListed As Boolean
        Public prefsChanged As Boolean
        Public remindersUpdated As Boolean
        Public serverOK As Boolean
        Public emailOK As Boolean
        Public emailAdded As Boolean
        Public editRem As Boolean
        Public foundOldRem As Boolean
        Public viewAllRem As Boolean
        Public viewWeek As Boolean
        Public viewMonth As Boolean
        Public detailsHidden As Boolean
    End Structure

    ''' <summary>
    ''' The c-prefixed fields hold the style loaded from and saved to currentstyle.txt.
    ''' </summary>
    Public Structure VisualAlertItem
        Public cBorderStyle As Short
        Public cTitleBackColor As Integer
        Public cTitleForeColor As Integer
        Public cFormBackColor As Integer
        Public cPhoto As String
        Public oBorderStyle As Short
        Public oTitleBackColor As Integer
        Public oTitleForeColor As Integer
        Public oFormBackColor As Integer
        Public oPhoto As String
    End Structure

    ''' <summary>
    ''' rFile is the reminder file path that openRemFile sets and that every reminder read and write
    ''' uses.
    ''' </summary>
    Public Structure dateWizardItem
        Public dwHeight As Short
        Public dwWidth As Short
        Public selectedDate As Date
        Public selectedDay As String
        Public SR As Short
        Public currentIcon As String
        Public makeDateBold As Boolean
        Public rFile As String
    End Structure

    ''' <summary>
    ''' openPrefs and openLoc fill these from the registry, except alertSound, which comes from
    ''' sound.txt.
    ''' </summary>
    Public Structure dateWizardPrefs
        Public dwTop As Short
        Public dwLeft As Short
        Public clTitleBackColor As Integer
        Public clTitleForeColor As Integer
        Public clTrailingForeColor As Integer
        Public clBackColor As Integer
        Public clForeColor As Integer
        Public whichClick As Short
        Public clFontName As String
        Public clFontSize As Single
        Public clFontStyle As Integer
        Public numAlerts As Short
        Public opacityLevel As Single
        Public exitClick As Boolean
        Public showSysForm As Boolean
        Public showExitForm As Boolean
        Public showDelForm As Boolean
        Public showInTaskBar As Boolean
        Public rmAudio As Boolean
        Public rmVisual As Boolean
        Public rmEmail As Boolean
        Public rmNum() As Short
        Public rmTime() As Short
        Public dcSpeed As Short
        Public alertSound As Short
        Public stayOnTop As Boolean
        Public autoDelete As Boolean
        Public numSounds As Short
        Public repeatLength As Short
        Public saveLocation As Boolean
        Public masterFile As Boolean
    End Structure

    ''' <summary>
    ''' The arrays run parallel to the RemI arrays, are indexed by the same reminder number and are
    ''' resized together by reDimReminders.
    ''' </summary>
    Public Structure eventItem
        ' Reminder Repeat Variables - Standard Array
        Public eventRepeats() As Boolean
        Public eventRuleSet() As Short
        Public eventRecurrence() As Short
        Public eventFrequency() As Short
        Public eventOrder() As Short
        Public eventDay() As Short
        Public eventPeriod() As Short
        Public eventNoEnd() As Boolean
        Public eventEndDate() As Date
        ' Reminder Repeat Variables - For Passing to Repeats form
        Public evRepeats As Boolean
        Public evRuleSet As Short
        Public evRecurrence As Short
        Public evFrequency As Short
        Public evOrder As Short
        Public evDay As Short
        Public evPeriod As Short
        Public evNoEnd As Boolean
        Public evEndDate As Date
    End Structure

    ''' <summary>
    ''' The array fields hold every reminder from index 1 to numReminders. openFont sets remFont,
    ''' remFontSize and remFontStyle.
    ''' </summary>
    Public Structure reminderItem
        Public remDate As Date
        Public remType As String
        Public remAllDay As Boolean
        Public remTime As Date
        Public remLength As Date
        Public remNote As String
        Public remAlerted As Boolean
        Public numReminders As Short
        Public reminderNum As Short
        Public reminderDate() As Date
        Public reminderType() As String
        Public reminderAllDay() As Boolean
        Public reminderTime() As Date
        Public reminderLength() As Date
        Public reminderNote() As String
        Public alerted(,) As Boolean
        Public reminderIndex() As Short
        Public remFont As String
        Public remFontSize As Single
        Public remFontStyle As Short
    End Structure


End Module
