<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddRem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDateTag As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Protected WithEvents lblTypeTag As System.Windows.Forms.Label
    Friend WithEvents gbxTime As System.Windows.Forms.GroupBox
    Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLength As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents chkAllDay As System.Windows.Forms.CheckBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents txtRemNote As System.Windows.Forms.TextBox
    Friend WithEvents lblRemNote As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents picType As System.Windows.Forms.PictureBox
    Friend WithEvents dtpNewDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents rbtRepeat As System.Windows.Forms.RadioButton
    Friend WithEvents RbtRepeatOn As System.Windows.Forms.RadioButton
    Friend WithEvents cbxDay As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents rbtNoEnd As System.Windows.Forms.RadioButton
    Friend WithEvents rbtUntil As System.Windows.Forms.RadioButton
    Friend WithEvents panUntil As System.Windows.Forms.Panel
    Friend WithEvents gbxRules As System.Windows.Forms.GroupBox
    Friend WithEvents cbxRecurrence As System.Windows.Forms.ComboBox
    Friend WithEvents cbxFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents cbxOrder As System.Windows.Forms.ComboBox
    Friend WithEvents cbxPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents txtUntil As System.Windows.Forms.TextBox
    Friend WithEvents dtpUntil As System.Windows.Forms.DateTimePicker
    Friend WithEvents picDonate As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddRem))
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblDateTag = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblTypeTag = New System.Windows.Forms.Label
        Me.gbxTime = New System.Windows.Forms.GroupBox
        Me.lblLength = New System.Windows.Forms.Label
        Me.lblStartTime = New System.Windows.Forms.Label
        Me.dtpLength = New System.Windows.Forms.DateTimePicker
        Me.dtpStartTime = New System.Windows.Forms.DateTimePicker
        Me.chkAllDay = New System.Windows.Forms.CheckBox
        Me.txtRemNote = New System.Windows.Forms.TextBox
        Me.lblRemNote = New System.Windows.Forms.Label
        Me.picType = New System.Windows.Forms.PictureBox
        Me.dtpNewDate = New System.Windows.Forms.DateTimePicker
        Me.gbxRules = New System.Windows.Forms.GroupBox
        Me.panUntil = New System.Windows.Forms.Panel
        Me.txtUntil = New System.Windows.Forms.TextBox
        Me.rbtNoEnd = New System.Windows.Forms.RadioButton
        Me.rbtUntil = New System.Windows.Forms.RadioButton
        Me.dtpUntil = New System.Windows.Forms.DateTimePicker
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cbxDay = New System.Windows.Forms.ComboBox
        Me.cbxOrder = New System.Windows.Forms.ComboBox
        Me.cbxRecurrence = New System.Windows.Forms.ComboBox
        Me.rbtRepeat = New System.Windows.Forms.RadioButton
        Me.RbtRepeatOn = New System.Windows.Forms.RadioButton
        Me.cbxFrequency = New System.Windows.Forms.ComboBox
        Me.cbxPeriod = New System.Windows.Forms.ComboBox
        Me.chkRepeat = New System.Windows.Forms.CheckBox
        Me.picDonate = New System.Windows.Forms.PictureBox
        Me.gbxTime.SuspendLayout()
        Me.gbxRules.SuspendLayout()
        Me.panUntil.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(192, Byte))
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnUpdate.Location = New System.Drawing.Point(10, 320)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 0
        Me.btnUpdate.Text = "Add"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(230, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'lblDateTag
        '
        Me.lblDateTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateTag.Location = New System.Drawing.Point(10, 10)
        Me.lblDateTag.Name = "lblDateTag"
        Me.lblDateTag.Size = New System.Drawing.Size(50, 20)
        Me.lblDateTag.TabIndex = 2
        Me.lblDateTag.Text = "DATE"
        Me.lblDateTag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.White
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(70, 10)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(220, 20)
        Me.lblDate.TabIndex = 3
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Location = New System.Drawing.Point(100, 40)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(170, 24)
        Me.cboType.TabIndex = 4
        '
        'lblTypeTag
        '
        Me.lblTypeTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypeTag.Location = New System.Drawing.Point(10, 40)
        Me.lblTypeTag.Name = "lblTypeTag"
        Me.lblTypeTag.Size = New System.Drawing.Size(90, 20)
        Me.lblTypeTag.TabIndex = 5
        Me.lblTypeTag.Text = "Event Type"
        '
        'gbxTime
        '
        Me.gbxTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxTime.Controls.Add(Me.lblLength)
        Me.gbxTime.Controls.Add(Me.lblStartTime)
        Me.gbxTime.Controls.Add(Me.dtpLength)
        Me.gbxTime.Controls.Add(Me.dtpStartTime)
        Me.gbxTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbxTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTime.Location = New System.Drawing.Point(320, 40)
        Me.gbxTime.Name = "gbxTime"
        Me.gbxTime.Size = New System.Drawing.Size(210, 80)
        Me.gbxTime.TabIndex = 6
        Me.gbxTime.TabStop = False
        Me.gbxTime.Text = "Event Time"
        '
        'lblLength
        '
        Me.lblLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLength.Location = New System.Drawing.Point(10, 50)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(90, 23)
        Me.lblLength.TabIndex = 4
        Me.lblLength.Text = "Length"
        Me.lblLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStartTime
        '
        Me.lblStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTime.Location = New System.Drawing.Point(10, 20)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(90, 23)
        Me.lblStartTime.TabIndex = 3
        Me.lblStartTime.Text = "Start Time"
        Me.lblStartTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpLength
        '
        Me.dtpLength.CustomFormat = "H:mm"
        Me.dtpLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLength.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLength.Location = New System.Drawing.Point(100, 50)
        Me.dtpLength.Name = "dtpLength"
        Me.dtpLength.ShowUpDown = True
        Me.dtpLength.Size = New System.Drawing.Size(100, 22)
        Me.dtpLength.TabIndex = 2
        Me.dtpLength.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'dtpStartTime
        '
        Me.dtpStartTime.CustomFormat = "h:mm tt"
        Me.dtpStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartTime.Location = New System.Drawing.Point(100, 20)
        Me.dtpStartTime.Name = "dtpStartTime"
        Me.dtpStartTime.ShowUpDown = True
        Me.dtpStartTime.Size = New System.Drawing.Size(100, 22)
        Me.dtpStartTime.TabIndex = 1
        '
        'chkAllDay
        '
        Me.chkAllDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllDay.Location = New System.Drawing.Point(320, 10)
        Me.chkAllDay.Name = "chkAllDay"
        Me.chkAllDay.Size = New System.Drawing.Size(120, 24)
        Me.chkAllDay.TabIndex = 0
        Me.chkAllDay.Text = "All Day Event"
        '
        'txtRemNote
        '
        Me.txtRemNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRemNote.Location = New System.Drawing.Point(10, 110)
        Me.txtRemNote.MaxLength = 1000
        Me.txtRemNote.Multiline = True
        Me.txtRemNote.Name = "txtRemNote"
        Me.txtRemNote.Size = New System.Drawing.Size(300, 200)
        Me.txtRemNote.TabIndex = 10
        Me.txtRemNote.Text = ""
        '
        'lblRemNote
        '
        Me.lblRemNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemNote.Location = New System.Drawing.Point(10, 80)
        Me.lblRemNote.Name = "lblRemNote"
        Me.lblRemNote.Size = New System.Drawing.Size(290, 20)
        Me.lblRemNote.TabIndex = 11
        Me.lblRemNote.Text = "Reminder Note"
        Me.lblRemNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picType
        '
        Me.picType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picType.Location = New System.Drawing.Point(280, 40)
        Me.picType.Name = "picType"
        Me.picType.Size = New System.Drawing.Size(30, 30)
        Me.picType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picType.TabIndex = 12
        Me.picType.TabStop = False
        '
        'dtpNewDate
        '
        Me.dtpNewDate.Location = New System.Drawing.Point(290, 10)
        Me.dtpNewDate.Name = "dtpNewDate"
        Me.dtpNewDate.Size = New System.Drawing.Size(20, 20)
        Me.dtpNewDate.TabIndex = 13
        Me.dtpNewDate.Visible = False
        '
        'gbxRules
        '
        Me.gbxRules.Controls.Add(Me.panUntil)
        Me.gbxRules.Controls.Add(Me.lblMonth)
        Me.gbxRules.Controls.Add(Me.cbxDay)
        Me.gbxRules.Controls.Add(Me.cbxOrder)
        Me.gbxRules.Controls.Add(Me.cbxRecurrence)
        Me.gbxRules.Controls.Add(Me.rbtRepeat)
        Me.gbxRules.Controls.Add(Me.RbtRepeatOn)
        Me.gbxRules.Controls.Add(Me.cbxFrequency)
        Me.gbxRules.Controls.Add(Me.cbxPeriod)
        Me.gbxRules.Enabled = False
        Me.gbxRules.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbxRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxRules.Location = New System.Drawing.Point(320, 160)
        Me.gbxRules.Name = "gbxRules"
        Me.gbxRules.Size = New System.Drawing.Size(300, 190)
        Me.gbxRules.TabIndex = 14
        Me.gbxRules.TabStop = False
        Me.gbxRules.Text = "Repeat Rules"
        '
        'panUntil
        '
        Me.panUntil.Controls.Add(Me.txtUntil)
        Me.panUntil.Controls.Add(Me.rbtNoEnd)
        Me.panUntil.Controls.Add(Me.rbtUntil)
        Me.panUntil.Controls.Add(Me.dtpUntil)
        Me.panUntil.Location = New System.Drawing.Point(10, 110)
        Me.panUntil.Name = "panUntil"
        Me.panUntil.Size = New System.Drawing.Size(280, 70)
        Me.panUntil.TabIndex = 5
        '
        'txtUntil
        '
        Me.txtUntil.BackColor = System.Drawing.Color.Ivory
        Me.txtUntil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUntil.Location = New System.Drawing.Point(60, 40)
        Me.txtUntil.Name = "txtUntil"
        Me.txtUntil.ReadOnly = True
        Me.txtUntil.Size = New System.Drawing.Size(190, 22)
        Me.txtUntil.TabIndex = 1
        Me.txtUntil.Text = "Select a date"
        '
        'rbtNoEnd
        '
        Me.rbtNoEnd.Checked = True
        Me.rbtNoEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbtNoEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtNoEnd.Location = New System.Drawing.Point(10, 10)
        Me.rbtNoEnd.Name = "rbtNoEnd"
        Me.rbtNoEnd.Size = New System.Drawing.Size(100, 24)
        Me.rbtNoEnd.TabIndex = 0
        Me.rbtNoEnd.TabStop = True
        Me.rbtNoEnd.Text = "No End Date"
        '
        'rbtUntil
        '
        Me.rbtUntil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbtUntil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtUntil.Location = New System.Drawing.Point(10, 40)
        Me.rbtUntil.Name = "rbtUntil"
        Me.rbtUntil.Size = New System.Drawing.Size(50, 24)
        Me.rbtUntil.TabIndex = 0
        Me.rbtUntil.Text = "Until"
        '
        'dtpUntil
        '
        Me.dtpUntil.Location = New System.Drawing.Point(250, 40)
        Me.dtpUntil.Name = "dtpUntil"
        Me.dtpUntil.Size = New System.Drawing.Size(20, 22)
        Me.dtpUntil.TabIndex = 13
        '
        'lblMonth
        '
        Me.lblMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.Location = New System.Drawing.Point(10, 80)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(170, 23)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "of the month, every"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxDay
        '
        Me.cbxDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDay.Items.AddRange(New Object() {"Sun", "Mon", "Tues", "Wed", "Thur", "Fri", "Sat", "Sun"})
        Me.cbxDay.Location = New System.Drawing.Point(230, 50)
        Me.cbxDay.Name = "cbxDay"
        Me.cbxDay.Size = New System.Drawing.Size(60, 24)
        Me.cbxDay.TabIndex = 3
        '
        'cbxOrder
        '
        Me.cbxOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrder.Items.AddRange(New Object() {"First", "Second", "Third", "Forth", "Last"})
        Me.cbxOrder.Location = New System.Drawing.Point(120, 50)
        Me.cbxOrder.Name = "cbxOrder"
        Me.cbxOrder.Size = New System.Drawing.Size(110, 24)
        Me.cbxOrder.TabIndex = 2
        '
        'cbxRecurrence
        '
        Me.cbxRecurrence.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRecurrence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxRecurrence.Items.AddRange(New Object() {"Every", "Every Other", "Every Third", "Every Fourth"})
        Me.cbxRecurrence.Location = New System.Drawing.Point(80, 20)
        Me.cbxRecurrence.Name = "cbxRecurrence"
        Me.cbxRecurrence.Size = New System.Drawing.Size(100, 24)
        Me.cbxRecurrence.TabIndex = 1
        '
        'rbtRepeat
        '
        Me.rbtRepeat.Checked = True
        Me.rbtRepeat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbtRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtRepeat.Location = New System.Drawing.Point(10, 20)
        Me.rbtRepeat.Name = "rbtRepeat"
        Me.rbtRepeat.Size = New System.Drawing.Size(70, 24)
        Me.rbtRepeat.TabIndex = 0
        Me.rbtRepeat.TabStop = True
        Me.rbtRepeat.Text = "Repeat"
        '
        'RbtRepeatOn
        '
        Me.RbtRepeatOn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RbtRepeatOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtRepeatOn.Location = New System.Drawing.Point(10, 50)
        Me.RbtRepeatOn.Name = "RbtRepeatOn"
        Me.RbtRepeatOn.Size = New System.Drawing.Size(120, 24)
        Me.RbtRepeatOn.TabIndex = 0
        Me.RbtRepeatOn.Text = "Repeat on the"
        '
        'cbxFrequency
        '
        Me.cbxFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxFrequency.Items.AddRange(New Object() {"Day", "Week", "Month", "Year", "Mon, Wed, Fri", "Tues & Thur", "Mon - Fri", "Sat & Sun"})
        Me.cbxFrequency.Location = New System.Drawing.Point(180, 20)
        Me.cbxFrequency.Name = "cbxFrequency"
        Me.cbxFrequency.Size = New System.Drawing.Size(110, 24)
        Me.cbxFrequency.TabIndex = 1
        '
        'cbxPeriod
        '
        Me.cbxPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxPeriod.Items.AddRange(New Object() {"Month", "Other Month", "3 Months", "4 Months", "6 Months", "Year"})
        Me.cbxPeriod.Location = New System.Drawing.Point(190, 80)
        Me.cbxPeriod.Name = "cbxPeriod"
        Me.cbxPeriod.Size = New System.Drawing.Size(100, 24)
        Me.cbxPeriod.TabIndex = 3
        '
        'chkRepeat
        '
        Me.chkRepeat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepeat.Location = New System.Drawing.Point(320, 130)
        Me.chkRepeat.Name = "chkRepeat"
        Me.chkRepeat.Size = New System.Drawing.Size(160, 24)
        Me.chkRepeat.TabIndex = 0
        Me.chkRepeat.Text = "Event Repeats"
        '
        'picDonate
        '
        Me.picDonate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picDonate.Image = CType(resources.GetObject("picDonate.Image"), System.Drawing.Image)
        Me.picDonate.Location = New System.Drawing.Point(540, 10)
        Me.picDonate.Name = "picDonate"
        Me.picDonate.Size = New System.Drawing.Size(80, 140)
        Me.picDonate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDonate.TabIndex = 15
        Me.picDonate.TabStop = False
        '
        'frmAddRem
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(624, 358)
        Me.Controls.Add(Me.picDonate)
        Me.Controls.Add(Me.gbxRules)
        Me.Controls.Add(Me.dtpNewDate)
        Me.Controls.Add(Me.picType)
        Me.Controls.Add(Me.lblRemNote)
        Me.Controls.Add(Me.txtRemNote)
        Me.Controls.Add(Me.gbxTime)
        Me.Controls.Add(Me.lblTypeTag)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDateTag)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.chkRepeat)
        Me.Controls.Add(Me.chkAllDay)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddRem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Date Wizard - Add Reminder"
        Me.gbxTime.ResumeLayout(False)
        Me.gbxRules.ResumeLayout(False)
        Me.panUntil.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
