Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales
Imports J = Tests.ZenriRiaJobsTests

' 011's "پخش" screens on a fresh database, their rows entered on the screens (sixth file).
Public Class ZenriRiaJobs6Tests
    ' A mouse click at the middle of rectangle R of grid G.
    Private Shared Sub ClickAt(ByVal G As DataGridView, ByVal R As Rectangle)
        Dim A As New MouseEventArgs(MouseButtons.Left, 1, R.X + R.Width \ 2, R.Y + R.Height \ 2, 0)
        Members.Invoke(G, "OnMouseDown", A)
        Members.Invoke(G, "OnMouseUp", A)
        Members.Invoke(G, "OnMouseClick", A)
    End Sub

    ' Type group Code (Name) entered on 014's "تعريف گروه" unless it is there.
    Friend Shared Sub TypeGroup(ByVal Code As Integer, ByVal Name As String)
        If J.Rows("Select 1 From TypeGroups Where TGCode = " & Code).Length > 0 Then Return
        AssetJobsTests.Screen("پيكربندي", "تعريف گروه", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxAssetPlace")
            AssetJobsTests.Click(F, "_cmdAction_3")
            BuyConfigJobsTests.Typed(G, G.Rows - 1, 0, CStr(Code))
            BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, Name)
            Assert.Equal({"تغييرات ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "_cmdAction_1")))
        End Sub)
    End Sub

    ' Type TypeNo of source Mode (1 base, 2 receipt, 3 delivery, 4 invoice types) given to type group Code on 014's "دسترسي به گروهها" unless it is.
    Friend Shared Sub TypeGiven(ByVal Mode As Integer, ByVal TypeNo As Integer, ByVal Code As Integer)
        If J.Rows("Select 1 From TypeGroupsAccess Where TypeMode = " & Mode & " And TypeNo = " & TypeNo & " And TGCode = " & Code).Length > 0 Then Return
        AssetJobsTests.Screen("پيكربندي", "دسترسي به گروهها", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxTypeAccessGroup")
            AssetJobsTests.Box(Of ComboBox)(F, "cmbMode").SelectedIndex = Mode - 1
            AssetJobsTests.Box(Of Control)(F, "txtType").Text = CStr(TypeNo)
            AssetJobsTests.Click(F, "CmdRet")
            BuyConfigJobsTests.Typed(G, Enumerable.Range(1, G.Rows - 1).Single(Function(R) G.TextMatrix(R, 1) = CStr(TypeNo) AndAlso G.TextMatrix(R, 3) = CStr(Code)), 5, "True")
            AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave"))
        End Sub)
        Assert.Single(J.Rows("Select 1 From TypeGroupsAccess Where TypeMode = " & Mode & " And TypeNo = " & TypeNo & " And TGCode = " & Code))
    End Sub

    ' Receipt type No (Desc, receipt class 1) entered on 014's "تنظيم انواع رسيد /تحويل" unless it is there.
    Friend Shared Sub ReceiptType(ByVal No As Integer, ByVal Desc As String)
        If J.Rows("Select 1 From GoodRDType Where RDType = 1 And RecDlvType = " & No).Length > 0 Then Return
        AssetJobsTests.Screen("پيكربندي", "تنظيم انواع رسيد /تحويل", Sub(F)
            AssetJobsTests.Click(F, "cmdNewRD")
            AssetJobsTests.Box(Of RadioButton)(F, "_optRDType_0").Checked = True
            Dim Code = AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvType")
            Code.Text = CStr(No)
            Members.Invoke(Code, "OnValidating", New ComponentModel.CancelEventArgs)
            AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvTypeDesc").Text = Desc
            AssetJobsTests.Box(Of TextBox)(F, "txtRDClassCode").Text = "1"
            Assert.Contains("ثبت شد", Dialogs.Answering(Sub() AssetJobsTests.Click(F, "cmdSaveRD")))
        End Sub)
    End Sub

    ' A customer request (مدیریت درخواست های مشتری, new) on a fresh database: its type list offers the group given to the request type 1805 on 014's
    ' screens; with two goods it is saved under that group.
    <Fact>
    Public Sub RequestOfTwoGoodsIsSavedUnderTheGroupGivenToItsType()
        J.Parties()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodRDBaseTemp Where GoodCode Like N'Z94%' Delete From GRDBHeaderTemp Where DetailCode1 = 9401"))
        J.Screen(Of FrmOrderTempHeader)("مدیریت درخواست های مشتری (چاپ پیش فاکتور بدون کنترل موجودی)",
            Sub(H)
                Dialogs.Answering(Of FrmOrderTempEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(E)
                        E.DSID = "1" : E.Customer = "9401" : E.VisitorID = "9402"
                        Dim T = CType(Members.Field(E, "cmbType"), ComboBox)
                        Assert.Equal({"نقدي"}, T.Items.Cast(Of DataRowView).Select(Function(V) CStr(V("TGName"))).ToArray)
                        T.SelectedIndex = 0
                        J.Pick(J.Btn(E, "افزودن کالا"), "Z9401")
                        J.Pick(J.Btn(E, "افزودن کالا"), "Z9402")
                        Dim G = E.Controls.OfType(Of DataGridView).Single
                        G.Rows(0).Cells("Amount").Value = 3D : G.Rows(1).Cells("Amount").Value = 2D
                        Assert.Empty(Dialogs.Answering(Sub() J.Btn(E, "ثبت").PerformClick()))
                    End Sub)
            End Sub)
        Assert.Equal({"1 Z9401 3", "1 Z9402 2"}, J.Rows("Select h.TGCode, b.GoodCode, b.Amount From GRDBHeaderTemp h Join GoodRDBaseTemp b On b.TypeNo = h.TypeNo And b.FinancYear = h.FinancYear And b.RDBaseNo = h.RDBaseNo" &
                                                       " Where h.TypeNo = 1805 And h.DetailCode1 = 9401 Order By b.GoodCode"))
    End Sub

    ' A new customer (تعریف مشتریان, new): the fields grid's value header clicked, a phone typed into Tel's value cell and left with Return;
    ' the grid moves on to the next field and the customer is saved with his phone.
    <Fact>
    Public Sub ReturnInAFieldsValueCellMovesOnAndKeepsTheValue()
        FreshDbJobsTests.Classed(94, "مشتريان پخش", 2)
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From CompanyPersonIdent Where CompanyCode = 9405 Delete From A_DetailAccIdent Where DetailAccCode = 9405"))
        J.Screen(Of ZenriRia.DistributionSystem.Customer.FrmCustomerHeader)("تعریف مشتریان",
            Sub(H)
                J.Click(H, "radMenuItem2")
                Dim E = Application.OpenForms.OfType(Of FrmCustomerEntry).Single
                CType(Members.Field(E, "txtCode"), TextBox).Text = "9405" : CType(Members.Field(E, "txtName"), TextBox).Text = "مشتري تلفن"
                CType(Members.Field(E, "cmbClass"), ComboBox).SelectedValue = 94
                Dim G = E.Controls.OfType(Of DataGridView).Single
                ClickAt(G, G.GetCellDisplayRectangle(1, -1, False))
                Dim R = G.Rows.Cast(Of DataGridViewRow).Single(Function(X) CStr(X.Cells(0).Value) = "Tel").Index
                G.FirstDisplayedScrollingRowIndex = R
                ClickAt(G, G.GetCellDisplayRectangle(1, R, False))
                G.BeginEdit(True)
                G.EditingControl.Text = "021-5551"
                Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G, "ProcessDialogKey", Keys.Enter)))
                Assert.NotEqual("Tel", CStr(G.CurrentRow.Cells(0).Value))
                Assert.Empty(Dialogs.Answering(Sub() J.Btn(E, "ثبت").PerformClick()))
            End Sub)
        Assert.Equal({"9405 94 021-5551"}, J.Rows("Select a.DetailAccCode, a.DetailClass, c.Tel From A_DetailAccIdent a Join CompanyPersonIdent c On c.CompanyCode = a.DetailAccCode Where a.DetailAccCode = 9405"))
    End Sub
End Class
