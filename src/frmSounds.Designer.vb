Partial Class frmSounds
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
    Friend WithEvents cboSounds As System.Windows.Forms.ComboBox
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnKeep As System.Windows.Forms.Button

    '´NOTE: The following procedure is required by the Windows Form Designer
    '´It can be modified using the Windows Form Designer.  
    '´Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cboSounds = New System.Windows.Forms.ComboBox
        Me.btnPlay = New System.Windows.Forms.Button
        Me.btnKeep = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cboSounds
        '
        Me.cboSounds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSounds.Location = New System.Drawing.Point(10, 10)
        Me.cboSounds.Name = "cboSounds"
        Me.cboSounds.Size = New System.Drawing.Size(230, 24)
        Me.cboSounds.TabIndex = 0
        '
        'btnPlay
        '
        Me.btnPlay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPlay.Location = New System.Drawing.Point(10, 45)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(70, 30)
        Me.btnPlay.TabIndex = 1
        Me.btnPlay.Text = "Play"
        '
        'btnKeep
        '
        Me.btnKeep.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnKeep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKeep.Location = New System.Drawing.Point(90, 45)
        Me.btnKeep.Name = "btnKeep"
        Me.btnKeep.Size = New System.Drawing.Size(70, 30)
        Me.btnKeep.TabIndex = 2
        Me.btnKeep.Text = "Keep"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(170, 45)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 30)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmSounds
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(249, 83)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnKeep)
        Me.Controls.Add(Me.btnPlay)
        Me.Controls.Add(Me.cboSounds)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSounds"
        Me.ShowInTaskbar = False
        Me.Text = "Date Wizard - Alert Sounds"
        Me.ResumeLayout(False)

    End Sub

End Class
