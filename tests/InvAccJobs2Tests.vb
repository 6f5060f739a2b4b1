' Drives the inventory-accounting forms through their own event handlers on a logged-in test
' database, then checks both what the forms show and the rows they write. Clicked, Pressed and
' WhenActive stand in for the user: a mouse-down at a node's centre, focus and then click, and
' work posted to a dialog once its modal loop runs. The tree tests pair a queue of edit actions
' with Dialogs.Answering, so each edit dialog that opens takes the next action in queue order.
' Errors raised inside dialog callbacks are stored in Failed and rethrown once the dialogs have
' returned. Each test deletes its fixed codes and ids before and after it runs.
Imports JMPUB
Imports InvAcc
Imports Xunit

' 013_InvAcc trees, stock reports, dashboards and report types as frmMain's ribbon opens them.
Public Class InvAccJobs2Tests
    ' Clicks a tree node with a mouse button, where the user clicks it.
    Friend Shared Sub Clicked(ByVal T As TreeView, ByVal N As TreeNode, ByVal B As MouseButtons)
        ' The centre of Bounds falls on the node's label, so the tree's own hit test finds this
        ' node. For example, X = 20 and Width = 60 give a point at x = 50.
        Dim R = N.Bounds
        ' OnMouseDown is called directly rather than through a window message, so the tree's
        ' handler selects the node, or takes the right-click path, exactly as it would for a real
        ' click at that point.
        Members.Invoke(T, "OnMouseDown", New MouseEventArgs(B, 1, R.X + R.Width \ 2, R.Y + R.Height \ 2, 0))
    End Sub

    ' Presses a button as a click does: focus moves to it first (the box left is validated), then it is clicked.
    Friend Shared Sub Pressed(ByVal B As Button)
        ' Without the focus change, the box that was edited last would not be validated, and a
        ' value typed into it could be missing when the click handler reads it.
        B.Focus()
        B.PerformClick()
    End Sub

    ' Runs Act on the dialog once it is up and activated (Xvfb without a window manager activates none, so its activation is raised here); a failure closes it.
    Friend Shared Sub WhenActive(ByVal F As Form, ByVal Act As Action, ByVal Failed As Action(Of Exception))
        ' Posting the work makes Act run only after ShowDialog has started the dialog's loop.
        ' Running it right away would act on a form that is not yet shown.
        F.BeginInvoke(Sub()
                          Try
                              Members.Invoke(F, "OnActivated", EventArgs.Empty)
                              Act()
                          Catch Ex As Exception
                              ' The failure is recorded before Close, so the modal call returns
                              ' and the test can rethrow the error instead of waiting on an open
                              ' dialog.
                              Failed(Ex)
                              F.Close()
                          End Try
                      End Sub)
    End Sub

    ''' <summary>
    ''' Gives the direct children's texts in tree order, so a whole level can be compared with one
    ''' expected array.
    ''' </summary>
    Private Shared Function Texts(ByVal N As TreeNode) As String()
        Return N.Nodes.Cast(Of TreeNode).Select(Function(C) C.Text).ToArray()
    End Function

    ' From the good's group box (F2) the groups tree: two groups added under its root (one first without a name), one renamed, shown in that tree each time; the renamed one is picked into the good.
    <Fact>
    Public Sub GoodsGroupsAddedAndRenamedInTheTreeAreShownThereAndOneIsPickedIntoTheGood()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Clears rows left by an earlier run, so that codes 931 and 932 take the add path rather
        ' than the duplicate path.
        SQLLib.ExecuteX("Delete From GoodGroup Where GCode In (N'931', N'932')")
        ' The actions must be queued in the order the tree opens the edit dialogs: two adds, then
        ' one modify.
        Dim Edits As New Queue(Of Action(Of frmGoodGrpEdit))
        Edits.Enqueue(Sub(E)
                          E.GCode.Text = "931"
                          ' With a code but no name, OK is expected to be refused with the single
                          ' message asserted later. The name is then filled in and OK is pressed
                          ' again.
                          Pressed(E.cmdOk)
                          E.GName.Text = "ابزار"
                          Pressed(E.cmdOk)
                      End Sub)
        Edits.Enqueue(Sub(E)
                          E.GCode.Text = "932"
                          E.GName.Text = "قطعات"
                          Pressed(E.cmdOk)
                      End Sub)
        Edits.Enqueue(Sub(E)
                          ' The modify dialog must open already loaded with the stored name of the
                          ' second group.
                          Assert.Equal("قطعات", E.GName.Text)
                          E.GName.Text = "قطعات يدكي"
                          Pressed(E.cmdOk)
                      End Sub)
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood), Shown As List(Of String) = Nothing, Failed As Exception = Nothing
            ' Answering collects the message texts shown while the F2 handler runs, and hands
            ' every form that opens to the callback. Both the tree and the nested edit dialogs
            ' reach it.
            Shown = Dialogs.Answering(Of Form)(Sub() Members.Invoke(G.GrpCode, "OnKeyDown", New KeyEventArgs(Keys.F2)),
                Sub(D)
                    ' Edit dialogs open modally from inside the tree's own handlers. They are
                    ' recognised by their type, and any other form is taken to be the tree.
                    If TypeOf D Is frmGoodGrpEdit Then
                        Dim E = CType(D, frmGoodGrpEdit), Act = Edits.Dequeue()
                        ' Failed is shared with the tree's catch block below, so an edit dialog's
                        ' error is kept in preference to the tree's later one.
                        WhenActive(E, Sub() Act(E), Sub(Ex) Failed = Ex)
                        Exit Sub
                    End If
                    Dim T = CType(D, frmGrpGoodTree)
                    T.BeginInvoke(Sub()
                                      Try
                                          Dim Root = T.TreeView1.Nodes(0)
                                          ' A left click selects the root, so the context menu's
                                          ' new item adds beneath it.
                                          Clicked(T.TreeView1, Root, MouseButtons.Left)
                                          ' The expected children after each add: one group, then
                                          ' two. Each node reads as its name followed by its code.
                                          For Each Want In {({"ابزار 931"}), ({"ابزار 931", "قطعات 932"})}
                                              Clicked(T.TreeView1, Root, MouseButtons.Right)
                                              T.pop_new.PerformClick()
                                              Assert.Equal(Want, Texts(Root))
                                          Next
                                          ' Expanding the root gives its children real bounds, so
                                          ' the click meant for Nodes(1) lands on that node.
                                          Root.Expand()
                                          Clicked(T.TreeView1, Root.Nodes(1), MouseButtons.Right)
                                          T.pop_Modify.PerformClick()
                                          Assert.Equal({"ابزار 931", "قطعات يدكي 932"}, Texts(Root))
                                          Clicked(T.TreeView1, Root.Nodes(1), MouseButtons.Left)
                                          ' With the renamed node selected, Command1 returns it to
                                          ' the good form, which the asserts on GrpCode and
                                          ' GrpName then check.
                                          T.Command1.PerformClick()
                                      Catch Ex As Exception
                                          ' An error already stored by an edit dialog is kept,
                                          ' since it is usually what made the tree's own steps
                                          ' fail.
                                          If Failed Is Nothing Then Failed = Ex
                                          T.Close()
                                      End Try
                                  End Sub)
                End Sub)
            ' Rethrowing here, after the modal calls have returned, brings errors from the posted
            ' callbacks onto the test's thread.
            If Failed IsNot Nothing Then Throw Failed
            Assert.Equal({"شرح وارد نشده"}, Shown)
            Assert.Equal("932", G.GrpCode.Text)
            Assert.Equal("قطعات يدكي", G.GrpName.Text)
        End Sub)
        ' Both groups must be stored at top level (PGId Null) with CatType 1, and the second one
        ' under its new name.
        Assert.Equal("ابزار|قطعات يدكي", String.Join("|", SQLLib.SelectX("Select GName From GoodGroup Where GCode In (N'931', N'932') And PGId Is Null And CatType = 1 Order By GCode").Rows.Cast(Of DataRow).Select(Function(R) R(0))))
        SQLLib.ExecuteX("Delete From GoodGroup Where GCode In (N'931', N'932')")
    End Sub
    ' The detail-group tree from the ribbon: two groups added under its root (one first without a name, one first with the other's code), one renamed, each shown in the tree once.
    <Fact>
    Public Sub DetailGroupsAddedAndRenamedAreShownOnceUnderTheTreesRoot()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From A_detailGroup Where groupCode In (931, 932)")
        Dim Edits As New Queue(Of Action(Of frmdetailGroupItem)), Failed As Exception = Nothing
        Edits.Enqueue(Sub(E)
                          E.groupCode.Text = "931"
                          Pressed(E.cmdOk)
                          E.groupName.Text = "پيمانكاران"
                          Pressed(E.cmdOk)
                      End Sub)
        Edits.Enqueue(Sub(E)
                          ' The second add dialog must show the root's text as its parent.
                          Assert.Equal("ساختار گروه", E.txtParent.Text)
                          ' Reusing code 931 is expected to be refused with the second asserted
                          ' message, the duplicate-code one. Code 932 is then accepted.
                          E.groupCode.Text = "931"
                          E.groupName.Text = "نمايندگان"
                          Pressed(E.cmdOk)
                          E.groupCode.Text = "932"
                          Pressed(E.cmdOk)
                      End Sub)
        Edits.Enqueue(Sub(E)
                          Assert.Equal("نمايندگان", E.groupName.Text)
                          E.groupName.Text = "نمايندگان فروش"
                          Pressed(E.cmdOk)
                      End Sub)
        MainTests.FromRibbon("حسابداري انبار", "ساختار درختي طبقات تفصيل", Sub(F)
            Dim T = CType(F, frmdetailGroup), Root = T.TreeView1.Nodes(0)
            ' Typed to frmdetailGroupItem, so only the edit dialogs reach the callback. The tree
            ' itself is already open as the ribbon's form.
            Dim Shown = Dialogs.Answering(Of frmdetailGroupItem)(Sub()
                                                                     Clicked(T.TreeView1, Root, MouseButtons.Left)
                                                                     ' The root already holds the database's groups 118
                                                                     ' and 153, and the new groups are added after them.
                                                                     For Each Want In {({"گروه مشتريان 118", "ويزيتورها 153", "پيمانكاران 931"}), ({"گروه مشتريان 118", "ويزيتورها 153", "پيمانكاران 931", "نمايندگان 932"})}
                                                                         Clicked(T.TreeView1, Root, MouseButtons.Right)
                                                                         T.contextpop_new.PerformClick()
                                                                         Assert.Equal(Want, Texts(Root))
                                                                     Next
                                                                     Root.Expand()
                                                                     ' Nodes(3) is the fourth child, the group added with
                                                                     ' code 932.
                                                                     Clicked(T.TreeView1, Root.Nodes(3), MouseButtons.Right)
                                                                     T.contextpop_Modify.PerformClick()
                                                                 End Sub, Sub(E)
                                                                              Dim Act = Edits.Dequeue()
                                                                              WhenActive(E, Sub() Act(E), Sub(Ex) Failed = Ex)
                                                                          End Sub)
            If Failed IsNot Nothing Then Throw Failed
            Assert.Equal({"شرح وارد نشده", "اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد"}, Shown)
            ' The rename must update the existing node in place, so the code appears only once.
            Assert.Equal({"گروه مشتريان 118", "ويزيتورها 153", "پيمانكاران 931", "نمايندگان فروش 932"}, Texts(Root))
            ' Checks that reloading the tree did not add a second root.
            Assert.Equal(1, T.TreeView1.Nodes.Count)
        End Sub)
        ' Both groups must be stored at top level (parentId Null), the second one under its new
        ' name.
        Assert.Equal("پيمانكاران|نمايندگان فروش", String.Join("|", SQLLib.SelectX("Select groupName From A_detailGroup Where groupCode In (931, 932) And parentId Is Null Order By groupCode").Rows.Cast(Of DataRow).Select(Function(R) R(0))))
        SQLLib.ExecuteX("Delete From A_detailGroup Where groupCode In (931, 932)")
    End Sub
    ' The locations tree from the ribbon: a location added under the company (first without a name) and renamed, shown in the tree each time.
    <Fact>
    Public Sub LocationAddedAndRenamedIsShownInTheLocationsTree()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From I_Location Where LcnCode = N'W1R9'")
        Dim Edits As New Queue(Of Action(Of frmModLcn)), Failed As Exception = Nothing
        Edits.Enqueue(Sub(E)
                          ' The new-location dialog proposes a code built on the parent's prefix,
                          ' which the test then overwrites with W1R9.
                          Assert.StartsWith("W1R...", E.LcnCode.Text)
                          E.LcnCode.Text = "W1R9"
                          ' The name is cleared explicitly so that the first OK meets the
                          ' missing-name message.
                          E.LcnName.Text = ""
                          Pressed(E.cmdOk)
                          E.LcnName.Text = "قسمت مواد"
                          Pressed(E.cmdOk)
                      End Sub)
        Edits.Enqueue(Sub(E)
                          Assert.Equal("قسمت مواد", E.LcnName.Text)
                          E.LcnName.Text = "قسمت مواد اوليه"
                          Pressed(E.cmdOk)
                      End Sub)
        MainTests.FromRibbon("حسابداري انبار", "تعیین استقرار کالا در انبار", Sub(F)
            Dim T = CType(F, frmLocationTree)
            Dim Shown = Dialogs.Answering(Of frmModLcn)(Sub()
                                                            Clicked(T.TreeView1, T.TreeView1.Nodes(0), MouseButtons.Right)
                                                            T.pop_new.PerformClick()
                                                            ' A location node reads as its code, the ●
                                                            ' separator, then its name.
                                                            Assert.Contains("W1R9 ● قسمت مواد", Texts(T.TreeView1.Nodes(0)))
                                                            ' Single fails if the node is missing or appears
                                                            ' twice.
                                                            Dim N = T.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(X) X.Text = "W1R9 ● قسمت مواد")
                                                            Clicked(T.TreeView1, N, MouseButtons.Right)
                                                            T.pop_Modify.PerformClick()
                                                        End Sub, Sub(E)
                                                                     Dim Act = Edits.Dequeue()
                                                                     WhenActive(E, Sub() Act(E), Sub(Ex) Failed = Ex)
                                                                 End Sub)
            If Failed IsNot Nothing Then Throw Failed
            Assert.Equal({"شرح وارد نشده"}, Shown)
            Assert.Contains("W1R9 ● قسمت مواد اوليه", Texts(T.TreeView1.Nodes(0)))
        End Sub)
        ' The location must be stored at top level (LcnPID Null) in warehouse 1, with LcnType 0.
        Assert.Equal("قسمت مواد اوليه|1|0", String.Join("|", SQLLib.SelectX("Select LcnName, InvCode, LcnType From I_Location Where LcnCode = N'W1R9' And LcnPID Is Null").Rows(0).ItemArray))
        SQLLib.ExecuteX("Delete From I_Location Where LcnCode = N'W1R9'")
    End Sub
    ' A receipt or delivery of warehouse 1 with one line of good 1001, by SQL (here last year's receipt, of 1404, which a fresh database does not define).
    Private Shared Sub Voucher(ByVal Year As String, ByVal RDType As Integer, ByVal TypeNo As Integer, ByVal RDNo As Integer, ByVal Amount As Double)
        ' Deletes any voucher with the same year, type and number first, so a rerun inserts fresh
        ' rows.
        SQLLib.ExecuteX("I_spDeleteRecDlv N'" & Year & "', " & RDType & ", 1, " & RDNo)
        ' RDDate stores the number that DtoN gives for the 1 Ordibehesht date of Year, and StrDate
        ' stores the same date as text.
        SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (" & RDType & ", N'" & Year & "', 1, " & RDNo & ", " & TypeNo & ", " & DateConvert.DtoN(Year & "/02/01") & ", N'" & Year & "/02/01')")
        ' The line takes its idRD from the header just inserted, through Insert ... Select.
        ' Without that header, no line would be inserted.
        SQLLib.ExecuteX("Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount) Select idRD, " & RDType & ", N'" & Year & "', 1, " & RDNo & ", 1, N'1001', " & Amount & " From GoodRecDlvH Where RDType = " & RDType & " And FinancYear = N'" & Year & "' And InvCode = 1 And RDNo = " & RDNo)
    End Sub

    ' The good's state: after two receipts and a delivery this year and a receipt last year, the search by its code shows them and the stock left.
    <Fact>
    Public Sub GoodStateShowsTheYearsReceiptsDeliveriesAndStock()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Entered creates this year's vouchers through the UI and returns their numbers. Each
        ' array keeps year, type, type number, voucher number and amount, so the Finally block can
        ' delete them.
        Dim Made = {({"1405", "1", "101", CStr(GoodInOutTests.Entered("رسيد انبار", "1405/02/01", "1001", "10")), "10"}), ({"1405", "1", "101", CStr(GoodInOutTests.Entered("رسيد انبار", "1405/02/01", "1001", "5")), "5"}),
                    ({"1405", "2", "201", CStr(GoodInOutTests.Entered("حواله انبار", "1405/02/01", "1001", "4")), "4"}), ({"1404", "1", "101", "9314", "7"})}
        Try
            ' Last year's receipt is made by SQL, with the fixed number 9314.
            Voucher("1404", 1, 101, 9314, 7)
            MainTests.FromRibbon("حسابداري انبار", "وضعيت كالا", Sub(F)
                Dim S = CType(F, frmGoodStock)
                S.txtCode.Text = "1001"
                ' The search is expected to show no message.
                Assert.Empty(Dialogs.Answering(Sub() S.cmdSrch.PerformClick()))
                ' Receipts 10 + 5 = 15 and delivery 4 leave 15 − 4 = 11 in Text1. Text12 is
                ' expected to hold 7, the amount of the 1404 receipt, which is not counted in this
                ' year's totals.
                Assert.Equal({"1001", "15", "0", "4", "0", "11", "7", "0"}, {S.txtGoodCode.Text, S.txtRcvAmount.Text, S.txtBackRcvAmount.Text, S.txtDlvAmount.Text, S.txtBackDlvAmount.Text, S.Text1.Text, S.Text12.Text, S.Text13.Text})
                Assert.Equal(" گردش در انبار مركزي", S.Frame3.Text)
            End Sub)
        Finally
            ' All four vouchers are deleted even when an assert fails.
            For Each V In Made
                SQLLib.ExecuteX("I_spDeleteRecDlv N'" & V(0) & "', " & V(1) & ", 1, " & V(3))
            Next
        End Try
    End Sub
    ' The goods codes the open dashboard viewer's grid shows.
    Private Shared Function DashboardCodes(ByVal V As frmDashboardViewer) As String()
        ' The viewer's first control is a TabControl whose first page holds the grid. This path
        ' depends on how the viewer lays out its content.
        Dim G = CType(CType(V.dashboardViewer1.Controls(0), TabControl).TabPages(0).Controls(0), DataGridView)
        Return G.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("GoodCode").Value)).ToArray()
    End Function

    ' A dashboard designed over the goods report (filtered to one good) and saved is shown by the main window as it opens (AddDashboard);
    ' the viewer's query button takes another filter, saves it and shows its rows.
    <Fact>
    Public Sub DashboardSavedFromAReportIsShownByTheMainWindowAndItsQueryIsChanged()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Clears any dashboard left from an earlier run for report 503001.
        SQLLib.ExecuteX("Delete From Z_Dashboards Where ReportId = 503001")
        Try
            Ui.Run(Sub()
                       Dim G As New frmReportGenerator
                       G.outcall(503001, False, "فهرست كالاها")
                       ' The value cell at row 1, column 4 of the field grid takes 1001, which
                       ' limits the report to that good.
                       G.reportField.StartEditing(1, 4) : G.reportField.EditText = "1001" : G.reportField.FinishEditing()
                       ' CmdDash_Click is called through Members, and the designer that it opens
                       ' is filled in on its own loop.
                       Dim Shown = Dialogs.Answering(Of frmDashboardDesigner)(Sub() Members.Invoke(G, "CmdDash_Click", G.CmdDash, EventArgs.Empty),
                           Sub(D) D.BeginInvoke(Sub()
                                                    D.txtName.Text = "كالاي 1001"
                                                    D.txtOrder.Text = "1"
                                                    ' Saving shows the one message asserted below; exit
                                                    ' then closes the designer.
                                                    D.cmdSave.PerformClick()
                                                    D.cmdExit.PerformClick()
                                                End Sub))
                       G.Close()
                       Assert.Equal({"وضعیت ذخیره شد"}, Shown)
                   End Sub)
            ' The dashboard must be stored under its name, with SysCode 3.
            Assert.Equal("كالاي 1001|3", String.Join("|", SQLLib.SelectX("Select DashboardName, SysCode From Z_Dashboards Where ReportId = 503001").Rows(0).ItemArray))
            Ui.Run(Sub()
                       Dim M As New frmMain
                       Try
                           ' Showing the main window loads the saved dashboards and opens a viewer
                           ' as an MDI child, with no message expected.
                           Assert.Empty(Dialogs.Answering(Sub() M.Show()))
                           ' Single requires exactly one viewer for this dashboard.
                           Dim V = M.MdiChildren.OfType(Of frmDashboardViewer).Single
                           Assert.Equal({"1001"}, DashboardCodes(V))
                           ' The query button opens a report generator. The callback types 1002
                           ' into the same cell and returns.
                           Dialogs.Answering(Of frmReportGenerator)(Sub() Members.Invoke(V.BtnViewQuery, "OnClick", New Object() {Nothing}),
                               Sub(R) R.BeginInvoke(Sub()
                                                        R.reportField.StartEditing(1, 4) : R.reportField.EditText = "1002" : R.reportField.FinishEditing()
                                                        ' returnButton hands the changed query back to the
                                                        ' viewer, which reruns it and saves it.
                                                        R.returnButton.PerformClick()
                                                    End Sub))
                           Assert.Equal({"1002"}, DashboardCodes(V))
                       Finally
                           ' Closing the main window in Finally keeps it from affecting later
                           ' tests.
                           M.Close()
                       End Try
                   End Sub)
            ' The stored query must now contain the new filter.
            Assert.Contains("1002", CStr(TestDb.Scalar("Select Query From Z_Dashboards Where ReportId = 503001")))
        Finally
            SQLLib.ExecuteX("Delete From Z_Dashboards Where ReportId = 503001")
        End Try
    End Sub
    ' A report of the system's report tree (plain setup, as ReportTreeTests makes them): its fields (fieldName, persianName, typeId, fieldClass).
    Private Shared Sub TreeReport(ByVal Id As Integer, ByVal Name As String, ByVal ViewName As String, ByVal ViewClass As Integer, ByVal Fields(,) As Object)
        ' A single batch removes any earlier rows for the id, then adds the report and places it
        ' in group 9331, which the calling test creates.
        SQLLib.ExecuteX("Delete From Z_Report Where reportId = " & Id & " Delete From Z_ReportInGroup Where reportId = " & Id & " Delete From Z_ReportField Where reportId = " & Id &
                        " Insert Into Z_Report (reportId, reportName, path, viewName, viewClass) Values (" & Id & ", N'" & Name & "', N'\..\Indiv\', N'" & ViewName & "', " & ViewClass & ")" &
                        " Insert Into Z_ReportInGroup (groupId, reportId) Values (9331, " & Id & ")")
        ' Each field is stored with sequence R + 1 and operator 1. In the calls below, the @-named
        ' parameters carry fieldClass 2 and the output columns carry 1.
        For R = 0 To Fields.GetLength(0) - 1
            SQLLib.ExecuteX("Insert Into Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass) Values (" & Id & ", " & (R + 1) & ", N'" & Fields(R, 0) & "', N'" & Fields(R, 1) & "', " & Fields(R, 2) & ", 1, " & Fields(R, 3) & ")")
        Next
    End Sub

    ' The rows a report of the tree shows: its node clicked, Values typed into its field rows (row, value), then its view button.
    Private Shared Function RanFromTheTree(ByVal Id As Integer, ByVal Values(,) As Object) As DataTable
        Dim F As New frmReports
        Try
            F.showForm()
            ' The node's key is "N9331 R" followed by the id. Find searches every level, and
            ' Single requires exactly one match.
            Dim N As TreeNode = F.reportTree.Nodes.Find("N9331 R" & Id, True).Single
            ' Makes the node visible, so that its Bounds give a point that lies on it.
            N.EnsureVisible()
            ' Mouse-down comes before the node click, as in a real click, so both the handler that
            ' selects the node and the one that opens the report run.
            Members.Invoke(F.reportTree, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, N.Bounds.X + 2, N.Bounds.Y + 2, 0))
            Members.Invoke(F.reportTree, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(N, MouseButtons.Left, 1, N.Bounds.X + 2, N.Bounds.Y + 2))
            ' The clicked report opens as an MDI child generator of the reports form.
            Dim G = F.MdiChildren.OfType(Of frmReportGenerator).Single
            For R = 0 To Values.GetLength(0) - 1
                ' Values(R, 0) is the field row, and column 4 is its value cell.
                G.reportField.StartEditing(Values(R, 0), 4) : G.reportField.EditText = Values(R, 1) : G.reportField.FinishEditing()
            Next
            Assert.Empty(Dialogs.Answering(Sub() G.viewButton.PerformClick()))
            ' The result view opens as a separate form, found among the application's open forms.
            Dim V As frmreportview = Application.OpenForms.OfType(Of frmreportview).Single
            ' The table is taken before Close, so the caller can read it after the form is gone.
            Dim T = CType(V.viewGrid.DataSource, DataTable)
            V.Close()
            Return T
        Finally
            F.Close()
        End Try
    End Function

    ' Report types that run a table function (viewClass 2) and a procedure (viewClass 3), run from the report tree with their parameters typed:
    ' the stock to a day of the receipts and delivery made, and the good's state.
    <Fact>
    Public Sub FunctionAndProcedureReportsRunFromTheReportTree()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Fixed voucher numbers 9321 and 9322: a receipt of 10 and a delivery of 4 of good 1001.
        Dim Made = {({"1405", "1", "101", "9321", "10"}), ({"1405", "2", "201", "9322", "4"})}
        Try
            For Each V In Made
                Voucher(V(0), CInt(V(1)), CInt(V(2)), CInt(V(3)), CDbl(V(4)))
            Next
            ' Recreates group 9331 at top level for system 3, so the two reports have a node in
            ' the tree.
            SQLLib.ExecuteX("Delete From Z_ReportGroup Where groupId = 9331 Insert Into Z_ReportGroup (groupId, parentId, name, systemId, GroupOrder) Values (9331, NULL, N'موجودي', 3, 1)")
            TreeReport(503933, "موجودي تا تاريخ", "dbo.I_toDateStock", 2, {{"@FinancYear", "سال", 2, 2}, {"@ToDate", "تا روز", 1, 2}, {"InvCode", "انبار", 1, 1}, {"GoodCode", "كد كالا", 2, 1}, {"Stock", "موجودي", 1, 1}})
            TreeReport(503934, "وضعيت كالا", "I_spGoodState", 3, {{"@FinancYear", "سال", 2, 2}, {"@GoodCode", "كد كالا", 2, 2}, {"@GoodName", "شرح كالا", 2, 2}})
            Ui.Run(Sub()
                       ' For year 1405 up to its last day, the function is expected to give 10 − 4
                       ' = 6 for warehouse 1 and good 1001.
                       Dim T = RanFromTheTree(503933, {{1, "1405"}, {2, CStr(DateConvert.DtoN("1405/12/29"))}})
                       Assert.Equal({"1|1001|6"}, T.Rows.Cast(Of DataRow).Select(Function(R) String.Join("|", R("InvCode"), R("GoodCode"), R("Stock"))).ToArray())
                       T = RanFromTheTree(503934, {{1, "1405"}, {2, "1001"}})
                       ' The procedure is expected to give the warehouse name, in 10, out 4 and
                       ' stock 6 for good 1001.
                       Assert.Equal({"1001|انبار مركزي|10|4|6"}, T.Rows.Cast(Of DataRow).Select(Function(R) String.Join("|", R("GoodCode"), R("InvName"), R("InAmount"), R("OutAmount"), R("Stock"))).ToArray())
                   End Sub)
        Finally
            ' Removes the fields and group links before the reports and the group.
            SQLLib.ExecuteX("Delete From Z_ReportField Where reportId In (503933, 503934) Delete From Z_ReportInGroup Where groupId = 9331 Delete From Z_Report Where reportId In (503933, 503934) Delete From Z_ReportGroup Where groupId = 9331")
            For Each V In Made
                SQLLib.ExecuteX("I_spDeleteRecDlv N'" & V(0) & "', " & V(1) & ", 1, " & V(3))
            Next
        End Try
    End Sub
End Class
