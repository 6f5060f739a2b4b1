' Loads a tree of settings rows from a database query into a TreeView and makes some of its nodes
' blink on a timer. On load the form takes the parent's client area, and when it closes the
' settings object saves its bounds. cmdAction rebuilds the tree through LoadSettings, which uses
' GetNode to find or create each node by key. The node Tag strings set there ("1", "2", "-1") are
' read by the timer tick, which walks every node through AllNodes.
Imports JMPUB

Friend Class frmSettingsTree

	''' <summary>
	''' Indexes into the tree's image list; LoadSettings also passes 11 directly for depth-1 nodes.
	''' </summary>
	Private Const imgNone As Short = 0
	Private Const imgMabna As Short = 3
	Private Const imgResid As Short = 4
	Private Const imgTahvil As Short = 5
	Private Const imgForosh As Short = 6
	Private Const imgPardakht As Short = 9
	Private Const imgDaryaft As Short = 10
	Private Const imgClass As Short = 8

	Dim _theSettings As MainFormSettings

	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
		LoadSettings()
	End Sub

	Private Sub frmSettingsTree_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' Bounds are kept only when not minimized, so the saved size and location are never those
		' of the minimized window.
		If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
			_theSettings.Size = Me.Size
			_theSettings.Location = Me.Location
		End If
		_theSettings.Save()

	End Sub

	Private Sub frmSettingsTree_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		_theSettings = New MainFormSettings

		' Needs a parent form, and fills its client area whatever size was saved.
		Me.Size = Me.ParentForm.ClientSize
		Me.Top = Me.ParentForm.ClientRectangle.Y
		Me.Left = Me.ParentForm.ClientRectangle.X

	End Sub



	Private Sub pop_temp_Click()

	End Sub

	Private Sub tmrTree_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrTree.Tick
		Dim objNode As System.Windows.Forms.TreeNode

		For Each objNode In AllNodes(settingTree.Nodes)
			System.Diagnostics.Debug.WriteLine(objNode.Tag)
			Dim nullCheckResult As Object = JMPUB.Tools.NullCheck(objNode.Parent, objNode.Tag)

			' Each tick flips the tagged nodes. A node tagged "1" with image 0 gets imgResid (4),
			' and on the next tick it goes back to 0. A node tagged "2" alternates between 0 and
			' imgTahvil (5) in the same way.
			If objNode.Tag <> "-1" Then
				If objNode.Tag = "1" Or objNode.Tag = "2" Then
					If objNode.ImageIndex = imgNone Then
						objNode.ImageIndex = IIf(objNode.Tag = "1", imgResid, imgTahvil)
					Else
						objNode.ImageIndex = imgNone
					End If
				End If
			End If
		Next objNode

	End Sub

	''' <summary>
	''' Depth-first and pre-order, each node before its descendants: root A with children B (holding
	''' C) and D yields A, B, C, D.
	''' </summary>
	Private Function AllNodes(ByVal nodes As System.Windows.Forms.TreeNodeCollection) As System.Collections.Generic.List(Of System.Windows.Forms.TreeNode)
		Dim result As New System.Collections.Generic.List(Of System.Windows.Forms.TreeNode)
		For Each n As System.Windows.Forms.TreeNode In nodes
			result.Add(n)
			result.AddRange(AllNodes(n.Nodes))
		Next
		Return result
	End Function

	Sub LoadSettings()

		Dim selectedNode As System.Windows.Forms.TreeNode
		Dim imgIndex As Short
		Dim rowCounter As Integer
		Dim rsNodes As DataTable

		On Error GoTo Err_

		' Clearing first lets a repeated click rebuild the tree without duplicating nodes.
		settingTree.Nodes.Clear()

		selectedNode = settingTree.Nodes.Add("0-root-67-98", "پيكربندي سيستم", imgNone)
		selectedNode.Tag = -1

		' GetNode adds a blank top-level node for any parent key not yet present, so rows should
		' arrive parent before child.
		rsNodes = SQLLib.SelectX("z_navigateSetting", Nothing, "", True, 0, 200, False, False, 7200)
		With rsNodes
			Dim row As DataRow

			rowCounter = 0
			For Each row In rsNodes.Rows

				rowCounter = rowCounter + 1
				' Depth-1 rows become top-level nodes with icon 11 and tag "-1", so the timer
				' never toggles them.
				If row("depth") = 1 Then
					settingTree.SelectedNode = GetNode(Trim(selectedNode.Name))
					settingTree.Nodes.Add(row("nodeKey"), row("settingDesc") + " : " + CStr(row("key1")), 11)
					settingTree.Nodes(settingTree.Nodes.Count - 1).Tag = "-1"
				Else
					imgIndex = 0

                    ' Rows with no BaseMode use class-level icons when they have a parent. Rows
                    ' with a BaseMode pick the icon from their trimmed Type. A Type that matches
                    ' no case keeps 0, which is imgNone.
                    If IsDBNull(row("BaseMode")) And IsDBNull(row("parentNodeKey")) Then
                        imgIndex = imgNone

                    ElseIf IsDBNull(row("BaseMode")) And Not IsDBNull(row("parentNodeKey")) Then

                        Select Case row("Type")
                            Case "M", "RD"
                                imgIndex = imgClass
                            Case "F"
                                imgIndex = imgForosh
                            Case "P"
                                imgIndex = imgPardakht
                            Case "Q"
                                imgIndex = imgDaryaft
                            Case Else
                                imgIndex = imgNone
                        End Select

                    Else
                        Select Case Trim(row("Type"))

                            Case "M"
                                imgIndex = imgMabna

                            Case "R"
                                imgIndex = imgResid

                            Case "D"
                                imgIndex = imgTahvil

                            Case "F"
                                imgIndex = imgForosh

                            Case "P"
                                imgIndex = imgPardakht

                            Case "Q"
                                imgIndex = imgDaryaft

                        End Select
                    End If

                    settingTree.SelectedNode = GetNode(Trim(row("parentNodeKey")))
                    settingTree.SelectedNode.Nodes.Add(row("nodeKey"), row("settingDesc") + " : " + Trim(row("key1")), imgIndex)

                    ' Only R and D rows get the tags that the timer toggles.
                    GetNode((row("nodeKey"))).Tag = IIf(row("Type") = "R", "1", IIf(row("Type") = "D", "2", "-1"))
                End If

			Next

		End With
		' Expands the second top-level node, normally the first depth-1 row added after the fixed
		' root.
		settingTree.Nodes(1).Expand()

		Exit Sub

' Any failure shows the message and leaves whatever part of the tree was already built.
Err_:
		MsgBox(Err.Description)

	End Sub

	''' <summary>
	''' Reads one row per call and recurses until the reader is exhausted, so the recursion depth
	''' equals the row count. A parent seen before its own row exists as a blank placeholder until
	''' that row fills in its text.
	''' </summary>
	Private Sub LoadNodes(ByVal rdr As SqlClient.SqlDataReader)

		If Not rdr.Read Then Exit Sub
		Dim parentKey As Object = rdr("parent_cat_id")
		If IsDBNull(parentKey) Then parentKey = Nothing
		Dim parent As TreeNode = GetNode(parentKey)
		Dim current As TreeNode = GetNode(rdr("cat_id"))

		'This assumes that “top level” category nodes have NULL parent_cat_id values.
		current.Text = rdr("cat_title").ToString
		If parent IsNot Nothing Then
			settingTree.Nodes.Remove(current)
			parent.Nodes.Add(current)
		End If
		LoadNodes(rdr)

	End Sub

	''' <summary>
	''' Searches every level by Name and uses the first match. A missing key creates an empty
	''' top-level node, so only a Nothing key returns Nothing.
	''' </summary>
	Private Function GetNode(ByVal key As Object) As TreeNode
		If key Is Nothing Then Return Nothing  'root
		Dim nodes() As TreeNode = settingTree.Nodes.Find(key.ToString, True)
		Dim node As TreeNode
		If nodes.Length = 0 Then
			node = settingTree.Nodes.Add(key.ToString, String.Empty)
		Else
			node = nodes(0)
		End If
		Return node
	End Function



End Class
