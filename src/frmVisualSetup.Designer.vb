Partial Class frmVisualSetup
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbxPhoto As System.Windows.Forms.GroupBox
    Friend WithEvents btnWBC As System.Windows.Forms.Button
    Friend WithEvents btnTTC As System.Windows.Forms.Button
    Friend WithEvents btnTBC As System.Windows.Forms.Button
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents ofdVRC As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents cboBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cdlVRC As System.Windows.Forms.ColorDialog
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVisualSetup))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.gbxPhoto = New System.Windows.Forms.GroupBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.panTitle = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboBorderStyle = New System.Windows.Forms.ComboBox
        Me.btnTBC = New System.Windows.Forms.Button
        Me.btnTTC = New System.Windows.Forms.Button
        Me.btnWBC = New System.Windows.Forms.Button
        Me.btnTest = New System.Windows.Forms.Button
        Me.ofdVRC = New System.Windows.Forms.OpenFileDialog
        Me.cdlVRC = New System.Windows.Forms.ColorDialog
        Me.gbxPhoto.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.panTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(10, 210)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(370, 210)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Purple
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("Monotype Corsiva", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(250, 30)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Date Wizard Reminder"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbxPhoto
        '
        Me.gbxPhoto.Controls.Add(Me.btnBrowse)
        Me.gbxPhoto.Controls.Add(Me.picPhoto)
        Me.gbxPhoto.Location = New System.Drawing.Point(10, 10)
        Me.gbxPhoto.Name = "gbxPhoto"
        Me.gbxPhoto.Size = New System.Drawing.Size(140, 160)
        Me.gbxPhoto.TabIndex = 4
        Me.gbxPhoto.TabStop = False
        Me.gbxPhoto.Text = "Photo"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(10, 120)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(120, 30)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse..."
        '
        'picPhoto
        '
        Me.picPhoto.Image = CType(resources.GetObject("picPhoto.Image"), System.Drawing.Image)
        Me.picPhoto.Location = New System.Drawing.Point(10, 20)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(120, 90)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.panTitle)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cboBorderStyle)
        Me.GroupBox3.Controls.Add(Me.btnTBC)
        Me.GroupBox3.Controls.Add(Me.btnTTC)
        Me.GroupBox3.Controls.Add(Me.btnWBC)
        Me.GroupBox3.Location = New System.Drawing.Point(160, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(290, 190)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Title"
        '
        'panTitle
        '
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panTitle.Controls.Add(Me.lblTitle)
        Me.panTitle.Location = New System.Drawing.Point(10, 20)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(270, 50)
        Me.panTitle.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(10, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Border Style"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboBorderStyle
        '
        Me.cboBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBorderStyle.Items.AddRange(New Object() {"None", "Line", "3D"})
        Me.cboBorderStyle.Location = New System.Drawing.Point(110, 80)
        Me.cboBorderStyle.Name = "cboBorderStyle"
        Me.cboBorderStyle.Size = New System.Drawing.Size(170, 21)
        Me.cboBorderStyle.TabIndex = 9
        '
        'btnTBC
        '
        Me.btnTBC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTBC.Location = New System.Drawing.Point(10, 110)
        Me.btnTBC.Name = "btnTBC"
        Me.btnTBC.Size = New System.Drawing.Size(130, 30)
        Me.btnTBC.TabIndex = 7
        Me.btnTBC.Text = "Title Back Color"
        '
        'btnTTC
        '
        Me.btnTTC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTTC.Location = New System.Drawing.Point(10, 150)
        Me.btnTTC.Name = "btnTTC"
        Me.btnTTC.Size = New System.Drawing.Size(130, 30)
        Me.btnTTC.TabIndex = 4
        Me.btnTTC.Text = "Title Text Color"
        '
        'btnWBC
        '
        Me.btnWBC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWBC.Location = New System.Drawing.Point(150, 110)
        Me.btnWBC.Name = "btnWBC"
        Me.btnWBC.Size = New System.Drawing.Size(130, 30)
        Me.btnWBC.TabIndex = 3
        Me.btnWBC.Text = "Window Back Color"
        '
        'btnTest
        '
        Me.btnTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTest.Location = New System.Drawing.Point(190, 210)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(90, 30)
        Me.btnTest.TabIndex = 6
        Me.btnTest.Text = "Test"
        '
        'ofdVRC
        '
        Me.ofdVRC.Filter = "GIF|*.gif|JPG|*.jpg|BMP|*.bmp"
        '
        'frmVisualSetup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(460, 248)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gbxPhoto)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVisualSetup"
        Me.ShowInTaskbar = False
        Me.Text = "DW Visual Reminder Configuration"
        Me.gbxPhoto.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.panTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
