Imports JMPUB
Imports Xunit

' 002_Asset from the ribbon's "اموال" tab: base lists and classes, an asset registered, repaired and disposed of with their vouchers, depreciation saved and reversed.
Public Class AssetJobsTests
    ' Accounts of the test class (a user opens them in 012's account screens) and a goods category of class 4 (013 frmCategory).
    Public Sub New()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   For Each A In {"12101 اموال", "12201 استهلاك انباشته", "81201 هزينه استهلاك", "12301 الحاق اموال", "61201 فروش اموال", "81301 زيان اسقاط"}
                       SQLLib.ExecuteX("Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select " & A.Split(" "c)(0) & ", N'" & A.Substring(6) & "', " & A.Substring(0, 3) &
                                       " Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = " & A.Split(" "c)(0) & ")")
                   Next
                   SQLLib.ExecuteX("Insert Into GoodCategory (CatCode, CatName, CatclassCode) Select 9401, N'اموال آزمون', 4 Where Not Exists (Select 1 From GoodCategory Where CatCode = 9401)" &
                                   " Delete From As_zcCalc Delete From AS_RepairLog Delete From As_zcClear Delete From As_AssetSaleLog Delete From As_zcMain" &
                                   " Delete From A_AccDocItems Where FinancYear = N'1405' And TempDocNo In (Select TempDocNo From A_AccDocuments Where FinancYear = N'1405' And SystemCode = 15)" &
                                   " Delete From A_AccDocuments Where FinancYear = N'1405' And SystemCode = 15")
               End Sub)
    End Sub

    Friend Shared Function Box(Of T As Control)(ByVal F As Control, ByVal Name As String) As T
        Return CType(F.Controls.Find(Name, True).Single, T)
    End Function

    ' Clicks the button (or ribbon/bar button) of F that shows Text.
    Friend Shared Sub Press(ByVal F As Control, ByVal Text As String)
        Dim Found = All(F).Where(Function(B) TypeOf B Is IButtonControl AndAlso B.Text = Text).ToList
        If Found.Count = 0 Then Throw New Exception("no button " & Text & " on " & F.Name)
        CType(Found(0), IButtonControl).PerformClick()
    End Sub

    ' Clicks the button named Name.
    Friend Shared Sub Click(ByVal F As Control, ByVal Name As String)
        CType(Box(Of Control)(F, Name), IButtonControl).PerformClick()
    End Sub

    Private Shared Function All(ByVal F As Control) As IEnumerable(Of Control)
        Return F.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(All(C)))
    End Function

    ' Runs Act answering Yes/OK to each message box and closing the error list (Errdlg); other modal forms go to Answer. Returns the texts shown.
    Friend Shared Function Shown(ByVal Act As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim Texts As New List(Of String), Seen As New HashSet(Of Form)
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If F.GetType.Name.Contains("MessageBox") Then
                                        Texts.Add(CStr(F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                                        F.Controls.OfType(Of Button).First.PerformClick()
                                    ElseIf F.Modal AndAlso Seen.Add(F) Then
                                        Dim L = F.Controls.Find("lstErrors", True)
                                        If L.Length > 0 Then
                                            Texts.AddRange(CType(L(0), ListBox).Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                            F.Close()
                                        ElseIf Answer IsNot Nothing Then
                                            Dim D As Form = F
                                            D.BeginInvoke(Sub()
                                                              Members.Invoke(D, "OnActivated", EventArgs.Empty)
                                                              Answer(D)
                                                          End Sub)
                                        End If
                                    End If
                                Next
                            End Sub
        Tm.Start()
        Try
            Act()
        Finally
            Tm.Dispose()
        End Try
        Return Texts
    End Function

    ' Opens the ribbon button of the tab and hands its screen to Check inside frmMain.
    Friend Shared Sub Screen(ByVal Tab As String, ByVal Button As String, ByVal Check As Action(Of Form))
        MainTests.FromRibbon(Tab, Button, Check)
    End Sub

    Private Shared Function Rows(ByVal Sql As String) As String
        Return String.Join(" | ", SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray.Select(Function(V) Convert.ToString(V)))))
    End Function

    ' The asset class of the test, as frmBaseSort/frmBaseEdit save it under a group of classes.
    Friend Shared Sub ClassSeeded(ByVal Name As String, ByVal Method As String, ByVal Life As Integer, ByVal Rate As Integer)
        SQLLib.ExecuteX("Delete From As_BaseZclb Where zclb = N'" & Name & "'" &
                        " Insert Into As_BaseZclb (secondID, zclb, firstID) Select 9, N'گروه آزمون', 0 Where Not Exists (Select 1 From As_BaseZclb Where zclb = N'گروه آزمون')" &
                        " Insert Into As_BaseZclb (secondID, zclb, firstID, asset, disposetotal, disposecost, clrAst, saleAst, modAst, zjff, nx, jczl) Select 1, N'" & Name & "', ID, 12101, 12201, 81201, 81301, 61201, 12301, N'" & Method & "', " & Life & ", " & Rate & " From As_BaseZclb Where zclb = N'گروه آزمون'")
    End Sub

    ' An asset as frmEquipmentInsert saves it (cost Cost, in use from 1405/01/01).
    Friend Shared Sub AssetSeeded(ByVal BH As String, ByVal Name As String, ByVal Cls As String, ByVal Method As String, ByVal Life As Integer, ByVal Rate As Integer, ByVal Cost As Double)
        SQLLib.ExecuteX("Insert Into As_zcMain (bh, mc, zclb, sybm, syqk, ccrq, rzrq, sl, dj, zcyz, ljzj, zcjz, zjff, nx, jczl) Values (N'" & BH & "', N'" & Name & "', N'" & Cls & "', N'اداري', N'در حال استفاده', " &
                        DateConvert.DtoN("1405/01/01") & ", " & DateConvert.DtoN("1405/01/01") & ", 1, " & Cost & ", " & Cost & ", 0, " & Cost & ", N'" & Method & "', " & Life & ", " & Rate & ")")
    End Sub

    ' A unit and an asset name added on the base lists screen (an empty name refused); a class with its three accounts (no category) added on the class tree.
    <Fact>
    Public Sub BaseListsAndAnAssetClassWithItsAccountsAreSaved()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From As_BaseJldw Where jldw = N'دستگاه آزمون' Delete From Good Where CatCode = 9401 Delete From As_BaseZclb Where zclb = N'رايانه ها'"))
        Screen("اموال", "اطلاعات پایه", Sub(F)
            Dim Kind = Box(Of DevExpress.XtraEditors.ComboBoxEdit)(F, "TypeCmb")
            Kind.SelectedIndex = 6
            Click(F, "BTNAdd")
            Box(Of Control)(F, "TXTName").Text = ""
            Assert.Equal({"! اضافه کردن مورد جدید نباید بدون اطلاعات باشد"}, Shown(Sub() Click(F, "BTNSave")))
            Box(Of Control)(F, "TXTName").Text = "دستگاه آزمون"
            Assert.Empty(Shown(Sub() Click(F, "BTNSave")))
            Kind.SelectedIndex = 0
            Click(F, "BTNAdd")
            Box(Of Control)(F, "TXTName").Text = "رايانه همراه"
            Box(Of DevExpress.XtraEditors.LookUpEdit)(F, "Cmbdw").EditValue = "دستگاه آزمون"
            Assert.Empty(Shown(Sub() Click(F, "BTNSave")))
        End Sub)
        Assert.Equal("رايانه همراه دستگاه آزمون", Rows("Select GoodName, CountUnit From Good Where CatCode = 9401"))
        Screen("اموال", "طبقه دارایی", Sub(F)
            Dim Tree = All(F).OfType(Of TreeView).Single
            Tree.SelectedNode = Tree.Nodes(0)
            Dim Boxes = Shown(Sub() Press(F, "جدید"), Sub(D)
                Box(Of Control)(D, "TxtZclb").Text = "رايانه ها"
                Box(Of DevExpress.XtraEditors.ComboBoxEdit)(D, "CmbZjfs").SelectedIndex = 1
                Box(Of Control)(D, "TxtNx").Text = "5"
                For Each P In {"TxtAstCode 12101", "TxtDepAstCode 12201", "TxtCalcAstCode 81201"}
                    Box(Of Control)(D, P.Split(" "c)(0)).Text = P.Split(" "c)(1)
                Next
                Click(D, "CmdOk")
            End Sub)
            Assert.Equal({"اطلاعات با موفقیت ذخیره شد!"}, Boxes)
            Assert.Equal("رايانه ها", Tree.Nodes(0).Nodes.Cast(Of TreeNode).Last.Text)
        End Sub)
        Assert.Equal("12101 12201 81201 روش خط مستقيم (خط مستقيم) 5", Rows("Select asset, disposetotal, disposecost, zjff, nx From As_BaseZclb Where zclb = N'رايانه ها'"))
        ' no category picked: none is stored (not the text NULL)
        Assert.Equal("-", Rows("Select IsNull(category, N'-') From As_BaseZclb Where zclb = N'رايانه ها'"))
    End Sub

    ' Two assets registered on the plate the screen makes for the cost centre (a detail account of class type 4 entered on 013); a repeated plate is refused.
    <Fact>
    Public Sub AssetsAreRegisteredOnNewPlatesAndARepeatedPlateIsRefused()
        FreshDbJobsTests.NewClass(9404, "مراكز هزينه اموال", 4, 9404, "اداري")
        Ui.Run(Sub()
                   ClassSeeded("ماشين آلات آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0)
                   SQLLib.ExecuteX("Insert Into Good (GoodCode, GoodName, CountUnit, CatCode) Select N'94019001', N'دستگاه تراش', N'عدد', 9401 Where Not Exists (Select 1 From Good Where GoodCode = N'94019001')")
               End Sub)
        For Each Plate In {"", "1"}
            Screen("اموال", "معرفی دارایی ثابت", Sub(F)
                Box(Of DevExpress.XtraEditors.LookUpEdit)(F, "cmbZclb").EditValue = "ماشين آلات آزمون"
                Box(Of DevExpress.XtraEditors.LookUpEdit)(F, "cmbSybm").EditValue = "اداري"
                Box(Of DevExpress.XtraEditors.LookUpEdit)(F, "CmbMC").EditValue = "دستگاه تراش"
                Box(Of Control)(F, "dtpCcrq").Text = "1405/01/10"
                Box(Of Control)(F, "dtpRzrq").Text = "1405/01/15"
                Box(Of Control)(F, "txtSL").Text = "2"
                Box(Of Control)(F, "txtdj").Text = "16777217"
                If Plate <> "" Then
                    Box(Of Control)(F, "txtBH").Text = Plate
                    Assert.Equal({"شماره پلاک تکراری می باشد"}, Shown(Sub() Click(F, "BTNSave")))
                End If
                Assert.Empty(Shown(Sub() Click(F, "BTNTag")))
                Assert.Equal({"ذخیره دارایی با موفقیت انجام شد!"}, Shown(Sub() Click(F, "BTNSave")))
            End Sub)
        Next
        Assert.Equal("1 دستگاه تراش 94019001 ماشين آلات آزمون اداري 2 33554434 33554434 روش خط مستقيم (خط مستقيم) 5 | 2 دستگاه تراش 94019001 ماشين آلات آزمون اداري 2 33554434 33554434 روش خط مستقيم (خط مستقيم) 5",
                     Rows("Select bh, mc, gbbh, zclb, sybm, sl, zcyz, zcjz, zjff, nx From As_zcMain Order By bh"))
    End Sub

    ' An asset name whose good was given a lettered code on the goods screen, picked on the register screen and on the take-in screen: the goods code box shows its code and the name stays.
    <Fact>
    Public Sub AssetNameOfALetteredGoodCodeIsPicked()
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into Good (GoodCode, GoodName, CountUnit, CatCode) Values (N'Z9401', N'ميز برش', N'عدد', 9401)"))
        For Each Title In {"معرفی دارایی ثابت", "ورود مشخصات اموال و دارایی"}
            Screen("اموال", Title, Sub(F)
                Box(Of DevExpress.XtraEditors.LookUpEdit)(F, "CmbMC").EditValue = "ميز برش"
                Assert.Equal("Z9401 ميز برش", Box(Of Control)(F, "txtGjbh").Text & " " & Box(Of Control)(F, "CmbMC").Text)
            End Sub)
        Next
    End Sub
    Private Shared Function Prop(ByVal F As Object, ByVal Name As String) As Object
        Return F.GetType.GetProperty(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(F)
    End Function

    ' The asset system's main window with the grid row of plate BH focused; Act gets it.
    ' Closing that window asks to leave and ends the program (MainFrm_FormClosing/FormClosed), so the test disposes of it instead.
    Private Shared Sub OnAsset(ByVal BH As String, ByVal Act As Action(Of Form))
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "اموال").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "سيستم اموال و دارايي ثابت")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = M.MdiChildren.Single
                       Dim G = CType(Prop(F, "EqGrid"), DevExpress.XtraGrid.Views.Grid.GridView)
                       G.FocusedRowHandle = Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRowCellValue(I, "bh")) = BH)
                       Act(F)
                   Finally
                       M.Dispose()
                   End Try
               End Sub)
    End Sub

    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    Private Shared Function Voucher(ByVal Desc As String) As String
        Return Rows("Select I.AstAccCode, I.DetailAccCode, I.DebtPrice, I.CredPrice From A_AccDocItems I Join A_AccDocuments D On D.FinancYear = I.FinancYear And D.TempDocNo = I.TempDocNo" &
                    " Where D.SystemCode = 15 And D.DocDesc Like N'" & Desc & "%' Order By I.DebtPrice Desc, I.AstAccCode")
    End Function

    ' A repair of plate 101 from its edit screen posts its voucher (asset against the repairer) and raises its cost; a zero amount is refused. Returned later from its row, the cost goes back;
    ' the return then deleted from its row takes its voucher and log row with it.
    <Fact>
    Public Sub RepairPostsItsVoucherAndRaisesTheCost()
        Ui.Run(Sub()
                   ClassSeeded("اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0)
                   AssetSeeded("101", "ميز", "اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0, 4000000)
               End Sub)
        OnAsset("101", Sub(F)
            Press(F, "اصلاح و سند دارایی")
            Dim U = Opened(Of Asset.Asset.Equipment.frmEquipmentUpdate)()
            Try
                Press(U, "الحاق یا تعمیرات")
                Dim T = Opened(Of Asset.Asset.Equipment.frmEquipmentTamir)()
                Box(Of Control)(T, "dtpTransDate").Text = "1405/02/01"
                Box(Of Control)(T, "TxtPerson").Text = "1001"
                Box(Of Control)(T, "txtTamir").Text = "0"
                Assert.Equal({"مطمین هستید؟"}, Shown(Sub() Click(T, "BtnTrans")))
                Assert.Equal("مبلغ صحیح تعمیر وارد گردد!", CType(Prop(T, "errText"), ErrorProvider).GetError(Box(Of Control)(T, "txtTamir")))
                Box(Of Control)(T, "txtTamir").Text = "1000000"
                Assert.Equal({"مطمین هستید؟", "تعمیر این پلاک با موفقیت انجام شد!"}, Shown(Sub() Click(T, "BtnTrans")))
                Assert.Equal(1, CType(Prop(T, "EqGrid"), DevExpress.XtraGrid.Views.Grid.GridView).RowCount)
            Finally
                U.Close()
            End Try
        End Sub)
        Assert.Equal("12101  1000000 0 | 12301 1001 0 1000000", Voucher("الحاق"))
        Assert.Equal("101 1000000 1001", Rows("Select bh, Price, detailcode From AS_RepairLog"))
        Assert.Equal("5000000 5000000", Rows("Select zcyz, zcjz From As_zcMain Where bh = N'101'"))
        ' The screen opened again, the amount box emptied and the repair returned from its row: the reversal gives the cost back.
        OnAsset("101", Sub(F)
            Press(F, "اصلاح و سند دارایی")
            Dim U = Opened(Of Asset.Asset.Equipment.frmEquipmentUpdate)()
            Try
                Press(U, "الحاق یا تعمیرات")
                Dim T = Application.OpenForms.OfType(Of Asset.Asset.Equipment.frmEquipmentTamir).Last
                Box(Of Control)(T, "txtTamir").Text = ""
                Assert.Equal({"مطمین هستید؟", " ! سند برگشت انتقال با موفقیت  زده شد "}, Shown(Sub() Click(T, "BtnRet")))
                Assert.Equal("4000000 4000000", Rows("Select zcyz, zcjz From As_zcMain Where bh = N'101'"))
                ' The return deleted from its row: its voucher and log row go, and the cost is raised again.
                CType(Prop(T, "EqGrid"), DevExpress.XtraGrid.Views.Grid.GridView).FocusedRowHandle = 1
                Assert.Equal({"مطمین هستید؟", " ! سند انتقال با موفقیت حذف شد "}, Shown(Sub() Click(T, "BtnDel")))
            Finally
                U.Close()
            End Try
        End Sub)
        Assert.Equal("12101  1000000 0 | 12301 1001 0 1000000", Voucher("الحاق"))
        Assert.Equal("101 1000000", Rows("Select bh, Price From AS_RepairLog"))
        Assert.Equal("5000000", Rows("Select zcyz From As_zcMain Where bh = N'101'"))
    End Sub

    ' Plate 102 sold from the main window's dispose screen: its voucher takes the cost and accumulated depreciation out against the buyer,
    ' the asset leaves the register and shows in the disposal list; an empty buyer is refused. Two sales ticked are returned at once.
    <Fact>
    Public Sub SalePostsItsVoucherAndTakesTheAssetOffTheRegister()
        Ui.Run(Sub()
                   ClassSeeded("اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0)
                   AssetSeeded("102", "صندلي", "اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0, 3000000)
                   SQLLib.ExecuteX("Update As_zcMain Set ljzj = 1000000, zcjz = 2000000 Where bh = N'102'")
               End Sub)
        OnAsset("102", Sub(F)
            Press(F, "انتقال و حذف دارایی")
            Dim C = Opened(Of Asset.Asset.Equipment.frmEquipmentClear)()
            Try
                Box(Of DevExpress.XtraEditors.LookUpEdit)(C, "cmbQlfs").EditValue = "فروش"
                Box(Of Control)(C, "dtpQlrq").Text = "1405/03/01"
                Box(Of Control)(C, "txtSale").Text = "2500000"
                Assert.Empty(Shown(Sub() Click(C, "BtnClear")))
                Assert.Equal("لطفا مرکز خریدار اموال وارد گردد!", CType(Prop(C, "errText"), ErrorProvider).GetError(Box(Of Control)(C, "txtSccjDesc")))
                Box(Of Control)(C, "txtSccj").Text = "1001"
                Members.Invoke(Box(Of Control)(C, "txtSccj"), "OnLeave", EventArgs.Empty)
                Assert.Equal({"اسقاط یا فروش دارایی ثابت انجام شد!"}, Shown(Sub() Click(C, "BtnClear")))
            Finally
                C.Close()
            End Try
        End Sub)
        Assert.Equal("61201 1001 2500000 0 | 12201  1000000 0 | 12101  0 3000000 | 81301  0 500000", Voucher("فروش"))
        Assert.Equal("", Rows("Select bh From As_zcMain Where bh = N'102'"))
        Assert.Equal("فروش 102 2500000", Rows("Select C.qlfs, C.bh, S.valdispose From As_zcClear C Join As_AssetSaleLog S On S.bh = C.bh"))
        ' Plate 103 sold the same way; then both sales listed, ticked and returned at once: both plates come back on the register.
        Ui.Run(Sub() AssetSeeded("103", "كمد", "اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0, 1000000))
        OnAsset("103", Sub(F)
            Press(F, "انتقال و حذف دارایی")
            Dim C = Application.OpenForms.OfType(Of Asset.Asset.Equipment.frmEquipmentClear).Last
            Try
                Box(Of DevExpress.XtraEditors.LookUpEdit)(C, "cmbQlfs").EditValue = "فروش"
                Box(Of Control)(C, "txtSccj").Text = "1001"
                Members.Invoke(Box(Of Control)(C, "txtSccj"), "OnLeave", EventArgs.Empty)
                Assert.Equal({"اسقاط یا فروش دارایی ثابت انجام شد!"}, Shown(Sub() Click(C, "BtnClear")))
                Click(C, "BtnRet")
                Dim G = CType(Prop(C, "EqList"), DevExpress.XtraGrid.Views.Grid.GridView)
                For I = 0 To G.RowCount - 1
                    G.SetRowCellValue(I, "sel", True)
                Next
                Box(Of Control)(C, "TxtDateRet").Text = "1405/03/10"
                Assert.Equal({"عملیات برگشت با موفقیت انجام شد", "عملیات برگشت با موفقیت انجام شد"}, Shown(Sub() Click(C, "BtnDel")))
            Finally
                C.Close()
            End Try
        End Sub)
        Assert.Equal("102 | 103", Rows("Select bh From As_zcMain Order By bh"))
    End Sub
    ' Depreciation to 1405/03/31 of a straight-line asset (3,650,000 over 5 years: 2,000 a day for 93 days) and a declining one (20% of 1,000,000 a year):
    ' saved with one voucher for their class and cost centre, then the last voucher reversed, which gives the values back.
    <Fact>
    Public Sub DepreciationOfTwoMethodsIsSavedWithItsVoucherAndReversed()
        Ui.Run(Sub()
                   ClassSeeded("اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0)
                   AssetSeeded("201", "ميز", "اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0, 3650000)
                   AssetSeeded("202", "كمد", "اثاثيه آزمون", "روش استهلاک نزولي", 0, 20, 1000000)
               End Sub)
        Screen("اموال", "محاسبه استهلاک دارایی ثابت", Sub(F)
            CType(Prop(F, "dtptoDate"), DevExpress.XtraBars.BarEditItem).EditValue = "1405/03/31"
            Press(F, "انتخاب کالاهای دارای شرایط محاسبه استهلاک")
            Press(F, "پیش محاسبه استهلاک")
            Dim G = CType(Prop(F, "dgvEquiment"), DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal({"201 93 186000 3464000", "202 93 50959 949041"}, Enumerable.Range(0, G.RowCount).Select(Function(I) G.GetRowCellValue(I, "bh") & " " & G.GetRowCellValue(I, "day") & " " & G.GetRowCellValue(I, "price") & " " & G.GetRowCellValue(I, "newprice")).ToArray)
            Assert.Equal({" محاسبه و اسناد حسابداری با موفقیت ثبت شد"}, Shown(Sub() Press(F, "ذخیره و صدور سند استهلاک")))
            Assert.Equal("81201  236959 0 | 12201  0 236959", Voucher("استهلاک"))
            Assert.Equal("186000 3464000 | 50959 949041", Rows("Select ljzj, zcjz From As_zcMain Order By bh"))
            Dim Boxes = Shown(Sub() Press(F, "برگشت آخرین سند استهلاک"))
            Assert.Equal(" ! اسناد حسابداری با موفقیت برگشت زده شد ", Boxes.Last)
        End Sub)
        Assert.Equal("0 3650000 | 0 1000000", Rows("Select ljzj, zcjz From As_zcMain Order By bh"))
        Assert.Equal("", Rows("Select bh From As_zcCalc"))
        Assert.Equal("", Voucher("استهلاک"))
    End Sub
    ' Credit days of two customers of a detail class for two goods of a goods group: loaded, set, saved, then one cleared; an empty class is refused, a letter typed into a cell too.
    <Fact>
    Public Sub InvoiceCreditDaysAreSetPerCustomerAndGood()
        FreshDbJobsTests.Classed(95, "مشتريان آزمون", 2)
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From Inv_GoodPersonCredit Delete From A_DetailAccIdent Where DetailAccCode In (9501, 9502) Delete From CompanyPersonIdent Where CompanyCode In (9501, 9502)" &
                                     " Delete From Good Where GoodCode In (N'95001', N'95002') Delete From GoodGroup Where GID = 95" &
                                     " Insert Into GoodGroup (GID, GCode, GName) Values (95, N'95', N'گروه آزمون')" &
                                     " Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'95001', N'كالاي الف', 1, 95)" &
                                     " Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'95002', N'كالاي ب', 1, 95)"))
        FreshDbJobsTests.NewCustomer(9501, "مشتري الف", 95)
        FreshDbJobsTests.NewCustomer(9502, "مشتري ب", 95)
        Screen("اموال", "تعيين مدت اعتبار فاکتور ...", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxCredit")
            Box(Of ComboBox)(F, "cmbDetailClass").SelectedValue = 95
            Box(Of ComboBox)(F, "cmbGoodGroup").SelectedValue = "95"
            Box(Of Control)(F, "txtCredit").Text = "0"
            Assert.Empty(Shown(Sub() Click(F, "CmdRet")))
            Assert.Equal({"9501 95001", "9501 95002", "9502 95001", "9502 95002"}, Enumerable.Range(1, G.Rows - 1).Select(Function(R) G.get_TextMatrix(R, 1) & " " & G.get_TextMatrix(R, 3)).ToArray)
            G.Select(1, 5)
            Members.Invoke(G, "OnKeyPress", New KeyPressEventArgs("a"c))
            Assert.Null(G.Editor)
            G.set_TextMatrix(1, 5, "30")
            G.set_TextMatrix(4, 5, "45")
            Assert.Equal({"عمليات انجام شد"}, Shown(Sub() Click(F, "CmdSave")))
            Assert.Equal("9501 95001 30 | 9502 95002 45", Rows("Select DetailAccCode, GoodCode, CreditDays From Inv_GoodPersonCredit Where FinancYear = N'1405' Order By DetailAccCode"))
            Assert.Equal("45", G.get_TextMatrix(4, 5))
            G.set_TextMatrix(1, 5, "0")
            Assert.Equal({"عمليات انجام شد"}, Shown(Sub() Click(F, "CmdSave")))
            Assert.Equal("9502 95002 45", Rows("Select DetailAccCode, GoodCode, CreditDays From Inv_GoodPersonCredit Order By DetailAccCode"))
            Box(Of Control)(F, "txtDetailClass").Text = ""
            Assert.Equal({"كد طبقه تفصيل را وارد نماييد"}, Shown(Sub() Click(F, "CmdSave")))
        End Sub)
    End Sub

    ' A customer of a detail class and a good, entered on their screens, are listed for their credit days under the columns' captions.
    <Fact>
    Public Sub InvoiceCreditDaysAreListedUnderTheirColumnsCaptions()
        FreshDbJobsTests.Classed(97, "مشتريان اعتبار", 2)
        FreshDbJobsTests.NewCustomer(9703, "مشتري ج", 97)
        InvAccJobsTests.GoodEntered("97003", "كالاي ج", 1)
        Screen("اموال", "تعيين مدت اعتبار فاکتور ...", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxCredit")
            For Each B In {"txtDetailClass 97", "txtDetailAccCode 9703", "txtGoodGroup ", "txtGoodCode 97003"}
                Box(Of Control)(F, B.Split(" "c)(0)).Text = B.Split(" "c)(1)
            Next
            Assert.Empty(Shown(Sub() Click(F, "CmdRet")))
            Assert.Equal({"كد تفصيل 9703", "شرح تفصيل مشتري ج", "كد كالا 97003", "نام كالا كالاي ج", "مدت اعتبار 0"}, Enumerable.Range(1, 5).Select(Function(C) G.get_TextMatrix(0, C) & " " & G.get_TextMatrix(1, C)).ToArray)
        End Sub)
    End Sub

    ' A message of the chosen kind is kept under the sender's code.
    <Fact>
    Public Sub MessageIsSentWithItsKind()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From vocMessage"))
        Screen("اموال", "ارسال پيام", Sub(F)
            Box(Of ComboBox)(F, "msgType").SelectedValue = 3
            Box(Of Control)(F, "msgDesc").Text = "گزارش ماهانه باز نمي شود"
            Assert.Empty(Shown(Sub() Click(F, "cmdSave")))
        End Sub)
        Assert.Equal("1 گزارش ماهانه باز نمي شود 3", Rows("Select ownerID, msgDesc, MsgType From vocMessage"))
    End Sub
End Class
