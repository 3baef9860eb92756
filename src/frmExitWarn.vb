Option Strict Off
Option Explicit On
Partial Public Class frmExitWarn
	Inherits System.Windows.Forms.Form
    Dim checkChanged As Boolean = False

	Public Sub New()
		MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Checking the box in InitializeComponent fires the handler; only the user's toggle counts.
        checkChanged = False
    End Sub

	' This is called by the checked property of the Checkbox.
    Private Sub chkShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShow.CheckedChanged
        DWP.showExitForm = chkShow.Checked
        checkChanged = True
    End Sub

	' The Yes or No Button have been clicked.
    Private Sub btnYesOrNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click, btnNo.Click
        ' Preferences are written only when the checkbox was toggled.
        If checkChanged Then
            savePrefs()
            checkChanged = False
        End If
        Me.Hide()
    End Sub

	' The Exit Form should be displayed above the DW icon in the systray.
    Private Sub frmExitWarn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim X, Y As Short
		X = DWP.dwLeft
		' The form sits 5 pixels above the tray icon: with dwTop 700 and Height 150, Y is 545. If
		' that would fall above the screen top, Y is set to 5.
		Y = DWP.dwTop - (Me.Height + 5)
		If Y < 0 Then Y = 5
		Me.Location = New System.Drawing.Point(X, Y)
    End Sub

End Class
