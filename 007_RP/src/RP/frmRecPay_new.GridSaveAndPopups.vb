' This code writes rows of a classic C1 flex grid into a database table and drives the branch
' combo and two popup lookups on this form. SaveFG sends one INSERT per grid row, with values
' formatted by each column's data type, and stops at the first insert that fails. GetUserAccess
' builds a SQL condition that limits Branch to the codes allowed for the current user type and
' system. The branch handlers share BranchOldVal: DropDown records the value, and
' SelectedValueChanged compares against it and may restore it. Each QueryPopUp handler queries
' rows for DetailCode1 and rebuilds a grid view in a new popup container, and its KeyDown handler
' copies the focused row back into the form's editors on Enter.
Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports JMPUB.SQLLib
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports C1.Win.C1FlexGrid.Classic
Imports DevExpress.XtraPrinting
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports Telerik.WinControls.UI
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base


Namespace RP
Partial Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds Branch's value as captured when its list dropped down. While it is 0 the change
    ''' handler never asks for confirmation.
    ''' </summary>
    Dim BranchOldVal As Integer
    ''' <summary>
    ''' Holds the popup container currently attached to txtBaseNo. It is disposed and replaced on
    ''' each query that returns rows, so GridFactSOpen is hosted by only one container at a time.
    ''' </summary>
    Dim PopupContainerFacts As PopupContainerControl
    ''' <summary>
    ''' Holds the popup container currently attached to Account. It is replaced the same way as
    ''' PopupContainerFacts on each query that returns rows.
    ''' </summary>
    Dim PopupContainerAccount As PopupContainerControl


