' Lists the sales invoices of type 12 for one financial year, date range, invoice-number range and
' set of inventories, each joined to its delivery record if one exists, in a DevExpress grid where
' users mark rows and edit delivery fields. cmdLoad runs LoadGrid. Users then mark rows through
' the Sel column, through the status combo, or all at once with CmdStatusApply. cmdsave runs save,
' which replaces each marked invoice's FactDeliveries row in its own transaction and then reloads
' the grid. Access rights read in the Load handler control reading, saving and editing of
' HasAccounting. The grid can also be exported to Excel or PDF, or printed through a report whose
' definition is read from Z_Report.
Option Strict Off
Option Explicit On
Imports JMPUB.Pub1
Imports System.Data.SqlClient
Imports Softgroup.NetNotify
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' A form that keeps the loaded invoice table bound to MGrid and its view GV. The grid cells are
''' the only working copy of the delivery data until save writes them back.
''' </summary>
Friend Class frmDist
    Inherits DevExpress.XtraEditors.XtraForm
    Const clRowid As Short = 0
    Const clStatusDesc As Short = 1
    Const clDetailAccDesc2 As Short = 2
    Const clDisWay As Short = 3
    Const ClStrDate As Short = 4
    Const clDetailAccDesc1 As Short = 5
    Const clFactNo As Short = 6
    Const clFactDateStr As Short = 7
    Const clFactPrice As Short = 8
    Const clReceiver As Short = 9
    Const clFinancYear As Short = 10
    Const clFactDate As Short = 11
    Const clStatus As Short = 12
    ''' <summary>
    ''' Set to True at the end of frmDist_Load.
    ''' </summary>
    Dim FistFLoad As Boolean
    Dim SqlSt As String
    ''' <summary>
    ''' The last state code passed to SetState. It is combined with the requested state to choose
    ''' which controls change.
    ''' </summary>
    Dim Cstate As Short
    ''' <summary>
    ''' LoadGrid refreshes this from StartDate.Text. frmDist_Load presets it from curDateN.
    ''' </summary>
    Public StartDateVal As Integer
    ''' <summary>
    ''' Numeric form of End_Date.Text, set by LoadGrid before it validates the range.
    ''' </summary>
    Public EndDateVal As Integer
    Dim InvExitDocDate As Integer
    Dim StrInvExitDocDate As String
    Dim MaxAlDocNo As Short
    Dim GRQ2_Open As Boolean

    ''' <summary>
    ''' LoadGrid declares a local of the same name that hides this field, so loading the grid does
    ''' not fill this one.
    ''' </summary>
    Dim FQr As DataTable
    ''' <summary>
    ''' Set to True by frmDist_Load when the user has no read right. The handler then stops before
    ''' filling any controls.
    ''' </summary>
    Dim ExitForm As Boolean

    'Variables Which keeps the USERACCESS OBJECTS ....
    Dim UserAcR, UserAcRMali As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' Switches the form between numbered states by enabling or disabling End_Date, cmdshowfact and
    ''' cmdsave. A request for the current state returns at once without changing anything.
    ''' </summary>
    Public Sub SetState(ByRef n_state As Short)
        Dim newstate As Short

        If Cstate = n_state Then
            Exit Sub
        End If
        ' Encodes the transition as old state times ten plus new state. For example, moving from
        ' state 2 to state 4 gives 24, which enables cmdshowfact and cmdsave and locks End_Date.
        newstate = Cstate * 10 + n_state

        Select Case newstate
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
                End_Date.Enabled = Me.Enabled
                cmdsave.Enabled = False
            Case 45
                cmdsave.Enabled = False
            ' The transition from 5 to 1 is listed so that it does not reach the error message,
            ' but it changes no control.
            Case 51
            Case 52
                End_Date.Enabled = True
            ' Any transition not listed shows a message box, but Cstate is still set to the new
            ' state below.
            Case Else
                MsgBox((" Error in SetState = " & Str(newstate)))
        End Select

        Cstate = n_state
    End Sub
    ''' <summary>
    ''' Validates the filter controls, builds one query over Fact, FactDeliveries and the
    ''' detail-account tables, and binds the result to MGrid. Saved only sets the constant in the
    ''' Sel column: True marks every returned row as selected, False leaves them all unmarked.
    ''' </summary>
    Public Sub LoadGrid(ByVal Saved As Boolean)
        Dim cnt As Short
        Dim SW As Boolean
        Dim SelDate As Integer
        Dim idx As Short
        Dim FirstDate As Integer
        Dim LastDate As Integer
        Dim arc As Short
        Dim Cls As Short
        Dim numCol As Short
        Dim FQr As DataTable

        ' Both dates are converted before validation, so the range checks below compare numbers,
        ' not text.
        StartDateVal = JMPUB.DateConvert.DtoN(StartDate.Text)
        EndDateVal = JMPUB.DateConvert.DtoN(End_Date.Text)
        SW = True
        ' Only End_Date is tested for emptiness here. An unreadable start date surfaces only
        ' through the later comparisons.
        If Len(Trim(End_Date.Text)) = 0 Then
            SW = False
        End If

        ' The checks run in order, and the first failing one shows its message and moves focus, so
        ' no query is sent while any filter is invalid.
        If SW = False Then
            JMPUB.Message.Msg("تاريخ ابتدا را وارد كنيد", MsgBoxStyle.OkOnly)
            StartDate.Focus()
        ElseIf ChkComboInv.EditValue = "" Then
            JMPUB.Message.Msg("هیچ مرکزی انتخاب نشده است ", MsgBoxStyle.OkOnly)
            ChkComboInv.Focus()
        ElseIf EndDateVal < 0 Then
            JMPUB.Message.Msg("تاريخ انتهامعتبر نيست ", MsgBoxStyle.OkOnly)
            End_Date.Focus()

        ElseIf StartDateVal > EndDateVal Then

            JMPUB.Message.Msg("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", MsgBoxStyle.OkOnly)
        ElseIf Len(txtFNo.Text) <= 0 Or Len(txtTNo.Text) <= 0 Then
            JMPUB.Message.Msg("شماره فاکتور معتبر نيست ", MsgBoxStyle.OkOnly)
            txtFNo.Focus()
        Else
            Dim DateCondition As String = ""
            Dim OrderCond As String = ""
            Dim sql As String

            DateCondition = " FactDate Between  " & StartDateVal & " And " & EndDateVal

            ' Picks the sort columns from the option buttons. If none of the four listed options
            ' is checked, OrderCond stays empty.
            If _Option1_0.Checked = True Then
                OrderCond = "  Status,FactDate ,  D2.DetailAccCode"
            ElseIf _Option1_1.Checked = True Then
                OrderCond = "  Spec11,FactDate, D2.DetailAccCode "
            ElseIf _Option1_2.Checked = True Then
                OrderCond = "   D2.DetailAccCode,FactDate  "
            ElseIf _Option1_4.Checked = True Then
                OrderCond = "  receiver,FactDate,D2.DetailAccCode  "
            End If

            ' The LEFT JOIN keeps invoices that have no delivery row. For those rows Status is
            ' NULL, which the CASE shows with the status-4 label. strDateDist falls back to
            ' today's date through dbo.MtoS. TimeSend is the server's current hour and minute
            ' without zero padding, for example 9:5. Placeholders {3}, {4} and {5} take the
            ' checked inventory codes and the Val of the two number boxes.
            sql = String.Format("SELECT cast({6} AS BIT)  AS Sel, F.InvCode, F.InvCode, F.FinancYear, F.FactNo, F.FactDate, F.StrDate, F.DetailCode1,Spec11 as DisWay ,
                                              F.DetailCode2, F.FactPrice, F.creditDays, dbo.MtoS( isnull(FD.strDate,GETDATE() )) AS strDateDist, FD.visitor, FD.Status, FD.receiver,FD.Sender,
                                               D1.DetailAccDesc AS DetailAccDesc1 , D2.DetailAccDesc AS DetailAccDesc2,F.FactPrice,
                                               case  isnull(status,4) WHEN  1 then 'توزیع شده'  WHEN 4 THEN  'صدور فاکتور' ELSE '' END AS statusDesc ,
                                               FD.latitude, FD.latitude, FD.longitude, FD.rejectReason, FD.cashDelivery, concat(DATEPART(HOUR, GETDATE()) , ':' , DATEPART(MINUTE, GETDATE())) as TimeSend , FD.DeliverNumber, FD.HasReject, FD.CompeletDeliver, FD.Descreption, FD.LocationStatus,HasAccounting
                                              FROM Fact   F LEFT OUTER JOIN FactDeliveries FD ON  FD.TypeNo = F.TypeNo AND  F.FinancYear = FD.FinancYear AND  F.FactNo = FD.idFact 
                                               LEFT OUTER JOIN A_DetailAccIdent D1 ON F.DetailCode1 = D1.DetailAccCode LEFT OUTER join A_DetailAccIdent D2 ON F.DetailCode2 = D2.DetailAccCode
                                             LEFT OUTER join CompanyPersonIdent CP ON D1.DetailAccCode = CP.CompanyCode
                                             Where F.TypeNo = 12 AND F.FinancYear='{0}' AND F.FactDate BETWEEN {1} AND {2} AND F.InvCode IN ({3}) And FactNo Between {4} And {5}  ", FinancYear.Text, StartDateVal, EndDateVal, ChkComboInv.EditValue, Val(txtFNo.Text), Val(txtTNo.Text), IIf(Saved = True, 1, 0))

            ' The query runs outside any transaction, and the sort columns go to SelectX as a
            ' separate argument.
            FQr = JMPUB.SQLLib.SelectX(sql, Nothing, OrderCond, True, 0, 200, False, False, 3600)

            ' An empty result leaves the previous grid contents bound and only shows a message.
            If FQr.Rows.Count = 0 Then
                JMPUB.Message.Msg("فاکتور بدون توزیع دراين محدوده وجود ندارد", MsgBoxStyle.OkOnly)
                End_Date.Focus()
            Else
                Me.MGrid.DataSource = FQr
                ' Clearing the view's own sorting lets the row order come from the query's sort
                ' columns.
                Me.GV.ClearSorting()
                Me.GV.BestFitColumns()
            End If
        End If

LExitSub:
    End Sub
    ''' <summary>
    ''' Shows the wait cursor only while LoadGrid runs, and always loads with Sel unmarked.
    ''' </summary>
    Private Sub cmdLoad_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdLoad.Click
        Me.Cursor = Cursors.WaitCursor
        Call LoadGrid(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks the write right before it touches the form. Past that point, every path leaves
    ''' through LExitSub, so the cursor and SSFrame2 are always restored.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdsave.Click
        If UserAcR.IsWrite = False Then
            JMPUB.Message.Msg("اجازه ثبت نداريد", MsgBoxStyle.OkOnly)
            cmdsave.Enabled = True
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Disables SSFrame2 so its controls cannot be used while save runs.
        SSFrame2.Enabled = False
        If GV.RowCount < 1 Then
            GoTo LExitSub
        End If
        If UserAcR.IsWrite = False Then
            Call JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NoAccess, MsgBoxStyle.OkOnly)
            GoTo LExitSub
        End If
        Call save()
        ' Reloads with Saved = True, so the freshly saved rows come back already marked in Sel.
        Call LoadGrid(True)
