' Lets the user restyle an alert: title border style, title text and background colours, window
' background colour and a photo. Each change is previewed on lblTitle, panTitle and picPhoto and
' written at once to the shared VAI record. On load, setStart snapshots the current "c" values
' into the "o" fields. Cancel copies that snapshot back through resetStyle, while Save persists
' through saveVAstyle. Either way the form is hidden, not closed.
Option Strict On
Option Explicit On 
Public Class frmVisualSetup

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SNDFX(BTNSND)
        Call saveVAstyle()
        CloseMe()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        SNDFX(BTNSND)
        If ofdVRC.ShowDialog() = DialogResult.OK Then
            ' Guards against an OK result that comes back with no file chosen.
            If ofdVRC.FileName <> "" Then
                ' Set before setPhoto, because setPhoto loads whatever path VAI.cPhoto holds.
                VAI.cPhoto = ofdVRC.FileName
                Call setPhoto()
            End If
        End If
    End Sub

    Private Sub btnTTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTTC.Click
        SNDFX(BTNSND)
        ' Seeding the dialog with the current colour makes it open on the value being edited.
        cdlVRC.Color = lblTitle.ForeColor
        If cdlVRC.ShowDialog() = DialogResult.OK Then
            lblTitle.ForeColor = cdlVRC.Color
            ' Colours are kept as ARGB integers, which setStart turns back with Color.FromArgb.
            VAI.cTitleForeColor = lblTitle.ForeColor.ToArgb
        End If
    End Sub

    Private Sub btnTBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTBC.Click
        SNDFX(BTNSND)
        cdlVRC.Color = lblTitle.BackColor
        If cdlVRC.ShowDialog() = DialogResult.OK Then
            lblTitle.BackColor = cdlVRC.Color
            VAI.cTitleBackColor = lblTitle.BackColor.ToArgb
        End If
    End Sub

    Private Sub btnWBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWBC.Click
        SNDFX(BTNSND)
        cdlVRC.Color = panTitle.BackColor
        If cdlVRC.ShowDialog() = DialogResult.OK Then
            panTitle.BackColor = cdlVRC.Color
            VAI.cFormBackColor = panTitle.BackColor.ToArgb
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SNDFX(CLSSND)
        Call resetStyle()
        CloseMe()
    End Sub

    Private Sub cboBorderStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBorderStyle.SelectedIndexChanged
        ' The list index is cast directly to BorderStyle (0 None, 1 FixedSingle, 2 Fixed3D), so
        ' the combo items must stay in that order.
        lblTitle.BorderStyle = CType(cboBorderStyle.SelectedIndex, System.Windows.Forms.BorderStyle)
        VAI.cBorderStyle = CShort(cboBorderStyle.SelectedIndex)
    End Sub

    Private Sub frmVisualSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' setStart must run before any edit so the "o" snapshot holds the values from before this
        ' visit.
        Call setStart()
        Call setPhoto()
    End Sub

    Public Sub setStart()
        cboBorderStyle.SelectedIndex = VAI.cBorderStyle
        lblTitle.BorderStyle = CType(VAI.cBorderStyle, BorderStyle)
        lblTitle.BackColor = Color.FromArgb(VAI.cTitleBackColor)
        lblTitle.ForeColor = Color.FromArgb(VAI.cTitleForeColor)
        panTitle.BackColor = Color.FromArgb(VAI.cFormBackColor)
        ' This snapshot is what resetStyle restores on Cancel.
        VAI.oBorderStyle = VAI.cBorderStyle
        VAI.oTitleBackColor = VAI.cTitleBackColor
        VAI.oTitleForeColor = VAI.cTitleForeColor
        VAI.oFormBackColor = VAI.cFormBackColor
        VAI.oPhoto = VAI.cPhoto
    End Sub

    Public Sub setPhoto()
        With picPhoto
            ' With AutoSize the box takes the image's natural size first. StretchImage then lets
            ' the box be shrunk below.
            .SizeMode = PictureBoxSizeMode.AutoSize
            ' Image.FromFile throws if the file is absent or not a readable image. The image it
            ' replaces is released, with its file.
            Dim oldPhoto As Image = .Image
            .Image = Image.FromFile(VAI.cPhoto)
            If oldPhoto IsNot Nothing Then oldPhoto.Dispose()
            .SizeMode = PictureBoxSizeMode.StretchImage
            ' For example, a 300x200 image becomes 135x90 here, then 120x80 at the width check,
            ' keeping its ratio within 120x90.
            If .Height > 90 Then
                .Width = CInt(Int(.Width * (90 / .Height)))
                .Height = 90
            End If
            If .Width > 120 Then
                .Height = CInt(Int(.Height * (120 / .Width)))
                .Width = 120
            End If
        End With
    End Sub

    Public Sub resetStyle()
        ' Only VAI is restored, not the preview controls, since the form is hidden right after.
        VAI.cBorderStyle = VAI.oBorderStyle
        VAI.cTitleBackColor = VAI.oTitleBackColor
        VAI.cTitleForeColor = VAI.oTitleForeColor
        VAI.cFormBackColor = VAI.oFormBackColor
        VAI.cPhoto = VAI.oPhoto
    End Sub

    Public Sub CloseMe()
        ' Hide leaves the form undisposed, so it can be shown again. The DialogResult ends ShowDialog,
        ' which under Mono also enables again the windows beneath.
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        SNDFX(BTNSND)
        Dim frm As New frmVisualAlert
        frm.ShowDialog()
        ' ShowDialog does not dispose the form, so it is disposed here.
        frm.Dispose()
    End Sub

End Class
