' Stand-in for the ActiveX web browser control (AxSHDocVw.AxWebBrowser), which needs Internet
' Explorer and COM and can't be had here. It shows the text of the local pages it is sent to and
' keeps its own history; having no home or search page of its own, it goes to the first page it was
' sent to for both.

Namespace AxSHDocVw
    Public Class AxWebBrowser
        Inherits TextBox
        Implements ISupportInitialize

        Private history As New List(Of String)
        Private place As Integer = -1

        Public Sub New()
            Multiline = True
            Me.ReadOnly = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Public Property ContainingControl As ContainerControl
        Public Property OcxState As AxHost.State

        Public Sub Navigate(ByVal url As String)
            history.RemoveRange(place + 1, history.Count - place - 1)
            history.Add(url)
            place = history.Count - 1
            showPage()
        End Sub

        Public Sub GoBack()
            If place < 1 Then Throw New InvalidOperationException("There is no earlier page.")
            place -= 1
            showPage()
        End Sub

        Public Sub GoForward()
            If place >= history.Count - 1 Then Throw New InvalidOperationException("There is no later page.")
            place += 1
            showPage()
        End Sub

        Public Sub GoHome()
            Navigate(history(0))
        End Sub

        Public Sub GoSearch()
            Navigate(history(0))
        End Sub

        ' The page's body text, with its markup left out.
        Private Sub showPage()
            Dim page As String = Regex.Replace(File.ReadAllText(history(place)), "<head>.*</head>|<[^>]*>", "", RegexOptions.Singleline)
            Text = Regex.Replace(page, "\n\s*\n\s*", vbCrLf & vbCrLf).Trim()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
