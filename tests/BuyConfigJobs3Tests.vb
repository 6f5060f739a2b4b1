' Grants a rights-screen permission to a fresh user type and then logs in as its user through the
' program's own login, checking that the screens enforce what was granted. Granted selects system
' 3 and a type, loads the grid, checks its visible headers, toggles boxes on one operation's row
' and posts. LoggedInAs closes the connection and logs in again without any dialog. The login
' tests create their user, type and warehouse rows with a Clean batch, then open a new frmMain and
' use a ribbon button. In Finally they close the forms, log back in as the test login and run
' Clean again. The last test changes a delivery type on its own screen and restores its
' description.
Imports JMPUB
Imports Xunit

' 014_Config ("پيكربندي"), rights given on the rights screen as the program then keeps them from the user who logs in.
Public Class BuyConfigJobs3Tests
    ' On "تعيين حقوق دسترسي ..." for system 3 and user type TypeCode, operation Op's row given the rights of the boxes Checks, and posted.
    Friend Shared Sub Granted(ByVal TypeCode As Integer, ByVal Op As String, ByVal ParamArray Checks As String())
        AssetJobsTests.Screen("پيكربندي", "تعيين حقوق دسترسي ...", Sub(F)
            Dim Sys = AssetJobsTests.Box(Of ComboBox)(F, "dcmSystem"), Typ = AssetJobsTests.Box(Of ComboBox)(F, "dcmUserType")
            Sys.SelectedIndex = CType(Sys.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CInt(R("syscode")) = 3)
            Typ.SelectedIndex = CType(Typ.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CInt(R("UserTypeCode")) = TypeCode)
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdLoad")))
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxAccess")
            ' Hidden columns are skipped, so only the three visible headers are compared.
            Assert.Equal({"كد عمليات", "شرح عمليات", "انتخاب"}, Enumerable.Range(0, G.Cols).Where(Function(C) Not G.get_ColHidden(C)).Select(Function(C) G.get_TextMatrix(0, C)).ToArray)
            ' Column 0 holds the operation code; Single throws if Op is missing from the loaded
            ' grid.
            G.Row = Enumerable.Range(1, G.Rows - 1).Single(Function(R) G.get_TextMatrix(R, 0) = Op)
            ' Each named box has its OnClick raised once on the selected row.
            For Each Chk In Checks
                Members.Invoke(AssetJobsTests.Box(Of CheckBox)(F, Chk), "OnClick", EventArgs.Empty)
            Next
            Assert.Equal({"تغييرات ثبت شد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdPost")))
        End Sub)
    End Sub

    ' The program's login (system 3) as User, with no message, let in.
    Friend Shared Sub LoggedInAs(ByVal User As String, ByVal Pass As String)
        ' The current connection is closed first, so MakeConnection makes a new login with the
        ' settings below.
        InvAcc.DevTools.CloseConnection()
        Pub1.SystemID = 3
        Pub1.objConnect.SetUserId = User
        Pub1.objConnect.SetPass = Pass
        Dim Result As Short
        ' No dialog may appear, and a Result of 1 means the user was let in.
        Assert.Empty(Dialogs.Answering(Sub() Result = InvAcc.DevTools.MakeConnection()))
        Assert.Equal(1S, Result)
    End Sub

    ' A user type given the right to read the goods list and not the warehouses list: its user, logged in, finds only the goods list in the
    ' report tree that the ribbon opens, and it opens.
    <Fact>
    Public Sub ReportTheRightsRefuseIsNotOfferedToTheUserLoggedIn()
        ' Rows in I_UserTypeInvAllow for type 96 are cleared too, as the test changes them.
        Dim Clean = "Delete From Z_UserAccess Where UserTypeCode = 96 Delete From Z_Usersys Where UserCode = 96 Delete From I_UserTypeInvAllow Where UserTypeCode = 96" &
                    " Delete From Z_UserType Where UserTypeCode = 96 Delete From Z_Users Where UserCode = 96"
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Warehouse 1 is allowed for type 96 by updating its row; the refused login in
                   ' BuyConfigJobs2Tests shows that a type with no branch is kept out.
                   SQLLib.ExecuteX(Clean & " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (96, N'كاربر گزارش', N'test96', N'')" &
                                   " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 96, N'نوع گزارش')" &
                                   " Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 96, 96)" &
                                   " Update I_UserTypeInvAllow Set AllowFlag = 1 Where SysCode = 3 And UserTypeCode = 96 And InvCode = 1")
               End Sub)
        ' Only read, and only on operation 9503001.
        Granted(96, "9503001", "chkRead")
        Ui.Run(Sub()
                   LoggedInAs("test96", "")
                   Dim M As New InvAcc.frmMain
                   Try
                       ' Any dialog raised while the main form opens is answered and not checked.
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "حسابداري انبار").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "گزارشها سیستم")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = Application.OpenForms.OfType(Of InvAcc.frmReports).Single
                       Try
                           ' Find searches the whole tree for N1; Single on its children makes the
                           ' test fail if any other report is offered.
                           Dim N = F.reportTree.Nodes.Find("N1", True).Single.Nodes.Cast(Of TreeNode).Single
                           Assert.Equal("N1 R503001", N.Name)
                           ' EnsureVisible gives the node on-screen bounds, so the mouse points 2
                           ' pixels inside it land on the node.
                           N.EnsureVisible()
                           Members.Invoke(F.reportTree, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, N.Bounds.X + 2, N.Bounds.Y + 2, 0))
                           Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F.reportTree, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(N, MouseButtons.Left, 1, N.Bounds.X + 2, N.Bounds.Y + 2))))
                           ' Clicking the report opens exactly one report generator as an MDI
                           ' child of the reports form.
                           Assert.Single(F.MdiChildren.OfType(Of InvAcc.frmReportGenerator))
                       Finally
                           F.Close()
                       End Try
                   Finally
                       M.Close()
                       InvAcc.DevTools.CloseConnection()
                       TestDb.LoggedIn()
                       SQLLib.ExecuteX(Clean)
                   End Try
               End Sub)
    End Sub
    ' A user entered with its type (system 3) and the central warehouse on their screens, its type given read and write on the receipt screen
    ' (operation 1) on the rights screen: the user, logged in, saves a receipt there.
    <Fact>
    Public Sub ScreenRightGivenToAUserTypeLetsItsUserSaveThere()
        ' The user is deleted by its login name, since its code is assigned by the screen.
        Dim Clean = "Delete From Z_UserAccess Where UserTypeCode = 97 Delete From Z_Usersys Where UserTypeCode = 97 Delete From I_UserTypeInvAllow Where UserTypeCode = 97" &
                    " Delete From Z_UserType Where UserTypeCode = 97 Delete From Z_Users Where UserID = N'test97'"
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX(Clean)
               End Sub)
        Dim Code = ""
        AssetJobsTests.Screen("پيكربندي", "معرفي  كاربران", Sub(F)
            Dim G = ConfigJobsTests.Grid(F, "fgList"), R = G.Rows - 1
            ' The code the screen proposes for the new user, kept for the user-in-system screen
            ' and the final check.
            Code = G.TextMatrix(R, 1)
            BuyConfigJobsTests.Typed(G, R, 2, "انباردار رسيد") : BuyConfigJobsTests.Typed(G, R, 3, "test97") : BuyConfigJobsTests.Typed(G, R, 4, "pw97")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        ' First type 97 is added in system 3, then the user is placed in system 3 under it; each
        ' screen reloads its list on a different event.
        For Each S In {"انواع كاربران", "معرفي كاربران سيستم"}
            AssetJobsTests.Screen("پيكربندي", S, Sub(F)
                Dim Sys = AssetJobsTests.Box(Of ComboBox)(F, "DataSysID"), G = ConfigJobsTests.Grid(F, "fgList")
                Sys.SelectedValue = CShort(3)
                Members.Invoke(Sys, If(S = "انواع كاربران", "OnLeave", "OnTextChanged"), EventArgs.Empty)
                Dim R = G.Rows - 1
                BuyConfigJobsTests.Typed(G, R, 1, "97")
                ' On the user-in-system screen, column 3 takes the user code read above.
                If S = "انواع كاربران" Then BuyConfigJobsTests.Typed(G, R, 2, "انباردار رسيد") Else BuyConfigJobsTests.Typed(G, R, 3, Code)
                Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            End Sub)
        Next
        AssetJobsTests.Screen("پيكربندي", "انبارهاي مجاز انواع كاربر", Sub(F)
            Dim G = ConfigJobsTests.Grid(F, "vsfGoodList")
            ' The row whose columns 1, 4 and 6 read 97, 1 and 3 is the one allowed, through column
            ' 3.
            BuyConfigJobsTests.Typed(G, Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "97" AndAlso G.get_TextMatrix(X, 4) = "1" AndAlso G.get_TextMatrix(X, 6) = "3"), 3, "True")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
        ' Operation 1 gets both read and write, since a save needs write.
        Granted(97, "1", "chkRead", "chkWrite")
        Ui.Run(Sub()
                   LoggedInAs("test97", "pw97")
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "حسابداري انبار").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "رسيد انبار")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       ' The receipt screen must be the only MDI child open.
                       Dim G = CType(M.MdiChildren.Single, InvAcc.frmGoodInOut)
                       ' Messages from starting a new receipt are not checked.
                       GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
                       Assert.Empty(GoodInOutTests.Shown(Sub()
                                                             GoodInOutTests.Typed(G, 1, 5, "1001") : GoodInOutTests.Typed(G, 1, 13, "1")
                                                             G.cmdSave.PerformClick()
                                                         End Sub))
                       ' The receipt saved under the shown number carries the new user's code, so
                       ' it was saved by that user.
                       Assert.Equal(Code, CStr(TestDb.Scalar("Select UserCode From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = " & Val(G.mseRDNo.Text))))
                   Finally
                       M.Close()
                       InvAcc.DevTools.CloseConnection()
                       TestDb.LoggedIn()
                       SQLLib.ExecuteX(Clean)
                   End Try
               End Sub)
    End Sub
    ' The delivery type 201 loaded by its code (on leaving the box) with its class; its description changed and saved; a copy saved under the
    ' next code (Similar) keeps its class, and is deleted.
    <Fact>
    Public Sub ReceiptTypeIsLoadedChangedCopiedAndDeleted()
        ' Logged in as the test login, with no data prepared.
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Delivery types are the rows with RDType 2; each reads as code, description and class
        ' code.
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select RecDlvType, RecDlvTypeDsc, RDClassCode From GoodRDType Where RDType = 2 Order By RecDlvType")
        ' The code that Similar is expected to propose, read before the screen opens.
        Dim Copy = CStr(TestDb.Scalar("Select Max(RecDlvType) + 1 From GoodRDType"))
        AssetJobsTests.Screen("پيكربندي", "تنظيم انواع رسيد /تحويل", Sub(F)
            AssetJobsTests.Box(Of RadioButton)(F, "_optRDType_1").Checked = True
            Dim Code = AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvType"), Desc = AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvTypeDesc")
            Code.Text = "201"
            ' Type 201 loads when the code box's Validating handler runs.
            Members.Invoke(Code, "OnValidating", New ComponentModel.CancelEventArgs)
            ' Description, class code and class name are joined with spaces, so all three are
            ' checked at once.
            Assert.Equal("حواله مصرف 2 مصرف", Desc.Text & " " & AssetJobsTests.Box(Of TextBox)(F, "txtRDClassCode").Text & " " & AssetJobsTests.Box(Of ComboBox)(F, "cmbRDClassCode").Text)
            Desc.Text = "حواله مصرف داخلي"
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSaveRD")))
            Assert.Equal("201 حواله مصرف داخلي 2", Kept())
            ' Similar shows no message checked here; it is expected to fill the code box with
            ' Copy.
            AssetJobsTests.Click(F, "cmdSimilarRD")
            Assert.Equal(Copy, Code.Text)
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSaveRD")))
            Assert.Equal("201 حواله مصرف داخلي 2 | " & Copy & " حواله مصرف داخلي 2", Kept())
            ' The copy is still loaded, so it is the one deleted.
            Assert.Equal({"حذف شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdDeleteRD")))
        End Sub)
        Assert.Equal("201 حواله مصرف داخلي 2", Kept())
        ' The original description is put back for later tests.
        Ui.Run(Sub() SQLLib.ExecuteX("Update GoodRDType Set RecDlvTypeDsc = N'حواله مصرف' Where RDType = 2 And RecDlvType = 201"))
    End Sub
End Class
