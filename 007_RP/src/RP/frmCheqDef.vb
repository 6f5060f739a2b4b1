' Maintains cheque book series (ChequeSerials rows) in the grid fgList and shows in fglistDetail
' the cheques already recorded within the selected series' number range. Each fgList row carries a
' hidden Flag cell: NOEDIT on load, then ADD, EDIT or DELETE as the buttons and edit events change
' it. Save_Form reads these flags in three passes: it blocks changes to series that already have
' cheques, validates every row, and writes each row in its own transaction before reloading
' through Recovery_Form. Moving between rows calls FillDetail, which colors detail rows by whether
' cheque numbers run consecutively. When the form is used as a drop-down, Enter stores
' "number●code●name" in SelMaxCheqNo, and PostChanges writes that value to the owner text box.
Imports JMPUB
Namespace RP
Friend Class frmCheqDef
    Inherits C1.Win.C1Input.DropDownForm
#Region "Fields"
    'fgList
    Private Const clRowId As Short = 0
    ''' <summary>
    ''' Column positions in fgList. Code elsewhere reads and writes cells by these indexes, while
    ''' ReportFG_ThisForm fills cells by column Name, so an index and a name must refer to the same
    ''' column. Column 0 (clRowId) receives the running row number.
    ''' </summary>
    Private Const clCheqStatus As Short = 1
    Private Const clDetailName2 As Short = 2
    Private Const clPCount As Short = 3
    Private Const clPrice As Short = 4
    Private Const clCheqNo As Short = 5
    Private Const clBeginingAccount As Short = 6
    Private Const clEndingAccount As Short = 7
    Private Const clRepPath As Short = 8
    Private Const clPictureCheq As Short = 9
    Private Const clDetailCode2 As Short = 10
    Private Const clDevID As Short = 11
    Private Const clCheqID As Short = 12
    Private Const clFlag As Short = 13
    ''' <summary>
    ''' Holds "number●code●name", built by fgList_PreviewKeyDown and copied into the owner text box
    ''' by frmCheqDef_PostChanges.
    ''' </summary>
    Private SelMaxCheqNo As String
#End Region
#Region "Event"
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Command1 is a control array, and the index of the clicked button selects the action: 0
        ' close, 1 save, 2 reload, 3 add a row, 4 delete a row.
        Dim Index As Integer = Me.Command1.GetIndex(eventSender)
        Select Case Index
            Case 0
                ' With no owner the form is closed as a normal window; otherwise it is closing as
                ' a drop-down of its owner control.
                If Me.Owner Is Nothing Then
                    Me.Close()
                Else
                    Me.CloseDropDown()
                End If

            Case 1
                Me.Save_Form()
            Case 2
                Me.Recovery_Form()
            Case 3
                ' The new row has an empty CheqID and the ADD flag, so the write pass of Save_Form
                ' inserts it. Its defaults are an active status, curDate as the opening date and
                ' DevID 5.
                fgList.Rows = fgList.Rows + 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
                fgList.Item(fgList.Row, clCheqStatus) = True
                fgList.Item(fgList.Row, clBeginingAccount) = curDate
                fgList.Item(fgList.Row, clDevID) = 5
                fgList.Refresh()
            Case 4
                ' The row is only hidden and flagged. The delete happens on save, and Save_Form
                ' skips validating hidden rows that were never stored.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, clFlag) = "DELETE"

        End Select
    End Sub

    ''' <summary>
    ''' Works in three passes over rows 1 to Rows - 1. A usage check failure reloads the grid and
    ''' discards all pending changes. A validation failure stops before any write. A write failure
    ''' jumps to Herr after rows earlier in the loop have already been committed.
    ''' </summary>
    Private Sub Save_Form()
        On Error GoTo Herr
        Dim isok As Boolean
        Dim mySql_ As String
        Dim mytrn As SqlClient.SqlTransaction
        For i = 1 To fgList.Rows - 1

            ' A stored series that already has cheques in RecPay within CheqNo through CheqNo +
            ' PCount - 1 cannot be deleted or edited. For example, CheqNo 100 with PCount 25 checks
            ' 100 to 124.
            If (fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) <> "") Or fgList.TextMatrix(i, clFlag) = "EDIT" And fgList.TextMatrix(i, clCheqID) <> "" Then

                        Dim A1 As DataTable = SQLLib.SelectX("SELECT R.CheqNo,( ' شماره ' + STR(R.ReceiveNo) + ' در سال ' + FinancYear + ' سررسیدچک ' + StrCheqDate) AS RecieveS " & _
                                           "  FROM dbo.ChequeSerials CS INNER JOIN dbo.RecPay R ON  CS.DetailCode2 = R.DetailCode2 AND CS.DevID = R.DevID" & _
                                           " WHERE  (R.CheqNo BETWEEN " & SqlNumber(fgList.Item(i, clCheqNo)) & " AND " & SqlNumber(fgList.Item(i, clCheqNo)) & " + " & SqlNumber(fgList.Item(i, clPCount)) & " - 1)  AND CS.DetailCode2 =" & SqlNumber(fgList.Item(i, clDetailCode2)))
                        ' When any recorded cheque falls in the range, the matching cheques are
                        ' listed through frmOrderTest and the whole save stops.
                        If A1.Rows.Count > 0 Then
                            Dim strm As String = ""
                            strm = strm & " حذف یا اصلاح دسته چک فوق به علت ثبت چک های ذیل و استفاده آنها امکان پذیر نمی باشد"
                            Dim Frm As New frmOrderTest
                            Frm.Outcal(4, "", "", "چک های ثبت شده دسته چک", strm, "SELECT R.CheqNo as pcode,( ' شماره ' + STR(R.ReceiveNo) + ' در سال ' + FinancYear + ' سررسیدچک ' + StrCheqDate) AS PName  " & _
                                           " FROM dbo.ChequeSerials CS INNER JOIN dbo.RecPay R ON  CS.DetailCode2 = R.DetailCode2 AND CS.DevID = R.DevID" & _
                                           " WHERE  (R.CheqNo BETWEEN " & SqlNumber(fgList.Item(i, clCheqNo)) & " AND " & SqlNumber(fgList.Item(i, clCheqNo)) & " + " & SqlNumber(fgList.Item(i, clPCount)) & " - 1) " & _
                                           " AND CS.DetailCode2 =" & SqlNumber(fgList.Item(i, clDetailCode2)))
                            ' Reloading here resets every row to NOEDIT, so unsaved edits in all
                            ' other rows are lost as well, not only in this series.
                            Recovery_Form()
                            Exit Sub
                        End If
            End If

        Next i

        ' Every row is validated first; each row then commits in its own transaction in the
        ' second loop.
        For i = 1 To fgList.Rows - 1
            ' A row that was added and then deleted was never stored, so it needs no checks.
            If fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) = "" Then Continue For
            ' Each check below shows a message, puts the grid into edit mode on the offending cell
            ' and leaves the sub. No row has been written at that point.
            If Not IsInt(fgList.Item(i, clDetailCode2)) Then
                Dim Msg1 As String = "بانک صحیح واردگردد"
                Msg(Msg1, vbOKOnly)
                fgList.Row = i
                fgList.Col = clDetailName2
                fgList.EditCell()
                Exit Sub
            End If
            ' OrElse keeps the comparison with 0 from running on a value IsInt rejected. A count
            ' of 0 is refused because the series range CheqNo through CheqNo + PCount - 1 would be
            ' empty.
            If Not IsInt(fgList.Item(i, clPCount)) OrElse fgList.Item(i, clPCount) = 0 Then
                Dim Msg1 As String = "تعداد چک دسته چک صحیح واردگردد"
                Msg(Msg1, vbOKOnly)
                fgList.Row = i
                fgList.Col = clPCount
                fgList.EditCell()
                Exit Sub
            End If
            If Not IsInt(fgList.Item(i, clCheqNo)) OrElse fgList.Item(i, clCheqNo) = 0 Then
                Dim Msg1 As String = "شماره اولین چک صحیح واردگردد"
                Msg(Msg1, vbOKOnly)
                fgList.Row = i
                fgList.Col = clCheqNo
                fgList.EditCell()
                Exit Sub
            End If
            ' A negative DtoN result is taken as an unreadable opening date.
            If DtoN(fgList.Item(i, clBeginingAccount)) < 0 Then
                Dim Msg1 As String = " تاریخ افتتاح حساب صحیح وارد گردد"
                Msg(Msg1, vbOKOnly)
                fgList.Row = i
                fgList.Col = clBeginingAccount
                fgList.EditCell()
                Exit Sub
            End If
            ' The closing date is optional: an empty cell or the blank date mask "    /  /  "
            ' passes, and only a filled date that DtoN rejects fails.
            If DtoN(fgList.Item(i, clEndingAccount)) < 0 And fgList.Item(i, clEndingAccount) <> "    /  /  " And Trim(fgList.Item(i, clEndingAccount)) <> "" Then
                Dim Msg1 As String = "تاریخ بستن حساب صحیح وارد گردد"
                Msg(Msg1, vbOKOnly)
                fgList.Row = i
                fgList.Col = clEndingAccount
                fgList.EditCell()
                Exit Sub
            End If
        Next i
        ' In the write pass, NOEDIT rows and deleted rows that were never stored do nothing. A row
        ' added with the Insert key that was never edited has an empty flag, matches no branch and
        ' is not saved.
        For i = 1 To fgList.Rows - 1
            isok = True
            If fgList.TextMatrix(i, clFlag) = "NOEDIT" Then
            ElseIf fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) = "" Then
            ElseIf fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clCheqID) <> "" Then
                mySql_ = "DELETE From ChequeSerials Where CheqID=" & fgList.TextMatrix(i, clCheqID)
                mytrn = MyCn.BeginTransaction
                ' A negative result from ExecuteX counts as failure: the transaction is rolled
                ' back and control jumps to Herr, which ends the loop. Rows before this one stay
                ' committed.
                If SQLLib.ExecuteX(mySql_, , , , True, , mytrn) < 0 Then
                    mytrn.Rollback()
                    GoTo Herr
                Else
                    mytrn.Commit()
                End If
            ElseIf fgList.TextMatrix(i, clFlag) = "EDIT" And fgList.TextMatrix(i, clCheqID) <> "" Then
                ' A DevID below 0 is written as 5. EndingAccount is added only when it holds a
                ' valid date, so clearing it in the grid leaves the stored value unchanged.
                ' PictureCheq is always reset to NULL, and single quotes in RepPath are doubled.
                mySql_ = "UPDATE dbo.ChequeSerials SET BeginingAccount =" & DtoN(fgList.Item(i, clBeginingAccount)) & _
               ",CheqNo=" & SqlNumber(fgList.Item(i, clCheqNo)) & _
               ",CheqStatus=" & IIf(CBool(fgList.Item(i, clCheqStatus)), 1, 0) & _
               ",DetailCode2=" & SqlNumber(fgList.Item(i, clDetailCode2)) & _
               ",DevID=" & IIf(fgList.Item(i, clDevID) < 0, "5", fgList.Item(i, clDevID)) & _
               IIf(DtoN(fgList.Item(i, clEndingAccount)) < 0 Or fgList.Item(i, clEndingAccount) = "    /  /  ", "", ",EndingAccount =" & DtoN(fgList.Item(i, clEndingAccount))) & _
               ",PCount=" & SqlNumber(fgList.Item(i, clPCount)) & _
               ",PictureCheq=NULL" & _
               ",Price=" & SqlNumber(fgList.Item(i, clPrice)) & _
               ",RepPath='" & Replace(fgList.Item(i, clRepPath) & "", "'", "''") & "'" & _
               " WHERE CheqID=" & fgList.TextMatrix(i, clCheqID)
                mytrn = MyCn.BeginTransaction
                If SQLLib.ExecuteX(mySql_, True, , , , , mytrn) < 0 Then
                    mytrn.Rollback()
                    GoTo Herr
                Else
                    mytrn.Commit()
                End If
            ElseIf (fgList.TextMatrix(i, clFlag) = "EDIT" Or fgList.TextMatrix(i, clFlag) = "ADD") And fgList.TextMatrix(i, clCheqID) = "" Then
                ' An empty price becomes 0. Otherwise the value is converted to a decimal number,
                ' while UPDATE sends it through SqlNumber.
                Dim Price As Decimal
                If fgList.Item(i, clPrice) Is Nothing Then
                    Price = 0
                Else
                    Price = fgList.Item(i, clPrice)
                End If
                ' The EndingAccount column and its value are each added under the same condition,
                ' so the column list and the VALUES list stay the same length.
                mySql_ = "INSERT INTO ChequeSerials ( BeginingAccount, CheqNo, CheqStatus, DetailCode2, DevID " & _
                       IIf(DtoN(fgList.Item(i, clEndingAccount)) < 0 Or fgList.Item(i, clEndingAccount) = "    /  /  ", "", ",EndingAccount ") & _
                       ", PCount, PictureCheq, Price, RepPath) " & _
                       "Values(" & DtoN(fgList.Item(i, clBeginingAccount)) & " ," & _
                               SqlNumber(fgList.Item(i, clCheqNo)) & " ," & _
                               IIf(CBool(fgList.Item(i, clCheqStatus)), 1, 0) & " ," & _
                               SqlNumber(fgList.Item(i, clDetailCode2)) & " ," & _
                                IIf(fgList.Item(i, clDevID) < 0, "5", fgList.Item(i, clDevID)) & _
                                IIf(DtoN(fgList.Item(i, clEndingAccount)) < 0 Or fgList.Item(i, clEndingAccount) = "    /  /  ", "", "," & DtoN(fgList.Item(i, clEndingAccount))) & _
                               " ," & SqlNumber(fgList.Item(i, clPCount)) & _
                               " ,null," & _
                               Price.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                               ",'" & Replace(fgList.Item(i, clRepPath) & "", "'", "''") & "')"
                mytrn = MyCn.BeginTransaction
                If SQLLib.ExecuteX(mySql_, , , , True, , mytrn) < 0 Then
                    mytrn.Rollback()
                    GoTo Herr
                Else
                    mytrn.Commit()
                End If

            End If
        Next i
        ' After a successful save the reload reads the stored CheqIDs back, resets all flags to
        ' NOEDIT and turns editing off.
        Recovery_Form()
        Exit Sub
