Public Class frmSystrayWarn
    Private checkChanged As Boolean = False

    Public Sub New()
        MyBase.New()

        '´The Windows Form Designer requires this call.
        InitializeComponent()

        '´Add any initialization after the InitializeComponent() call
        ' Checking the box in InitializeComponent fires the handler; only the user's toggle counts.
        checkChanged = False

    End Sub

    Private Sub chkShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShow.CheckedChanged
        DWP.showSysForm = chkShow.Checked
        checkChanged = True
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Preferences are written only if the checkbox was toggled.
        If checkChanged = True Then savePrefs()
        ' The DialogResult ends ShowDialog, which under Mono also enables again the windows beneath.
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub frmSystrayWarn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim newLeft As Short = DWP.dwLeft
        ' Sits 5 pixels above dwTop. For example, dwTop 300 and Height 200 give 95; a negative
        ' result is replaced by 5.
        Dim newTop As Short = CShort(DWP.dwTop - (Me.Height + 5))
        If newTop < 0 Then
            newTop = 5
        End If
        With Me
            .Location = New Point(newLeft, newTop)
        End With
    End Sub

End Class
