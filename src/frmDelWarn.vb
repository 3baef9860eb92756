''' <summary>
''' Shows a deletion warning above a point held in DWP; its checkbox writes DWP.showDelForm and
''' saves preferences on each change, and Yes and No both only hide the form.
''' </summary>
Public Class frmDelWarn

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private checkChanged As Boolean = False

#Region " Preferences Changed Event "


    Private Sub chkShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShow.CheckedChanged
        DWP.showDelForm = chkShow.Checked
        modMain.savePrefs()

    End Sub

    Private Sub btnYesOrNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click, btnNo.Click
        Me.Hide()

    End Sub

#End Region

    Private Sub frmDelWarn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tmpLeft As Short
        Dim tmpTop As Short

        tmpLeft = DWP.dwLeft
        ' The form sits 5 pixels above dwTop, so dwTop 300 with height 120 gives top 175; a
        ' negative result is pinned to 5.
        tmpTop = CShort(DWP.dwTop - (Me.Height + 5))

        If tmpTop < 0 Then
            tmpTop = 5
        End If

        Me.Location = New Point(tmpLeft, tmpTop)
        chkShow.Checked = DWP.showDelForm

    End Sub
End Class
