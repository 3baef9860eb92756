Partial Public Class frmHelp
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
	Friend WithEvents webHelp As AxSHDocVw.AxWebBrowser
	Friend WithEvents btnBack As System.Windows.Forms.Button
	Friend WithEvents btnForward As System.Windows.Forms.Button
	Friend WithEvents btnHelp As System.Windows.Forms.Button
	Friend WithEvents btnSearch As System.Windows.Forms.Button
	Friend WithEvents btnHome As System.Windows.Forms.Button
	Friend WithEvents imgEZR As System.Windows.Forms.ImageList
	Friend WithEvents trvHelp As System.Windows.Forms.TreeView
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHelp))
		Me.webHelp = New AxSHDocVw.AxWebBrowser
		Me.btnBack = New System.Windows.Forms.Button
		Me.btnForward = New System.Windows.Forms.Button
		Me.btnHelp = New System.Windows.Forms.Button
		Me.btnSearch = New System.Windows.Forms.Button
		Me.btnHome = New System.Windows.Forms.Button
		Me.trvHelp = New System.Windows.Forms.TreeView
		Me.imgEZR = New System.Windows.Forms.ImageList(Me.components)
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Splitter1 = New System.Windows.Forms.Splitter
		DirectCast(Me.webHelp, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'webHelp
		'
		Me.webHelp.ContainingControl = Me
		Me.webHelp.Dock = System.Windows.Forms.DockStyle.Fill
		Me.webHelp.Enabled = True
		Me.webHelp.Location = New System.Drawing.Point(150, 0)
		Me.webHelp.OcxState = CType(resources.GetObject("webHelp.OcxState"), System.Windows.Forms.AxHost.State)
		Me.webHelp.Size = New System.Drawing.Size(442, 370)
		Me.webHelp.TabIndex = 0
		'
		'btnBack
		'
		Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
		Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnBack.Location = New System.Drawing.Point(10, 377)
		Me.btnBack.Name = "btnBack"
		Me.btnBack.Size = New System.Drawing.Size(80, 30)
		Me.btnBack.TabIndex = 1
		Me.btnBack.Text = "< < Back"
		'
		'btnForward
		'
		Me.btnForward.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
		Me.btnForward.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnForward.Location = New System.Drawing.Point(100, 377)
		Me.btnForward.Name = "btnForward"
		Me.btnForward.Size = New System.Drawing.Size(80, 30)
		Me.btnForward.TabIndex = 2
		Me.btnForward.Text = "Forward > >"
		'
		'btnHelp
		'
		Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
		Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnHelp.Location = New System.Drawing.Point(190, 377)
		Me.btnHelp.Name = "btnHelp"
		Me.btnHelp.Size = New System.Drawing.Size(110, 30)
		Me.btnHelp.TabIndex = 3
		Me.btnHelp.Text = "Date Wizard Help"
		'
		'btnSearch
		'
		Me.btnSearch.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
		Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSearch.Location = New System.Drawing.Point(402, 377)
		Me.btnSearch.Name = "btnSearch"
		Me.btnSearch.Size = New System.Drawing.Size(80, 30)
		Me.btnSearch.TabIndex = 4
		Me.btnSearch.Text = "Search Page"
		'
		'btnHome
		'
		Me.btnHome.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
		Me.btnHome.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnHome.Location = New System.Drawing.Point(492, 377)
		Me.btnHome.Name = "btnHome"
		Me.btnHome.Size = New System.Drawing.Size(90, 30)
		Me.btnHome.TabIndex = 5
		Me.btnHome.Text = "Home Page"
		'
		'trvHelp
		'
		Me.trvHelp.Dock = System.Windows.Forms.DockStyle.Left
		Me.trvHelp.HotTracking = True
		Me.trvHelp.ImageList = Me.imgEZR
		Me.trvHelp.Location = New System.Drawing.Point(0, 0)
		Me.trvHelp.Name = "trvHelp"
		Me.trvHelp.Size = New System.Drawing.Size(150, 370)
		Me.trvHelp.TabIndex = 6
		'
		'imgEZR
		'
		Me.imgEZR.ImageSize = New System.Drawing.Size(16, 16)
		Me.imgEZR.TransparentColor = System.Drawing.Color.Transparent
		'
		'Panel1
		'
		Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Top
		Me.Panel1.Controls.Add(Me.Splitter1)
		Me.Panel1.Controls.Add(Me.webHelp)
		Me.Panel1.Controls.Add(Me.trvHelp)
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(592, 370)
		Me.Panel1.TabIndex = 7
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(150, 0)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(3, 370)
		Me.Splitter1.TabIndex = 7
		Me.Splitter1.TabStop = False
		'
		'frmHelp
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(592, 416)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.btnHome)
		Me.Controls.Add(Me.btnSearch)
		Me.Controls.Add(Me.btnHelp)
		Me.Controls.Add(Me.btnForward)
		Me.Controls.Add(Me.btnBack)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(480, 230)
		Me.Name = "frmHelp"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Help Browser"
		DirectCast(Me.webHelp, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
