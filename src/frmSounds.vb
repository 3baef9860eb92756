''' <summary>
''' Lets the user pick an alert sound from a combo box filled with alertSounds entries 1 through
''' numSounds, preview it and keep it in DWP.alertSound. Combo indices start at zero while the sound
''' table starts at one, so selections shift by one each way.
''' </summary>
Public Class frmSounds
    Private pickedSound As Short

    Public Sub New()
        MyBase.New()

        '´The Windows Form Designer requires this call.
        InitializeComponent()

        '´Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        If pickedSound > -1 Then
            Call playSound(soundPath & alertSounds(pickedSound) & ".wav")
        End If
    End Sub

    Private Sub btnKeep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeep.Click
        SNDFX(BTNSND)
        DWP.alertSound = pickedSound
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SNDFX(CLSSND)
        Me.Close()
    End Sub

    Private Sub cboSounds_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSounds.SelectedIndexChanged
        ' For example, the third item, index 2, stores sound 3.
        pickedSound = CShort(cboSounds.SelectedIndex + 1)
    End Sub

    Private Sub frmSounds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call setStart()
    End Sub

    Public Sub setStart()
        Call listSounds()
    End Sub

    Public Sub listSounds()
        cboSounds.Items.Clear()
        Dim nextSound As Short
        For nextSound = 1 To numSounds
            cboSounds.Items.Add(alertSounds(nextSound))
        Next
        ' Subtracts the one added when selecting, which expects DWP.alertSound between 1 and
        ' numSounds.
        cboSounds.Text = CStr(cboSounds.Items(DWP.alertSound - 1))
    End Sub

End Class