' Reached on a runtime error or a failed write. The grid is not reloaded, so the flags of every
' row remain as they were.
Herr:
        CheckVBErr(True)
        PushErr("CmdSave: Can't Complete The Operations!")
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clears fgList, turns editing off and refills it with every ChequeSerials row and its bank
    ''' name. dbo.NtoD turns the stored numeric dates back into text, and the constant 'NOEDIT'
    ''' fills the Flag column.
    ''' </summary>
    Private Sub Recovery_Form()
        fgList.Rows = 1
        fgList.AllowEditing = False
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ReportFG_ThisForm("SELECT CheqID,CheqNo,CheqStatus,DetailCode2,DevID,PCount,PictureCheq,Price,RepPath,D.DetailAccDesc AS DetailName2 ,dbo.NtoD(BeginingAccount) AS BeginingAccount ,dbo.NtoD(EndingAccount) AS EndingAccount " & _
            " ,'NOEDIT' as Flag" & _
                " FROM dbo.ChequeSerials CS LEFT OUTER JOIN dbo.A_DetailAccIdent D ON CS.DetailCode2 = D.DetailAccCode " & _
                " ", fgList)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
    End Sub
    Private Sub fgList_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        ' Any edit marks the row EDIT. Save_Form chooses UPDATE or INSERT by whether CheqID is
        ' empty.
        fgList.TextMatrix(e.Row, clFlag) = "EDIT"
        If e.Col = clDetailName2 Then
            ' A bank chosen from the combo arrives as "code●name" and is split so the name and the
            ' code land in separate columns.
            CuttingDetail(e.Row, e.Col, Trim(fgList.Item(e.Row, e.Col)))
        End If

    End Sub

    Private Sub frmGoodInOut_KeyDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter acts as Tab in every column except the bank column.
                If fgList.Col <> clDetailName2 Then System.Windows.Forms.SendKeys.SendWait("{TAB}")
        End Select
    End Sub

    Private Sub fgList_AfterRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        If e.NewRange.IsValid And e.OldRange.IsValid Then

            ' The bank combo list is rebuilt from the database each time the cursor enters the
            ' bank column.
            If e.NewRange.c1 = clDetailName2 Then

                buildDetailCombo()
            End If

            ' Only a change of row reloads the detail grid; moving between columns of the same row
            ' does not.
            If e.OldRange.r1 <> e.NewRange.r1 Then
                If e.NewRange.IsValid Then
                    fgList.ShowErrors = False
                    FillDetail(e.NewRange.r1)
                End If

            End If

        End If
    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit

    End Sub

    Private Sub fgList_ComboCloseUp(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.ComboCloseUp
        MoveHandle(clFlag)
    End Sub

    Private Sub fgList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.GotFocus

        ' Focus on row 1 fills the detail grid for a row that can be current without any row
        ' change event.
        If fgList.Row = 1 Then
            FillDetail(1)

        End If


    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Insert Then
            ' Unlike the New button, this sets no flag. The row is picked up by
            ' Save_Form only after an edit marks it EDIT.
            fgList.Rows = fgList.Rows + 1
            fgList.TopRow = fgList.Rows - 1
            fgList.Row = fgList.Rows - 1
            fgList.Item(fgList.Row, clCheqStatus) = True
            fgList.Item(fgList.Row, clBeginingAccount) = curDate
            fgList.Item(fgList.Row, clDevID) = 5

        End If


    End Sub

    Private Sub fgList_KeyPressEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit

    End Sub

    Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Loads with the same query as Recovery_Form, then hides the internal columns: DevID,
        ' Flag, CheqID and the bank code. Editing stays off until cmdMod is clicked.
        CntFrm(Me)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ReportFG_ThisForm("SELECT CheqID,CheqNo,CheqStatus,DetailCode2,DevID,PCount,PictureCheq,Price,RepPath,D.DetailAccDesc AS DetailName2 ,dbo.NtoD(BeginingAccount)AS BeginingAccount ,dbo.NtoD(EndingAccount)AS EndingAccount " & _
            " ,'NOEDIT' as Flag" & _
                " FROM dbo.ChequeSerials CS LEFT OUTER JOIN dbo.A_DetailAccIdent D ON CS.DetailCode2 = D.DetailAccCode " & _
                " ", fgList)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        With fgList
            .ColHidden(clDevID) = True
            .ColHidden(clFlag) = True
            .ColHidden(clCheqID) = True
            .ColHidden(clDetailCode2) = True
        End With
        fgList.AllowEditing = False

    End Sub
    Private Sub fgList_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.SetupEditor
        ' Widens the drop-down of the bank combo so long bank names are readable.
        If e.Col = clDetailName2 Then
            If TypeOf fgList.Editor Is System.Windows.Forms.ComboBox Then
                With DirectCast(fgList.Editor, System.Windows.Forms.ComboBox)
                    .FlatStyle = FlatStyle.Flat
                    .DropDownWidth = 400

                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the query and copies each result row into VSList, matching every named grid column to
    ''' the result column of the same name. Append continues after the existing rows, and a
    ''' non-empty Cluase is added as a WHERE clause. Returns True on success and stays False when
    ''' the error handler is reached. Unlike ReportFG_ThisForm, it also colors each row by cheque
    ''' number continuity.
    ''' </summary>
    Private Function ReportFGDetail_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean
        On Error GoTo Error_Renamed
        ReportFGDetail_ThisForm = False

        Dim rr As DataTable
        Dim SqlQry As String
        Dim curRow As Short
        If Not Append Then
            curRow = 0
        Else
            curRow = VSList.Rows - 1
        End If
        If TableNameFlag Then
            SqlQry = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else

            SqlQry = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If
        If UseSecondCnn Then
            rr = SQLLib.SelectX(SqlQry, , , , , , True)
        Else
            rr = SQLLib.SelectX(SqlQry)
        End If
        ' Rows is sized for the header plus all results before filling, then set again to the last
        ' filled row at the end.
        VSList.Rows = rr.Rows.Count + curRow + 1
        Dim curRowath As Integer
        Dim curColath As Integer
        curRowath = 1 + curRow
        Dim ss As String
        For Each r In rr.Rows
            For curColath = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(curColath).Name) <> "" Then
                    If Trim(VSList.ColumnCollection(curColath).Name) = "RowId" Then
                        VSList.Item(curRowath, curColath) = curRowath
                    Else
                        ' DBNull becomes empty text; any other value is stored as trimmed text.
                        If Not IsDBNull(r(Trim(VSList.ColumnCollection(curColath).Name))) Then
                            ss = Trim(r(Trim(VSList.ColumnCollection(curColath).Name)))
                            VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, curRowath, curColath, curRowath, curColath, ss)
                        Else
                            VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, curRowath, curColath, curRowath, curColath, "")
                        End If
                    End If
                End If
            Next
            ' Column 1 holds the cheque number. The first row is red when its number differs from
            ' the series' first number, and each later row is red when it is not the previous
            ' number plus one. Columns 2 through Cols - 2 are colored. For example, a series from
            ' 100 with rows 100, 101 and 103 marks only 103 red.
            If curRowath = 1 Then
                If VSList.ValueMatrix(1, 1) <> fgList.ValueMatrix(fgList.Row, clCheqNo) Then
                    VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, curRowath, 2, curRowath, VSList.Cols - 2, System.Drawing.Color.Red)
                Else
                    VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, curRowath, 2, curRowath, VSList.Cols - 2, System.Drawing.Color.Black)
                End If
            Else
                If VSList.ValueMatrix(curRowath, 1) <> VSList.ValueMatrix(curRowath - 1, 1) + 1 Then
                    VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, curRowath, 2, curRowath, VSList.Cols - 2, System.Drawing.Color.Red)
                Else
                    VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, curRowath, 2, curRowath, VSList.Cols - 2, System.Drawing.Color.Black)
                End If
            End If

            curRowath = curRowath + 1
        Next
        If TypeOf rr Is IDisposable Then
            TryCast(rr, IDisposable).Dispose()
        End If
        rr.Dispose()
        VSList.Rows = curRowath
        Return True