#Region "Save Data from FlexGrid   *************************************************************"
    ''' <summary>
    ''' Inserts one row into TableName for each grid row from startRow to the last. The columns are
    ''' FieldSet plus every name among f1..F25 whose cell is not blank, and the values are
    ''' FieldValue plus the formatted cells. Returns True if the grid has fewer than two rows or
    ''' every insert succeeds. Returns False at the first failed insert or runtime error, and rows
    ''' already executed are not undone here. OwnTrans is passed to ExecuteX so a caller can run all
    ''' rows in its own transaction.
    ''' </summary>
    Public Function SaveFG(ByRef TableName As String,
                           ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic,
                           Optional ByRef FieldSet As String = "",
                           Optional ByRef FieldValue As String = "",
                           Optional ByRef f1 As String = "", Optional ByRef f2 As String = "", Optional ByRef f3 As String = "", _
                           Optional ByRef F4 As String = "", Optional ByRef F5 As String = "", Optional ByRef F6 As String = "", _
                           Optional ByRef F7 As String = "", Optional ByRef F8 As String = "", Optional ByRef F9 As String = "", _
                           Optional ByRef F10 As String = "", Optional ByRef F11 As String = "", Optional ByRef F12 As String = "", _
                           Optional ByRef F13 As String = "", Optional ByRef F14 As String = "", Optional ByRef F15 As String = "", _
                           Optional ByRef startRow As Short = 1, Optional ByRef rsRestrict As String = "",
                           Optional ByRef F16 As String = "", Optional ByRef F17 As String = "",
                           Optional ByRef hiddenRowSave As Boolean = True, _
                           Optional ByRef useScndCnn As Boolean = False, _
                           Optional ByRef F18 As String = "", _
                           Optional ByRef F19 As String = "", _
                           Optional ByRef ErrLevel As Short = 0, _
                           Optional ByRef F20 As String = "", Optional ByRef F21 As String = "", Optional ByRef F22 As String = "", _
                           Optional ByRef F23 As String = "", Optional ByRef F24 As String = "", Optional ByRef F25 As String = "", _
                           Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean

        ' SqlError stays -1 unless the loop finishes, so a caller that reads it after an early
        ' exit sees -1.
        JMPUB.SQLLib.SqlError = -1
        On Error GoTo Err

        SaveFG = False
        ' Indexes 0 to 24 take f1..F25 in numeric order, even though F16..F25 are declared in a
        ' different order, so the column loop can walk them by index.
        Dim FieldNames = New String(24) {}
        FieldNames(0) = f1
        FieldNames(1) = f2
        FieldNames(2) = f3
        FieldNames(3) = F4
        FieldNames(4) = F5
        FieldNames(5) = F6
        FieldNames(6) = F7
        FieldNames(7) = F8
        FieldNames(8) = F9
        FieldNames(9) = F10
        FieldNames(10) = F11
        FieldNames(11) = F12
        FieldNames(12) = F13
        FieldNames(13) = F14
        FieldNames(14) = F15
        FieldNames(15) = F16
        FieldNames(16) = F17
        FieldNames(17) = F18
        FieldNames(18) = F19
        FieldNames(19) = F20
        FieldNames(20) = F21
        FieldNames(21) = F22
        FieldNames(22) = F23
        FieldNames(23) = F24
        FieldNames(24) = F25

        ' With the default startRow of 1, a grid with fewer than two rows has only row 0, so there
        ' is nothing to save and this counts as success.
        If VSList.Rows < 2 Then
            Return True
        End If

        Dim cmdtext As String
        Dim rwCntr, rwLng As Short
        Dim Fs, Fv As String
        Dim x As Integer
        Dim colCntr As Short

        ' rwLng is the last row index. The Short counters limit the loop to row 32767.
        rwLng = VSList.Rows - 1
        For rwCntr = startRow To rwLng
            ' A hidden row is saved only when hiddenRowSave is True. A visible row is always
            ' saved.
            If hiddenRowSave Or VSList.RowHidden(rwCntr) = False Then
                ' Fs and Fv restart from FieldSet and FieldValue on each row, so those fixed
                ' columns and values lead every INSERT.
                Fs = FieldSet
                Fv = FieldValue
                For colCntr = 0 To 24
                    ' Blank names are skipped. IsDBNull on a String argument is always False, so
                    ' only the empty-string test filters here.
                    If Not FieldNames(colCntr) = "" And Not IsDBNull(FieldNames(colCntr)) Then
                        ' A blank cell leaves its column out of both lists, so different rows can
                        ' insert different column sets. For example, if f2 is blank in row 3, that
                        ' row's INSERT names only f1 and f3.
                        If VSList.TextMatrix(rwCntr, VSList.ColIndex(FieldNames(colCntr))) = String.Empty Then
                        Else

                            Fs = Fs + IIf(Fs = "", "", " , ") + FieldNames(colCntr)
                            ' String cells have each ' doubled and are then wrapped in quotes.
                            ' Trim removes the spaces around the separator, so O'Neil becomes
                            ' 'O''Neil'.
                            If Type.GetTypeCode(VSList.ColDataType(VSList.ColIndex(FieldNames(colCntr)))) = TypeCode.String Then
                                Fv = Fv + Trim(IIf(Fv = "", "'", " , '") + IIf(IsDBNull(VSList.TextMatrix(rwCntr, VSList.ColIndex(FieldNames(colCntr)))), " ", Replace(VSList.TextMatrix(rwCntr, VSList.ColIndex(FieldNames(colCntr))), "'", "''")) + "' ")
                            Else
                                ' Date cells are written in the current culture's short date
                                ' pattern inside quotes, so the server has to accept that text
                                ' form.
                                If Type.GetTypeCode(VSList.ColDataType(VSList.ColIndex(FieldNames(colCntr)))) = TypeCode.DateTime Then
                                    Fv = Fv + Trim(IIf(Fv = "", "'", " , '") + IIf(IsDBNull(VSList.TextMatrix(rwCntr, VSList.ColIndex(FieldNames(colCntr)))), " ", String.Format("{0:d}", VSList(rwCntr, VSList.ColIndex(FieldNames(colCntr)))) + "' "))
                                Else
                                    ' Boolean cells are compared with True and written unquoted as
                                    ' 1 or 0.
                                    If Type.GetTypeCode(VSList.ColDataType(VSList.ColIndex(FieldNames(colCntr)))) = TypeCode.Boolean Then
                                        Fv = Fv + IIf(Fv = "", "", " , ") + _
                                            IIf(VSList(rwCntr, VSList.ColIndex(FieldNames(colCntr))) = True, "1", "0")
                                    Else
                                        ' Any text that Val reads as zero, including non-numeric
                                        ' text, is written as 0. Otherwise the number Val reads,
                                        ' with comma separators removed, is inserted unquoted.
                                        Fv = Fv + IIf(Fv = "", "", " , ") + _
                                            IIf(Val(VSList.TextMatrix(rwCntr, VSList.ColIndex(FieldNames(colCntr)))) = 0, "0", Trim(Str(Val(Replace(VSList.TextMatrix(rwCntr, VSList.ColIndex(FieldNames(colCntr))), ",", "")))))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next colCntr

                ' Fs and Fv keep the same order, so the nth column name lines up with the nth
                ' value.
                cmdtext = "Insert Into " & TableName & " ( " & Fs & " )  Values ( " & Fv & " ) "
                ' ErrLevel + 1 passes the nesting depth down for error reporting. A negative
                ' result ends the function while SaveFG is still False.
                x = ExecuteX(cmdtext, False, 200, False, False, ErrLevel + 1, OwnTrans)
                If x < 0 Then
                    Exit Function
                End If
            End If
        Next

        JMPUB.SQLLib.SqlError = 0
        SaveFG = True
        Exit Function

Err:
        ' Error 3265 is reported with the field name at the current colCntr. Any other error goes
        ' to CheckAdoErr first, and CheckVBErr runs only when CheckAdoErr returns False. SaveFG
        ' stays False in both cases.
        If Err.Number = 3265 Then
            PushErr(" FieldItem ( " + FieldNames(colCntr) + " ) Not Found ", ErrLevel)
        Else
            If Not CheckAdoErr(Err, ErrLevel + 1, False) Then
                CheckVBErr(ErrLevel + 1)
            End If
        End If

    End Function
    ''' <summary>
    ''' For non-developers, returns a condition "Branch In (...)". The list holds each DetailCode
    ''' whose InvCode is allowed (AllowFlag = 1) for objConnect's UserTypeCode and SystemCode, plus
    ''' the fixed codes 0 and 1. Developers get a single space. The fragment has no leading AND, so
    ''' the caller must supply the connector.
    ''' </summary>
    Private Function GetUserAccess() As String

        If Not objConnect.DeveloperFlag Then
            GetUserAccess =
                " Branch In  ( " & _
                "SELECT DISTINCT DetailCode from I_LimitInvUserType L  " & _
                 " WHERE InvCode IN  " & _
                "(select distinct InvCode from I_LimitInvUserType L " & _
                    "INNER JOIN dbo.Z_UserType ZU ON L.SysCode = ZU.SysCode And L.UserTypeCode = ZU.UserTypeCode " & _
                     "INNER JOIN  dbo.Z_UserSys zus ON L.SysCode = zus.SysCode And L.UserTypeCode = zus.UserTypeCode " & _
                    " where L.UserTypeCode =" & CStr(objConnect.UserTypeCode) & _
                    " And  L.SysCode  =" & CStr(objConnect.SystemCode) & _
                    " And L.AllowFlag = 1 )    " & _
                " And L.SysCode = " & CStr(objConnect.SystemCode) & _
                " And UserTypeCode =" & CStr(objConnect.UserTypeCode) & _
                " And  AllowFlag = 1    Union All " & _
                " select 0 As DetailCode  Union All " & _
                " select 1 As DetailCode     " & _
                ") "


        Else
            GetUserAccess = " "
        End If

    End Function
#End Region

    ''' <summary>
    ''' Opens the list as soon as the combo gets focus.
    ''' </summary>
    Private Sub Branch_Enter(sender As Object, e As System.EventArgs) Handles Branch.Enter
        Branch.DroppedDown = True
    End Sub
    Private Sub Branch_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles Branch.SelectedValueChanged
        ' The prompt appears only when Cstate is 2, a previous value was recorded and the value
        ' differs. Answering No restores BranchOldVal, which raises this event again, but the
        ' values then match, so the prompt does not repeat.
        If BranchOldVal <> Branch.SelectedValue And BranchOldVal <> 0 And Cstate = 2 Then
            If Msg("در صورت تغییر مرکز و ثبت اسناد برای مرکز جدید تغییر خواهند یافت مطمئن هستید ؟ ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Else
                Branch.SelectedValue = BranchOldVal
            End If
        End If
    End Sub
    Private Sub Branch_DropDown(sender As Object, e As System.EventArgs) Handles Branch.DropDown
        ' Records the value before the user picks, so the change handler has something to compare
        ' against.
        BranchOldVal = Branch.SelectedValue
    End Sub

    ''' <summary>
    ''' Fills txtBaseNo's popup with open invoices of the party in DetailCode1. It runs only when
    ''' txtBaseNo is visible and DetailCode1 reads as a number above 0. The source view depends on
    ''' BaseType: 3 uses GoodRDBaseV, 5 uses F_vwFactPriceRem, and any other type leaves the name
    ''' empty.
    ''' </summary>
    Private Sub txtBaseNo_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBaseNo.QueryPopUp
        If txtBaseNo.Visible And Val(DetailCode1.Text) > 0 Then
            Dim dt As DataTable
            Dim strTableName As String = ""

            txtBaseNo.UseWaitCursor = True
            Cursor = Cursors.WaitCursor
            ' The grid is unbound first, so if the query returns no rows it stays empty instead of
            ' showing the previous party's invoices.
            GridFactSOpen.DataSource = Nothing
            GridFactSOpen.MainView = Nothing

            If adcRecPayType.Current("BaseType") = 3 Then
                strTableName = "GoodRDBaseV"
            ElseIf adcRecPayType.Current("BaseType") = 5 Then
                strTableName = "F_vwFactPriceRem"
            End If

            ' Because the outer test needs DetailCode1 > 0, this branch is taken whenever control
            ' reaches here. LeavedDate is curDateN minus (FactDate + MainCredit). For example,
            ' 1000 - (900 + 30) = 70 days past the credit term. Only rows with TypeNo 12 and
            ' RemPrice above 0 are listed.
            If DetailCode1.Text.Trim <> "" Then

                strSQL = String.Format("SELECT   F.FinancYear, F.FactNo,F.MainCredit,F.StrDate,({1} - (F.FactDate + F.MainCredit) ) AS  LeavedDate,F.FactPrice,F.RemPrice
                                FROM " & strTableName & " F LEFT OUTER join A_DetailAccIdent D1 ON D1.DetailAccCode=F.DetailCode1  WHERE F.RemPrice> 0 AND F.DetailCode1 = {0}  And F.TypeNo=12   ", Val(DetailCode1.Text), curDateN)

            ElseIf txtBaseNo.Text.Trim <> "" Then
                ' Adds a filter on FactNo equal to the number read from txtBaseNo.
                strSQL = String.Format("SELECT   F.FinancYear, F.FactNo,F.MainCredit,F.StrDate,({1} - (F.FactDate + F.MainCredit)  ) AS  LeavedDate,F.FactPrice,F.RemPrice
                                FROM " & strTableName & " F LEFT OUTER join A_DetailAccIdent D1 ON D1.DetailAccCode=F.DetailCode1  WHERE F.RemPrice> 0 AND F.DetailCode1 = {0}   And F.TypeNo=12 And FactNo = {2}  ", Val(DetailCode1.Text), curDateN, Val(txtBaseNo.Text))
            Else
                Exit Sub
            End If

            dt = SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)
            If dt IsNot Nothing Then
                If dt.Rows.Count > 0 Then

                    ' The grid is detached from the old container before that container is
                    ' disposed, so GridFactSOpen survives and is moved into the new one. The old
                    ' view is disposed and replaced.
                    If PopupContainerFacts IsNot Nothing Then
                        PopupContainerFacts.Controls.Remove(GridFactSOpen)
                        txtBaseNo.Properties.PopupControl = Nothing
                        PopupContainerFacts.Dispose()
                    End If
                    If GVFactSOpen IsNot Nothing Then GVFactSOpen.Dispose()
                    GVFactSOpen = New GridView
                    PopupContainerFacts = New PopupContainerControl

                    ' Columns are defined by hand in the loop below. Each takes VisibleIndex i,
                    ' which fixes the display order.
                    GVFactSOpen.OptionsBehavior.AutoPopulateColumns = False
                    Dim gc As GridColumn
                    For i As Integer = 0 To 7
                        gc = New GridColumn()
                        Select Case i
                            Case 0
                                gc.Caption = "سال"
                                gc.FieldName = "FinancYear"
                                gc.OptionsColumn.AllowEdit = False
                            Case 1
                                gc.Caption = "ش.فاکتور"
                                gc.FieldName = "FactNo"
                                gc.OptionsColumn.AllowEdit = False
                            Case 2
                                gc.Caption = "فرجه"
                                gc.FieldName = "MainCredit"
                                gc.OptionsColumn.AllowEdit = False
                            Case 3
                                gc.Caption = "تاریخ"
                                gc.FieldName = "StrDate"
                                gc.OptionsColumn.AllowEdit = False
                            Case 4
                                gc.Caption = "تأخیر"
                                gc.FieldName = "LeavedDate"
                                gc.OptionsColumn.AllowEdit = False

                            ' The two amount columns get N0 formatting and Sum footers. The
                            ' footers show only because ShowFooter is set below.
                            Case 5
                                gc.Caption = "مبلغ"
                                gc.FieldName = "FactPrice"
                                gc.OptionsColumn.AllowEdit = False

                                gc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                                gc.DisplayFormat.FormatString = "N0"
                                gc.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() { _
                                    New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FactPrice", "{0:N0}")})
                            Case 6
                                gc.Caption = "مانده"
                                gc.FieldName = "RemPrice"
                                gc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                                gc.DisplayFormat.FormatString = "N0"
                                gc.OptionsColumn.AllowEdit = False
                                gc.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() { _
                                    New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "RemPrice", "{0:N0}")})

                        End Select
                        gc.VisibleIndex = i
                        GVFactSOpen.Columns.Add(gc)
                    Next i

                    ' MainView is set and initialized before DataSource is assigned, so the
                    ' hand-made columns bind to dt's fields by FieldName.
                    GridFactSOpen.BindingContext = New BindingContext()
                    GridFactSOpen.MainView = GVFactSOpen
                    GridFactSOpen.ForceInitialize()
                    GridFactSOpen.DataSource = dt
                    GVFactSOpen.RefreshData()
                    GVFactSOpen.BestFitColumns()
                    GVFactSOpen.OptionsBehavior.Editable = False
                    GVFactSOpen.OptionsView.ShowGroupPanel = False

                    ' The popup is at least 900 by 200 pixels, and the grid fills it.
                    PopupContainerFacts.Controls.Add(GridFactSOpen)
                    PopupContainerFacts.MinimumSize = New Size(900, 200)
                    GridFactSOpen.Dock = DockStyle.Fill

                    txtBaseNo.Properties.PopupControl = PopupContainerFacts
                    PopupContainerFacts.Dock = DockStyle.Fill

                    GVFactSOpen.OptionsView.ShowGroupPanel = False
                    GVFactSOpen.OptionsView.ShowFooter = True
                    GVFactSOpen.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
                End If
            End If
            txtBaseNo.UseWaitCursor = False
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' On Enter, the focused invoice's year, number, remaining price and LeavedDate go into
    ''' txtBaseYear, txtBaseNo, RowPrice and CreditDays, and the popup closes.
    ''' </summary>
    Private Sub GVFactSOpen_KeyDown(ByVal sender As Object, _
    ByVal e As KeyEventArgs) Handles GVFactSOpen.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBaseYear.Text = GVFactSOpen.GetFocusedRowCellValue("FinancYear")
            txtBaseNo.Text = GVFactSOpen.GetFocusedRowCellValue("FactNo")
            RowPrice.Value = GVFactSOpen.GetFocusedRowCellValue("RemPrice")
            CreditDays.Text = GVFactSOpen.GetFocusedRowCellValue("LeavedDate")
            txtBaseNo.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Fills Account's popup with account numbers stored on the company in DetailCode1. Nothing is
    ''' queried when BaseType is 0.
    ''' </summary>
    Private Sub Account_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Account.QueryPopUp
        If DetailCode1.Visible And Val(DetailCode1.Text) > 0 Then
            Dim dt As DataTable

            Account.UseWaitCursor = True
            Cursor = Cursors.WaitCursor
            GridAccount.DataSource = Nothing
            GridAccount.MainView = Nothing

            If DetailCode1.Text.Trim <> "" And adcRecPayType.Current("BaseType") <> 0 Then
                ' Concatenates several text fields of the company row, removes square brackets and
                ' splits on commas. Each distinct non-blank piece becomes one Account row. For
                ' example, "[12],[34]" in one field yields 12 and 34.
                strSQL = String.Format("select Distinct   GG.Value AS Account " & _
                                        " from CompanyPersonIdent  " & _
                                        "CROSS APPLY STRING_SPLIT(replace(replace((SELECT   Concat(C.Fax,C.Dsc1,',', C.Dsc2,',',C.Dsc7,',',C.Dsc8,',',C.Dsc3,',',C.Spec23,',',C.Spec24,',',C.Spec26) AS StrAccount From  CompanyPersonIdent C   Where C.CompanyCode = {0}),'[',''),']',''),',') AS GG   WHERE trim(value) <> '' AND  CompanyCode = {0}   ", Val(DetailCode1.Text))

            Else
                ' The cursors are reset before this early exit, since the reset at the end is
                ' skipped.
                Account.UseWaitCursor = False
                Cursor = Cursors.Default
                Exit Sub
            End If

            dt = SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)
            If dt IsNot Nothing Then
                If dt.Rows.Count > 0 Then

                    ' Same detach-then-dispose order as the invoice popup, so GridAccount is
                    ' reused.
                    If PopupContainerAccount IsNot Nothing Then
                        PopupContainerAccount.Controls.Remove(GridAccount)
                        Account.Properties.PopupControl = Nothing
                        PopupContainerAccount.Dispose()
                    End If
                    If GVAccount IsNot Nothing Then GVAccount.Dispose()
                    GVAccount = New GridView
                    PopupContainerAccount = New PopupContainerControl

                    GVAccount.OptionsBehavior.AutoPopulateColumns = False
                    Dim gc As GridColumn
                    ' A single column, Account.
                    For i As Integer = 0 To 0
                        gc = New GridColumn()
                        Select Case i
                            Case 0
                                gc.Caption = "شماره حساب"
                                gc.FieldName = "Account"
                                gc.OptionsColumn.AllowEdit = False
                        End Select
                        gc.VisibleIndex = i
                        GVAccount.Columns.Add(gc)
                    Next i

                    GridAccount.BindingContext = New BindingContext()
                    GridAccount.MainView = GVAccount
                    GridAccount.ForceInitialize()
                    GridAccount.DataSource = dt
                    GVAccount.RefreshData()
                    GVAccount.BestFitColumns()
                    GVAccount.OptionsBehavior.Editable = False
                    GVAccount.OptionsView.ShowGroupPanel = False

                    PopupContainerAccount.Controls.Add(GridAccount)
                    ' The popup is at least 300 by 200 pixels.
                    PopupContainerAccount.MinimumSize = New Size(300, 200)
                    GridAccount.Dock = DockStyle.Fill

                    Account.Properties.PopupControl = PopupContainerAccount
                    PopupContainerAccount.Dock = DockStyle.Fill

                    GVAccount.OptionsView.ShowGroupPanel = False
                    GVAccount.OptionsView.ShowFooter = True
                    GVAccount.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
                End If
            End If
            Account.UseWaitCursor = False
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' On Enter, the focused account number goes into Account and the popup closes.
    ''' </summary>
    Private Sub GVAccount_KeyDown(ByVal sender As Object, _
    ByVal e As KeyEventArgs) Handles GVAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            Account.Text = GVAccount.GetFocusedRowCellValue("Account")
            Account.ClosePopup()
        End If
    End Sub

    Private Sub ntxtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtPrice.Leave
        ' Commits the typed text to the editor's value before calcRem runs, so the calculation
        ' uses what the user just entered.
        ntxtPrice.UpdateValueWithCurrentText()
        calcRem()
    End Sub


End Class
End Namespace
