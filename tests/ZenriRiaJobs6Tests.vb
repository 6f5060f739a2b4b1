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