' A grid column name with no matching result column throws on r(name), so the message reports the
' column reached by curColath.
Error_Renamed:
        If ErrLevel > 0 Then
            CheckAdoErr(Err, ErrLevel)
            If CheckVBErr(ErrLevel) Then
            Else
                PushErr("CmdSave: Unknown Error! ")
            End If
            PushErr("Field ( " & Trim(VSList.ColKey(curColath)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        End If
    End Function
    ''' <summary>
    ''' Fills fgList the same way as ReportFGDetail_ThisForm, without the coloring.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean
        On Error GoTo Error_Renamed
        ReportFG_ThisForm = False

        Dim rr As DataTable
        Dim SqlQry As String
        Dim curRow As Short
        If Not Append Then
            curRow = 0
        Else
            curRow = VSList.Rows - 1
        End If
        If TableNameFlag Then
            SqlQry = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else

            SqlQry = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If
        If UseSecondCnn Then
            rr = SQLLib.SelectX(SqlQry, , , , , , True)
        Else
            rr = SQLLib.SelectX(SqlQry)
        End If
        VSList.Rows = rr.Rows.Count + curRow + 1
        Dim curRowath As Integer
        Dim curColath As Integer
        curRowath = 1 + curRow
        Dim ss As String
        For Each r In rr.Rows
            For curColath = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(curColath).Name) <> "" Then
                    If Trim(VSList.ColumnCollection(curColath).Name) = "RowId" Then
                        VSList.Item(curRowath, curColath) = curRowath
                    Else
                        If Not IsDBNull(r(Trim(VSList.ColumnCollection(curColath).Name))) Then
                            ss = Trim(r(Trim(VSList.ColumnCollection(curColath).Name)))
                            VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, curRowath, curColath, curRowath, curColath, ss)
                        Else
                            VSList.SetCell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, curRowath, curColath, curRowath, curColath, "")
                        End If
                    End If
                End If
            Next

            curRowath = curRowath + 1
        Next
        If TypeOf rr Is IDisposable Then
            TryCast(rr, IDisposable).Dispose()
        End If
        rr.Dispose()
        VSList.Rows = curRowath
        Return True

