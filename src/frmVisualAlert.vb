' Shows one reminder as a pop-up that closes itself. On load, setStart styles the title label and
' background from VAI and builds the text for the RemI entry at index DWI.SR, then setPhoto loads
' and scales VAI.cPhoto, and tmrRem starts. Clicking OK or the first timer tick sets DialogResult
' to OK and hides the form.
Imports System.Math
Imports System.Drawing.Imaging
#Region "Class frmVisualAlert"
Public Class frmVisualAlert

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Sub for Setting up the form"
    Sub setStart()
        lblTitle.BorderStyle = VAI.cBorderStyle
        lblTitle.BackColor = Color.FromArgb(VAI.cTitleBackColor)
        lblTitle.ForeColor = Color.FromArgb(VAI.cTitleForeColor)

        Me.BackColor = Color.FromArgb(VAI.cFormBackColor)

        Dim tempMsg As String
        ' Text is built only when reminders exist; otherwise lblRemData keeps its designer text.
        ' tempMsg starts as Nothing, which &= treats as empty.
        If RemI.numReminders > 0 Then
            tempMsg &= ("Event: " & RemI.reminderType(DWI.SR) & vbCrLf)
            tempMsg &= ("Date and Time: " & RemI.reminderTime(DWI.SR).ToLongDateString & " - " & RemI.reminderTime(DWI.SR).ToShortTimeString & vbCrLf)

            tempMsg &= ("Length: ")
            If RemI.reminderAllDay(DWI.SR) = True Then
                tempMsg &= ("All Day")
            Else
                ' Only nonzero hours and minutes are shown, so a length of 1:00 reads "1 Hour(s)
                ' ".
                If RemI.reminderLength(DWI.SR).Hour > 0 Then
                    tempMsg &= (RemI.reminderLength(DWI.SR).Hour.ToString & " Hour(s) ")
                End If
                If RemI.reminderLength(DWI.SR).Minute > 0 Then
                    tempMsg &= (RemI.reminderLength(DWI.SR).Minute.ToString & " Minute(s) ")
                End If
            End If
            tempMsg &= (vbCrLf & RemI.reminderNote(DWI.SR))
            lblRemData.Text = tempMsg
        End If
    End Sub
#End Region

    Private Sub frmVisualAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setStart()
        setPhoto()
        tmrRem.Enabled = True
    End Sub

    ' Shown by Test, the alert is a dialog: its DialogResult ends ShowDialog, which under Mono also
    ' enables again the windows beneath; hiding alone leaves them disabled.
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub tmrRem_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRem.Tick
        ' Disabled first so the tick fires only once.
        tmrRem.Enabled = False
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub
#Region "Sub for Setting up the Photo"
    Sub setPhoto()
        ' AutoSize sizes the box to the image's own pixels, then StretchImage lets the resizing
        ' below scale it.
        picPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        picPhoto.Image = System.Drawing.Image.FromFile(VAI.cPhoto)
        picPhoto.SizeMode = PictureBoxSizeMode.StretchImage

        ' Height is capped at 180, then width at 230, keeping proportions: 400x300 becomes
        ' 240x180, then 230x172.
        If picPhoto.Height > 180 Then
            picPhoto.Width = CInt(Int(picPhoto.Width * (180 / picPhoto.Height)))
            picPhoto.Height = 180
        End If
        If picPhoto.Width > 230 Then
            picPhoto.Height = CInt(Int(picPhoto.Height * (230 / picPhoto.Width)))
            picPhoto.Width = 230
        End If
    End Sub
#End Region
End Class
#End Region
