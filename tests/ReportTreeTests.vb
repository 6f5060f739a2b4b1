' Exercises the developer editing jobs of the frmReports tree against the database. Each test
' seeds groups of system 3 and reports with Setup, opens a tree with TreeAt by right-clicking the
' node of a key, drives the dialog that a menu item opens, and checks both the Z_Report tables and
' the tree nodes. The code uses these node keys: root for the top, N plus the id for groups, and
' the group key, a space, R and the report id for reports. Setup deletes before it inserts, so a
' rerun starts from the same rows.
Imports JMPUB
Imports InvAcc
Imports Xunit

' The report tree's editing jobs (013_InvAcc frmReports, its context menus for a developer), after the start's login.
Public Class ReportTreeTests
    ''' <summary>
    ''' xUnit builds a fresh instance for each Fact, so the login runs before every test.
    ''' </summary>
    Public Sub New()
        Ui.Run(AddressOf TestDb.LoggedIn)
    End Sub

    ' Fresh groups of system 3 (id, parent, name, order), and reports over Z_ReportSys put in them (report, group).
    Private Shared Sub Setup(ByVal Groups(,) As Object, Optional ByVal Reports(,) As Integer = Nothing)
        ' Each group row removes the group and its direct children, then inserts it. A parent
        ' given as the string NULL is inlined into the SQL as a null parentId, and {937, 936,
        ' "اول", 1} gives parent 936 and order 1.
        For i As Integer = 0 To Groups.GetLength(0) - 1
            SQLLib.ExecuteX("Delete From Z_ReportGroup Where groupId = " & Groups(i, 0) & " Or parentId = " & Groups(i, 0))
            SQLLib.ExecuteX("Insert Into Z_ReportGroup (groupId, parentId, name, systemId, GroupOrder) Values (" & Groups(i, 0) & ", " & Groups(i, 1) & ", N'" & Groups(i, 2) & "', 3, " & Groups(i, 3) & ")")
        Next
        ' A missing Reports array makes the upper bound -1, so the loop does not run.
        For i As Integer = 0 To If(Reports Is Nothing, -1, Reports.GetLength(0) - 1)
            ' One batch clears the report's rows in three tables and recreates it over Z_ReportSys
            ' with the single field reportId. For example, 503931 is named "گزارش 503931", which
            ' the design test later expects in the name box.
            SQLLib.ExecuteX("Delete From Z_Report Where reportId = " & Reports(i, 0) & " Delete From Z_ReportInGroup Where reportId = " & Reports(i, 0) & " Delete From Z_ReportField Where reportId = " & Reports(i, 0) &
                            " Insert Into Z_Report (reportId, reportName, path, viewName, viewClass) Values (" & Reports(i, 0) & ", N'گزارش " & Reports(i, 0) & "', N'\..\Indiv\', N'Z_ReportSys', 1)" &
                            " Insert Into Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass) Values (" & Reports(i, 0) & ", 1, N'reportId', N'شماره گزارش', 1, 1, 1)")
            ' A group of 0 leaves the report in no group, as the group-move test needs for report
            ' 503933 before it adds it.
            If Reports(i, 1) > 0 Then SQLLib.ExecuteX("Insert Into Z_ReportInGroup (groupId, reportId) Values (" & Reports(i, 1) & ", " & Reports(i, 0) & ")")
        Next
    End Sub

    ' The tree as the ribbon opens it, right-clicked on the node of this key: the menu of that kind of node opens (then closed here).
    Private Shared Function TreeAt(ByVal Key As String, ByVal Menu As Func(Of frmReports, ContextMenuStrip)) As frmReports
        Dim F As New frmReports
        F.showForm()
        ' Find searches all levels; Single fails if the key is absent or appears twice.
        Dim N As TreeNode = F.reportTree.Nodes.Find(Key, True).Single
        ' Expanding and scrolling the node into view makes its Bounds point at a visible spot for
        ' the simulated click.
        N.EnsureVisible()
        ' A right mouse-down two pixels inside the node's bounds is passed to the tree's
        ' OnMouseDown by name; the assertion after it requires the chosen menu to be shown as a
        ' result.
        Members.Invoke(F.reportTree, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, N.Bounds.X + 2, N.Bounds.Y + 2, 0))
        Assert.True(Menu(F).Visible)
        ' The menu is closed again, so the tests press its items directly with PerformClick.
        Menu(F).Close()
        Return F
    End Function
    Private Shared ReadOnly GroupMenu As Func(Of frmReports, ContextMenuStrip) = Function(F) F.RTG_pop_deptree

    ''' <summary>
    ''' Only the direct children, in tree order, so assertions can compare order as well as content.
    ''' </summary>
    Private Shared Function Keys(ByVal N As TreeNode) As String()
        Return N.Nodes.Cast(Of TreeNode).Select(Function(C) C.Name).ToArray()
    End Function

    ' Runs Act pressing the first button (Yes, or OK) of every message box it shows; returns their texts.
    Private Shared Function SayingYes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        ' Every 300 ms, the tick looks for open forms whose type name contains MessageBox, reads
        ' their private msgbox_text field and presses their first button.
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                ' ToList copies the matches first, because pressing a button
                                ' closes that form and changes Application.OpenForms during the
                                ' loop.
                                For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name.Contains("MessageBox")).ToList()
                                    Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                    B.Controls.OfType(Of Button).First.PerformClick()
                                Next
                            End Sub
        Tm.Start()
        Try
            Act()
        Finally
            ' Disposing in Finally stops the polling even when Act throws.
            Tm.Dispose()
        End Try
        Return Texts
    End Function

    ' Design: the view's further column comes into the field grid, gets a caption, type and operator in the grid's editors, and is saved as a filter, with the special view form chosen.
    <Fact>
    Public Sub DesignAddsAViewColumnAsAFilterField()
        Ui.Run(Sub()
            Setup({{931, "NULL", "طراحي", 1}}, {{503931, 931}})
            ' Removing the caption row means the value checked later must come from this save.
            SQLLib.ExecuteX("Delete From Z_ReportFieldName Where fieldName = N'systemId'")
            Dim F As frmReports = TreeAt("N931 R503931", Function(T) T.RT_pop_reportTree)
            Try
                F.RT_reportDesign.PerformClick()
                Dim D As frmReportDesign = Application.OpenForms.OfType(Of frmReportDesign).Single
                Assert.Equal("گزارش 503931", D.reportName.Text)
                D.cmdFieldRet.PerformClick()
                ' After field retrieval, row 1 holds the report's existing reportId field and row
                ' 2 the view's further column.
                Assert.Equal({"reportId", "systemId"}, {D.fgList.TextMatrix(1, 2), D.fgList.TextMatrix(2, 2)})
                D.fgList.TextMatrix(2, 1) = True
                ' Columns 3, 4 and 9 of row 2 take the caption, type and operator through the
                ' grid's editor; each value is typed and then committed.
                For Each E In {Tuple.Create(3, "سيستم"), Tuple.Create(4, "عددی"), Tuple.Create(9, "مساوی")}
                    D.fgList.StartEditing(2, E.Item1)
                    D.fgList.Editor.Text = E.Item2
                    D.fgList.FinishEditing(False)
                Next
                ' Index 1 of the special form list is stored as frmFact, as the check below reads
                ' back.
                D.cmbSpecialForm.SelectedIndex = 1
                ' Saving shows a confirmation and then a success message, and both are answered
                ' with their first button.
                Assert.Equal({"آيا مطمئن هستيد؟", ".ثبت انجام شد"}, SayingYes(Sub() D.cmdSave.PerformClick()))
                Dim T As DataTable = SQLLib.SelectX("Select fieldName, persianName, typeId, defaultOperatorId, fieldClass From Z_ReportField Where reportId = 503931 Order By sequence")
                ' Each row's values are joined with a bar, in sequence order, so both fields and
                ' their settings are compared at once.
                Assert.Equal({"reportId|شماره گزارش|1|1|1", "systemId|سيستم|1|1|1"}, T.Rows.Cast(Of DataRow).Select(Function(R) String.Join("|", R.ItemArray)).ToArray())
                Assert.Equal("سيستم", TestDb.Scalar("Select persianName From Z_ReportFieldName Where fieldName = N'systemId'"))
                Assert.Equal("frmFact", TestDb.Scalar("Select SpecialViewForm From Z_Report Where reportId = 503931"))
                D.Close()
            Finally
                F.Close()
            End Try
        End Sub)
    End Sub

    ' A new group goes under the group it was asked on, or to the top when asked on the root or with "on the main branch" ticked.
    <Fact>
    Public Sub NewGroupGoesUnderTheChosenGroupOrToTheTop()
        Ui.Run(Sub()
            Setup({{932, "NULL", "والد", 1}})
            ' Each tuple holds the node key to right-click, the state of the main-branch box, the
            ' expected parent node and the expected parentId text. N932 with the box unticked
            ' gives parent 932, and N932 with it ticked gives the top.
            For Each C In {Tuple.Create("root", False, "root", "NULL"), Tuple.Create("N932", False, "N932", "932"), Tuple.Create("N932", True, "root", "NULL")}
                ' The key and flag go into the name, for example "گروه تازه N932True", so each
                ' case finds only its own row; any leftover row with that name is deleted first.
                Dim Name As String = "گروه تازه " & C.Item1 & C.Item2
                SQLLib.ExecuteX("Delete From Z_ReportGroup Where name = N'" & Name & "'")
                Dim F As frmReports = TreeAt(C.Item1, GroupMenu)
                Try
                    Dialogs.Answering(Of frmNewgroup)(Sub() F.RTG_pop_new.PerformClick(), Sub(G)
                                                                                           G.groupname.Text = Name
                                                                                           G.Check1.Checked = C.Item2
                                                                                           G.okbutton.PerformClick()
                                                                                       End Sub)
                    ' IsNull turns a top group's null parent into the text NULL, so it can be
                    ' compared with the tuple's string.
                    Dim T As DataTable = SQLLib.SelectX("Select groupId, IsNull(parentId, 'NULL'), systemId From Z_ReportGroup Where name = N'" & Name & "'")
                    Assert.Equal({C.Item4, "3"}, {CStr(T.Rows(0)(1)), CStr(T.Rows(0)(2))})
                    ' A top group's node sits under the node named root.
                    Assert.Equal(C.Item3, F.reportTree.Nodes.Find("N" & T.Rows(0)(0), True).Single.Parent.Name)
                Finally
                    F.Close()
                End Try
            Next
        End Sub)
    End Sub

    ' An existing report joins a group, then the group moves under another one.
    <Fact>
    Public Sub GroupTakesAReportAndMovesIntoAnotherGroup()
        Ui.Run(Sub()
            Setup({{933, "NULL", "مقصد", 1}, {934, "NULL", "مبدا", 2}}, {{503933, 0}})
            Dim F As frmReports = TreeAt("N934", GroupMenu)
            Try
                Dialogs.Answering(Of addform)(Sub() F.RTG_AddReport.PerformClick(), Sub(A)
                                                                                       A.cmbReport.SelectedValue = 503933
                                                                                       A.okbutton.PerformClick()
                                                                                   End Sub)
                Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From Z_ReportInGroup Where groupId = 934 And reportId = 503933")))
                ' The group node now has exactly one child, keyed by the group and report ids.
                Assert.Equal({"N934 R503933"}, Keys(F.reportTree.Nodes.Find("N934", True).Single))
                Dialogs.Answering(Of frmPushGinGroup)(Sub() F.pushGroupInGroup.PerformClick(), Sub(P)
                                                                                                  P.cmbGroup.SelectedValue = 933
                                                                                                  P.okbutton.PerformClick()
                                                                                              End Sub)
                Assert.Equal(933, CInt(TestDb.Scalar("Select parentId From Z_ReportGroup Where groupId = 934")))
                ' The node has moved under N933 in the open tree, without the tree being reopened.
                Assert.Equal("N933", F.reportTree.Nodes.Find("N934", True).Single.Parent.Name)
            Finally
                F.Close()
            End Try
        End Sub)
    End Sub

    ' Rename writes the group's new name and its node shows it.
    <Fact>
    Public Sub RenameGivesTheGroupItsNewName()
        Ui.Run(Sub()
            Setup({{935, "NULL", "نام قديم", 1}})
            Dim F As frmReports = TreeAt("N935", GroupMenu)
            Try
                Dialogs.Answering(Of frmrenameG)(Sub() F.RTG_pop_Modify.PerformClick(), Sub(R)
                                                                                           R.newName.Text = "نام نو"
                                                                                           R.okbutton.PerformClick()
                                                                                       End Sub)
                Assert.Equal("نام نو", TestDb.Scalar("Select name From Z_ReportGroup Where groupId = 935"))
                ' The node's text changes in place in the tree that is already open.
                Assert.Equal("نام نو", F.reportTree.Nodes.Find("N935", True).Single.Text)
            Finally
                F.Close()
            End Try
        End Sub)
    End Sub

    ' Sorting the top groups, the subgroups of one and its reports: a tree opened afterwards shows the new order.
    <Fact>
    Public Sub SortOrdersGroupsSubgroupsAndReports()
        Ui.Run(Sub()
            Setup({{936, "NULL", "مرتب", 1}, {937, 936, "اول", 1}, {938, 936, "دوم", 2}}, {{503936, 936}, {503937, 936}})
            ' Setting the order to reportId minus 503935 gives 503936 order 1 and 503937 order 2.
            SQLLib.ExecuteX("Update Z_ReportInGroup Set ReportOrder = reportId - 503935 Where groupId = 936")
            Dim F As frmReports = TreeAt("N936", GroupMenu)
            Try
                ' Subgroups come before reports, each in ascending order.
                Assert.Equal({"N937", "N938", "N936 R503936", "N936 R503937"}, Keys(F.reportTree.Nodes.Find("N936", True).Single))
                F.sortGroup.PerformClick()
                Dim S As frmSortGroup = Application.OpenForms.OfType(Of frmSortGroup).Single
                ' Writes Rows minus r into the column, which reverses the order: with a header and
                ' two rows, row 1 gets 2 and row 2 gets 1.
                Dim Reorder = Sub(G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Col As Integer)
                                  For r As Integer = 1 To G.Rows - 1
                                      G.TextMatrix(r, Col) = G.Rows - r
                                  Next
                              End Sub
                Reorder(S.fgList, 3)
                ' Finds the row of group 936 by the id in column 1.
                Dim Row As Integer = Enumerable.Range(1, S.fgList.Rows - 1).Single(Function(r) S.fgList.TextMatrix(r, 1) = "936")
                Assert.Contains("عمليات با موفقيت انجام شد ", Dialogs.Answering(Sub() S.okbutton.PerformClick()))
                ' The stored order must be the value that Reorder wrote into that row.
                Assert.Equal(S.fgList.Rows - Row, CInt(TestDb.Scalar("Select GroupOrder From Z_ReportGroup Where groupId = 936")))
                ' Selecting the row makes the child dialogs below work on group 936.
                S.fgList.Row = Row
                ' OK is pressed once the answer is back in the dialog's own loop, where its message box gets answered.
                Dim Save = Sub(C As Form, G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Col As Integer, Ok As Button)
                               Reorder(G, Col)
                               C.BeginInvoke(Sub()
                                                 Ok.PerformClick()
                                                 C.Close()
                                             End Sub)
                           End Sub
                ' Subgroup orders are in column 3 and report orders in column 5 of their grids.
                Dialogs.Answering(Of frmSortGroupChild)(Sub() S.cmdShow.PerformClick(), Sub(C) Save(C, C.fgList, 3, C.okbutton))
                Dialogs.Answering(Of frmSortGroupChild2)(Sub() S.cmdShowReport.PerformClick(), Sub(C) Save(C, C.fgList, 5, C.okbutton))
                S.Close()
            Finally
                F.Close()
            End Try
            ' A freshly built tree reads the orders back from the database, so the reversed order
            ' shows the saves were kept.
            F = New frmReports
            F.showForm()
            Assert.Equal({"N938", "N937", "N936 R503937", "N936 R503936"}, Keys(F.reportTree.Nodes.Find("N936", True).Single))
            F.Close()
        End Sub)
    End Sub
End Class
