' Maintains cheque-book series (ChequeSerials rows) in the grid fgList, and shows the cheques
' recorded against the selected series in fglistDetail. The load handler and Recovery_Form fill
' fgList through ReportFG_ThisForm and tag each row 'NOEDIT' in a hidden flag column. The New and
' Delete buttons, the Insert key and AfterEdit then change that flag. Save_Form reads the flags in
' three passes: it blocks changes to series whose numbers already appear in RecPay, validates
' rows, then writes each changed row in its own transaction and reloads. Changing rows calls
' FillDetail, which lists the series' cheques and marks numbering gaps in red.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1Command
Imports JMPUB
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports C1.Win.C1Input
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports System

Namespace RP
Friend Class frmCheqDefMain
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Column positions in fgList. The loaders fill cells by each grid column's Name, not by these
	''' numbers, so the constants must stay in step with the grid's column order. Several handlers
	''' use the bare numbers (1, 3, 4, 5, 6, 7, 8, 10, 11) instead of these names.
	''' </summary>
	Const clRowId As Short = 0
	Const clCheqStatus As Short = 1
	Const clDetailName2 As Short = 2
	Const clPCount As Short = 3
	Const clPrice As Short = 4
	Const clCheqNo As Short = 5
    Const clBeginingAccount As Short = 6
    Const clEndingAccount As Short = 7
	Const clRepPath As Short = 8
    Const clPictureCheq As Short = 9
    Const clDetailCode2 As Short = 10
    Const clDevID As Short = 11
    ''' <summary>
    ''' Holds the database key. It is empty for rows not yet saved, and Save_Form uses that
    ''' emptiness to choose INSERT over UPDATE and to drop deleted rows that never reached the
    ''' database.
    ''' </summary>
    Const clCheqID As Short = 12
    ''' <summary>
    ''' Row state: 'NOEDIT' comes from the load query, and ADD, EDIT or DELETE is set by the UI.
    ''' Save_Form branches only on this value plus whether clCheqID is empty.
    ''' </summary>
    Const clFlag As Short = 13


    ''' <summary>
    ''' Command1 is a control array whose index picks the action: 0 closes, 1 saves, 2 reloads and
    ''' discards grid changes, 3 adds a row, 4 marks the current row deleted.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim Index As Short = Command1.GetIndex(eventSender)
        Select Case Index
            Case 0
                Me.Close()
            Case 1
                Call Save_Form()
            Case 2
                Call Recovery_Form()
            Case 3
                ' The new row is flagged ADD, with status ticked, opening date set to curDate and
                ' DevID set to 5. Save_Form also substitutes 5 for a negative DevID.
                fgList.Rows = fgList.Rows + 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
                fgList.Item(fgList.Row, 1) = True
                fgList.Item(fgList.Row, 6) = curDate
                fgList.Item(fgList.Row, 11) = 5
                fgList.Refresh()
            Case 4
                ' Nothing is removed here: the row is only hidden and flagged. The delete runs on
                ' save, and a reload before then brings the row back.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, clFlag) = "DELETE"
        End Select
    End Sub
    ''' <summary>
    ''' Save_Form runs three passes over the grid: a usage check against RecPay, field validation,
    ''' then per-row writes. Any stop in the first two passes leaves the database untouched.
    ''' </summary>
    Private Sub Save_Form()
        On Error GoTo error_Renamed
        Dim SetBilCaption As Boolean
        Dim i As Integer
        Dim SQL As String
        Dim strMessage As String
        Dim MyTansactionName As SqlClient.SqlTransaction
        Dim Identity As Integer
        Dim YnDig As MsgBoxResult
        Dim YnCurr As MsgBoxResult
        Dim reason As String
        Dim Status1 As DataTable
        Dim Query As String
        Dim Transaction As IDbTransaction

        ' For saved rows being deleted or edited, this looks for RecPay cheques of the same bank
        ' detail code inside the series range. For example, CheqNo 1000 with PCount 50 gives
        ' BETWEEN 1000 AND 1000 + 50 - 1, which is 1049. If SqlNumber gets an unparseable value it
        ' emits NULL, and the BETWEEN then matches nothing.
        For i = 1 To fgList.Rows - 1
            ' VB's And binds tighter than Or, so this reads as (DELETE and saved) or (EDIT and
            ' saved).
            If fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) <> "" Or (fgList.TextMatrix(i, clFlag) = "EDIT" And fgList.TextMatrix(i, clCheqID) <> "") Then

                Query = "SELECT R.CheqNo," & "( ' شماره ' + STR(R.ReceiveNo) + ' در سال ' + FinancYear + ' سررسیدچک ' + StrCheqDate" & ") AS RecieveS  " & _
                " FROM dbo.ChequeSerials CS INNER JOIN dbo.RecPay R ON  CS.DetailCode2 = R.DetailCode2 AND CS.DevID = R.DevID WHERE  (R.CheqNo BETWEEN " & SqlNumber(fgList.Item(i, 5)) & " AND " & SqlNumber(fgList.Item(i, 5)) & " + " & SqlNumber(fgList.Item(i, 3)) & " - 1)   AND CS.DetailCode2 =" & SqlNumber(fgList.Item(i, 10))
                Transaction = Nothing
                Status1 = SQLLib.SelectX(Query, Transaction, "CS.CheqNo")
                If (Status1.Rows().Count() > 0) Then
                    reason = ""
                    reason = reason & " حذف یا اصلاح دسته چک فوق به علت ثبت چک های ذیل و استفاده آنها امکان پذیر نمی باشد"
                    ' Hands frmOrderTest.Outcal a caption, the reason text and a query that lists
                    ' the blocking cheques as pcode/PName.
                    Dim frmOrder As New frmOrderTest
                    frmOrder.Outcal(4, "", "", "چک های ثبت شده دسته چک", reason, _
                    "SELECT R.CheqNo as pcode," & "( ' شماره ' + STR(R.ReceiveNo) + ' در سال ' + FinancYear + ' سررسیدچک ' + StrCheqDate" & ") AS PName  " & _
          " FROM dbo.ChequeSerials CS INNER JOIN dbo.RecPay R ON  CS.DetailCode2 = R.DetailCode2 AND CS.DevID = R.DevID WHERE  (R.CheqNo BETWEEN " & SqlNumber(fgList.Item(i, 5)) & " AND " & SqlNumber(fgList.Item(i, 5)) & " + " & SqlNumber(fgList.Item(i, 3)) & " - 1)  AND CS.DetailCode2 =" & SqlNumber(fgList.Item(i, 10)))
                    ' The reload discards pending changes on every row, not only the blocked one,
                    ' and the save stops before any write.
                    Call Recovery_Form()
                    Exit Sub
                End If
            End If

        Next
        ' Every row is checked first, including unchanged ones, but not new rows deleted before
        ' saving; each row then commits in its own transaction in the second loop.
        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) = "" Then Continue For
            ' Each check stops at the first failing row, shows a message, selects the offending
            ' cell and opens its editor. The bank code in column 10 is filled only by
            ' CuttingDetail when a combo item is picked.
            If Not IsInt(fgList.Item(i, 10)) Then
                strMessage = "بانک صحیح واردگردد"
                Call Msg(strMessage, MsgBoxStyle.OkOnly)
                fgList.Row = i
                fgList.Col = 2
                fgList.EditCell()
                Exit Sub
            End If
            ' The cheque count and the first cheque number must be nonzero integers. The price in
            ' column 4 only has to be an integer.
            If Not IsInt(fgList.Item(i, 3)) OrElse fgList.Item(i, 3) = 0 Then
                strMessage = "تعداد چک دسته چک صحیح واردگردد"

                Call Msg(strMessage, MsgBoxStyle.OkOnly)
                fgList.Row = i
                fgList.Col = 3
                fgList.EditCell()
                Exit Sub
            End If
            If Not IsInt(fgList.Item(i, 4)) Then
                strMessage = "مبلغ موجودی صحیح واردگردد"
                Call Msg(strMessage, MsgBoxStyle.OkOnly)
                fgList.Row = i
                fgList.Col = 4
                fgList.EditCell()
                Exit Sub
            End If
            If Not IsInt(fgList.Item(i, 5)) OrElse fgList.Item(i, 5) = 0 Then
                strMessage = "شماره اولین چک صحیح واردگردد"
                Call Msg(strMessage, MsgBoxStyle.OkOnly)
                fgList.Row = i
                fgList.Col = 5
                fgList.EditCell()
                Exit Sub
            End If
            ' DtoN turns the date text into a number, and a negative result means the text did not
            ' parse. The opening date is required.
            If DtoN(fgList.Item(i, 6)) < 0 Then
                strMessage = " تاریخ افتتاح حساب صحیح وارد گردد"
                Call Msg(strMessage, MsgBoxStyle.OkOnly)
                fgList.Row = i
                fgList.Col = 6
                fgList.EditCell()
                Exit Sub
            End If
            ' The closing date may be empty or the blank mask "    /  /  ". Only other text that
            ' fails to parse is rejected.
            If (DtoN(fgList.Item(i, 7)) < 0 And fgList.Item(i, 7) <> "    /  /  ") And (Trim(fgList.Item(i, 7)) <> "") Then
                strMessage = "تاریخ بستن حساب صحیح وارد گردد"
                Call Msg(strMessage, MsgBoxStyle.OkOnly)
                fgList.Row = i
                fgList.Col = 7
                fgList.EditCell()
                Exit Sub
            End If
        Next
        ' Each changed row commits on its own. If a later row fails, earlier rows stay committed,
        ' and the error path does not reload the grid.
        For i = 1 To fgList.Rows - 1

            SetBilCaption = True

            If fgList.TextMatrix(i, clFlag) = "NOEDIT" Then
                GoTo NxRow


            ElseIf (fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) = "") Then
                GoTo NxRow
            ElseIf fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) <> "" Then

                ' The delete keys only on CheqID. The first pass has already confirmed that no
                ' RecPay cheque uses this range.
                SQL = "DELETE From ChequeSerials Where CheqID=" & SqlNumber(fgList.TextMatrix(i, clCheqID))
                MyTansactionName = Pub1.MyCn.BeginTransaction

                ' A negative ExecuteX result is treated as failure: the transaction rolls back and
                ' control jumps to the error block.
                Identity = SQLLib.ExecuteX(SQL, False, , , True, , MyTansactionName)
                If Identity < 0 Then
                    MyTansactionName.Rollback()
                    GoTo error_Renamed
                Else
                    MyTansactionName.Commit()
                End If


            ElseIf fgList.TextMatrix(i, clFlag) = "EDIT" And fgList.TextMatrix(i, clCheqID) <> "" Then

                ' Rewrites the whole row from the grid, storing dates as DtoN numbers and doubling
                ' quotes in RepPath. PictureCheq is always set to NULL. EndingAccount is written
                ' only when the closing date parses, so clearing it leaves the stored value
                ' unchanged.
                SQL = "UPDATE dbo.ChequeSerials SET BeginingAccount =" & DateConvert.DtoN(fgList.Item(i, 6)) & ",CheqNo=" & SqlNumber(fgList.Item(i, 5)) & _
                       ",CheqStatus=" & IIf(fgList.Item(i, 1), 1, 0) & _
                       ",DetailCode2=" & SqlNumber(fgList.Item(i, 10)) & _
                       ",DevID=" & IIf(fgList.Item(i, 11) < 0, "5", SqlNumber(fgList.Item(i, 11))) & _
                        IIf(DateConvert.DtoN(fgList.Item(i, 7)) < 0 Or fgList.Item(i, 7) = "    /  /  ", "", ",EndingAccount =" & DateConvert.DtoN(fgList.Item(i, 7))) & _
                       ",PCount=" & SqlNumber(fgList.Item(i, 3)) & _
                       ",PictureCheq=NULL,Price=" & SqlNumber(fgList.Item(i, 4)) & _
                       ",RepPath='" & Replace(fgList.Item(i, 8) & "", "'", "''") & "'" & _
                      " WHERE CheqID=" & SqlNumber(fgList.TextMatrix(i, clCheqID))

                MyTansactionName = Pub1.MyCn.BeginTransaction
                Identity = SQLLib.ExecuteX(SQL, , , , True, , MyTansactionName)
                If Identity < 0 Then
                    MyTansactionName.Rollback()
                    GoTo error_Renamed
                Else
                    MyTansactionName.Commit()
                End If

            ElseIf (fgList.TextMatrix(i, clFlag) = "EDIT" Or fgList.TextMatrix(i, clFlag) = "ADD") And fgList.TextMatrix(i, clCheqID) = "" Then

                ' Covers ADD rows, and also EDIT rows without a key, such as rows added with
                ' Insert and then edited. The EndingAccount column name and its value are added or
                ' left out by the same test, so the column and value lists stay aligned.
                SQL = "INSERT INTO ChequeSerials ( BeginingAccount, CheqNo, CheqStatus, DetailCode2, DevID " & IIf(DtoN(fgList.Item(i, 7)) < 0 Or fgList.Item(i, 7) = "    /  /  ", "", ",EndingAccount ") & ", PCount, PictureCheq, Price, RepPath) Values(" & _
                          DtoN(fgList.Item(i, 6)) & " ," & _
                          SqlNumber(fgList.Item(i, 5)) & " ," & _
                          IIf(fgList.Item(i, 1), 1, 0) & " ," & _
                          SqlNumber(fgList.Item(i, 10)) & " ," & _
                          IIf(fgList.Item(i, 11) < 0, "5", SqlNumber(fgList.Item(i, 11))) & _
                       IIf(DateConvert.DtoN(fgList.Item(i, 7)) < 0 Or fgList.Item(i, 7) = "    /  /  ", "", "," & DateConvert.DtoN(fgList.Item(i, 7))) & " ," & _
                          SqlNumber(fgList.Item(i, 3)) & " ," & _
                          "null," & _
                          SqlNumber(fgList.Item(i, 4)) & " ," & _
                          "'" & Replace(fgList.Item(i, 8) & "", "'", "''") & "')"

                MyTansactionName = Pub1.MyCn.BeginTransaction
                Identity = SQLLib.ExecuteX(SQL, , , , True, , MyTansactionName)
                If Identity < 0 Then
                    MyTansactionName.Rollback()
                    GoTo error_Renamed
                Else
                    MyTansactionName.Commit()
                End If

            Else
                ' Rows with any other flag are skipped, including Insert-key rows that were never
                ' edited and so have an empty flag.
                GoTo NxRow
            End If
NxRow:
        Next
        ' The reload gives new rows their CheqID and resets every flag to NOEDIT, so a second save
        ' does not repeat the writes.
        Recovery_Form()
        Exit Sub
' Pushes an ADO or VB error description, then a generic failure, and shows the queued errors. The
' grid keeps its flags and edits.
error_Renamed:
        Dim LastErr As Short

        If Not CheckAdoErr(Err, LastErr) Then
            If Not CheckVBErr(LastErr) Then
                Call PushErr("CmdSave: Unknown Error! ", LastErr)
            End If
        End If
        Call PushErr("CmdSave: Can't Complete The Operations!", LastErr)
        Call DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears fgList down to its header row, locks editing again and refills it with the same query
    ''' used at load.
    ''' </summary>
    Private Sub Recovery_Form()
        fgList.Rows = 1
        fgList.AllowEditing = False
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ' The query aliases match the grid column names. dbo.NtoD turns the stored numeric dates
        ' back into text for the grid, and the constant 'NOEDIT' seeds the flag column.
        ReportFG_ThisForm("SELECT CheqID,CheqNo,CheqStatus,DetailCode2,DevID,PCount,PictureCheq,Price,RepPath,D.DetailAccDesc AS DetailName2 ,dbo.NtoD(BeginingAccount) AS BeginingAccount ,dbo.NtoD(EndingAccount) AS EndingAccount  ,'NOEDIT' as Flag FROM dbo.ChequeSerials CS LEFT OUTER JOIN dbo.A_DetailAccIdent D ON CS.DetailCode2 = D.DetailAccCode  ", fgList, "", False, False, False, -1, 1)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

    End Sub
    ''' <summary>
    ''' Any edit marks the row EDIT, even a row flagged ADD. Save_Form's insert branch accepts EDIT
    ''' with an empty key, so such a row is still inserted.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        fgList.TextMatrix(e.Row, clFlag) = "EDIT"
        ' In the bank-name column, the picked "code●name" text is split into the visible name and
        ' the hidden code.
        If e.Col = clDetailName2 Then
            Call CuttingDetail(e.Row, e.Col, Trim(fgList.Item(e.Row, e.Col)))
        End If
    End Sub
    ''' <summary>
    ''' Enter is passed to MoveHandle everywhere except the bank column, where the combo handles the
    ''' key itself.
    ''' </summary>
    Private Sub frmGoodInOut_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case fgList.Col
            Case clDetailName2
            Case Else
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.Return
                        KeyCode = eventArgs.KeyCode
                        Shift = eventArgs.KeyData \ &H10000
                        Call MoveHandle(KeyCode)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Entering the bank column rebuilds its combo list from the database each time. A change of
    ''' row reloads the detail grid for the new row.
    ''' </summary>
    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        If e.NewRange.IsValid And e.OldRange.IsValid Then
            Dim ObjectName As Object
            If e.NewRange.c1 = clDetailName2 Then
                Call buildDetailCombo()
            End If
            If e.OldRange.r1 <> e.NewRange.r1 Then
                If e.NewRange.IsValid Then
                    Call FillDetail(e.NewRange.r1)
                End If
            End If

        End If


    End Sub
    
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
    End Sub
    
    Private Sub fgList_ComboCloseUp(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.ComboCloseUp
        ' Closing the combo acts like pressing Enter, moving on through MoveHandle.
        Dim KeyCode As Short = CShort(Keys.Enter)
        Call MoveHandle(KeyCode)

    End Sub
    Private Sub fgList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.GotFocus
        ' AfterRowColChange reloads details only when the row changes, so the first row's details
        ' are loaded here when the grid gains focus.
        If fgList.Row = 1 Then
            FillDetail(1)
        End If
    End Sub
    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Unlike the New button, a row added with Insert gets no flag. Save skips it until an edit
        ' marks it EDIT.
        If KeyCode = System.Windows.Forms.Keys.Insert Then
            fgList.Rows = fgList.Rows + 1
            fgList.TopRow = fgList.Rows - 1
            fgList.Row = fgList.Rows - 1
            fgList.Item(fgList.Row, 1) = True
            fgList.Item(fgList.Row, 6) = curDate
            fgList.Item(fgList.Row, 11) = 5
        End If
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            KeyCode = e.KeyCode
            Shift = e.KeyData \ &H10000
            Call MoveHandle(KeyCode)
        End If

    End Sub
    Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit
    End Sub
    ''' <summary>
    ''' Centres the form, loads the series list, hides the technical columns (DevID, flag, key and
    ''' bank code), and leaves editing off until cmdMod is clicked.
    ''' </summary>
    Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CntFrm(Me)

        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ReportFG_ThisForm("SELECT CheqID,CheqNo,CheqStatus,DetailCode2,DevID,PCount,PictureCheq,Price,RepPath,D.DetailAccDesc AS DetailName2 ,dbo.NtoD(BeginingAccount)AS BeginingAccount ,dbo.NtoD(EndingAccount)AS EndingAccount  ,'NOEDIT' as Flag FROM dbo.ChequeSerials CS LEFT OUTER JOIN dbo.A_DetailAccIdent D ON CS.DetailCode2 = D.DetailAccCode ", fgList, "", False, False, False, -1, 1)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

        fgList.ColHidden(clDevID) = True
        fgList.ColHidden(clFlag) = True
        fgList.ColHidden(clCheqID) = True
        fgList.ColHidden(clDetailCode2) = True

        fgList.AllowEditing = False



    End Sub
   
    Private Sub fgList_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.SetupEditor
        If e.Col = clDetailName2 Then
            If TypeOf fgList.Editor Is ComboBox Then
                Dim EditBox As ComboBox = CType(fgList.Editor, ComboBox)
                EditBox.FlatStyle = FlatStyle.Flat
                EditBox.DropDownWidth = 400
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills VSList from a query by matching each grid column's Name to the same-named result
    ''' field. Blank-named columns are skipped and a column named RowId gets the row number. Append
    ''' keeps the existing rows, and Cluase is added as a WHERE clause. This version also colours
    ''' rows to show breaks in cheque numbering.
    ''' </summary>
    Private Function ReportFGDetail_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean


        On Error GoTo RepErr

        ReportFGDetail_ThisForm = False
        Dim DestinationIndex As Short
        Dim LocalStr As String
        Dim DataRow As DataRow
        Dim CheckFieldExist As Boolean
        Dim saveCnn As System.Data.SqlClient.SqlConnection
        Dim TempCnn As System.Data.SqlClient.SqlConnection
        Dim New_Row As Integer
        Dim DatasetIndex As Integer

        Dim RptView As DataTable

        'Initializing Section

        If Not Append Then
            DestinationIndex = 0
        Else
            DestinationIndex = VSList.Rows - 1
        End If

        'Report View Creation
        If TableNameFlag = True Then
            LocalStr = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            LocalStr = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If UseSecondCnn Then

            RptView = SQLLib.SelectX(LocalStr, , , , , , True)

        Else

            RptView = SQLLib.SelectX(LocalStr, , , , , , False, False)
        End If

        'Report Generation
        VSList.Rows = RptView.Rows.Count + DestinationIndex + 1

        ' Data rows start after the fixed header row. When appending, they start after the rows
        ' already there.
        New_Row = 1 + DestinationIndex
        For Each DataRow In RptView.Rows
            For DatasetIndex = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection.Item(DatasetIndex).Name) <> "" Then
                    If Trim(VSList.ColumnCollection.Item(DatasetIndex).Name) = "RowId" Then
                        VSList.Item(New_Row, DatasetIndex) = New_Row
                    Else
                        If Not IsDBNull(DataRow.Item(Trim(VSList.ColumnCollection.Item(DatasetIndex).Name))) Then
                            LocalStr = Trim(DataRow.Item(Trim(VSList.ColumnCollection.Item(DatasetIndex).Name)))
                            VSList.Cell(CellPropertySettings.flexcpText, New_Row, DatasetIndex, New_Row, DatasetIndex) = LocalStr
                        Else
                            VSList.Cell(CellPropertySettings.flexcpText, New_Row, DatasetIndex, New_Row, DatasetIndex) = ""
                        End If
                    End If
                End If
            Next


            ' The first detail row is red unless its column-1 value equals the series' first
            ' cheque number. Each later row is red unless it is exactly one more than the row
            ' above. For example, with a series starting at 1000 and detail rows 1000, 1001 and
            ' 1003, only 1003 turns red. Columns 2 through Cols-2 are coloured.
            If New_Row = 1 Then
                If Not VSList.ValueMatrix(1, 1) = fgList.ValueMatrix(fgList.Row, clCheqNo) Then
                    VSList.Cell(CellPropertySettings.flexcpForeColor, New_Row, 2, New_Row, VSList.Cols - 2) = System.Drawing.Color.Red
                Else
                    VSList.Cell(CellPropertySettings.flexcpForeColor, New_Row, 2, New_Row, VSList.Cols - 2) = System.Drawing.Color.Black
                End If
            Else
                If Not VSList.ValueMatrix(New_Row, 1) = VSList.ValueMatrix(New_Row - 1, 1) + 1 Then
                    VSList.Cell(CellPropertySettings.flexcpForeColor, New_Row, 2, New_Row, VSList.Cols - 2) = System.Drawing.Color.Red
                Else
                    VSList.Cell(CellPropertySettings.flexcpForeColor, New_Row, 2, New_Row, VSList.Cols - 2) = System.Drawing.Color.Black
                End If
            End If

            New_Row = New_Row + 1
        Next
        DataRow = Nothing
        RptView.Dispose()
        ' Trims the grid to the rows actually filled.
        VSList.Rows = New_Row

        ReportFGDetail_ThisForm = True

        Exit Function

' The function returns False here. With ErrLevel above 0, the error is queued along with the name
' of the column being filled, which is where a result missing a grid field shows up. Otherwise a
' message box shows the error.
RepErr:
        If ErrLevel > 0 Then
            Dim LastErr As Short
            If Not CheckAdoErr(Err, ErrLevel) Then
                If Not CheckVBErr(ErrLevel) Then
                    Call PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            Call PushErr("Field ( " & Trim(VSList.ColKey(DatasetIndex)) & " ) not Found ", ErrLevel)
        Else
            Dim pMessage As String
            pMessage = Err.Description
            Call Msg(pMessage, MsgBoxStyle.OkOnly)
            Err.Description = pMessage
        End If
    End Function
    ''' <summary>
    ''' Same name-matched fill as ReportFGDetail_ThisForm, without the gap colouring. Both the load
    ''' handler and Recovery_Form use it for fgList.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean


        On Error GoTo RepErr

        ReportFG_ThisForm = False
        Dim DestinationIndex As Short
        Dim LocalStr As String
        Dim DataRow As DataRow
        Dim CheckFieldExist As Boolean
        Dim saveCnn As System.Data.SqlClient.SqlConnection
        Dim TempCnn As System.Data.SqlClient.SqlConnection
        Dim New_Row As Integer
        Dim DatasetIndex As Integer

        Dim RptView As DataTable

        'Initializing Section

        If Not Append Then
            DestinationIndex = 0
        Else
            DestinationIndex = VSList.Rows - 1
        End If

        'Report View Creation
        If TableNameFlag = True Then
            LocalStr = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            LocalStr = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If UseSecondCnn Then

            RptView = SQLLib.SelectX(LocalStr, , , , , , True)

        Else

            RptView = SQLLib.SelectX(LocalStr, , , , , , False, False)
        End If

        'Report Generation
        VSList.Rows = RptView.Rows.Count + DestinationIndex + 1

        New_Row = 1 + DestinationIndex
        For Each DataRow In RptView.Rows
            For DatasetIndex = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection.Item(DatasetIndex).Name) <> "" Then
                    If Trim(VSList.ColumnCollection.Item(DatasetIndex).Name) = "RowId" Then
                        VSList.Item(New_Row, DatasetIndex) = New_Row
                    Else
                        If Not IsDBNull(DataRow.Item(Trim(VSList.ColumnCollection.Item(DatasetIndex).Name))) Then
                            LocalStr = Trim(DataRow.Item(Trim(VSList.ColumnCollection.Item(DatasetIndex).Name)))
                            VSList.Cell(CellPropertySettings.flexcpText, New_Row, DatasetIndex, New_Row, DatasetIndex) = LocalStr
                        Else
                            VSList.Cell(CellPropertySettings.flexcpText, New_Row, DatasetIndex, New_Row, DatasetIndex) = ""
                        End If
                    End If
                End If
            Next

            New_Row = New_Row + 1
        Next
        DataRow = Nothing
        RptView.Dispose()
        VSList.Rows = New_Row

        ReportFG_ThisForm = True

        Exit Function

RepErr:
        If ErrLevel > 0 Then
            Dim LastErr As Short
            If Not CheckAdoErr(Err, ErrLevel) Then
                If Not CheckVBErr(ErrLevel) Then
                    Call PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            Call PushErr("Field ( " & Trim(VSList.ColKey(DatasetIndex)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
    End Function
    
    
    ''' <summary>
    ''' Lists detail accounts of DetailClass 26 as items of the form "code●name" for the bank-name
    ''' column. If the query returns no rows, the combo list stays empty.
    ''' </summary>
    Public Sub buildDetailCombo()

        Dim Status As DataTable
        Dim Combo As String
        Combo = ""

        fgList.ColComboList(clDetailName2) = ""
        Status = SQLLib.SelectX("SELECT DetailAccCode AS DetailCode2,DetailAccDesc AS DetailName2 FROM dbo.A_DetailAccIdent WHERE DetailClass =26")
        If Status.Rows.Count > 0 Then
            For Each DataRow As DataRow In Status.Rows
                ' The ● separator is what CuttingDetail splits on to recover the code.
                Combo = Combo & "|" & DataRow("DetailCode2") & "●" & DataRow("DetailName2")

            Next
            fgList.ColComboList(clDetailName2) = Combo
            Status.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Stores the name and the code of a chosen "code●name" entry in their own columns. Blank text
    ''' clears both.
    ''' </summary>
    Public Sub CuttingDetail(ByRef Row_ As Integer, ByRef Col_ As Integer, ByRef BatchString_ As String)
        On Error GoTo NxRow
        With fgList
            Dim MsgText As String
            Dim Result() As String
            Dim i As Short


            If Trim(BatchString_) = "" Then
                .TextMatrix(Row_, clDetailName2) = ""
                .TextMatrix(Row_, clDetailCode2) = ""

            Else
                ' Combo items are "code●name". Text without ● clears the code, then makes Result(1)
                ' raise, and On Error jumps to the end, leaving the typed text in place; save asks
                ' for the bank again.
                Result = Split(BatchString_, "●")
                If UBound(Result) < 1 Then .TextMatrix(Row_, clDetailCode2) = ""
                If Not Result(1) Is Nothing Then
                    .TextMatrix(Row_, clDetailName2) = Result(1)
                End If
                If Not Result(0) Is Nothing Then
                    .TextMatrix(Row_, clDetailCode2) = Trim(Result(0))
                End If

            End If
        End With
NxRow:
    End Sub
    ''' <summary>
    ''' Lists the RecPay cheques whose numbers fall in the selected series range for its bank code.
    ''' For example, CheqNo 500 with PCount 25 covers 500 to 524. The ORDER BY CheqNo is needed for
    ''' the gap colouring in ReportFGDetail_ThisForm.
    ''' </summary>
    Public Sub FillDetail(ByVal Row_ As Integer)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ReportFGDetail_ThisForm("SELECT DISTINCT FinancYear,CheqNo,RPCode,ReceiveNo,ReceiveDate,price,lastStatusName,Description,RPPerson,TempDocNo,MaliatPrice FROM dbo.RecPayV WHERE   (CheqNo BETWEEN " & SqlNumber(fgList.Item(Row_, clCheqNo)) & " AND " & SqlNumber(fgList.Item(Row_, clCheqNo)) & " + " & (fgList.Item(Row_, clPCount) - 1) & ")  AND DetailCode2 =" & SqlNumber(fgList.Item(Row_, clDetailCode2)) & " ORDER BY CheqNo ", fglistDetail, "", False, False, False, -1, 1)

        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
    End Sub

    ''' <summary>
    ''' Parses with the current culture and writes invariant digits, so a culture's group or decimal
    ''' marks never reach the SQL text. Anything that fails to parse becomes the literal NULL, which
    ''' makes comparisons in the built queries match nothing.
    ''' </summary>
    Private Function SqlNumber(ByVal Value As Object) As String
        Dim Number As Decimal
        If Decimal.TryParse(Trim(Convert.ToString(Value)), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, Number) Then
            Return Number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Editing stays on until Recovery_Form turns it off again after a reload or a save.
    ''' </summary>
    Private Sub cmdMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMod.Click
        fgList.AllowEditing = True
    End Sub

    ''' <summary>
    ''' Exports the detail grid, not the series list, to an .xlsx file that includes the fixed
    ''' header cells.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        On Error GoTo error_Renamed
        Dim LastErr As Integer
        Dim Dig As SaveFileDialog = New SaveFileDialog()
        Dim SaveFileName As String = ""
        ' Resume Next replaces the earlier handler, so errors from SaveExcel are caught only by
        ' the Err.Number test that follows it.
        On Error Resume Next
        Dig.Filter = "Excel files (*.xlsx)|*.xlsx"
        Dig.Title = "ذخیره فایل اکسل"
        Dig.DefaultExt = "xlsx"
        Dig.OverwritePrompt = True
        Dig.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dig.RestoreDirectory = True
        If Dig.ShowDialog() = DialogResult.OK Then
            SaveFileName = Dig.FileName
            fglistDetail.SaveExcel(SaveFileName, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.OpenXml)
            If Err.Number <> 0 Then GoTo error_Renamed
        End If
        Dig.Dispose()
        Exit Sub
error_Renamed:
        ' Queues any ADO or VB error and shows it, then restores the default cursor.
        If Not CheckAdoErr(Err, LastErr) Then
            If Not CheckVBErr(LastErr) Then
                Call PushErr("CmdSave: Unknown Error! ", LastErr)
            End If
        End If

        Call DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
End Class
End Namespace
