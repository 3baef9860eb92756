Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim myAssemblyName As System.Reflection.AssemblyName = myAssembly.GetName()
        lblCR.Text = "Copyright © 2004 - LorraTec"
        lblVersion.Text = "Version: " & myAssemblyName.Version.ToString
        lblNotes.Text = "This application may be copied and shared with anyone."
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SNDFX(CLSSND)
        closeMe()
    End Sub
    ''' <summary>
    ''' Hides instead of closing, so the form instance stays usable and Load does not rerun. Its
    ''' DialogResult ends ShowDialog, which under Mono also enables again the windows beneath.
    ''' </summary>
    Public Sub closeMe()
        DialogResult = DialogResult.OK
        Hide()
    End Sub
End Class
