Partial Public Class frmExitWarn
	Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents chkShow As System.Windows.Forms.CheckBox
    Friend WithEvents picCalendar As System.Windows.Forms.PictureBox
	Friend WithEvents lblWarning As System.Windows.Forms.Label
	Friend WithEvents btnYes As System.Windows.Forms.Button
	Friend WithEvents btnNo As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmExitWarn))
        Me.chkShow = New System.Windows.Forms.CheckBox
        Me.btnYes = New System.Windows.Forms.Button
        Me.lblWarning = New System.Windows.Forms.Label
        Me.picCalendar = New System.Windows.Forms.PictureBox
        Me.btnNo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chkShow
        '
        Me.chkShow.Checked = True
        Me.chkShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShow.Location = New System.Drawing.Point(40, 60)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Size = New System.Drawing.Size(210, 20)
        Me.chkShow.TabIndex = 9
        Me.chkShow.Text = "Show this dialog in the future."
        '
        'btnYes
        '
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnYes.Location = New System.Drawing.Point(70, 90)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(70, 30)
        Me.btnYes.TabIndex = 8
        Me.btnYes.Text = "Yes"
        '
        'lblWarning
        '
        Me.lblWarning.Location = New System.Drawing.Point(60, 10)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(220, 40)
        Me.lblWarning.TabIndex = 7
        Me.lblWarning.Text = "You have chosen to close the program, do you wish to proceed?"
        '
        'picCalendar
        '
        Me.picCalendar.Image = CType(resources.GetObject("picCalendar.Image"), System.Drawing.Image)
        Me.picCalendar.Location = New System.Drawing.Point(10, 10)
        Me.picCalendar.Name = "picCalendar"
        Me.picCalendar.Size = New System.Drawing.Size(32, 32)
        Me.picCalendar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCalendar.TabIndex = 6
        Me.picCalendar.TabStop = False
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNo.Location = New System.Drawing.Point(150, 90)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(70, 30)
        Me.btnNo.TabIndex = 10
        Me.btnNo.Text = "No"
        '
        'frmExitWarn
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(284, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.chkShow)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.picCalendar)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmExitWarn"
        Me.ShowInTaskbar = False
        Me.Text = "Date Wizard - Exit"
        Me.ResumeLayout(False)

    End Sub
End Class