LExitSub:
        Me.Cursor = Cursors.Default
        SSFrame2.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens frmDistitems only when the grid has at least two rows.
    ''' </summary>
    Private Sub cmdshowdist_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdshowdist.Click
        If GV.RowCount < 2 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim NewView As New frmDistitems()
        NewView.Show()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' For each row marked in Sel, deletes any existing FactDeliveries row for that invoice and
    ''' inserts a new one built from the grid cells, in a transaction of its own on MyCn. The first
    ''' failure rolls back only the current row and stops the loop. Rows committed before it stay
    ''' saved.
    ''' </summary>
    Public Sub save()
        Dim cnt As Int32
        Dim srqSt As String
        Dim Trn As SqlTransaction
        Dim Dymsq As String
        Dim I As Integer
        Dim QMaxDistID As DataTable
        Dim DistCode As Integer
        Dim d As Date
        Dim hours As String
        Dim minutes As String


        If UserAcR.IsWrite = False Then
            JMPUB.Message.Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If GV.RowCount = 0 Then
            Exit Sub
        End If

        ' Loops over the view's row handles, so only rows currently visible in GV are considered.
        For I = 0 To (GV.RowCount - 1)
            If CBool(GV.GetRowCellValue(I, "Sel")) = True Then
                ' A new transaction is started for each marked row and is ended by the Commit
                ' below or by the rollback path.
                Trn = MyCn.BeginTransaction
                srqSt = String.Format("SELECT idFact FROM dbo.FactDeliveries WHERE TypeNo = 12 And FinancYear='{0}' And idFact = {1}", FinancYear.Text, GV.GetRowCellValue(I, "FactNo").ToString())

                ' Checks for an existing delivery row inside the same transaction, so the check,
                ' the delete and the insert see one consistent state.
                QMaxDistID = JMPUB.SQLLib.SelectX(srqSt, Trn, "", True, 0, 200, False, False, 3600)

                If QMaxDistID.Rows.Count > 0 Then
                    ' Deleting before inserting makes the save a replace. Saving the same invoice
                    ' twice leaves one delivery row, not two.
                    srqSt = String.Format("DeLete FROM dbo.FactDeliveries WHERE TypeNo = 12 And FinancYear='{0}' And idFact = {1} ", FinancYear.Text, GV.GetRowCellValue(I, "FactNo").ToString())
                    cnt = JMPUB.SQLLib.ExecuteX(srqSt, False, 200, False, False, (DistCode + 1), Trn)
                    ' ExecuteX results of -1 or above count as success. Anything lower jumps to
                    ' the rollback.
                    If cnt < -1 Then
                        GoTo RollBackTrn
                    End If
                End If

                ' These are a fallback for TimeSend. They are not zero padded, so 9:05 becomes
                ' "9:5", which matches the format the load query produces.
                hours = Hour(Now).ToString
                minutes = Minute(Now).ToString

                ' When strDateDist does not convert to a positive DtoN value, the server date is
                ' stored. Otherwise the text is parsed on the server with the fa-IR culture, and
                ' TRY_PARSE yields NULL if the parse fails.
                Dymsq = "INSERT INTO dbo.FactDeliveries (TypeNo,FinancYear, idFact, STATUS, StrDate," & vbCrLf &
                                       "                                                                       latitude, longitude, receiver, visitor," & vbCrLf &
                                       "                                                                       rejectReason, cashDelivery,invCode, rewardNo, " & vbCrLf &
                                       "                                                                       SIGN, SmsStatus, TimeSend, DeliverNumber,HasReject," & vbCrLf &
                                       "                                                                       CompeletDeliver, Descreption, LocationStatus,Sender,HasAccounting)  VALUES (12,@FinancYear, @idFact,@Status ," &
                                       IIf(JMPUB.DateConvert.DtoN(GV.GetRowCellValue(I, "strDateDist")) < 1, "GETDATE()", " TRY_PARSE(@StrDateDist AS DATETime USING 'fa-IR') ") &
                                       " ,@latitude,@longitude,@receiver, @visitor," & vbCrLf &
                                       "                                                                    @rejectReason, @cashDelivery,@invCode, NULL," & vbCrLf &
                                       "                                                                    @Sign, @SmsStatus, @TimeSend, @DeliverNumber,@HasReject," & vbCrLf &
                                       "                                                                    @CompeletDeliver,@Descreption,@LocationStatus ,@Sender ,@HasAccounting ) "

                ' The cell values travel as parameters. Empty cells are replaced with defaults:
                ' Status 4, coordinates "0", empty strings for text fields, and DBNull where
                ' CellOrDefault is used.
                Using cmd As New SqlCommand(Dymsq, MyCn, Trn)
                    cmd.Parameters.AddWithValue("@FinancYear", FinancYear.Text)
                    cmd.Parameters.AddWithValue("@idFact", CellOrDefault(GV.GetRowCellValue(I, "FactNo"), DBNull.Value))
                    ' A row with no delivery record yet has a NULL Status and is saved as 4, the
                    ' same status the load query shows for it.
                    cmd.Parameters.AddWithValue("@Status", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "Status"), 4))
                    cmd.Parameters.AddWithValue("@StrDateDist", GV.GetRowCellValue(I, "strDateDist") & "")
                    cmd.Parameters.AddWithValue("@latitude", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "latitude"), "0"))
                    cmd.Parameters.AddWithValue("@longitude", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "longitude"), "0"))
                    cmd.Parameters.AddWithValue("@receiver", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "receiver"), "") & "")
                    cmd.Parameters.AddWithValue("@visitor", CellOrDefault(GV.GetRowCellValue(I, "DetailCode2"), DBNull.Value))
                    cmd.Parameters.AddWithValue("@rejectReason", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "rejectReason"), "") & "")
                    ' Boolean cells are written as 1 or 0, and an empty cell counts as False.
                    cmd.Parameters.AddWithValue("@cashDelivery", IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "cashDelivery"), False) = True, 1, 0))
                    cmd.Parameters.AddWithValue("@invCode", CellOrDefault(GV.GetRowCellValue(I, "InvCode"), DBNull.Value))
                    cmd.Parameters.AddWithValue("@Sign", CellOrDefault(GV.GetRowCellValue(I, "SIGN"), "") & "")
                    cmd.Parameters.AddWithValue("@SmsStatus", IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "SmsStatus"), False) = True, 1, 0))
                    ' The grid's TimeSend is kept when present. The local hours and minutes are
                    ' used only when that cell is empty.
                    cmd.Parameters.AddWithValue("@TimeSend", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "TimeSend"), hours & ":" & minutes) & "")
                    cmd.Parameters.AddWithValue("@DeliverNumber", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "DeliverNumber"), "") & "")
                    cmd.Parameters.AddWithValue("@HasReject", IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "HasReject"), False) = True, 1, 0))
                    cmd.Parameters.AddWithValue("@CompeletDeliver", IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "CompeletDeliver"), False) = True, 1, 0))
                    cmd.Parameters.AddWithValue("@Descreption", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "Descreption"), "") & "")
                    cmd.Parameters.AddWithValue("@LocationStatus", CellOrDefault(GV.GetRowCellValue(I, "LocationStatus"), DBNull.Value))
                    cmd.Parameters.AddWithValue("@Sender", JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "Sender"), "") & "")
                    cmd.Parameters.AddWithValue("@HasAccounting", IIf(JMPUB.Tools.NullCheck(GV.GetRowCellValue(I, "HasAccounting"), False) = True, 1, 0))
                    ' Any exception from the insert is turned into -2, so it takes the same
                    ' rollback path as a failed delete.
                    Try
                        cnt = cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        cnt = -2
                    End Try
                End Using


                If cnt < -1 Then
                    GoTo RollBackTrn
                End If

                ' Committing here, before the next row starts, is what makes each invoice succeed
                ' or fail on its own.
                Trn.Commit()

            End If
        Next I

        ' Reached only when every marked row was committed.
        JMPUB.Message.Msg(".ثبت انجام شد", MsgBoxStyle.OkOnly)

        Me.Cursor = Cursors.Default

        Me.MGrid.Enabled = True
        Me.SplitMain.Enabled = True
        Exit Sub

' Restores the UI, rolls back the current row's transaction and reports the error. The rows
' already committed are not undone.
RollBackTrn:

        Me.Cursor = Cursors.Default

        Me.MGrid.Enabled = True
        Me.SplitMain.Enabled = True

        If Not Trn Is Nothing Then
            Trn.Rollback()
        End If
        ' DistCode is never assigned in this method, so 0 is passed here and 1 is passed to
        ' ExecuteX above.
        Call JMPUB.SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", DistCode)
        Call DevTools.QueryErrors(False)
        cmdsave.Focus()
    End Sub
    ''' <summary>
    ''' Returns the default when the grid cell is Nothing or DBNull, and returns any other value
    ''' unchanged, including an empty string or zero.
    ''' </summary>
    Private Shared Function CellOrDefault(ByVal value As Object, ByVal defaultValue As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then
            Return defaultValue
        End If
        Return value
    End Function

    ''' <summary>
    ''' Passes only the key code to JMPUB.Tools.MoveHandle, which handles navigation between
    ''' controls.
    ''' </summary>
    Private Sub frmDist_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Sizes the form to its parent, loads the access rights, sets the default dates and year, and
    ''' fills the inventory and status lookups.
    ''' </summary>
    Private Sub frmDist_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' A parent with a 1000 by 700 client area gives a form of 980 by 500.
        Me.Width = Me.ParentForm.ClientSize.Width - 20
        Me.Height = Me.ParentForm.ClientSize.Height - 200
        Call JMPUB.Tools.CFP(Me)
        ExitForm = False
        ' UserAcR controls reading and saving on this form. UserAcRMali controls only whether the
        ' HasAccounting check box can be edited in GV_ShownEditor.
        UserAcR = JMPUB.UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 721)
        UserAcRMali = JMPUB.UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 722)

        ' Without read rights, the handler stops before filling the lookups and the date boxes, so
        ' the form stays empty.
        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If


        StartDate.Text = JMPUB.Pub1.curDate
        FinancYear.Text = objYear.Financyear
        StartDateVal = curDateN
        End_Date.Text = JMPUB.Pub1.curDate

        Dim items As CheckedListBoxItem
        ' Works on a copy, so ABranch itself is never read while items are being added. Each
        ' branch becomes one checked item whose value is its InvCode, and those codes end up in
        ' LoadGrid's IN list.
        Dim ABranch_Copy As DataTable = ABranch.Copy()

        If Not ABranch_Copy.Rows.Count > 0 Then
        Else
            For Each row As DataRow In ABranch_Copy.Rows
                items = New CheckedListBoxItem(row("InvCode"), row("InvName"), True, True, Nothing)
                ChkComboInv.Properties.Items.Add(items)
            Next
        End If


        Dim SqlStr As String = ""

        ' The two status values, 1 and 4, match the CASE in LoadGrid's query, so the status combo
        ' offers exactly the statuses the grid can show.
        SqlStr = "Select 1 As Status,'توزیع شده' as StatusDesc Union All Select 4 As Status,'صدور فاکتور' as StatusDesc    "

        Me.CmbCheckStatus.DataSource = JMPUB.SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
        Me.CmbCheckStatus.ValueMember = "Status"
        Me.CmbCheckStatus.DisplayMember = "StatusDesc"

        FistFLoad = True

    End Sub
    Private Sub End_Date_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles End_Date.Enter
        Call End_Date.SelectAll()
    End Sub



    Private Sub SSCommand3_Click()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Double-clicking runs the same code as the cmdshowfact button.
    ''' </summary>
    Private Sub TotalDocGrid_DblClick()
        Call cmdshowfact_Click(cmdshowfact, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Pressing Return runs the same code as the cmdshowfact button.
    ''' </summary>
    Private Sub TotalDocGrid_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        If KeyCode = System.Windows.Forms.Keys.Return Then
            Call cmdshowfact_Click(cmdshowfact, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Does nothing on an empty grid. Otherwise it sets SystemID to 1 before creating
    ''' frmReportGenerator.
    ''' </summary>
    Private Sub cmdshowfact_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdshowfact.Click
        If GV.RowCount < 1 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        JMPUB.Pub1.SystemID = 1
        Dim chg As New frmReportGenerator()


        Me.Cursor = Cursors.Default



    End Sub


    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts the highest Distribute id for the year and the checked inventories into idDis. ISNULL
    ''' makes the query return 0 when there are no matching rows, so the else branch runs only if
    ''' the query returns no row at all.
    ''' </summary>
    Private Sub Inv_TextChanged(sender As Object, e As EventArgs)
        Dim QMaxDistID As DataTable
        Dim sql As String

        sql = "SELECT ISNULL(max(id),0) AS status  FROM Distribute WHERE financyear= " & FinancYear.Text & " AND invcode in (" & ChkComboInv.EditValue & ")"

        QMaxDistID = JMPUB.SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)

        If QMaxDistID.Rows.Count > 0 Then
            idDis.Text = JMPUB.Tools.NullCheck(QMaxDistID.Rows(0).Item("status"), 0)
        Else
            idDis.Text = 1
        End If

    End Sub

    ''' <summary>
    ''' Toggles the second panel of SplitImage between shown and collapsed.
    ''' </summary>
    Private Sub fgList_DoubleClick(sender As Object, e As EventArgs)
        If SplitImage.Panel2Collapsed = True Then
            SplitImage.Panel2Collapsed = False
        Else
            SplitImage.Panel2Collapsed = True

        End If
    End Sub
    ''' <summary>
    ''' Keeps strDateDist within a window: a date later than curDateN plus txtTakhirDays, or earlier
    ''' than curDateN, is replaced with today's date. Only real, loaded data rows are touched; the
    ''' new-item row and negative handles are skipped.
    ''' </summary>
    Private Sub GV_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV.CustomRowCellEdit
        If e.CellValue IsNot Nothing And Not IsDBNull(e.CellValue) Then
            If Not e.RowHandle < 0 And Not GV.IsNewItemRow(e.RowHandle) And GV.IsRowLoaded(e.RowHandle) And e.Column.FieldName = "strDateDist" Then
                If JMPUB.DateConvert.DtoN(e.CellValue) > curDateN + CShort(txtTakhirDays.Text) Or JMPUB.DateConvert.DtoN(e.CellValue) < curDateN Then
                    GV.SetRowCellValue(e.RowHandle, "strDateDist", JMPUB.Pub1.curDate)
                End If
            End If
        End If
    End Sub
    Private Sub GV_CustomColumnDisplayText(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV.CustomColumnDisplayText

        If e.Column.FieldName = "TimeSend" Then

        End If

    End Sub
    ''' <summary>
    ''' Writes the current view, with its filters and sorting, to a right-to-left xlsx file chosen
    ''' by the user. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub ExpExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        ' Any runtime error jumps to ERR_cmd, which reports it through the shared ADO and VB error
        ' helpers and then shows the error list.
        On Error GoTo ERR_cmd
        Dim cnt As Integer
        Dim saveFileDialog1 As New SaveFileDialog()
        Dim Selectfilepath As String = "", xlsx As XlsxExportOptions

        saveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx"

        saveFileDialog1.Title = "ذخیره فایل اکسل"
        saveFileDialog1.DefaultExt = "xlsx"
        saveFileDialog1.OverwritePrompt = True
        saveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog1.RestoreDirectory = True


        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            Selectfilepath = saveFileDialog1.FileName
            xlsx = New XlsxExportOptions
            xlsx.RightToLeftDocument = True
            xlsx.SheetName = "وضعیت فاکتورها"
            xlsx.FitToPrintedPageWidth = True
            ' SingleFilePageByPage produces one sheet laid out page by page.
            xlsx.ExportMode = XlsxExportMode.SingleFilePageByPage
            GV.ExportToXlsx(Selectfilepath, xlsx)
        End If

        saveFileDialog1.Dispose()

        Exit Sub
ERR_cmd:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, cnt, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(cnt) Then
                Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", cnt)
            End If
        End If
        Call DevTools.QueryErrors(False)
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Exports the grid's main view to a PDF file chosen by the user. The error-reporting branch
    ''' runs only when MGrid has no main view.
    ''' </summary>
    Private Sub cmdPdf_Click(sender As Object, e As EventArgs) Handles cmdPdf.Click
        Dim gridv As GridView = CType(Me.MGrid.MainView, GridView)
        Dim cnt As Integer
        If gridv IsNot Nothing Then
            Dim saveFileDialog1 As New SaveFileDialog()
            Dim Selectfilepath As String = ""
            saveFileDialog1.Title = "وضعیت فاکتورها"
            saveFileDialog1.Filter = "pdf files (*.pdf)|*.pdf"
            saveFileDialog1.Title = "ذخیره فایل pdf"
            saveFileDialog1.DefaultExt = "pdf"
            saveFileDialog1.OverwritePrompt = True
            saveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            saveFileDialog1.RestoreDirectory = True

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Selectfilepath = saveFileDialog1.FileName
                Dim pdfOpt As PdfExportOptions = New PdfExportOptions
                pdfOpt.NeverEmbeddedFonts = True
                pdfOpt.ShowPrintDialogOnOpen = True
                pdfOpt.DocumentOptions.Title = "وضعیت فاکتورها"
                pdfOpt.DocumentOptions.Subject = "وضعیت فاکتورها"
                ' Auto width is turned off during the export so that each column keeps its own
                ' width in the PDF, and it is turned back on afterwards.
                Me.GV.OptionsView.ColumnAutoWidth = False
                gridv.ExportToPdf(saveFileDialog1.FileName, pdfOpt)
                Me.GV.OptionsView.ColumnAutoWidth = True
            End If

            saveFileDialog1.Dispose()
        Else
            If Not JMPUB.SQLLib.CheckAdoErr(Err, cnt, False) Then
                If Not JMPUB.SQLLib.CheckVBErr(cnt) Then
                    Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", cnt)
                End If
            End If
            Call DevTools.QueryErrors(False)
            Me.Cursor = Cursors.Default
        End If


    End Sub
    ''' <summary>
    ''' Choosing a value in the status combo marks the focused row in Sel, so save will include the
    ''' edited row.
    ''' </summary>
    Private Sub CmbCheckStatus_CloseUp(sender As Object, e As CloseUpEventArgs) Handles CmbCheckStatus.CloseUp
        If e.Value IsNot Nothing And e.AcceptValue = True Then
            GV.SetRowCellValue(GV.FocusedRowHandle, "Sel", 1)
        End If
    End Sub
    ''' <summary>
    ''' Applies one status to every visible row and marks each of them for saving. The change stays
    ''' in the grid until cmdsave runs.
    ''' </summary>
    Private Sub CmdStatusApply_Click(sender As Object, e As EventArgs) Handles CmdStatusApply.Click
        If GV.RowCount = 0 Then Exit Sub


        Dim dist_status As Int16

        ' Index 0 maps to status 1 and index 1 maps to status 4. Any other index leaves
        ' dist_status at 0.
        If CmbStatus.SelectedIndex = 0 Then
            dist_status = 1
        ElseIf CmbStatus.SelectedIndex = 1 Then
            dist_status = 4
        End If


        For i As Integer = 0 To GV.RowCount - 1
            ' Skips the auto-filter row so that only data rows receive the values.
            If Not GV.IsFilterRow(i) Then
                GV.SetRowCellValue(i, "Sel", 1)
                GV.SetRowCellValue(i, "Status", dist_status)
            End If

        Next
        ' Filters are re-evaluated after the edits, because the new Status values may move rows
        ' into or out of the current filter.
        GV.ApplyColumnsFilter()
    End Sub
    ''' <summary>
    ''' Prints the marked invoices through the report defined in Z_Report, filtering the report's
    ''' view by type 12, the current financial year and the list of marked FactNo values.
    ''' </summary>
    Public Sub ShowReport()
        Dim SQLStr As String
        Dim Path As String
        Dim FileName As String

        Dim ReportId As Int32 = 501035
        Dim TypeNo As Int16 = 12

        Dim FactNum As String


        Dim Chapp As DataTable
        Dim counter As Integer = 0

        ' Builds a comma-separated list of FactNo values. For example, marked invoices 101 and 105
        ' give "101,105," before the trailing comma is removed.
        For i As Integer = 0 To GV.RowCount - 1
            If CBool(GV.GetRowCellValue(i, "Sel")) = True Then
                FactNum = FactNum & GV.GetRowCellValue(i, "FactNo") & ","
                counter = counter + 1
            End If

        Next

        ' Stops with a message when no row is marked, which also keeps the Remove below from
        ' running on an empty string.
        If counter = 0 Then
            MsgBox("هیچ ردیفی برای چاپ مشخص نشده")
            Exit Sub
        End If

        FactNum = FactNum.Remove(FactNum.Length - 1, 1)


        Cursor = Cursors.WaitCursor

        ' The report definition row supplies the file path, the file name, the view name and the
        ' view alias. If no row is found, nothing is printed and only the cursor is reset.
        SQLStr = "Select * from Z_Report Where ReportId = " & ReportId
        Chapp = JMPUB.SQLLib.SelectX(SQLStr, Nothing, "", True, 0, 200, False, False, 3600)

        If Chapp.Rows.Count > 0 Then
            ' Both Path and FileName must be present, or the report cannot be located.
            If IsDBNull(Chapp.Rows(0).Item("Path")) Or IsDBNull(Chapp.Rows(0).Item("FileName")) Then
                MsgBox("مشخصات گزارش شماره:" & ReportId & "به درستي تكميل نشده است ")
                Cursor = Cursors.Default
                Exit Sub
            End If

            Path = Chapp.Rows(0).Item("Path")

            FileName = Chapp.Rows(0).Item("FileName")

            With CType(Application.OpenForms("frmMain"), frmMain)
                .Report1.WindowShowPrintSetupBtn = True
                ' Drops the last two characters of the trimmed RepPath before appending Path and
                ' FileName. For example, a RepPath of "abcdef" contributes "abcd".
                .Report1.ReportFileName = _
                    Strings.Left(Trim(objConnect.RepPath), Len(Trim(objConnect.RepPath)) - 2) & _
                        Trim(Path) & Trim(FileName)
                .Report1.Connect = objConnect.RepCon
                ' The query runs against the view named in Z_Report, under the alias stored with
                ' it.
                .Report1.SQLQuery = " SELECT * FROM " & Trim$(Chapp.Rows(0).Item("viewName")) & " " & Chapp.Rows(0).Item("viewAlias") & " Where " &
                 " TypeNo =" & TypeNo & " And " &
                 " FinancYear ='" & FinancYear.Text & "'" &
                 " And  FactNo In (" & FactNum & ")"

                '*****************COMMONFORMULAS for All Reports***********************
                .Report1.Formulas(10) = "UserName='" & MyUserName & "' - " & curDate & " " & Now.TimeOfDay.ToString
                ' Formula slots 10 and 11 carry the user name with a timestamp and the report id.
                ' Setting Action on frmMain's Report1 then runs the report.
                .Report1.Formulas(11) = "_reportid='" & ReportId.ToString & "'"
                '************************************************************************
                .Report1.Action = 1
            End With
        End If

        Chapp.Dispose()
        Cursor = Cursors.Default
    End Sub

    Private Sub CmdChap_Click(sender As Object, e As EventArgs) Handles CmdChap.Click
        Call ShowReport()
    End Sub

    ''' <summary>
    ''' When the inventory selection changes, fills ComboSender and ComboDeliver with the full names
    ''' of staff who have no leave cause and whose salary cost code belongs to one of the checked
    ''' inventories.
    ''' </summary>
    Private Sub ChkComboInv_QueryResultValue(sender As Object, e As QueryResultValueEventArgs) Handles ChkComboInv.QueryResultValue
        Cursor = Cursors.WaitCursor
        If Not IsNothing(e.Value) Then
            If e.Value <> "" Then


                ' e.Value holds the checked InvCode list and is inserted into the IN clause.
                ' DISTINCT removes repeated names that come from several salary orders.
                Dim sql As String = _
                    String.Format("SELECT Distinct  p.Fname + ' ' + p.Lname As Family
                    FROM  
                   P_Personel p  
                   LEFT OUTER JOIN P_SalaryOrder S ON  p.Pcode = S.Pcode 
                  LEFT OUTER JOIN  P_Base pb ON S.idJobCode  = pb.idBase
                 LEFT OUTER join A_DetailAccIdent DC ON  S.CostCode = DC.DetailAccCode
                 LEFT OUTER join Inventory I ON  S.CostCode = I.DetailCode
                  WHERE 
                     p.idLeaveCause IS NULL And   I.InvCode IN ({0}) ", e.Value)

                Dim Q As DataTable

                Q = JMPUB.SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)

                If Q.Rows.Count > 0 Then
                    If Q.Rows.Count > 0 Then
                        For Each row As DataRow In Q.Rows
                            Dim Alighnament = New ComboBoxItem(row("Family"))
                            ComboSender.Items.Add(Alighnament)
                        Next
                    End If
                End If

                ' The same query is run again to fill the deliverer list.
                sql = _
                    String.Format("SELECT Distinct  p.Fname + ' ' + p.Lname As Family
                    FROM  
                   P_Personel p  
                   LEFT OUTER JOIN P_SalaryOrder S ON  p.Pcode = S.Pcode 
                  LEFT OUTER JOIN  P_Base pb ON S.idJobCode  = pb.idBase
                 LEFT OUTER join A_DetailAccIdent DC ON  S.CostCode = DC.DetailAccCode
                 LEFT OUTER join Inventory I ON  S.CostCode = I.DetailCode
                  WHERE 
                    p.idLeaveCause IS NULL And  I.InvCode IN ({0}) ", e.Value)


                Q = JMPUB.SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)

                If Q.Rows.Count > 0 Then
                    If Q.Rows.Count > 0 Then
                        For Each row As DataRow In Q.Rows
                            Dim Alighnament = New ComboBoxItem(row("Family"))
                            ComboDeliver.Items.Add(Alighnament)
                        Next
                    End If
                End If
            End If


        End If

        Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' When the HasAccounting check box opens for editing, it is made read-only unless UserAcRMali
    ''' grants write access. This enforces the second access right cell by cell.
    ''' </summary>
    Private Sub GV_ShownEditor(ByVal sender As Object, ByVal e As EventArgs) Handles GV.ShownEditor
        Dim view As ColumnView = CType(sender, ColumnView)

        If view.FocusedColumn.FieldName = "HasAccounting" Then
            Dim editor As CheckEdit = CType(view.ActiveEditor, CheckEdit)

            If UserAcRMali.IsWrite = False Then
                editor.Properties.ReadOnly = True
            Else
                editor.Properties.ReadOnly = False
            End If
        End If

    End Sub

End Class
