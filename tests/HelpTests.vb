''' <summary>
''' Opens help through displayHelp and checks that the first page, and four tree topics at three
''' depths, each show their own page heading as the first line of the help text.
''' </summary>
Public Class HelpTests
    Inherits WizardTest

    <Fact>
    Public Sub EachTopicOpensItsOwnPage()
        displayHelp(helpFile)
        Dim help As frmHelp = shownForm(Of frmHelp)()
        Assert.StartsWith("Date Wizard Help", help.webHelp.Text)

        Dim pages As New List(Of String)
        For Each topic As TreeNode In {help.trvHelp.Nodes(0), help.trvHelp.Nodes(0).Nodes(0), help.trvHelp.Nodes(0).Nodes(0).Nodes(0), help.trvHelp.Nodes(1).Nodes(0).Nodes(0)}
            help.trvHelp.SelectedNode = topic
            pages.Add(help.webHelp.Lines(0))
        Next
        Assert.Equal({"Getting Started", "Adding a Reminder", "Repeating Reminders", "E-mail Server"}, pages)
    End Sub
End Class
