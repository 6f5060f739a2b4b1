' Checks the personnel shift sheet for one warehouse. It defines two shift types, writes final
' orders for two staff whose cost centre is the warehouse's detail account, creates the warehouse,
' logs in again, then reads, edits and saves the sheet. The re-login must come after the warehouse
' is saved, because the warehouses are read at login. The grid edit must be committed before
' CmdSave, or the changed shift never reaches P_ActionShifts.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 004_Personel's jobs from the ribbon's "پرسنلي" tab (see SalaryJobsTests: codes 9954-9957).
Public Class PersonelJobs3Tests
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' The shift sheet of a warehouse whose detail account is the cost centre of two staff's final orders (class, account, orders and warehouse on
    ' their screens; the warehouses are read at login, so the user logs in again): two days listed with the staff's names, a day's shift picked
    ' from the list of its cell (clicked open, the row picked, Enter), which fills in the shift's name, start and end, and saved.
    <Fact>
    Public Sub ShiftSheetNamesTheWarehousesStaffAndSavesAChangedShift()
        OrderBases(9956)
        ' Adds the second employee 9957 and clears his order and both staff's earlier shifts. It
        ' points both files at shift template 9956, so the days left unchanged show that shift. It
        ' also drops warehouse 94, so the insert below does not clash with an earlier run.
        SQLLib.ExecuteX("Delete From P_Personel Where Pcode = 9957 Delete From P_SalaryOrderLast Where Pcode = 9957 Delete From P_ActionShifts Where PCode In (9956, 9957) " &
            "Insert Into P_Personel (Pcode, Fname, Lname, TaxType, InsurType, EmpType) Values (9957, N'سارا', N'كريمي', 0, 0, 1) Delete From P_Base Where BaseType = 21 And BaseCode In (9956, 9957) " &
            "Update P_Personel Set ShiftTemp = 9956 Where Pcode In (9956, 9957) Delete From Inventory Where InvCode = 94")
        ' Shift 9956 runs from 7 to 15 and shift 9957 from 15 to 23; index 1 picked in the cell's
        ' list below gives 9957.
        Based("شيفت", "9956", "صبح", "7", "15")
        Based("شيفت", "9957", "عصر", "15", "23")
        OnScreen("حقوق و دستمزد", "حكم قطعي", Sub(F)
                                                  ' Each final order takes detail account 9954 as its
                                                  ' cost centre, the same account given to warehouse
                                                  ' 94 below.
                                                  TypeOrder(F, "9956")
                                                  TypeOrder(F, "9957")
                                              End Sub)
        MainTests.FromRibbon("حسابداري انبار", "معرفي شعبه /انبار", Sub(F)
                                                                     Dim W = CType(F, InvAcc.frmInv)
                                                                     ' cmdIns is clicked under Dialogs.Answering, so any
                                                                     ' dialog it raises is handled instead of blocking
                                                                     ' the test.
                                                                     Dialogs.Answering(Sub() W.cmdIns.PerformClick())
                                                                     W.InvCode.Text = "94"
                                                                     W.InvName.Text = "انبار اداري"
                                                                     W.DetailCode.Text = "9954"
                                                                     W.txtSharePer.Text = "0"
                                                                     W.CmbInvClass.SelectedIndex = 0
                                                                     ' The save must show no message at all.
                                                                     Assert.Empty(Dialogs.Answering(Sub() W.cmdSave.PerformClick()))
                                                                 End Sub)
        Ui.Run(Sub()
                   ' Closing the connection and logging in again makes the login read warehouse 94
                   ' along with the others.
                   Pub1.MyCn.Close()
                   TestDb.LoggedIn()
               End Sub)
        Dim Shown As String() = Nothing
        Dim Texts = OnScreen("پرسنلي", "مدیریت شیفت پرسنل", Sub(F)
                                                             Box(F, "TxtFdate").Text = "1405/02/01"
                                                             Box(F, "TxtTdate").Text = "1405/02/02"
                                                             Click(F, "CmdRet")
                                                             Dim GV = CType(Members.Field(F, "_GV"), DevExpress.XtraGrid.Views.Grid.GridView)
                                                             ' Only rows of warehouse 94 are kept. Two staff
                                                             ' times two days gives 4 rows, in code and then date
                                                             ' order, so Rows.Last is 9957's second day.
                                                             Dim Rows = Enumerable.Range(0, GV.RowCount).Where(Function(R) GV.GetRowCellDisplayText(R, "InvCode") = "94").ToArray
                                                             Shown = Rows.Select(Function(R) GV.GetRowCellDisplayText(R, "PCode") & " " & GV.GetRowCellDisplayText(R, "Family") & " " & GV.GetRowCellDisplayText(R, "ActionDateStr")).ToArray
                                                             Dim T = CType(Members.Field(F, "_Grid"), Control).Controls.OfType(Of DataGridView).First
                                                             Dim K = T.Columns.Cast(Of DataGridViewColumn).Single(Function(C) C.HeaderText = "شیفت").Index
                                                             ' The cell is clicked twice to open its editor;
                                                             ' GV.ActiveEditor is then that cell's editor, whose
                                                             ' first child control is the drop-down list.
                                                             InvSaleJobs6Tests.Clicked(T, Rows.Last, K)
                                                             InvSaleJobs6Tests.Clicked(T, Rows.Last, K)
                                                             Dim Ed As Control = GV.ActiveEditor
                                                             Dim List = CType(Ed.Controls(0), ComboBox)
                                                             List.SelectedIndex = 1
                                                             ' Setting SelectedIndex in code does not raise
                                                             ' SelectionChangeCommitted, which WinForms raises
                                                             ' only on a user's pick, so the event is raised by
                                                             ' hand. Enter then closes the editor and fills in
                                                             ' the shift's name, start and end.
                                                             Members.Invoke(List, "OnSelectionChangeCommitted", EventArgs.Empty)
                                                             Members.Invoke(Ed, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                             ' Records the edited row's shift columns; the
                                                             ' expected line is 9957, its name, 15 and 23.
                                                             Shown = Shown.Append(String.Join(" ", {"ShiftTemp", "ShiftDesc", "MinVal", "MaxVal"}.Select(Function(C) GV.GetRowCellDisplayText(Rows.Last, C)))).ToArray
                                                             Click(F, "CmdSave")
                                                         End Sub)
        Assert.Equal({"9956 رضا نوري 1405/02/01", "9956 رضا نوري 1405/02/02", "9957 سارا كريمي 1405/02/01", "9957 سارا كريمي 1405/02/02", "9957 عصر 15 23"}, Shown)
        Assert.Contains(".ثبت انجام شد", Texts)
        ' Only 9957's second day changed; the other three rows keep template 9956 from the files.
        Assert.Equal({"9956 1405/02/01 9956 صبح 7 15", "9956 1405/02/02 9956 صبح 7 15", "9957 1405/02/01 9956 صبح 7 15", "9957 1405/02/02 9957 عصر 15 23"},
                     Lines("Select PCode, ActionDateStr, ShiftTemp, ShiftDesc, MinVal, MaxVal From P_ActionShifts Where InvCode = 94 Order By PCode, ActionDate"))
    End Sub
End Class
