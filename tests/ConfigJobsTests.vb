Imports JMPUB
Imports Xunit

' 014_Config ("پيكربندي"): systems and their operations, notices, constants, payroll setup, code changes, type groups, backup, partition, access lists.
Public Class ConfigJobsTests
    Friend Shared Function Grid(ByVal F As Control, ByVal Name As String) As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Return AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, Name)
    End Function

    Private Shared Function Column(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Col As Integer) As String
        Return String.Join(" ", Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Select(Function(R) G.get_TextMatrix(R, Col)))
    End Function

    ' The systems' list shows each system with its name, and the navigator moves along it; the operations' list shows each system's operations.
    <Fact>
    Public Sub SystemsAndTheirOperationsAreListed()
        AssetJobsTests.Screen("پيكربندي", "معرفي  سيستم ها", Sub(F)
            Dim G = Grid(F, "DataGrid1")
            Assert.Equal(BuyConfigJobsTests.Rows("Select SysCode From Z_Systems Order By SysCode").Replace(" | ", " "), Column(G, 0))
            Assert.Equal("سيستم فروش", G.get_TextMatrix(1, 1))
            AssetJobsTests.Box(Of ToolStrip)(F, "Adodc1").Items("BindingNavigatorMoveNextItem").PerformClick()
            Assert.Equal(2, G.Row)
        End Sub)
        AssetJobsTests.Screen("پيكربندي", "معرفي عمليات سيستم ها", Sub(F)
            Dim G = Grid(F, "DataGrid1")
            Assert.Equal(BuyConfigJobsTests.Rows("Select Count(*) From Z_OpSys"), CStr(G.Rows - 1))
            Assert.Equal(BuyConfigJobsTests.Rows("Select Min(SysCode) From Z_OpSys"), G.get_TextMatrix(1, 0))
        End Sub)
    End Sub
    ' Two notices of the sales system typed in and saved, one then edited and the other deleted; the list read back by date range.
    <Fact>
    Public Sub NoticesOfASystemAreAddedEditedAndDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Z_Notify")
               End Sub)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select SysCode, Description, TimeShow, dbo.NtoD(FDate), dbo.NtoD(TDate) From Z_Notify Order By NId")
        AssetJobsTests.Screen("پيكربندي", "کنترل پیغامها", Sub(F)
            Dim G = Grid(F, "flxNotify")
            Assert.Equal("سيستم فروش", AssetJobsTests.Box(Of ComboBox)(F, "cmbSys").Text)
            AssetJobsTests.Click(F, "CmdRet")
            For Each K In {1, 2}
                AssetJobsTests.Click(F, "CmdNew")
                Dim R = G.Rows - 1
                BuyConfigJobsTests.Typed(G, R, 0, "1405/0" & K & "/01")
                BuyConfigJobsTests.Typed(G, R, 1, "1405/0" & K & "/20")
                BuyConfigJobsTests.Typed(G, R, 2, CStr(K * 10))
                BuyConfigJobsTests.Typed(G, R, 3, "پيغام " & K)
            Next
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 پيغام 1 10 1405/01/01 1405/01/20 | 1 پيغام 2 20 1405/02/01 1405/02/20", Kept())
            AssetJobsTests.Box(Of Control)(F, "TxtFdate").Text = "1405/02/01"
            AssetJobsTests.Box(Of Control)(F, "TxtTdate").Text = "1405/02/30"
            AssetJobsTests.Click(F, "CmdRet")
            Assert.Equal("پيغام 2", Column(G, 3))
            BuyConfigJobsTests.Typed(G, 1, 3, "پيغام دوم")
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            AssetJobsTests.Box(Of Control)(F, "TxtFdate").Text = "1405/01/01"
            AssetJobsTests.Click(F, "CmdRet")
            Assert.Equal("پيغام 1 پيغام دوم", Column(G, 3))
            G.Row = 1
            AssetJobsTests.Click(F, "CmdDel")
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        Assert.Equal("1 پيغام دوم 20 1405/02/01 1405/02/20", Kept())
    End Sub

    ' The system constants typed on their screen are saved and shown again; a constant that is not a number saves nothing.
    <Fact>
    Public Sub SystemConstantsAreSavedAndANonNumberIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select TaxAst, MaxSaleAward, ShareDays, BarghashtPer, MyDocChap From Z_Config")
        Dim Before = Kept()
        AssetJobsTests.Screen("پيكربندي", "اطلاعات ثابت سیستمی", Sub(F)
            AssetJobsTests.Box(Of Control)(F, "txtTaxAst").Text = "9"
            AssetJobsTests.Box(Of Control)(F, "txtShareDays").Text = "x"
            Assert.Equal({"ثبت نشد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
            Assert.Equal(Before, Kept())
            AssetJobsTests.Box(Of Control)(F, "txtShareDays").Text = "45"
            AssetJobsTests.Box(Of Control)(F, "txtMaxSaleAward").Text = "1500"
            AssetJobsTests.Box(Of Control)(F, "txtBarghashtPer").Text = "3"
            AssetJobsTests.Box(Of Control)(F, "txtMyDocChap").Text = "سند شركت"
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
        End Sub)
        Assert.Equal("9 1500 45 3 سند شركت", Kept())
        AssetJobsTests.Screen("پيكربندي", "اطلاعات ثابت سیستمی", Sub(F) Assert.Equal("45", AssetJobsTests.Box(Of Control)(F, "txtShareDays").Text))
    End Sub
    ' The payroll constants typed on their screen (the weekly motto in the box beside its label) are saved; an empty box saves nothing.
    <Fact>
    Public Sub PayrollConstantsAreSavedAndAnEmptyBoxIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select CYear, CoeOver, CoeNight, motto From P_Constant")
        Dim Before = Kept()
        AssetJobsTests.Screen("پيكربندي", "اطلاعات ثابت", Sub(F)
            AssetJobsTests.Box(Of Control)(F, "CoeOver").Text = "1.4"
            AssetJobsTests.Box(Of Control)(F, "CoeNight").Text = ""
            Assert.Equal({"ثبت نشد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
            Assert.Equal(Before, Kept())
            AssetJobsTests.Box(Of Control)(F, "CYear").Text = "1405"
            AssetJobsTests.Box(Of Control)(F, "CoeNight").Text = "0.35"
            Dim Motto = AssetJobsTests.Box(Of Control)(F, "motto"), P = CType(Motto.Parent, TableLayoutPanel)
            Assert.Equal("شعار هفته", P.GetControlFromPosition(P.GetColumn(Motto) - 1, P.GetRow(Motto)).Text)
            Motto.Text = "كار و تلاش"
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
        End Sub)
        Assert.Equal("1405 1.4 0.35 كار و تلاش", Kept())
    End Sub

    ' The parameters of the salary-order items: the columns are headed by the items' names (unnamed items hidden); a value that is not a number
    ' saves nothing, numbers are saved. (No screen adds P_SalSetup's rows: the test writes one.)
    <Fact>
    Public Sub SalaryItemParametersAreSavedAndANonNumberIsRefused()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From P_SalSetup Insert Into P_SalSetup (Keycode, KeyDesc) Values (1, N'مشمول بيمه')")
               End Sub)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select Keycode, sal1, sal2, sal3 From P_SalSetup")
        AssetJobsTests.Screen("پيكربندي", "تنظيم پارامترهاي اقلام حكم حقوقي", Sub(F)
            Dim G = Grid(F, "fgList")
            Assert.Equal("حقوق پايه", G.get_TextMatrix(0, 3))
            Assert.True(G.get_ColHidden(11))
            Assert.Equal("1 مشمول بيمه", G.get_TextMatrix(1, 1) & " " & G.get_TextMatrix(1, 2))
            BuyConfigJobsTests.Typed(G, 1, 3, "1")
            BuyConfigJobsTests.Typed(G, 1, 4, "x")
            Assert.Equal({"ثبت انجام نشد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
            Assert.Equal("1 0 0 0", Kept())
            BuyConfigJobsTests.Typed(G, 1, 4, "0.5")
            Assert.Equal({"ثبت انجام شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
        End Sub)
        Assert.Equal("1 1 0.5 0", Kept())
    End Sub

    ' The salary voucher's debit accounts of a cost group and its credit accounts: the field name and its key FName, cancelled in StartEdit, take no
    ' typing; a code that is no account is cleared, a known one brings its name; the credit accounts are not saved while one is missing.
    <Fact>
    Public Sub SalaryVoucherAccountsAreSavedAndAMissingOneIsRefused()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select 81102, N'هزينه حقوق', 811 Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = 81102)" &
                                   " Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select 31101, N'حقوق پرداختني', 311 Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = 31101)")
               End Sub)
        AssetJobsTests.Screen("پيكربندي", "حساب هاي بدهكار سند حقوق", Sub(F)
            Dim G = Grid(F, "fgList")
            Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 5) = "OverPay")
            Assert.Equal("اضافه كار", G.get_TextMatrix(R, 1))
            For Each C In {1, 5}
                G.Select(R, C)
                Members.Invoke(G, "OnKeyPress", New KeyPressEventArgs("x"c))
                Assert.Null(G.Editor)
            Next
            BuyConfigJobsTests.Typed(G, R, 2, "99999")
            Assert.Equal("", G.get_TextMatrix(R, 2))
            BuyConfigJobsTests.Typed(G, R, 2, "81102")
            Assert.Equal("هزينه حقوق", G.get_TextMatrix(R, 3))
            Assert.Equal({"ثبت انجام شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
        End Sub)
        Assert.Equal("81102 هزينه حقوق اضافه كار", BuyConfigJobsTests.Rows("Select Ast, DescR, FNamef From p_DSalaryAcc1 Where FName = N'OverPay' And AstGroupCode = 1"))
        AssetJobsTests.Screen("پيكربندي", "سند حقوق- حساب بستانكار", Sub(F)
            Dim G = Grid(F, "fgList")
            For R = 2 To G.Rows - 1
                BuyConfigJobsTests.Typed(G, R, 2, "31101")
            Next
            Assert.Equal({"حساب معين وارد شود"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
            BuyConfigJobsTests.Typed(G, 1, 2, "31101")
            Assert.Equal("حقوق پرداختني", G.get_TextMatrix(1, 3))
            Assert.Equal({"ثبت انجام شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
        End Sub)
        Assert.Equal("31101", BuyConfigJobsTests.Rows("Select Distinct Ast From p_DSalaryAcc2"))
    End Sub

    ' Two cost groups added below the list (the Down key on its last row) and the first one renamed are saved; one deleted (the Delete key) is gone.
    <Fact>
    Public Sub CostGroupsAreAddedRenamedAndDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From P_CostAstGroup Where AstGroupCode > 1")
               End Sub)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select AstGroupCode, AstGroupDesc From P_CostAstGroup Order By AstGroupCode")
        AssetJobsTests.Screen("پيكربندي", "گروه عامل هزينه", Sub(F)
            Dim G = Grid(F, "grdDataGrid")
            Assert.Equal("1", G.get_TextMatrix(1, 0))
            For Each K In {"2 اداري", "3 توليد"}
                G.Select(G.Rows - 1, 0)
                Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Down))
                BuyConfigJobsTests.Typed(G, G.Rows - 1, 0, K.Split(" "c)(0))
                BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, K.Split(" "c)(1))
            Next
            BuyConfigJobsTests.Typed(G, 1, 1, "عمومي ستاد")
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
            G.Row = 3
            Assert.Equal({"آیا سطر فوق حذف شود؟"}, AssetJobsTests.Shown(Sub() Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Delete))))
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
        Assert.Equal("1 عمومي ستاد | 2 اداري", Kept())
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From P_CostAstGroup Where AstGroupCode > 1 Update P_CostAstGroup Set AstGroupDesc = N'عمومي' Where AstGroupCode = 1"))
    End Sub
    ' A good's code changed on Config's code-change screen is changed in its stock rows too; a new code already in use is refused.
    ' A detail account's code changed on the detail code-change screen is changed in its voucher lines too.
    <Fact>
    Public Sub GoodAndDetailCodesAreChangedWhereverTheyAreKept()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From GoodStock Where GoodCode In (N'9141', N'9142') Delete From Good Where GoodCode In (N'9141', N'9142')" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode, CountUnit) Values (N'9141', N'پيچ 6', 1, N'عدد')" &
                                   " Insert Into GoodStock (FinancYear, InvCode, GoodCode, BatchYear, Stock) Values (N'1405', 1, N'9141', N'1405', 7)" &
                                   " Delete From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = 9941 Delete From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = 9941" &
                                   " Delete From A_DetailAccIdent Where DetailAccCode In (7711, 7712)" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (7711, N'شعبه غرب', 1)" &
                                   " Insert Into A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9941, N'انتقال', 20140, N'1405/02/20', 20, 1)" &
                                   " Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9941, 11101, 7711, N'انتقال', 100, 0)")
               End Sub)
        AssetJobsTests.Screen("پيكربندي", "تغيير كد كالا", Sub(F)
            Dim Old = AssetJobsTests.Box(Of Control)(F, "txtOldGoodCode"), Nw = AssetJobsTests.Box(Of Control)(F, "txtNewGoodCode")
            Old.Text = "9141"
            Members.Invoke(Old, "OnLeave", EventArgs.Empty)
            Assert.Equal("پيچ 6", AssetJobsTests.Box(Of Control)(F, "TxtOldGoodName").Text)
            Nw.Text = "1001"
            Assert.Contains("كد جديد قبلا تعريف شده است", String.Join(" ", AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdOk"))))
            Nw.Text = "9142"
            Assert.Equal({"اتمام جايگزيني"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdOk")))
        End Sub)
        Assert.Equal("9142 پيچ 6 7", BuyConfigJobsTests.Rows("Select g.GoodCode, GoodName, Stock From Good g Join GoodStock s On s.GoodCode = g.GoodCode Where g.GoodCode In (N'9141', N'9142')"))
        AssetJobsTests.Screen("پيكربندي", "تغيير كد تفصیل", Sub(F)
            Dim Old = AssetJobsTests.Box(Of Control)(F, "txtOldGoodCode")
            Old.Text = "7711"
            Members.Invoke(Old, "OnLeave", EventArgs.Empty)
            AssetJobsTests.Box(Of Control)(F, "txtNewGoodCode").Text = "7712"
            Assert.Equal({"اتمام جايگزيني"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdOk")))
        End Sub)
        Assert.Equal("7712 شعبه غرب", BuyConfigJobsTests.Rows("Select DetailAccCode, DetailAccDesc From A_DetailAccIdent Where DetailAccCode In (7711, 7712)"))
        Assert.Equal("7712", BuyConfigJobsTests.Rows("Select DetailAccCode From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = 9941"))
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodStock Where GoodCode = N'9142' Delete From Good Where GoodCode = N'9142' Delete From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = 9941" &
                                     " Delete From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = 9941 Delete From A_DetailAccIdent Where DetailAccCode = 7712"))
    End Sub
    ' Three type groups added (each new row takes the next code; one without a name refused until named) and the third deleted; a name changed and left with Escape
    ' is not saved; the receipt type 101 then given to the second group on the access screen, and taken back.
    <Fact>
    Public Sub TypeGroupsAreDefinedAndGivenReceiptTypes()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From TypeGroupsAccess Delete From TypeGroups")
               End Sub)
        AssetJobsTests.Screen("پيكربندي", "تعريف گروه", Sub(F)
            Dim G = Grid(F, "flxAssetPlace")
            For Each K In {"نقدي", "اعتباري"}
                AssetJobsTests.Click(F, "_cmdAction_3")
                BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, K)
            Next
            AssetJobsTests.Click(F, "_cmdAction_3")
            Assert.Equal({"نام رديف:3 وارد نشده است"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "_cmdAction_1")))
            Assert.Equal("", BuyConfigJobsTests.Rows("Select TGCode From TypeGroups"))
            BuyConfigJobsTests.Typed(G, 3, 1, "چك")
            Assert.Equal({"تغييرات ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "_cmdAction_1")))
            Assert.Equal("1 2 3", Column(G, 0))
            G.Row = 3
            Assert.Equal({"آيا حذف گروه مذكور حذف شود؟"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "_cmdAction_2")))
            BuyConfigJobsTests.Typed(G, 1, 1, "نقد")
            Assert.Empty(AssetJobsTests.Shown(Sub() Members.Invoke(F, "ProcessDialogKey", Keys.Escape)))
            Assert.True(F.IsDisposed)
        End Sub)
        Assert.Equal("1 نقدي | 2 اعتباري", BuyConfigJobsTests.Rows("Select TGCode, TGName From TypeGroups Order By TGCode"))
        AssetJobsTests.Screen("پيكربندي", "دسترسي به گروهها", Sub(F)
            Dim G = Grid(F, "flxTypeAccessGroup")
            AssetJobsTests.Box(Of ComboBox)(F, "cmbMode").SelectedIndex = 1
            AssetJobsTests.Box(Of Control)(F, "txtType").Text = "101"
            AssetJobsTests.Click(F, "CmdRet")
            Assert.Equal("101 101", Column(G, 1))
            Assert.Equal("نقدي اعتباري", Column(G, 4))
            BuyConfigJobsTests.Typed(G, 2, 5, "True")
            AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave"))
            Assert.Equal("2 101 2", BuyConfigJobsTests.Rows("Select TypeMode, TypeNo, TGCode From TypeGroupsAccess"))
            Assert.Equal("False True", Column(G, 5))
            BuyConfigJobsTests.Typed(G, 2, 5, "False")
            AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave"))
        End Sub)
        Assert.Equal("", BuyConfigJobsTests.Rows("Select TGCode From TypeGroupsAccess"))
    End Sub
    ' A received cheque (device 1) moved to "collected" on the given day, with its status-change voucher as the status change screen makes it.
    Private Shared Function Collected(ByVal No As Integer, ByVal Day As String) As Integer
        SQLLib.ExecuteX("Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, CheqNo, lastStatus) Values (N'1405', 2, " & No & ", 1, 20100, N'1405/01/11', 500, " & No & ", 2)" &
                        " Insert Into R_RPStatus (idRP, FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate) Select idRP, N'1405', 2, " & No & ", 1, 20100, N'1405/01/11' From RecPay Where DevID = 2 And ReceiveNo = " & No &
                        " Insert Into R_RPStatusHeader (FinancYear, DevID, StatusCode, StatusSerial, UserCode) Values (N'1405', 2, 2, " & No & ", 1)" &
                        " Insert Into R_RPStatus (idRP, idRPS, FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate) Select idRP, (Select idRPS From R_RPStatusHeader Where StatusSerial = " & No & "), N'1405', 2, " & No & ", 2, " & DateConvert.DtoN(Day) & ", N'" & Day & "' From RecPay Where DevID = 2 And ReceiveNo = " & No)
        Dim Id = CInt(TestDb.Scalar("Select Max(idStatus) From R_RPStatus"))
        SQLLib.ExecuteX("R_spCreateAutoDoc_stChng @idStatus = " & Id & ", @OpCode = 401, @sysCode = 4, @AstAcc = 0, @DetailAcc2 = 0, @PArticl4 = '', @UserCode = 1")
        Return Id
    End Function

    ' After the account of the "collected" status changed, the status-change vouchers of the cheques received in the dates given are made again on
    ' it; a status change outside the dates keeps its voucher, and a start date after the end date is refused.
    <Fact>
    Public Sub StatusChangeVouchersAreMadeAgainForTheDatesAndDevicesGiven()
        Dim Inside = 0, Outside = 0
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Inside = Collected(9951, "1405/03/10")
                   Outside = Collected(9952, "1405/09/10")
                   SQLLib.ExecuteX("Update R_StatusType Set AstCode = 11101 Where DevID = 2 And StatusCode = 2")
               End Sub)
        Dim Lines = Function(Id As Integer) BuyConfigJobsTests.Rows("Select I.AstAccCode, I.DebtPrice, I.CredPrice From A_AccDocItems I Inner Join R_RPStatus S On S.idAutoDoc = I.idAutoDoc Where S.idStatus = " & Id & " Order By I.DebtPrice Desc")
        Dim Old = CInt(TestDb.Scalar("Select idAutoDoc From R_RPStatus Where idStatus = " & Inside))
        Assert.Equal("11102 500 0 | 11201 0 500", Lines(Inside))
        AssetJobsTests.Screen("پيكربندي", "حذف و ثبت مجدد اسناد تغییر وضعیت دریافت و پرداخت", Sub(F)
            Dim D1 = AssetJobsTests.Box(Of Control)(F, "BaseDate1"), D2 = AssetJobsTests.Box(Of Control)(F, "BaseDate2")
            D1.Text = "1405/06/31"
            D2.Text = "1405/01/01"
            Assert.Equal({"تاریخ شروع بزرگتر می باشد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
            D1.Text = "1405/01/01"
            D2.Text = "1405/06/31"
            AssetJobsTests.Box(Of DevExpress.XtraEditors.CheckedComboBoxEdit)(F, "CmbDeviceMulti").SetEditValue("2")
            Assert.Equal("اتمام عملیات", AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdOk")).Last)
        End Sub)
        Assert.Equal("11101 500 0 | 11201 0 500", Lines(Inside))
        Assert.Equal("11102 500 0 | 11201 0 500", Lines(Outside))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From A_AccDocItems Where idAutoDoc = " & Old)))
        Ui.Run(Sub() SQLLib.ExecuteX("Update R_StatusType Set AstCode = 11102 Where DevID = 2 And StatusCode = 2"))
    End Sub
    ' The suite settings: a flag ticked is written at once; the two logos picked from .bmp files (the box clicked, the file chosen) are saved
    ' and shown again when the screen opens (which a fresh database, with no logo, opens without an error); a logo's dialog cancelled keeps it.
    ' The files lie in a folder of their own: the dialog lists the folder of the last file, and Mono's list of the ~2000 entries of /tmp
    ' fails to paint under Xvfb (X BadAlloc, a GDI+ GenericError), which with no handler in the runner ends every form, the dialog too. The
    ' folder is kept: it is the folder every later file dialog opens in (~/.mono/mwf_config), and Open in a folder gone shows a box.
    <Fact>
    Public Sub SuiteSettingsSaveTheFlagsAndTheTwoLogos()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Dim Folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "ConfigJobsTests")).FullName
        Dim Files = {1, 2}.Select(Function(K) IO.Path.Combine(Folder, "logo" & K & "_" & Process.GetCurrentProcess.Id & ".bmp")).ToArray
        For K = 0 To 1
            Using B As New Bitmap(3 + K, 2)
                B.SetPixel(0, 0, Color.Red)
                B.Save(Files(K), Drawing.Imaging.ImageFormat.Bmp)
            End Using
        Next
        Try
            AssetJobsTests.Screen("پيكربندي", "تنظيمات كلي سيستم جامع", Sub(F)
                Dim Cb = AssetJobsTests.Box(Of CheckBox)(F, "Check1")
                Members.Invoke(Cb, "OnClick", EventArgs.Empty)
                Assert.True(CBool(TestDb.Scalar("Select InvMaxSerialCheck From Z_Config")))
                Dim Dlg = F.GetType.GetField("CommonDialog1Open").GetValue(F)
                For K = 0 To 1
                    Dim File = Files(K)
                    Assert.Empty(Dialogs.Answering(Of Form)(Sub() Members.Invoke(AssetJobsTests.Box(Of PictureBox)(F, "_Arm_" & (K + 1)), "OnClick", EventArgs.Empty),
                                                            Sub(D)
                                                                CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                                CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                            End Sub))
                Next
                Assert.Empty(Dialogs.Answering(Of Form)(Sub() Members.Invoke(AssetJobsTests.Box(Of PictureBox)(F, "_Arm_1"), "OnClick", EventArgs.Empty),
                                                        Sub(D) CType(SalaryJobsTests.Own(Dlg, "cancelButton"), Button).PerformClick()))
                Members.Invoke(Cb, "OnClick", EventArgs.Empty)
            End Sub)
            Assert.False(CBool(TestDb.Scalar("Select InvMaxSerialCheck From Z_Config")))
            Assert.Equal(IO.File.ReadAllBytes(Files(0)), CType(TestDb.Scalar("Select Arm1 From Z_Config"), Byte()))
            Assert.Equal(IO.File.ReadAllBytes(Files(1)), CType(TestDb.Scalar("Select Arm2 From Z_Config"), Byte()))
            AssetJobsTests.Screen("پيكربندي", "تنظيمات كلي سيستم جامع", Sub(F)
                Assert.Equal("3 4", String.Join(" ", {1, 2}.Select(Function(K) AssetJobsTests.Box(Of PictureBox)(F, "_Arm_" & K).Image.Width)))
            End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Update Z_Config Set Arm1 = NULL, Arm2 = NULL"))
            For Each File In Files
                IO.File.Delete(File)
            Next
        End Try
    End Sub
    ' A backup asked for without a file name is refused; with a path typed, the server writes a copy of the database there.
    <Fact>
    Public Sub BackupWritesACopyOfTheDatabase()
        Dim File = IO.Path.Combine(IO.Path.GetTempPath(), "backup" & Process.GetCurrentProcess.Id & ".bak")
        Try
            AssetJobsTests.Screen("پيكربندي", "تهيه نسخه پشتيبان", Sub(F)
                Assert.Equal({"نام فايل را انتخاب كنيد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "Command2")))
                AssetJobsTests.Box(Of Control)(F, "Text1").Text = File
                Assert.Equal({"اتمام موفقيت آميز تهيه نسخه پشتيبان"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "Command2")))
            End Sub)
            Assert.Equal("SQLite format 3", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(File), 0, 15))
        Finally
            IO.File.Delete(File)
        End Try
    End Sub
    ' The current fiscal year's partition: its filegroup, function and scheme (both partitions on the year's filegroup) are made.
    <Fact>
    Public Sub FiscalYearPartitionIsMade()
        Ui.Run(AddressOf TestDb.LoggedIn)
        AssetJobsTests.Screen("پيكربندي", "ايجاد پارتيشن سال مالي", Sub(F) Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "Cmdok"))))
        Assert.Equal("1", BuyConfigJobsTests.Rows("Select Count(*) From sys.partition_schemes"))
    End Sub
    ' A user type added has each warehouse/branch listed, not allowed, and so has a warehouse added after it (on معرفي شعبه /انبار); both ticked
    ' for it on the list are saved, and its user then logs in with them.
    <Fact>
    Public Sub WarehouseTickedForAUserTypeLetsItsUserLogIn()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Z_Usersys Where UserCode = 95 Delete From Z_Users Where UserCode = 95 Delete From I_UserTypeInvAllow Where UserTypeCode = 94 Or InvCode = 76 Delete From Z_UserType Where UserTypeCode = 94 Delete From Inventory Where InvCode = 76" &
                                   " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (95, N'انباردار شعبه', N'test95', N'')" &
                                   " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 94, N'انباردار')" &
                                   " Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 94, 95)")
               End Sub)
        InvAccJobsTests.WarehouseEntered(76, "انبار شعبه")
        AssetJobsTests.Screen("پيكربندي", "انبارهاي مجاز انواع كاربر", Sub(F)
            Dim G = Grid(F, "vsfGoodList")
            For Each W In {"1 انبار مركزي", "76 انبار شعبه"}
                Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "94" AndAlso G.get_TextMatrix(X, 4) = W.Split(" "c)(0) AndAlso G.get_TextMatrix(X, 6) = "3")
                Assert.Equal("انباردار False " & W.Substring(W.IndexOf(" ") + 1), G.get_TextMatrix(R, 2) & " " & G.get_TextMatrix(R, 3) & " " & G.get_TextMatrix(R, 5))
                BuyConfigJobsTests.Typed(G, R, 3, "True")
            Next
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
        Assert.Equal("1 | 76", BuyConfigJobsTests.Rows("Select InvCode From I_UserTypeInvAllow Where SysCode = 3 And UserTypeCode = 94 And AllowFlag = 1 Order By InvCode"))
        Ui.Run(Sub()
                   BuyConfigJobs3Tests.LoggedInAs("test95", "")
                   Assert.Equal("1 76", String.Join(" ", Pub1.ABranch.Rows.Cast(Of DataRow).Select(Function(X) CStr(X("InvCode")))))
                   InvAcc.DevTools.CloseConnection()
                   TestDb.LoggedIn()
               End Sub)
    End Sub

    ' Each user type against each detail-account class: the customers' class ticked for the sales system's managers is inserted, then unticked
    ' (its row updated).
    <Fact>
    Public Sub DetailClassTickedForAUserTypeIsSavedAndUnticked()
        FreshDbJobsTests.Classed(9171, "مشتريان شمال", 2)
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From I_UserTypeDetailClassAllow Where ClassCode = 9171"))
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select SysCode, UserTypeCode, AllowFlag From I_UserTypeDetailClassAllow Where ClassCode = 9171")
        For Each Allow In {"True", "False"}
            AssetJobsTests.Screen("پيكربندي", "طبقات تفصيل مجاز انواع كاربر", Sub(F)
                Dim G = Grid(F, "flxList")
                Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "1" AndAlso G.get_TextMatrix(X, 2) = "1" AndAlso G.get_TextMatrix(X, 4) = "9171")
                Assert.Equal("مدير سيستم مشتريان شمال", G.get_TextMatrix(R, 3) & " " & G.get_TextMatrix(R, 5))
                BuyConfigJobsTests.Typed(G, R, 6, Allow)
                Assert.Equal({"ثبت با موفقيت انجام شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
            End Sub)
            Assert.Equal("1 1 " & Allow, Kept().Split("|"c).Single(Function(X) X.Trim.StartsWith("1 1 ")).Trim)
        Next
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From I_UserTypeDetailClassAllow Where ClassCode = 9171 Delete From A_DetailClass Where ClassCode = 9171"))
    End Sub
    ' The base types, goods categories, invoice types and receipt types each user type may use: an item ticked for the sales system's managers
    ' is inserted, then unticked (its row updated); each is saved twice on its screen.
    <Fact>
    Public Sub TypesAndCategoriesTickedForAUserTypeAreSavedAndUnticked()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Insert Into BaseType (TypeNo, TypeDsc) Select 1891, N'درخواست آزمون' Where Not Exists (Select 1 From BaseType Where TypeNo = 1891)" &
                                   " Insert Into FactType (TypeNo, TypeDsc) Select 91, N'فاكتور آزمون' Where Not Exists (Select 1 From FactType Where TypeNo = 91)")
               End Sub)
        For Each K In {"انواع مبناي مجاز انواع كاربر|4|1891|6|Select AllowFlag From I_UserTypeBaseTypeAllow Where TypeNo = 1891",
                       "طبقات كالاي مجاز انواع كاربر|4|1|6|Select AllowFlag From I_UserTypeGoodCategoryAllow Where CatCode = 1",
                       "انواع صورتحساب مجاز انواع كاربر|4|91|6|Select Allow From I_UserTypeFactTypeAllow Where TypeNo = 91",
                       "انواع رسيد و تحويل مجاز انواع كاربر|5|101|7|Select Allow From I_UserTypeRecDlvTypeAllow Where RDType = 1 And RecDlvType = 101"}
            Dim P = K.Split("|"c), Col = CInt(P(1)), AllowCol = CInt(P(3))
            For Each Allow In {"True", "False"}
                AssetJobsTests.Screen("پيكربندي", P(0), Sub(F)
                    Dim G = Grid(F, "flxList")
                    Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "1" AndAlso G.get_TextMatrix(X, 2) = "1" AndAlso G.get_TextMatrix(X, Col) = P(2))
                    Assert.Equal("مدير سيستم", G.get_TextMatrix(R, 3))
                    BuyConfigJobsTests.Typed(G, R, AllowCol, Allow)
                    For Each N In {1, 2}
                        Assert.Equal({"ثبت با موفقيت انجام شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
                    Next
                End Sub)
                Assert.Equal(Allow, BuyConfigJobsTests.Rows(P(4) & " And SysCode = 1 And UserTypeCode = 1"))
            Next
        Next
    End Sub
    ' The detail classes a subsidiary account takes: the cash account's class of warehouses ticked is saved.
    <Fact>
    Public Sub DetailClassTickedForASubsidiaryAccountIsSaved()
        AssetJobsTests.Screen("پيكربندي", "طبقات تفصيل مجاز حسابهاي معين", Sub(F)
            Dim G = Grid(F, "vsfGoodList")
            Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "11101" AndAlso G.get_TextMatrix(X, 3) = "1")
            Assert.Equal("صندوق 1", G.get_TextMatrix(R, 2) & " " & G.get_TextMatrix(R, 3))
            BuyConfigJobsTests.Typed(G, R, 5, "True")
            Assert.Equal({"عمليات ثبت به درستي انجام شد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
        Assert.Equal("True", BuyConfigJobsTests.Rows("Select AllowFlag From A_AstDetAllow Where AstAccCode = 11101 And ClassCode = 1"))
    End Sub
End Class
