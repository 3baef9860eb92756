Partial Class frmSystrayWarn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents chkShow As System.Windows.Forms.CheckBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents picCalendar As System.Windows.Forms.PictureBox
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents picExample As System.Windows.Forms.PictureBox

    '´NOTE: The following procedure is required by the Windows Form Designer
    '´It can be modified using the Windows Form Designer.  
    '´Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSystrayWarn))
        Me.picExample = New System.Windows.Forms.PictureBox
        Me.picCalendar = New System.Windows.Forms.PictureBox
        Me.lblWarning = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.chkShow = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'picExample
        '
        Me.picExample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picExample.Image = CType(resources.GetObject("picExample.Image"), System.Drawing.Image)
        Me.picExample.Location = New System.Drawing.Point(60, 90)
        Me.picExample.Name = "picExample"
        Me.picExample.Size = New System.Drawing.Size(174, 58)
        Me.picExample.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExample.TabIndex = 0
        Me.picExample.TabStop = False
        '
        'picCalendar
        '
        Me.picCalendar.Image = CType(resources.GetObject("picCalendar.Image"), System.Drawing.Image)
        Me.picCalendar.Location = New System.Drawing.Point(10, 10)
        Me.picCalendar.Name = "picCalendar"
        Me.picCalendar.Size = New System.Drawing.Size(32, 32)
        Me.picCalendar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCalendar.TabIndex = 1
        Me.picCalendar.TabStop = False
        '
        'lblWarning
        '
        Me.lblWarning.Location = New System.Drawing.Point(60, 10)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(220, 70)
        Me.lblWarning.TabIndex = 2
        Me.lblWarning.Text = "Although you have closed the program window, Date Wizard will continue to run in " & _
        "the background to deliver your reminders."
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(110, 190)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(70, 30)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'chkShow
        '
        Me.chkShow.Checked = True
        Me.chkShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShow.Location = New System.Drawing.Point(40, 160)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Size = New System.Drawing.Size(210, 20)
        Me.chkShow.TabIndex = 4
        Me.chkShow.Text = "Show this dialog in the future."
        '
        'frmSystrayWarn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(294, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkShow)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.picCalendar)
        Me.Controls.Add(Me.picExample)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystrayWarn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Date Wizard"
        Me.ResumeLayout(False)

    End Sub

End Class
