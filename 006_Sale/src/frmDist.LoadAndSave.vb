' Loads type 12 factors into the grid for a date range, a factor-number range, the checked
' branches and a delivery-status filter, and writes the selected rows back as FactDeliveries
' records. LoadGrid checks the inputs, builds the query with optional path and receiver filters
' plus the chosen sort, and binds the result to MGrid. cmdSave_Click runs save and then
' LoadGrid(True), so the grid reloads with the same filters. save replaces each selected row's
' delivery record in its own transaction. SetState switches End_Date and the save and show buttons
' according to the move from Cstate to the new state.
Imports JMPUB.Pub1
Partial Friend Class frmDist
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents MskDistDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label10 As Label
    Public WithEvents CmdDistAply As Button
    Public WithEvents Label11 As Label
    Public WithEvents Label12 As Label
    Public WithEvents txtDistway As TextBox
    Public WithEvents txtReciever As TextBox
    Public WithEvents Label13 As Label

    ''' <summary>
    ''' The transition is encoded as two digits: the old state in the tens and the new state in the
    ''' units. For example, Cstate 2 and n_state 4 give 24, which enables save and show. A pair that
    ''' is not listed shows a message box, but Cstate is still updated at the end.
    ''' </summary>
    Sub SetState(ByRef n_state As Short)
        Dim Action As Short

        ' Asking for the current state returns here, so it never reaches Case Else.
        If Cstate = n_state Then
            Exit Sub
        End If
        Action = (Cstate * 10) + n_state
        Select Case Action
            Case 12
                End_Date.Enabled = True

            Case 21
                End_Date.Enabled = False

            Case 24
                End_Date.Enabled = False
                cmdshowfact.Enabled = True
                cmdsave.Enabled = True


            Case 41
                cmdsave.Enabled = False
                cmdshowfact.Enabled = False

            Case 42
                ' End_Date follows the form's own Enabled value instead of being forced on.
                End_Date.Enabled = Me.Enabled
                cmdsave.Enabled = False

            Case 45
                cmdsave.Enabled = False

            ' Listed so that the move from 5 to 1 changes no control and does not fall into Case
            ' Else.
            Case 51

            Case 52
                End_Date.Enabled = True
            Case Else
                MsgBox(" Error in SetState = " & Str(Action))
        End Select
        Cstate = n_state
    End Sub


    Public Sub LoadGrid(Saved As Boolean)
        Dim SqlSel, sqlCond, SqlQuery As String
        Dim I, J As Short
        Dim Cnt As Integer
        Dim TMyTable1 As DataTable
        Dim Msg As String
        ' The DtoN values go straight into the SQL text. A negative EndDateVal is rejected below
        ' as an unreadable end date.
        StartDateVal = JMPUB.DateConvert.DtoN(StartDate.Text)
        EndDateVal = JMPUB.DateConvert.DtoN(End_Date.Text)
        If Len(Trim(End_Date.Text)) = 0 Then
            Msg = "تاريخ ابتدا را وارد كنيد"
            JMPUB.Message.Msg(Msg, vbOKOnly)
            StartDate.Focus()
            Exit Sub

        End If

        ' EditValue is the comma-separated list of checked InvCodes that is placed inside IN
        ' (...). An empty value means no branch is checked.
        If ChkComboInv.EditValue = "" Then
            Msg = "هیچ مرکزی انتخاب نشده است "
            JMPUB.Message.Msg(Msg, vbOKOnly)
            ChkComboInv.Focus()
            Exit Sub
        End If

        If EndDateVal < 0 Then
            Msg = "تاريخ انتهامعتبر نيست "
            JMPUB.Message.Msg(Msg, vbOKOnly)
            End_Date.Focus()
            Exit Sub
        End If

        If StartDateVal > EndDateVal Then
            Msg = "تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد"
            JMPUB.Message.Msg(Msg, vbOKOnly)
            Exit Sub
        End If

        'Check validity of factNo
        Dim FNo, TNo As Long
        ' Or does not short-circuit, so every test runs. TryParse simply returns False on empty
        ' text, so both fields must hold whole numbers.
        If Len(Me.txtFNo.Text) <= 0 Or Len(Me.txtTNo.Text) <= 0 Or Not Long.TryParse(Me.txtFNo.Text, FNo) Or Not Long.TryParse(Me.txtTNo.Text, TNo) Then
            Msg = "شماره فاکتور معتبر نيست "
            JMPUB.Message.Msg(Msg, vbOKOnly)
            txtFNo.Focus()
            Exit Sub
        End If

        sqlCond = ""
        Dim distPathCond As String
        distPathCond = ""
        ' Single quotes are doubled so the typed text stays inside the LIKE literal. For example,
        ' ab'c becomes '%ab''c%'. An empty box adds no condition.
        distPathCond = IIf(Me.txtDistway.Text.Trim = "", "", " And DistPath Like '%" & Me.txtDistway.Text.Trim.Replace("'", "''") & "%'")
        distPathCond += IIf(Me.txtReciever.Text.Trim = "", "", " And FD.receiver Like '%" & Me.txtReciever.Text.Trim.Replace("'", "''") & "%'")

        sqlCond = " FactDate Between  " & StartDateVal & " And " & EndDateVal
        ' The ORDER BY is added after the optional filters. When none of these four options is
        ' checked, the query has no ORDER BY.
        If _Option1_0.Checked = True Then
            distPathCond += " Order By  Status,FactDate ,  D2.DetailAccCode"
        ElseIf _Option1_1.Checked = True Then
            distPathCond += "  Order By DistPath,FactDate, D2.DetailAccCode "
        ElseIf _Option1_2.Checked = True Then
            distPathCond += "  Order By  D2.DetailAccCode,FactDate  "
        ElseIf _Option1_4.Checked = True Then  'sort based on Reciever
            distPathCond += " Order By  receiver,FactDate,D2.DetailAccCode  "
        End If

        ' Placeholder {7} selects the status list: index 0 gives 1, index 1 gives 4, and any other
        ' index gives 0,1,2,3,4. The LEFT JOIN keeps factors that have no delivery row.
        ' isnull(status,4) counts those as status 4. strDateDist and TimeSend fall back to the
        ' current date and time, so save always has values for them.
        SqlSel = String.Format("SELECT cast(0 AS BIT)  AS Sel, F.InvCode, F.InvCode, F.FinancYear, F.FactNo, F.FactDate, F.StrDate, F.DetailCode1,DistPath as DisWay ,
                                              F.DetailCode2, F.FactPrice, F.creditDays, dbo.MtoS( isnull(FD.strDate,GETDATE() )) AS strDateDist, FD.visitor, FD.Status, FD.receiver,FD.Sender,
                                               D1.DetailAccDesc AS DetailAccDesc1 , D2.DetailAccDesc AS DetailAccDesc2,F.FactPrice,
                                               case  isnull(status,4) WHEN  1 then 'توزیع شده'  WHEN 4 THEN  'صدور فاکتور' ELSE '' END AS statusDesc ,
                                               FD.latitude, FD.latitude, FD.longitude, FD.rejectReason, FD.cashDelivery, isnull(FD.TimeSend, concat(DATEPART(HOUR, GETDATE()) , ':' , DATEPART(MINUTE, GETDATE()))) as TimeSend , FD.DeliverNumber, FD.HasReject, FD.CompeletDeliver, FD.Descreption, FD.LocationStatus,HasAccounting
                                              FROM Fact   F LEFT OUTER JOIN FactDeliveries FD ON  FD.TypeNo = F.TypeNo AND  F.FinancYear = FD.FinancYear AND  F.FactNo = FD.idFact 
                                               LEFT OUTER JOIN A_DetailAccIdent D1 ON F.DetailCode1 = D1.DetailAccCode LEFT OUTER join A_DetailAccIdent D2 ON F.DetailCode2 = D2.DetailAccCode
                                             LEFT OUTER join CompanyPersonIdent CP ON D1.DetailAccCode = CP.CompanyCode
                                             Where F.TypeNo = 12 AND F.FinancYear='{0}' AND F.FactDate BETWEEN {1} AND {2} AND F.InvCode IN ({3}) And FactNo Between {4} And {5} And  isnull(status,4)  in({7}) ", SqlText(FinancYear.Text), StartDateVal, EndDateVal, ChkComboInv.EditValue, FNo, TNo, IIf(Saved, 1, 0), IIf(CmbStatusFilter.SelectedIndex = 0, "1", IIf(CmbStatusFilter.SelectedIndex = 1, "4", "0,1,2,3,4")))
        ' distPathCond follows the WHERE clause, so its AND filters come before its ORDER BY.
        SqlQuery = SqlSel + distPathCond
        TMyTable1 = JMPUB.SQLLib.SelectX(SqlQuery, Nothing, "", True, 0, 200, False, False, 3600)
        ' With no rows, the grid keeps its previous data source.
        If TMyTable1.Rows.Count = 0 Then
            Msg = "فاکتور بدون توزیع دراين محدوده وجود ندارد"
            JMPUB.Message.Msg(Msg, vbOKOnly)
            End_Date.Focus()
        Else
            MGrid.DataSource = TMyTable1
            ' Clearing the grid's own sorting lets the ORDER BY from the query show through.
            GV.ClearSorting()
            GV.BestFitColumns()
        End If
    End Sub

    Private Sub cmdLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoad.Click
        Me.Cursor = Cursors.WaitCursor
        LoadGrid(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsave.Click
        Dim Msg As String
        ' Without write access, the handler returns before the cursor or frame changes.
        If Not UserAcR.IsWrite Then
            Msg = "اجازه ثبت نداريد"
            JMPUB.Message.Msg(Msg, vbOKOnly)
            cmdsave.Enabled = True
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' SSFrame2 is locked while saving and restored on the empty-grid exit and at the end.
        SSFrame2.Enabled = False
        If GV.RowCount < 1 Then
            Me.Cursor = Cursors.Default
            SSFrame2.Enabled = True
            Exit Sub                               ' There Isn't any data to save
        End If
        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NoAccess, vbOKOnly)
            Exit Sub
        End If
        save()
        ' Reloads with the same filters so the saved statuses appear.
        LoadGrid(True)
        Me.Cursor = Cursors.Default
        SSFrame2.Enabled = True
    End Sub

    Private Sub cmdshowdist_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdshowdist.Click
        ' The form opens only when the grid has at least two rows.
        If GV.RowCount < 2 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim f As New Inv.frmDistitems
        f.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string, and doubled quotes keep the value
    ''' inside a quoted SQL literal.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Each row with Sel set gets its own transaction on MyCn. Any existing delivery row for the
    ''' factor is deleted, a new one is inserted, and the transaction commits. If a later row fails,
    ''' the rows already committed stay saved.
    ''' </summary>
    Sub save()
        Dim SqlSel As String
        Dim flgReturn As Boolean
        Dim TTran As SqlClient.SqlTransaction
        Dim Cnt As Integer
        Dim TMyTable1 As DataTable
        Dim ErrorsCounter As Integer
        Dim Msg As String
        Dim I As Integer

        If Not UserAcR.IsWrite Then
            Msg = "اجازه ثبت نداريد."
            JMPUB.Message.Msg(Msg, vbOKOnly)
            Exit Sub
        End If

        If GV.RowCount = 0 Then
            Exit Sub
        End If
        Dim HR, Min As String

        For I = 0 To (GV.RowCount - 1)
            ' Sel comes from the query as a BIT, and the apply buttons set it to True or 1, so it
            ' converts to Boolean.
            If CType(GV.GetRowCellValue(I, "Sel"), Boolean) Then
                TTran = MyCn.BeginTransaction

                ' The existence check runs inside the same transaction as the delete and insert
                ' that follow.
                SqlSel = String.Format("SELECT idFact FROM dbo.FactDeliveries WHERE TypeNo = 12 And FinancYear='{0}' And idFact = {1}", SqlText(FinancYear.Text), GV.GetRowCellValue(I, "FactNo").ToString)

                TMyTable1 = JMPUB.SQLLib.SelectX(SqlSel, TTran, "", True, 0, 200, False, False, 3600)

                If TMyTable1.Rows.Count > 0 Then
                    SqlSel = String.Format("DeLete FROM dbo.FactDeliveries WHERE TypeNo = 12 And FinancYear='{0}' And idFact = {1} ", SqlText(FinancYear.Text), GV.GetRowCellValue(I, "FactNo").ToString)
                    Cnt = JMPUB.SQLLib.ExecuteX(SqlSel, False, 200, False, False, ErrorsCounter + 1, TTran)
                    ' Only a return below -1 counts as failure; -1 itself does not.
                    If Cnt < -1 Then : GoTo HandleErr : End If
                End If
                ' Used as TimeSend when the cell is null. ToString does not pad, so 9:05 gives
                ' "9:5".
                HR = Hour(Now).ToString
                Min = Minute(Now).ToString
                ' INSERT detail
                SqlSel = "INSERT INTO dbo.FactDeliveries (TypeNo,FinancYear, idFact, STATUS, StrDate,
                                                                       latitude, longitude, receiver, visitor,
                                                                       rejectReason, cashDelivery,invCode, rewardNo, 
                                                                       SIGN, SmsStatus, TimeSend, DeliverNumber,HasReject,
                                                                       CompeletDeliver, Descreption, LocationStatus,Sender,HasAccounting)  VALUES (12,'{0}', {1},{2} ," & IIf(JMPUB.DateConvert.DtoN(CType(GV.GetRowCellValue(I, "strDateDist"), String)) < 1, "GETDATE()", " TRY_PARSE('" & SqlText(GV.GetRowCellValue(I, "strDateDist")) & "' AS DATETime USING 'fa-IR') ") & " ,{3},{4},'{5}', {6},
                                                                    '{7}', {8},{9}, {10},
                                                                    '{11}', {12}, '{13}', '{14}',{15},
                                                                    {16},'{17}',{18} ,'{19}' ,{20} ) "
                ' A strDateDist with DtoN below 1 (empty or unreadable) is stored as GETDATE().
                ' Any other value goes through TRY_PARSE under the fa-IR culture. A null Status
                ' becomes 4, and flags become 1 or 0. DetailCode2 fills visitor and goes in
                ' unquoted, as does InvCode, with NULL when empty. rewardNo is always NULL, and
                ' text fields have their quotes doubled.
                Cnt = JMPUB.SQLLib.ExecuteX(String.Format(SqlSel, SqlText(FinancYear.Text), GV.GetRowCellValue(I, "FactNo"), JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "Status"), 4), JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "latitude"), "0"), JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "longitude"), "0"), SqlText(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "receiver"), "")), JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "DetailCode2"), "NULL"),
                                                             SqlText(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "rejectReason"), "")), IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "cashDelivery"), False) = True, 1, 0), JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "InvCode"), "NULL"), "NULL", SqlText(GV.GetRowCellValue(I, "SIGN")), IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "SmsStatus"), False) = True, 1, 0), SqlText(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "TimeSend"), HR & ":" & Min)), SqlText(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "DeliverNumber"), "")), IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "HasReject"), False) = True, 1, 0), IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "CompeletDeliver"), False) = True, 1, 0), SqlText(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "Descreption"), "")), JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "LocationStatus"), "NULL"), SqlText(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "Sender"), "")), IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "HasAccounting"), False) = True, 1, 0)), False, 200, False, False, ErrorsCounter + 1, TTran)
                ' Sel is cleared before the failure check, so a failed row is also unmarked in the
                ' grid.
                GV.SetRowCellValue(I, "Sel", False)
                If Cnt < -1 Then : GoTo HandleErr : End If
                TTran.Commit()
            End If
        Next I

        ' The success message appears even when no row was selected.
        Msg = ".ثبت انجام شد"
        JMPUB.Message.Msg(Msg, vbOKOnly)
        Me.Cursor = Cursors.Default
        MGrid.Enabled = True
        SplitMain.Enabled = True

        Exit Sub

' Only the transaction of the failing row is rolled back, and earlier rows keep their commits.
HandleErr:
        Me.Cursor = Cursors.Default
        MGrid.Enabled = True
        SplitMain.Enabled = True

        ' TTran is the transaction begun for the failing row, since the jumps happen only after
        ' BeginTransaction.
        If Not (TTran Is Nothing) Then : TTran.Rollback() : End If

        JMPUB.SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", ErrorsCounter)
        DevTools.QueryErrors(False)
        cmdsave.Focus()
    End Sub

    Private Sub frmDist_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyCode is narrowed to Short for MoveHandle.
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Call JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

End Class
