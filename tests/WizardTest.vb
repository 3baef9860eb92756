<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts the way Sub Main does, and puts the shipped files back when it ends.
''' </summary>
Public MustInherit Class WizardTest
    Implements IDisposable

    Private shipped As New Dictionary(Of String, Byte())

    Protected Sub New()
        ' Under the test host the program's folder is the test's own, so the paths built from
        ' AppPath are moved there.
        Dim here As String = Path.GetDirectoryName(GetType(WizardTest).Assembly.Location)
        Dim hostPath As String = AppPath
        For Each fld As Reflection.FieldInfo In GetType(modMain).GetFields()
            Dim value As String = TryCast(fld.GetValue(Nothing), String)
            If value IsNot Nothing AndAlso value.StartsWith(hostPath) Then fld.SetValue(Nothing, here & value.Substring(hostPath.Length))
        Next
        For Each f As String In Directory.GetFiles(Path.Combine(AppPath, "files"))
            shipped(f) = File.ReadAllBytes(f)
        Next
        File.Delete(Path.Combine(AppPath, "files", "reminders.txt"))
        RemI = New reminderItem()
        EVI = New eventItem()
        PF = New ProgramFlags()
        openWizard()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Under Mono a disposed form with a menu can still be sent a paint message, which fails.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Menu = Nothing
            f.Dispose()
        Next
        File.Delete(Path.Combine(AppPath, "files", "reminders.txt"))
        For Each f As String In shipped.Keys
            File.WriteAllBytes(f, shipped(f))
        Next
    End Sub

    ''' <summary>
    ''' Once a visible form that fits opens, runs answer on it from a timer, so that a modal dialog
    ''' or message box can be answered while the code that opened it waits.
    ''' </summary>
    Protected Shared Sub whenShown(ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Visible AndAlso fits(f) Then
                                         tmr.Stop()
                                         answer(f)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ' Reads the reminder file back into emptied lists, as the next start does.
    Protected Shared Sub reopenReminders()
        RemI.numReminders = 0
        reDimReminders()
        openReminders()
    End Sub

    ' Makes and shows the main window, as Application.Run does in Sub Main.
    Protected Shared Function showMain() As frmDateWizard
        Dim main As New frmDateWizard()
        main.Show()
        Return main
    End Function

    Protected Shared Function shownForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault(Function(f) f.Visible)
    End Function
End Class