Error_Renamed:
        If ErrLevel > 0 Then
            CheckAdoErr(Err, ErrLevel)
            If CheckVBErr(ErrLevel) Then
            Else
                PushErr("CmdSave: Unknown Error! ")
            End If
            PushErr("Field ( " & Trim(VSList.ColKey(curColath)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
    End Function

    ''' <summary>
    ''' Builds the bank combo from detail accounts whose group ClassType is 1. Each item is
    ''' "code●name", and the list begins with "|", which also lets the cell take typed text. When
    ''' the query returns no rows the list stays empty.
    ''' </summary>
    Public Sub buildDetailCombo()
        Dim DetailA As DataTable
        Dim sDetail As String = ""
        fgList.ColComboList(clDetailName2) = ""
        DetailA = SQLLib.SelectX("SELECT DetailAccCode AS DetailCode2,DetailAccDesc AS DetailName2 FROM dbo.A_DetailAccIdent  " & _
                              "INNER JOIN dbo.A_DetailClass ON dbo.A_DetailClass.ClassCode = dbo.A_DetailAccIdent.DetailClass  " & _
                             "  INNER JOIN dbo.A_DetailGroupType ON dbo.A_DetailGroupType.ClassType = dbo.A_DetailClass.ClassType" & _
                              " WHERE  A_DetailGroupType.ClassType = 1")
        If DetailA.Rows.Count > 0 Then
            For Each dr As DataRow In DetailA.Rows
                sDetail = sDetail & "|" & dr.Item("DetailCode2") & "●" & dr.Item("DetailName2")
            Next
            fgList.ColComboList(clDetailName2) = sDetail
            DetailA.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Puts the name part of a combo value into the name column and the code part into the hidden
    ''' code column. An empty value clears both.
    ''' </summary>
    Public Sub CuttingDetail(ByRef Row_ As Integer, ByRef Col_ As Integer, ByRef BatchString_ As String)
        On Error GoTo herr

        With Me.fgList
            If Trim(BatchString_) = "" Then
                .TextMatrix(Row_, clDetailName2) = ""
                .TextMatrix(Row_, clDetailCode2) = ""
            Else
                ' The combo value has the form "code●name". Text without "●" clears the code, then
                ' fails on Cutting(1); the error is swallowed, so the name keeps the typed text and
                ' save asks for the bank again.
                Dim Cutting() As String = Split(BatchString_, "●")
                If UBound(Cutting) < 1 Then .TextMatrix(Row_, clDetailCode2) = ""
                If Cutting(1) IsNot Nothing Then .TextMatrix(Row_, clDetailName2) = (Cutting(1))
                If Cutting(0) IsNot Nothing Then .TextMatrix(Row_, clDetailCode2) = Trim(Cutting(0))
            End If
        End With
herr:
    End Sub
    Public Sub FillDetail(Row_ As Integer)
        ' Loads the cheques of the row's bank whose numbers fall within CheqNo through CheqNo +
        ' PCount - 1, for example 100 to 124 for CheqNo 100 and PCount 25. ORDER BY CheqNo is
        ' needed because the coloring compares each row with the one before it. An empty cell
        ' becomes NULL through SqlNumber, and the query then returns no rows.
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        Dim Y As String = "SELECT DISTINCT FinancYear,CheqNo,RPCode,ReceiveNo,ReceiveDate,price,lastStatusName,Description,RPPerson,TempDocNo,MaliatPrice" & _
                " FROM dbo.RecPayV WHERE   (CheqNo BETWEEN " & SqlNumber(fgList.Item(Row_, clCheqNo)) & " AND " & SqlNumber(fgList.Item(Row_, clCheqNo)) & " + " & SqlNumber(fgList.Item(Row_, clPCount)) & " - 1)  AND DetailCode2 =" & SqlNumber(fgList.Item(Row_, clDetailCode2)) & " ORDER BY CheqNo "
        ReportFGDetail_ThisForm(Y, fglistDetail)
        fglistDetail.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect


    End Sub
    Private Sub frmCheqDef_PostChanges(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PostChanges
        ' The value goes to the owner only when no row error is being shown and Enter set
        ' DialogResult to OK. The owner control must be a C1TextBox for the cast to succeed.
        If Me.fgList.ShowErrors Then
        Else
            If Me.DialogResult = Windows.Forms.DialogResult.OK Then
                DirectCast(Me.OwnerControl, C1.Win.C1Input.C1TextBox).Value = SelMaxCheqNo
            End If
        End If

    End Sub

    ''' <summary>
    ''' Parses with the current culture and writes with the invariant culture. For example, in a
    ''' culture with a comma decimal separator, "12,5" becomes "12.5". Nothing or text that cannot
    ''' be parsed gives the literal NULL.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Dim d As Decimal
        If value IsNot Nothing AndAlso Decimal.TryParse(value.ToString(), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, d) Then
            Return d.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    Private Sub cmdMod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMod.Click
        ' Editing is off after every load and reload, so this button must be clicked before
        ' changes can be made.
        fgList.AllowEditing = True
    End Sub

    Private Sub fgList_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles fgList.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim DT As DataTable
            ' The next cheque is the highest issued number in an active series plus one. It is
            ' accepted only while it stays inside CheqNo through CheqNo + PCount - 1; for example, a
            ' series from 100 with PCount 25 and 110 issued gives 111.
            DT = SQLLib.SelectX("SELECT max(R.CheqNo) + 1 as MCheqNo,R.DetailCode2,DetailAccDesc AS DetailDesc2 FROM dbo.RecPay R" & _
                    " INNER JOIN dbo.ChequeSerials CQ ON R.DetailCode2 = CQ.DetailCode2" & _
                    " INNER JOIN dbo.A_DetailAccIdent D ON R.DetailCode2 = D.DetailAccCode " & _
                    "WHERE CheqID=" & fgList.TextMatrix(fgList.Row, clCheqID) & " AND   CQ.CheqStatus =1 And R.CheqNo BETWEEN " & SqlNumber(fgList.Item(fgList.Row, clCheqNo)) & " AND " & SqlNumber(fgList.Item(fgList.Row, clCheqNo)) & " + " & SqlNumber(fgList.Item(fgList.Row, clPCount)) & " - 1" & _
                    " GROUP BY R.DetailCode2,D.DetailAccDesc,PCount,CQ.CheqNo" & _
                    " HAVING (max(R.CheqNo) + 1 BETWEEN CQ.CheqNo and   CQ.CheqNo + PCount - 1)")
            ' With no row returned (nothing issued yet in the series, or the next number falls
            ' past its end), the row's own first cheque number is returned instead. Both branches
            ' close the drop-down with OK.
            If DT.Rows.Count > 0 Then
                fgList.ShowErrors = False
                SelMaxCheqNo = DT.Rows(0).Item("MCheqNo") & "●" & DT.Rows(0).Item("DetailCode2") & "●" & DT.Rows(0).Item("DetailDesc2")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                fgList.ShowErrors = False
                SelMaxCheqNo = fgList.TextMatrix(fgList.Row, clCheqNo) & "●" & fgList.TextMatrix(fgList.Row, clDetailCode2) & "●" & fgList.TextMatrix(fgList.Row, clDetailName2)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        End If
    End Sub

    Private Sub fgList_GetRowErrorInfo(sender As Object, e As C1.Win.C1FlexGrid.GetErrorInfoEventArgs) Handles fgList.GetRowErrorInfo
        ' The error text is set only for the current row and shows while ShowErrors is True. Every
        ' path in this form that sets ShowErrors sets it to False.
        If fgList.Row = e.Row Then
            e.ErrorText = " دسته چک تمام شده یا دسته چک فعالی برای " & " بانک " & fgList.TextMatrix(e.Row, clDetailName2) & " موجود نیست "
        End If
    End Sub

    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        On Error GoTo Herr
        Dim n As Short
        Dim SF As New SaveFileDialog
        Dim FF As String = ""
        ' This replaces the handler set above; an error while saving the file is passed to it.
        On Error Resume Next
        SF.Filter = "Excel files (*.xlsx)|*.xlsx"
        SF.Title = "ذخیره فایل اکسل"
        SF.DefaultExt = "xlsx"
        SF.OverwritePrompt = True
        SF.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SF.RestoreDirectory = True
        If SF.ShowDialog = Windows.Forms.DialogResult.OK Then

            FF = (SF.FileName)
            ' Only the visible cells of the detail grid are written, including the fixed header
            ' cells.
            fglistDetail.SaveExcel(FF, C1.Win.C1FlexGrid.FileFlags.VisibleOnly Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
            If Err.Number <> 0 Then GoTo Herr
        End If
        SF.Dispose()
        Exit Sub
Herr:
        CheckVBErr(n)
        If Not CheckAdoErr(Err, n) Then
            If Not CheckVBErr(n) Then
                PushErr("CmdSave: Unknown Error! ")
            End If
        End If

        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub
#End Region
End Class
End Namespace
