Option Strict On
#Region "Class frmVisualAlert"
Partial Public Class frmVisualAlert
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVisualAlert))
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblRemData = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.tmrRem = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'picPhoto
        '
        Me.picPhoto.Location = New System.Drawing.Point(10, 10)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(230, 180)
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Monotype Corsiva", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(250, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(350, 30)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Date Wizard Reminder"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemData
        '
        Me.lblRemData.BackColor = System.Drawing.Color.White
        Me.lblRemData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRemData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemData.Location = New System.Drawing.Point(250, 50)
        Me.lblRemData.Name = "lblRemData"
        Me.lblRemData.Size = New System.Drawing.Size(420, 140)
        Me.lblRemData.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(610, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 30)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'tmrRem
        '
        Me.tmrRem.Interval = 5000
        '
        'frmVisualAlert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(682, 206)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblRemData)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picPhoto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVisualAlert"
        Me.ShowInTaskbar = False
        Me.Text = "Date Wizard Reminder"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblRemData As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tmrRem As System.Windows.Forms.Timer
End Class
#End Region
