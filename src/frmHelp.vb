Option Strict Off
Option Explicit On
Imports AxSHDocVw
Partial Public Class frmHelp
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	' Back button was clicked.
	Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
		Try
			' GoBack throws when there is no earlier page in the history, so the error is shown as
			' a message instead.
			webHelp.GoBack()
		Catch ex As Exception
			MessageBox.Show("Already on first page.")
		End Try
	End Sub

	' Forward button was clicked
	Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
		Try
			webHelp.GoForward()
		Catch ex As Exception
			MessageBox.Show("Already on last page.")
		End Try
	End Sub

	' The Help button was clicked.
	Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
		webHelp.Navigate(helpFile)
	End Sub

	' The Home button was clicked.
	Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
		webHelp.GoHome()
	End Sub

	' The Search button was clicked
	Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
		webHelp.GoSearch()
	End Sub

	' The form is loading
	Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		loadTreeView()
		webHelp.Navigate(HP.helpPage)       ' Go to the home page
		Cursor.Current = Cursors.Default
	End Sub

	' A TreeView node is clicked
	Private Sub trvHelp_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvHelp.AfterSelect
		readPages()
	End Sub

	' Load the Help TreeView Control
	Public Sub loadTreeView()
		Dim i, j, k As Short
		Dim P1, P2 As TreeNode
		trvHelp.Nodes.Clear()
		For i = 0 To HP.numMainNodes - 1
			trvHelp.Nodes.Add(HP.mainNode(i))
		Next i
		' Sub-levels must be added after their parents, because each parent is looked up by index
		' among the nodes already added.
		For j = 0 To HP.numSubNodes_1 - 1
			P1 = trvHelp.Nodes.Item(HP.locSubNode_1(j, 0))
			P1.Nodes.Add(HP.subNode_1(j))
			' locSubNode_1(j, 1) must equal the position the node just added took among its
			' siblings.
			P2 = trvHelp.Nodes.Item(HP.locSubNode_1(j, 0)).Nodes.Item(HP.locSubNode_1(j, 1))
			P2.ImageIndex = 2
			P2.SelectedImageIndex = 3
		Next j
		For k = 0 To HP.numSubNodes_2 - 1
			P1 = trvHelp.Nodes.Item(HP.locSubNode_2(k, 0)).Nodes.Item(HP.locSubNode_2(k, 1))
			P1.Nodes.Add(HP.subNode_2(k))
			P2 = trvHelp.Nodes.Item(HP.locSubNode_2(k, 0)).Nodes.Item(HP.locSubNode_2(k, 1)).Nodes.Item(HP.locSubNode_2(k, 2))
			P2.ImageIndex = 2
			P2.SelectedImageIndex = 3
		Next k
	End Sub

	' Read the Help pages
	Public Sub readPages()
		' Every level is scanned for the selected node. Each entry is reached through the parents its
		' location columns hold, so only the selected node's own page is opened.
		Dim i, j, k As Short
		For i = 0 To HP.numMainNodes - 1
			If (trvHelp.SelectedNode Is trvHelp.Nodes.Item(i)) Then
				webHelp.Navigate(helpPath & HP.mainPage(i))
			End If
		Next i
		For j = 0 To HP.numSubNodes_1 - 1
			' An entry whose parent has no child at its index throws an out-of-range error, which
			' is swallowed so the scan goes on.
			Try
				If (trvHelp.SelectedNode Is trvHelp.Nodes.Item(HP.locSubNode_1(j, 0)).Nodes.Item(HP.locSubNode_1(j, 1))) Then
					webHelp.Navigate(helpPath & HP.subPage_1(j))
				End If
			Catch
			End Try
		Next j
		For k = 0 To HP.numSubNodes_2 - 1
			Try
				If (trvHelp.SelectedNode Is trvHelp.Nodes.Item(HP.locSubNode_2(k, 0)).Nodes.Item(HP.locSubNode_2(k, 1)).Nodes.Item(HP.locSubNode_2(k, 2))) Then
					webHelp.Navigate(helpPath & HP.subPage_2(k))
				End If
			Catch
			End Try
		Next k
	End Sub
End Class
