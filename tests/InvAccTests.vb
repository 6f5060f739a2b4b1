' Checks single inventory-accounting forms, some opened through the ribbon and some created
' directly with New: the date converter, the financial-year choice, the working date, the code
' search, a group's parent lookup and the report tree. The constructor logs in, and xUnit builds a
' new instance for each Fact, so every test starts logged in. Tests that change the shared Pub1
' state (objYear, curDate) put it back in Finally.
Imports JMPUB
Imports InvAcc
Imports Xunit

' The inventory-accounting jobs (013_InvAcc) as frmMain's ribbon opens them, after the start's login.
Public Class InvAccTests
    Public Sub New()
        ' This runs before every Fact, because xUnit makes a new instance for each one.
        Ui.Run(AddressOf TestDb.LoggedIn)
    End Sub

    <Fact>
    Public Sub DateConvertorTurnsPersianToGregorianAndBackAndRefusesDay31OfAutumnAndGregorianDatesBefore2002()
        Ui.Run(Sub()
            Using F As New frmDateConvertor
                F.Show()
                F.maskDate.Text = "1405/01/01"
                ' Checking a calendar button converts the box's text at once; no other event is
                ' needed.
                F._optLan_1.Checked = True
                Assert.Equal("2026/03/21", F.maskDate.Text)
                F._optLan_0.Checked = True
                Assert.Equal("1405/01/01", F.maskDate.Text)
                F.maskDate.Text = "1405/07/31"
                ' The 31st of month 7 is refused with a message, and the text stays as it was.
                Assert.Contains("روز نادرست است", Dialogs.Answering(Sub() F._optLan_1.Checked = True))
                Assert.Equal("1405/07/31", F.maskDate.Text)
                ' A Gregorian date before 2002/08/25 in a later month and day is refused by the lower bound.
                F.maskDate.Text = "2001/12/30"
                Assert.Contains("تاريخ بايد بزرگتر از 2002/08/25 باشد", Dialogs.Answering(Sub() F._optLan_0.Checked = True))
                Assert.Equal("2001/12/30", F.maskDate.Text)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub ChosenFinancialYearBecomesTheActiveYear()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Year 1404 is created through its screen only when it is missing; Yes answers the
        ' confirmation, and the success text must follow.
        If CInt(TestDb.Scalar("Select Count(*) From A_FinancYearInf Where FinancYear = N'1404'")) = 0 Then MaliJobsTests.FromRibbon("تعريف سال مالي", Sub(F)
            Dim Y = CType(F, Mali.frmAccFinYear)
            Y.dcmFinancYear.Text = "1404" : Members.Invoke(Y.dcmFinancYear, "OnLeave", EventArgs.Empty)
            Assert.Equal({"آيا مطمئن هستيد؟", ".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() Y.cmdSave.PerformClick()))
        End Sub)
        Ui.Run(Sub()
            Try
                Using F As New frmFinancYearSelect
                    F.Show()
                    ' Exactly two years are offered, in this order. Trim removes padding from the
                    ' stored year text.
                    Assert.Equal({"1404", "1405"}, F.dcmFinancYear.Items.Cast(Of DataRowView).Select(Function(R) Trim(R("FinancYear"))).ToArray())
                    F.dcmFinancYear.SelectedValue = "1404"
                    F.cmdOk.PerformClick()
                    Assert.Equal("1404", Pub1.objYear.Financyear)
                    ' Start and end are day numbers. 20089 - 19725 = 364, so the year spans 365
                    ' days counting both ends.
                    Assert.Equal(19725, Pub1.objYear.StartDate)
                    Assert.Equal(20089, Pub1.objYear.EndDate)
                End Using
            Finally
                ' 1405 is reloaded even after a failure, so later tests see the active year they
                ' expect.
                Pub1.objYear.FinancYearLoad("1405")
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub WorkingDateChangesOnlyInsideTheFinancialYear()
        Ui.Run(Sub()
            Dim Was As String = Pub1.curDate
            Try
                Dim F As New frmChangeCurDate
                F.Show()
                F.StrDate.Text = "1404/12/29"
                ' A date outside the active year is refused, and the box returns to the working
                ' date saved in Was.
                Assert.Contains("تاريخ در محدوده شروع و انتهاي تعريف شده سال مالي 1405 نيست", Dialogs.Answering(Sub() Members.Invoke(F, "StrDate_Leave", F.StrDate, EventArgs.Empty)))
                Assert.Equal(Was, F.StrDate.Text)
                F.StrDate.Text = "1405/02/10"
                Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F, "StrDate_Leave", F.StrDate, EventArgs.Empty)))
                F.cmdOK.PerformClick()
                Assert.Equal("1405/02/10", Pub1.curDate)
                ' OK stores the date and disposes the form.
                Assert.True(F.IsDisposed)
            Finally
                Pub1.curDate = Was
            End Try
        End Sub)
    End Sub

    ' A search typed with Persian letters finds the name stored with Arabic ones; cancel leaves the boxes as they were; a source is found.
    <Fact>
    Public Sub CodeSearchReturnsThePickedDetailAccount()
        Ui.Run(Sub()
            ' Two plain boxes receive the code and the description that the search returns.
            Dim Code As New TextBox, Desc As New TextBox
            Dialogs.Answering(Of frmDescSearch)(Sub() Dsc_Srch.DscSrch(Pub1.enmSearchCode.accDetail, Code, Desc),
                                                Sub(F)
                                                    ' The search text uses Persian letters while the
                                                    ' stored name uses Arabic ones; Command1 runs the
                                                    ' search and OK takes its result.
                                                    F.Description.Text = "مرکزی"
                                                    F.Command1.PerformClick()
                                                    F.cmdOk.PerformClick()
                                                End Sub)
            Assert.Equal("1001", Code.Text)
            Assert.Equal("انبار مركزي", Desc.Text)
            ' Cancelling leaves the boxes with the values of the previous pick.
            Dialogs.Answering(Of frmDescSearch)(Sub() Dsc_Srch.DscSrch(Pub1.enmSearchCode.accDetail, Code, Desc), Sub(F) F.cmdCancel.PerformClick())
            Assert.Equal("1001", Code.Text)
            ' A source (search 8, its rows in their groups of sources and uses) is found by its text.
            SQLLib.ExecuteX("If Not Exists (Select * From RecPayType Where RPID = 9481) Insert Into RecPayType (RPID, RPCode, RPDsc, grpCode) Values (9481, 1, N'فروش ضايعات', 1)")
            ' Search kind 8 is passed by number through CType.
            Dialogs.Answering(Of frmDescSearch)(Sub() Dsc_Srch.DscSrch(CType(8, Pub1.enmSearchCode), Code, Desc),
                                                Sub(F)
                                                    F.Description.Text = "ضايعات"
                                                    F.Command1.PerformClick()
                                                    F.cmdOk.PerformClick()
                                                    F.Close()
                                                End Sub)
            Assert.Equal({"9481", "فروش ضايعات"}, {Code.Text, Desc.Text})
        End Sub)
    End Sub

    ' A parent code typed with letters on "معرفي گروه منابع مصارف" (Enter in its box) finds no group: the code becomes 0 and the name empty.
    <Fact>
    Public Sub ParentCodeWithLettersFindsNoGroup()
        RPJobsTests.FromRibbon("معرفي گروه منابع مصارف", 0, Sub(G)
            Dim F = CType(G, RP.frmSUseGroup)
            ' The add button is pressed only when it shows the add caption, so the box is open for
            ' a new group.
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.txtParentCode.Text = "1"
            ' Code 1 finds a group, which fills its name.
            Members.Invoke(F.txtParentCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("منابع", F.txtParentDesc.Text)
            F.txtParentCode.Text = "ab"
            ' Letters raise no message; the code falls back to 0 and the name is cleared.
            Assert.Empty(RPJobsTests.Shown(Sub() Members.Invoke(F.txtParentCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
            Assert.Equal({"0", ""}, {F.txtParentCode.Text, F.txtParentDesc.Text})
        End Sub)
    End Sub

    ' A stored report over Z_Systems: the tree shows it in its group, a click opens its parameter screen, View runs it.
    <Fact>
    Public Sub ReportTreeOpensAReportThatRunsIntoTheView()
        Ui.Run(Sub()
            ' The report group, the report over Z_Systems, its place in the group and one field
            ' are inserted only when report 503901 is absent, and they are kept afterwards.
            SQLLib.ExecuteX("If Not Exists (Select * From Z_Report Where reportId = 503901) Begin " &
                            "Insert Into Z_ReportGroup (groupId, parentId, name, systemId, GroupOrder) Values (901, NULL, N'گزارشهاي پايه', 3, 1) " &
                            "Insert Into Z_Report (reportId, reportName, viewName, viewClass) Values (503901, N'فهرست سيستمها', N'Z_Systems', 1) " &
                            "Insert Into Z_ReportInGroup (groupId, reportId, ReportOrder) Values (901, 503901, 1) " &
                            "Insert Into Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass) Values (503901, 1, N'SysCode', N'كد سيستم', 1, 1, 1) End")
            Dim F As New frmReports
            Try
                F.showForm()
                ' The node's name joins the group and report ids, and its text is the report name,
                ' two spaces and the id.
                Dim Node As TreeNode = F.reportTree.Nodes.Find("N901 R503901", True).Single
                Assert.Equal("فهرست سيستمها  503901", Node.Text)
                Assert.Equal("N901", Node.Parent.Name)
                Node.EnsureVisible()
                ' A point 2 pixels inside the node's bounds makes the tree's hit test land on that
                ' node.
                Dim P As Point = New Point(Node.Bounds.X + 2, Node.Bounds.Y + 2)
                ' MouseDown is raised before NodeMouseClick, in the order of a real click.
                Members.Invoke(F.reportTree, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, P.X, P.Y, 0))
                Members.Invoke(F.reportTree, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Node, MouseButtons.Left, 1, P.X, P.Y))
                ' The parameter screen opens as an MDI child of the reports form.
                Dim G As frmReportGenerator = F.MdiChildren.OfType(Of frmReportGenerator).Single
                Assert.Equal("گزارشها\گزارشهاي پايه\فهرست سيستمها  503901 - شماره : 503901", G.Text)
                G.viewButton.PerformClick()
                Dim V As frmreportview = Application.OpenForms.OfType(Of frmreportview).Single
                ' The view's private SData table must hold one row for each row in Z_Systems.
                Assert.Equal(CInt(TestDb.Scalar("Select Count(*) From Z_Systems")), CType(Members.Field(V, "SData"), DataTable).Rows.Count)
                V.Close()
            Finally
                F.Close()
            End Try
        End Sub)
    End Sub
End Class
