' Lets a user move a batch of cheque receipts or payments of one device from one status to another
' in a single transaction. outcall and the DeviceType, FStatus and TStatus validating handlers
' fill the status lists as a cascade, in that order, and load rsStatusChange, whose current row
' decides DocOpCode and which person, SUse and base fields show. cmdLoad fills fgList1 with RecPay
' rows still at the from-status, and the cnb buttons move rows between fgList1 and fgList2 through
' moveRow. cmdOK writes one status header and then calls save once per fgList2 row inside the same
' SqlTransaction, and save inserts the status item, builds the automatic document and updates
' RecPay. cmdExport later prints the saved batch by its StatusSerial.
Option Strict Off
Option Explicit On
Imports JMPUB.Message
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.UserAccess
Imports JMPUB.CreateDoc
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility.VB6

Namespace RP
Friend Class frmStatusChange
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Column indexes of fgList1, which holds the candidate cheques; column 0 holds the row number
	''' that insertRowNumberOLE writes, and column 3 is the column it totals.
	''' </summary>
	Const cl1CheqNo As Short = 1
	Const cl1StrCheqDate As Short = 2
	Const cl1Price As Short = 3
	Const cl1ReceiveNo As Short = 4
	Const cl1FinancYear As Short = 5
	
	''' <summary>
	''' Same layout for fgList2, which holds the cheques chosen for the change; moveRow copies
	''' columns by index, so both grids must keep these positions in step.
	''' </summary>
	Const cl2CheqNo As Short = 1
	Const cl2StrCheqDate As Short = 2
	Const cl2Price As Short = 3
	Const cl2ReceiveNo As Short = 4
	Const cl2FinancYear As Short = 5

    ''' <summary>
    ''' Set from the R_RPStatus row that save or ShowCheqStatus reads last; 0 when that column is
    ''' null.
    ''' </summary>
    Public idAutoDoc As Integer
    Private DocOpCode As Short
    ''' <summary>
    ''' Read from R_Device in DeviceType_Validating; SUse lookups and the RPCode column written by
    ''' save use the other value, so 1 becomes 2 and anything else becomes 1.
    ''' </summary>
    Private RPCode As Short
    ''' <summary>
    ''' Rows of R_vwStatusChange for the current device and from-status; it is bound to TStatus, and
    ''' its current row supplies DocOpCode, DetailName and SUFlag.
    ''' </summary>
    Private rsStatusChange As New BindingSource
    Private varRecOrPay As Short
    Private preFStatus As Short
    Private UserAcR As typAccess
    ''' <summary>
    ''' Must be set before outcall, because the Me.Show in outcall raises Load, and Load reads this
    ''' value into UserAcR.
    ''' </summary>
    Public accessOpCode As Short
    Private AstCode As String
    ''' <summary>
    ''' Identity of the status header that cmdOK inserts; every item row that save inserts in that
    ''' run carries it.
    ''' </summary>
    Private idRPS As Integer
    Private idRP As Integer
    Private ChequeNumber As Integer
    ''' <summary>
    ''' Filled by SUse_Formatting with the description row of the chosen SUse entry; save and the
    ''' base-number checks read BaseType and BaseTypeNo from its row 0.
    ''' </summary>
    Private RSSUse As DataTable = New DataTable

    ''' <summary>
    ''' Entry point for callers. A -1 in an optional argument means no preset, and the first row of
    ''' that list is taken instead. Validating events fire only on focus changes, so each list is
    ''' primed here by calling its handler directly: device first, then from-status, then to-status.
    ''' </summary>
    Public Sub outcall(ByRef pRecOrPay As Short, Optional ByRef pDevice As Short = -1, Optional ByRef pFStatus As Short = -1, Optional ByRef pTStatus As Short = -1, Optional ByRef pDeviceType As Short = -1)
        Dim rs As DataTable
        Me.Show()
        CFP(Me)
        If objConnect.SystemCode = 4 Then
            SUse.DropDownFormClassName = "Sale.frmAccTreeview"
        Else
            SUse.DropDownFormClassName = "Sale.frmAccTreeview"
        End If


        varRecOrPay = pRecOrPay
        ' Example: pRecOrPay 1, pDeviceType 2 and pDevice 7 give the filter "RPCode = 1 and
        ' DevType = 2 and DevID = 7"; with pDevice -1 the DevID clause is dropped and every
        ' matching device is listed.
        rs = UseX("R_Device", "RPCode = " & pRecOrPay & " and DevType = " & pDeviceType & IIf(pDevice <> -1, " and DevID = " & pDevice, ""))
        ' When no device matches, the form stays shown with empty lists.
        If rs.Rows.Count = 0 Then Exit Sub

        DeviceType.DataSource = rs

        If pDevice <> -1 Then
            DeviceType.SelectedValue = CStr(pDevice)
        Else
            DeviceType.SelectedValue = rs.Rows(0)("DevID")
        End If
        ' Runs the device handler at once. It sets RPCode and the SUse label, loads FStatus, and
        ' cascades to the status handlers with the first status.
        DeviceType_Validating(DeviceType, New System.ComponentModel.CancelEventArgs(True))

        StrStatusDate.Text = sdate()

        ' Reloads the from-status list, narrowed to pFStatus when one is given, and replaces what
        ' DeviceType_Validating bound.
        rs = UseX("R_vwFStatus", " DevID = " & DeviceType.SelectedValue & IIf(pFStatus <> -1, " and StatusCode = " & pFStatus, ""))
        FStatus.DataSource = rs
        If rs.Rows.Count = 0 Then Exit Sub
        If pFStatus <> -1 Then
            FStatus.SelectedValue = CStr(pFStatus)
        Else
            FStatus.SelectedValue = rs.Rows(0)("StatusCode")
        End If
        ' Reloads rsStatusChange for the chosen from-status; this also empties both grids.
        FStatus_Validating(FStatus, New System.ComponentModel.CancelEventArgs(True))

        If pTStatus <> -1 Then
            TStatus.SelectedValue = CStr(pTStatus)
        Else
            ' Without pTStatus, the first allowed transition is taken.
            rsStatusChange.MoveFirst()
            TStatus.SelectedValue = rsStatusChange.Current("TStatus")
        End If

        ' Sets DocOpCode and the optional field groups for the final target status.
        TStatus_Validating(TStatus, New System.ComponentModel.CancelEventArgs(True))

    End Sub

    Private Sub chkDate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDate.CheckStateChanged
        ' CheckState 1 is Checked; only then are the date bounds editable and used by cmdLoad.
        If chkDate.CheckState = 1 Then
            mebFDate.Enabled = True
            mebTDate.Enabled = True
        Else
            mebFDate.Enabled = False
            mebTDate.Enabled = False
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoad.Click
        ' Builds a filter for RecPay rows of the current device that are still at the from-status;
        ' each filled box adds one AND clause.
        Dim Srch As String = " DevID = " & DeviceType.SelectedValue & " And lastStatus = " & FStatus.SelectedValue
        If chkDate.CheckState = 1 Then
            ' Both bounds pass through DtoN, the same conversion that save uses for StatusDate.
            ' Between includes both ends.
            Srch = Srch & " AND CheqDate Between " & DtoN(mebFDate.Text) & " AND " & DtoN(mebTDate.Text)
        End If

        If txtCheqNo.Text <> "" Then
            ' Quotes are doubled so the text stays one SQL literal. Because Like is used, any
            ' wildcards typed in the box take effect.
            Srch = Srch & " AND CheqNo Like '" & Replace(Trim(txtCheqNo.Text), "'", "''") & "'"
        End If
        If txtPrice.Text <> "" Then
            ' Val reads the leading number of the text, so text that does not start with a number
            ' filters on 0.
            Srch = Srch & " AND Price = " & Val(txtPrice.Text)
        End If
        If Trim(Detail.Text) <> "" Then
            Srch = Srch & " AND DetailCode2 = " & Val(Detail.Text)
        End If
        ' When any of the three flags is false, the rows are limited to the branches allowed for
        ' the user's type in this system.
        If Not objConnect.DeveloperFlag Or Not UserAcR.IsRead Or Not UserAcR.IsReadAll Then

            Dim strCmd, Branch As String
            Dim userBranch As DataTable
            Dim cRow As DataRow

            strCmd = "" & _
               " Select I.DetailCode,I.InvName " & _
               " From  I_LimitInvUserType I " & _
               "  Where   I.UserTypeCode = " & objConnect.UserTypeCode.ToString & _
               " AND  I.SysCode  = " & objConnect.SystemCode.ToString & _
               " AND I.AllowFlag = 1 "

            userBranch = SelectX(strCmd)
            ' Builds an IN list from the allowed branches. The trailing -1 keeps the list valid
            ' when none are allowed. Example: branches 10 and 20 give "(10 , 20 , -1)".
            Branch = "("
            For Each cRow In userBranch.Rows
                Branch = Branch & cRow("DetailCode") & " , "
            Next
            Branch = Branch & "-1)"
            Srch = Srch & " AND Branch In " & Branch

        End If


        ' Loads the matching rows into fgList1 through ReportFGOLE.
        Call ReportFGOLE("RecPay", fgList1, Srch, False)

        'For Sanad duplicate items
        Dim Frows1 As Integer
        ' Drops from fgList1 any cheque whose number is already in fgList2, so a reload does not
        ' offer the same cheque twice. Frows1 is refreshed after each removal and checked in the
        ' loop, because the inner For bound was fixed when that loop started.
        For r1 As Short = 1 To fgList2.Rows - 1
            Frows1 = fgList1.Rows - 1
            For r As Short = 1 To Frows1
                If r <= Frows1 Then
                    If fgList1.get_TextMatrix(r, cl1CheqNo) = fgList2.get_TextMatrix(r1, cl2CheqNo) Then
                        fgList1.RemoveItem(r)
                        Frows1 = fgList1.Rows - 1
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Appends a row to toFG and copies columns 1 to the last one by index; column 0 is renumbered
    ''' below. It then removes the source row and shows fresh totals for both grids.
    ''' </summary>
    Public Sub moveRow(ByRef fromFG As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByRef toFG As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByRef Row As Short)
        Dim iRow As Short

        toFG.Rows = toFG.Rows + 1
        iRow = toFG.Rows - 1
        For i As Short = 1 To fromFG.Cols - 1
            toFG.set_TextMatrix(iRow, i, fromFG.get_TextMatrix(Row, i))
        Next
        fromFG.RemoveItem(Row)
        ' insertRowNumberOLE renumbers each grid and returns its column 3 total, which PriceFormat
        ' shows in the two price boxes.
        txtFromPrice.Text = PriceFormat(insertRowNumberOLE(fgList1))
        txtToPrice.Text = PriceFormat(insertRowNumberOLE(fgList2))

    End Sub

    ''' <summary>
    ''' Saves the whole fgList2 batch. It checks the inputs, writes one status header, then writes
    ''' one item per row through save. All of this runs in one transaction that is committed only if
    ''' every row succeeds.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' hPTR is passed as the level to PushErr, and the calls made inside the transaction get
        ' hPTR + 1.
        Dim hPTR As Short = 1
        Dim Res As Boolean

        Dim rs As DataTable
        Dim trn As SqlTransaction
        Dim Sqlstr, FldsName, FldsValue As String
        Dim rsSerial As DataTable
        Dim rCnt As Short

        On Error GoTo Trap

        ' Each check below shows a message, puts focus on the control that needs input and stops
        ' before any database work.
        If FStatus.SelectedIndex = -1 Then
            Dim strMsg As String
            strMsg = ".وضعيت ابتدايي را مشخص کنيد"
            Msg(strMsg)
            FStatus.Focus()
            Exit Sub
        End If

        If TStatus.SelectedIndex = -1 Then
            Dim strMsg As String
            strMsg = ".وضعيت نهايي را مشخص کنيد"
            Msg(strMsg)
            TStatus.Focus()
            Exit Sub
        End If

        ' Row 0 is the header, so fewer than 2 rows means no cheque has been chosen.
        If fgList2.Rows < 2 Then
            Dim strMsg As String
            strMsg = ".ليست خالي است"
            Msg(strMsg)
            cnb1.Focus()
            Exit Sub
        End If

        ' The person code is required only while TStatus_Validating shows DetailCode2 for this
        ' transition.
        If DetailCode2.Visible And Val(DetailCode2.Text) = 0 Then
            Dim strMsg As String
            strMsg = lblperson.Text & " را وارد کنيد"
            Msg(strMsg)
            DetailCode2.Focus()
            Exit Sub
        End If

        ' Check That Recpay Exist

        Sqlstr = "Select * From RecPay Where FinancYear = @p0 And DevID = @p1 And ReceiveNo = @p2 And lastStatus = @p3"
        ' Looks up each row by year, device and receive number at the from-status, and records
        ' through PushErr any row that is no longer there. save reads the row again inside the
        ' transaction.
        For rCnt = 1 To fgList2.Rows - 1
            rs = DevTools.ParamSelect(Sqlstr, Nothing, fgList2.get_TextMatrix(rCnt, cl2FinancYear), DeviceType.SelectedValue, fgList2.get_TextMatrix(rCnt, cl2ReceiveNo), FStatus.SelectedValue)
            If rs.Rows.Count = 0 Then
                Call PushErr("CmdSave: این تغییر وضعیت موجود نیست! ", hPTR)
            End If
        Next

        ' Begin transaction

        trn = MyCn.BeginTransaction


        ' Insert Statuse Header

        FldsValue = objYear.Financyear & " ," & DeviceType.SelectedValue & " ," & TStatus.SelectedValue & ",''" & Replace(txtDescription.Text, "'", "''''") & "'' , ''" & Replace(txtSerialNo.Text, "'", "''''") & "'' ," & MyUserCode
        FldsName = "financYear ,  devid,statuscode,description,serialno,usercode"
        Sqlstr = "R_spInsertStatus " & objYear.Financyear & " , " & DeviceType.SelectedValue & " , " & TStatus.SelectedValue & " , '" & FldsName & "' , '" & FldsValue & "'"
        If ExecuteX(Sqlstr, , , , , hPTR + 1, trn) < 0 Then GoTo RollbackTrn

        ' Read on the same transaction right after the insert. In SQL Server, @@identity is the
        ' last identity made in the session, and it becomes idRPS for every item.
        Sqlstr = "select @@identity as idRPS"
        rsSerial = SelectX(Sqlstr, trn)
        If IsDBNull(rsSerial.Columns) Then
            GoTo Trap
        End If

        idRPS = rsSerial.Rows(0)("idRPS")

        ' Reads the header back to show its StatusSerial, which cmdExport needs later.
        rsSerial = UseX("R_RPStatusHeader", "idRPS = " & idRPS, trn)

        StatusSerial.Text = rsSerial.Rows(0)("StatusSerial")

        rCnt = 1
        Res = True
        ' Stops at the first row whose save fails, and the whole batch is then rolled back.
        Do While rCnt < fgList2.Rows And Res
            Res = save(rCnt, hPTR + 1, trn)
            If Not Res Then
                Sqlstr = "cmdOk: Can Not Save ! "
                Call PushErr(Sqlstr, hPTR)
                GoTo RollbackTrn
            End If
            rCnt = rCnt + 1
        Loop

        If Res Then
            ' fgList2 is emptied only after the commit, so after a failure its rows stay for
            ' another try.
            trn.Commit()

            Sqlstr = "اتمام عملیات"
            Msg(Sqlstr)
            fgList2.Rows = 1
            fgList1.Focus()

        Else
            Exit Sub
        End If

        Exit Sub

' Handler for the On Error above. After reporting, it falls through into RollbackTrn.
Trap:

        If Not CheckAdoErr(Err, hPTR) Then
            If Not CheckVBErr(hPTR) Then
                Sqlstr = "CmdSave: Unknown Error! "
                Call PushErr(Sqlstr, hPTR)
            End If
        End If

' trn is Nothing when the failure came before BeginTransaction, hence the check. The collected
' errors are then shown through QueryErrors.
RollbackTrn:
        '-- Rollback Transaction
        If trn IsNot Nothing Then trn.Rollback()

        Sqlstr = "CmdSAve: Can't Complete The Operations!"
        Call PushErr(Sqlstr, hPTR)
        Call QueryErrors(False)

    End Sub

    ''' <summary>
    ''' Writes one fgList2 row inside OwnTrans and returns True only when every step succeeds. Any
    ''' failure jumps to Err_Renamed, which records the error and leaves the False set on entry. It
    ''' relies on idRPS from cmdOK, and on RSSUse from SUse_Formatting when base fields are filled.
    ''' </summary>
    Public Function save(ByRef Row As Short, ByRef ErrLevel As Short, ByVal OwnTrans As System.Data.IDbTransaction) As Boolean

        Dim rs As DataTable
        Dim rsStatus As DataTable
        Dim Sqlstr As String
        Dim FldName As String
        Dim RPSFlds As String
        Dim idRPStatus As String
        Dim SerialNo As String
        Dim tmpDocNo As Integer
        Dim vSearch As String
        Dim StatusRow As Short

        save = False
        On Error GoTo Err_Renamed

        StatusRow = Row

        ' Check That Recpay Exist
        Sqlstr = "RecPay"
        ' Columns 5 and 4 are the same columns as cl2FinancYear and cl2ReceiveNo.
        rs = UseX(Sqlstr, " FinancYear = " & fgList2.get_TextMatrix(StatusRow, 5) & " AND DevID = " & DeviceType.SelectedValue & " AND ReceiveNo = " & fgList2.get_TextMatrix(StatusRow, 4), OwnTrans)
        If IsDBNull(rs.Columns) Then
            Call PushErr("Error in Search Recpay ", ErrLevel)
            GoTo Err_Renamed
        End If

        ' A row already at the target status is refused, with its cheque number in the message.
        ' This fails the whole batch.
        If rs.Rows(0)("lastStatus") = TStatus.SelectedValue Then
            Call PushErr("تغییر وضعیت  چک  " & rs.Rows(0)("CheqNo").ToString & "  موجود می باشد لطفا لیست چکها دوبار بازیابی گردد ", ErrLevel)
            GoTo Err_Renamed
        End If

        '  Insert Statuse Item
        RPSFlds = "FinancYear, DevID, StatusCode, StatusDate, StrStatusDate,   Description , SerialNo , ReceiveNo , idRPS , idRP "

        ' Values follow the order of RPSFlds. Text values have their quotes doubled once, because
        ' this insert is run directly.
        FldName = objYear.Financyear & " , " & DeviceType.SelectedValue & " , " & TStatus.SelectedValue & " , " & DtoN(StrStatusDate.Text) & " , '" & StrStatusDate.Text & "' , " & "'" & Replace(txtDescription.Text, "'", "''") & "' , '" & Replace(txtSerialNo.Text, "'", "''") & "' , " & fgList2.get_TextMatrix(StatusRow, 4) & " , " & idRPS & " , " & rs.Rows(0)("idRP")

        If DetailCode2.Visible Then
            RPSFlds = RPSFlds & " , DetailCode "
            FldName = FldName & " , " & Val(DetailCode2.Text)
        End If

        ' While SUse shows, its value is stored (or null when the box is blank), together with the
        ' opposite RPCode. Example: RPCode 1 writes 2, and RPCode 2 writes 1.
        If SUse.Visible Then
            RPSFlds = RPSFlds & " , RPID  , RPCode "
            FldName = FldName & " , " & IIf(SUse.Text = "", "null", SUse.Value) & " , " & IIf(RPCode = 1, 2, 1)
        End If

        Debug.Print("insert into R_RPStatus (" & RPSFlds & ") values (" & FldName & ")")

        Sqlstr = "insert into R_RPStatus (" & RPSFlds & ") values (" & FldName & ")"

        If ExecuteX(Sqlstr, , , , , ErrLevel + 1, OwnTrans) < 0 Then
            Call PushErr("Error in R_RPStatus Insert ", ErrLevel)
            GoTo Err_Renamed
        End If

        ' Get idStatus
        Sqlstr = "select isnull(@@Identity,0)"
        ' Identity of the new R_RPStatus row. It is passed to the automatic-document procedure and
        ' used to read the row back.
        rsStatus = SelectX(Sqlstr, OwnTrans)
        idRPStatus = rsStatus.Rows(0)(0)

        ' Insert Auto Document
        SerialNo = IIf(txtSerialNo.Text = "", " ", " س.چ. " & txtSerialNo.Text)
        SerialNo = SerialNo + IIf(txtDescription.Text = "", "", "-" & txtDescription.Text)


        tmpDocNo = IIf(fgList2.Rows > 2, 0, Val(TempDocNo.Text))

        ' The procedure receives the status id, DocOpCode and the system code. It also receives
        ' Val(AstCode) only while SUse shows, the typed person code or else the row's DetailCode2,
        ' and the SUse text padded with spaces. A nonzero return from CreateAutoDoc fails the row.
        Sqlstr = "R_spCreateAutoDoc_stChng @idStatus = " & idRPStatus & " ,  @OpCode = " & DocOpCode & " , @sysCode  = " & objConnect.SystemCode & " , @AstAcc = " & IIf(SUse.Visible, Val(AstCode), 0) & " ,  @DetailAcc2 =  " & IIf(DetailCode2.Visible, Val(DetailCode2.Text), rs.Rows(0)("DetailCode2")) & " , @PArticl4 = '" & IIf(Not SUse.Visible, "", " " & Replace(SUse.Text, "'", "''") & " ") & "'" & " , @UserCode = " & MyUserCode
        If CreateAutoDoc(Sqlstr, ErrLevel + 1, OwnTrans) <> 0 Then
            GoTo Err_Renamed
        End If

        ' Update Recpay
        Sqlstr = " Update RecPay set lastStatus = " & TStatus.SelectedValue
        If DetailCode2.Visible Then
            Sqlstr = Sqlstr & " , DetailCode2 = " & Val(DetailCode2.Text)
        End If
        Sqlstr = Sqlstr & " where DevID = " & DeviceType.SelectedValue

        vSearch = " AND FinancYear = " & fgList2.get_TextMatrix(StatusRow, 5) & " AND ReceiveNo = " & fgList2.get_TextMatrix(StatusRow, 4)
        Debug.Print(Sqlstr & vSearch)

        If ExecuteX(Sqlstr & vSearch, , , , , ErrLevel + 1, OwnTrans) < 0 Then
            Call PushErr("Error in Update RecPay ", ErrLevel)
            GoTo Err_Renamed
        End If

        ' Insert Base No
        Sqlstr = "select * from  R_RPStatus where idStatus = " & idRPStatus
        rsStatus = SelectX(Sqlstr, OwnTrans)

        If rsStatus.Rows.Count = 0 Then
            Call PushErr("Error in Find Id in R_RPStatus ", ErrLevel)
            GoTo Err_Renamed
        End If

        TempDocNo.Text = IIf(IsDBNull(rsStatus.Rows(0)("TempDocNo")), "", rsStatus.Rows(0)("TempDocNo"))
        idAutoDoc = IIf(IsDBNull(rsStatus.Rows(0)("idAutoDoc")), 0, rsStatus.Rows(0)("idAutoDoc"))
        ' Base data is written only when the base fields show and both are filled; BaseType and
        ' BaseTypeNo come from RSSUse row 0.
        If txtBaseNo.Visible And txtBaseNo.Text.Trim <> "" And txtBaseYear.Text.Trim <> "" Then
            Sqlstr = " Update RecPayItem Set BaseType = " & RSSUse.Rows(0)("BaseType").ToString & ",BaseTypeNo =" & RSSUse.Rows(0)("BaseTypeNo").ToString & ",BaseYear=" & Val(txtBaseYear.Text) & ",BaseNo=" & Val(txtBaseNo.Text) & " WHERE idRP =" & rs.Rows(0)("idRP")
            If ExecuteX(Sqlstr, , , , , ErrLevel + 1, OwnTrans) < 0 Then
                Call PushErr("Error in Update BaseNo ", ErrLevel)
                GoTo Err_Renamed

            End If
        End If

        Return True
Err_Renamed:
        If Not CheckAdoErr(Err, ErrLevel) Then
            If Not CheckVBErr(ErrLevel) Then
                Call PushErr("Save Item : Error In Save Function  ", ErrLevel)
            End If
        End If

    End Function

    ''' <summary>
    ''' Finds the RecPay row by cheque number and opens frmRecPayDel for it when it has status rows.
    ''' The number goes into the SQL without quotes. An empty number keeps the idRP from an earlier
    ''' call.
    ''' </summary>
    Private Sub ShowCheqStatus(ByVal DevType As Byte, ByVal CheqNo As String)
        '-- finding idRP
        Dim Srch As String
        Dim rs As BindingSource = New BindingSource
        Dim dtChkNo As DataTable

        If CheqNo.Length > 0 Then
            dtChkNo = SelectX("SELECT idRP FROM dbo.RecPay WHERE CheqNo=" & CheqNo)
        End If

        If Not dtChkNo Is Nothing Then
            ' Only row 0 is used when several RecPay rows share the number.
            idRP = dtChkNo.Rows(0)("idRP")
        End If

        ' Only DevType 1 shows anything; any other value only sets idRP.
        If DevType = 1 Then
            '-- loading Recieve Status
            Srch = "idRP = " & idRP
            rs.DataSource = UseX("R_RPStatus", Srch, , "idStatus")


            ' When this idRP has no status rows, a message is shown and nothing opens.
            If rs.Count = 0 Then
                Dim strMsg As String
                strMsg = "اين دريافت/پرداخت وجود ندارد"
                Msg(strMsg)
                Exit Sub
            End If
            rs.MoveLast()
            ' idAutoDoc is taken from the last status row, 0 when null.
            idAutoDoc = IIf(IsDBNull(rs.Current("idAutoDoc")), 0, rs.Current("idAutoDoc"))
            rs.MoveLast()
            rs.MoveFirst()

            If rs.Count > 0 Then
                Dim frmServ As New frmRecPayDel
                frmServ.idRp = idRP
                frmServ.Command1.Visible = False
                frmServ.ShowDialog()
            End If
        End If
    End Sub

    Private Sub cmdView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdView.Click
        Dim MyfrmRecPay As frmRecPay_new

        ' A data row must be selected; row 0 is the header.
        If fgList1.Rows < 2 Or fgList1.Row = 0 Then
            Exit Sub
        End If


        ' Menu access for op code 3 is checked first, and the new form is given the same code.
        If Not MenuAccess(CShort(MyUserCode), objConnect.SystemCode, 3) Then Exit Sub

        MyfrmRecPay = New frmRecPay_new
        MyfrmRecPay.accessOpCode = 3

        ' Passes RPCode, the device, and the selected row's year from column 5 and receive number
        ' from column 4.
        MyfrmRecPay.outcall(Val(Str(RPCode)), 1, DeviceType.SelectedValue, fgList1.get_TextMatrix(fgList1.Row, 5), fgList1.get_TextMatrix(fgList1.Row, 4))


    End Sub
    Private Sub cmdView2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdView2.Click

        If fgList2.Rows > 1 Then
            ' CInt needs numeric text in column 1 of the selected row.
            ChequeNumber = CInt(fgList2.get_TextMatrix(fgList2.RowSel, 1))
            ShowCheqStatus(1, ChequeNumber)
        End If

    End Sub
    Private Sub cnb1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cnb1.Click
        If fgList1.Rows > 1 Then
            ' Moves the current fgList1 row into fgList2.
            moveRow(fgList1, fgList2, CShort(fgList1.Row))
        End If
    End Sub
    ''' <summary>
    ''' Moves every row. Row 1 is always taken because each move shifts the rest up, and redraw is
    ''' off until the end so the grids do not repaint for each row.
    ''' </summary>
    Private Sub cnb2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cnb2.Click
        fgList1.Redraw = 0
        fgList2.Redraw = 0
        While fgList1.Rows > 1
            moveRow(fgList1, fgList2, 1)
        End While
        fgList1.Redraw = 1
        fgList2.Redraw = 1
    End Sub
    Private Sub cnb3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cnb3.Click
        If fgList2.Rows > 1 Then
            ' Moves the current fgList2 row back into fgList1.
            moveRow(fgList2, fgList1, CShort(fgList2.Row))
        End If
    End Sub
    ''' <summary>
    ''' Moves every fgList2 row back, taking row 1 each time, with redraw off until the end.
    ''' </summary>
    Private Sub cnb4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cnb4.Click
        fgList1.Redraw = 0
        fgList2.Redraw = 0
        While fgList2.Rows > 1
            moveRow(fgList2, fgList1, 1)
        End While
        fgList1.Redraw = 1
        fgList2.Redraw = 1
    End Sub
    Private Sub Detail_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Detail.Enter
        Detail.SelectAll()
    End Sub
    Private Sub Detail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Detail.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 opens the detail search for the filter box.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.scDetail, Detail)
            Detail.Focus()
        End If
    End Sub
    
    Private Sub DetailCode2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Enter
        DetailCode2.SelectAll()
    End Sub
    Private Sub DetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 opens the person search; other keys go to MoveHandle.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Call cmdHelp2_Click(cmdHelp2, New System.EventArgs())
        Else
            Call MoveHandle(KeyCode)
        End If
    End Sub
    Private Sub DetailCode2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Leave
        ' Fills the person description from the typed code on leaving the box.
        Call RetDetailAcc(DetailCode2.Text, DetailDesc2.Text)
    End Sub
    Private Sub cmdHelp2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp2.Click
        Call DscSrch(enmSearchCode.scDetail, Me.DetailCode2, Me.DetailDesc2)
        Me.DetailCode2.Focus()
    End Sub

    ''' <summary>
    ''' Reads the device row, sets RPCode and the SUse caption from it, then loads the from-statuses
    ''' and picks the first one. The local Cancel never changes, so e.Cancel leaves as it arrived.
    ''' </summary>
    Private Sub DeviceType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DeviceType.Validating
        Dim Cancel As Boolean = e.Cancel

        Dim rs As DataTable

        If DeviceType.SelectedIndex = -1 Then
            Exit Sub
        End If


        rs = UseX("R_Device", "DevID = " & DeviceType.SelectedValue)
        If rs.Rows(0)("RPCode") = 2 Then
            lblSUse.Text = ": منبع"
        Else
            lblSUse.Text = ": مصرف"
        End If
        RPCode = rs.Rows(0)("RPCode")

        ' Load Status
        rs = UseX("R_vwFStatus", " DevID = " & DeviceType.SelectedValue)
        ' A device with no status changes clears both lists, so the empty-selection checks in
        ' cmdOK stop any save.
        If rs.Rows.Count = 0 Then
            Dim strMsg As String
            strMsg = "هيچ نوع تغيير حالتي براي اين سند تعريف نشده است."
            Msg(strMsg)
            FStatus.DataSource = Nothing
            FStatus.SelectedIndex = -1
            FStatus.Text = ""
            TStatus.DataSource = Nothing
            TStatus.Text = ""
            TStatus.SelectedIndex = -1
        Else
            FStatus.DataSource = rs
            FStatus.DisplayMember = "StatusName"
            FStatus.SelectedValue = rs.Rows(0)("StatusCode")
            FStatus_Validating(FStatus, New System.ComponentModel.CancelEventArgs(True))
        End If

        e.Cancel = Cancel
    End Sub

    Private Sub frmStatusChange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' Enter (key 13) is turned into Tab, so it moves focus to the next control.
        If KeyCode = 13 Then
            Call SendKeys.SendWait("{TAB}")
        End If
    End Sub
	
	''' <summary>
	''' preFStatus starts at -1, and the user's rights for accessOpCode are read once, here.
	''' </summary>
	Private Sub frmStatusChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        preFStatus = -1
        UserAcR = AccessRight(MyUserCode, objConnect.SystemCode, accessOpCode)
    End Sub
	
	Private Sub FStatus_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FStatus.Enter
		' Remembers the from-status on entry, or -1 when none is chosen.
		preFStatus = CDbl(IIf(Trim(CStr(FStatus.SelectedValue)) = "", "-1", Trim(CStr(FStatus.SelectedValue))))
	End Sub
	
	''' <summary>
	''' Empties both grids, because their rows belong to the old from-status. It then loads the
	''' allowed transitions into rsStatusChange, binds them to TStatus and selects the first one.
	''' </summary>
	Private Sub FStatus_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FStatus.Validating
		Dim Cancel As Boolean = e.Cancel

		If FStatus.SelectedIndex = -1 Then
			Exit Sub
		End If

		fgList1.Rows = 1
		fgList2.Rows = 1
		rsStatusChange.DataSource = UseX("R_vwStatusChange", " DevId = " & DeviceType.SelectedValue & " and FStatus = " & FStatus.SelectedValue)

		' When this from-status has no transition, a message is shown, focus stays here, and
		' TStatus keeps its old binding.
		If rsStatusChange.Count = 0 Then
            Dim strMsg As String
            strMsg = ".خطا"
            Msg(strMsg)
			FStatus.Focus()
            Exit Sub
		End If

		TStatus.DataSource = rsStatusChange
		TStatus.DisplayMember = "TStatusName"

		rsStatusChange.MoveFirst()
        TStatus.SelectedValue = rsStatusChange.Current("TStatus")
        TStatus_Validating(TStatus, New System.ComponentModel.CancelEventArgs(True))

		e.Cancel = Cancel
	End Sub

	''' <summary>
	''' Prints the last saved batch; StatusSerial is blank until cmdOK has committed.
	''' </summary>
	Private Sub cmdExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExport.Click
        Dim rs As DataTable
        Dim fFact As frmRPChap

        If StatusSerial.Text = "" Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Check Type Of Form
        rs = SelectX("select count(*) from R_RPChapType where formType = 1 and  DevID = " & DeviceType.SelectedValue)
        If rs.Rows.Count > 0 Then
            If rs.Rows(0)(0) > 1 Then
                glbintChapFile = ""
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                fFact = New frmRPChap
                fFact.outcall(DeviceType.SelectedValue, objYear.Financyear, Val(StatusSerial.Text), 1)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If
        If rs.Rows(0)(0) = 1 Then
            rs = UseX("R_RPChapType", "formType = 1 and DevID = " & DeviceType.SelectedValue)
            Report1.ReportFileName = objConnect.RepPath & "\..\sisrep\recpay\" & rs.Rows(0)("ChapFileName")
            rs.Dispose()
        Else
            Report1.ReportFileName = objConnect.RepPath & "\..\sisRep\forms\R_ChangeCheq.rpt"
        End If

        With Report1
            .WindowState = 2
            ' The report is limited to this year, device and StatusSerial, so only the batch just
            ' saved is printed.
            .SQLQuery = "select * from R_vwRecPayCheq where FinancYear = " & objYear.Financyear & " and DevID = " & DeviceType.SelectedValue & " and StatusSerial = " & Val(StatusSerial.Text)
            .Connect = objConnect.RepCon
            .Formulas(30) = "UserName ='" & MyUserName & "'"
            .Action = 1

        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub	
	
	''' <summary>
	''' Moves rsStatusChange to the chosen target status. From that row it then sets DocOpCode, the
	''' person fields, the SUse group, the base fields and the window title.
	''' </summary>
	Private Sub TStatus_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TStatus.Validating
		Dim Cancel As Boolean = e.Cancel

        AstCode = ""

        If TStatus.SelectedIndex <> -1 Then
            rsStatusChange.Position = rsStatusChange.Find("TStatus", TStatus.SelectedValue)
        End If
        ' With no selection, the current row of rsStatusChange is used as it stands.
        DocOpCode = rsStatusChange.Current("DocOpCode")
        ' Personel
        If Not IsDBNull(rsStatusChange.Current("DetailName")) Then
            DetailCode2.Visible = True
            DetailDesc2.Visible = True
            lblperson.Visible = True
            lblperson.Text = " :" & rsStatusChange.Current("DetailName")
        Else
            DetailCode2.Visible = False
            DetailDesc2.Visible = False
            lblperson.Visible = False
        End If

        ' SuFlag
        If Not rsStatusChange.Current("SUFlag") And lblSUse.Visible Then
            SUse.Visible = False
            lblSUse.Visible = False
            txtRPID.Visible = False
            LblDetail3.Visible = False
            DetailCode3.Visible = False
            DetailDesc3.Visible = False

            moveControls("Frame3", PixelsToTwipsY(lblSUse.Top), PixelsToTwipsY(StrStatusDate.Top) - PixelsToTwipsY(lblSUse.Top))
            SUse.Value = Nothing
        End If

        If rsStatusChange.Current("SUFlag") And Not lblSUse.Visible Then

            lblSUse.Visible = True
            SUse.Visible = True
            txtRPID.Visible = True
            LblDetail3.Visible = False
            DetailCode3.Visible = False
            DetailDesc3.Visible = False
            Call moveControlsDown("Frame3", 0, 530, 1)
        End If

        If SUse.Visible Then
            ' Base fields show only when the RecPayType row of the SUse entry has a BaseType.
            Dim dt As DataTable = UseX("RecPayType", "RPCode = " & RPCode & " and RPID = " & Val(NullCheck(SUse.Value, 0)) & " And BaseType IS NOT NULL")
            If dt.Rows.Count > 0 Then
                Me.lblBaseTitle.Visible = True
                Me.txtBaseNo.Visible = True
                Me.txtBaseYear.Visible = True
                Me.Label12.Visible = True
            Else
                Me.lblBaseTitle.Visible = False
                Me.txtBaseNo.Visible = False
                Me.txtBaseYear.Visible = False
                Me.Label12.Visible = False
            End If
            dt.Dispose()
        Else
            Me.lblBaseTitle.Visible = False
            Me.txtBaseNo.Visible = False
            Me.txtBaseYear.Visible = False
            Me.Label12.Visible = False
        End If

        Me.Text = "تغيير وضعيت " & Me.DeviceType.Text & " از " & FStatus.Text & " به " & TStatus.Text
		e.Cancel = Cancel
      
	End Sub
    Private Sub SUse_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles SUse.DropDownOpened
        Dim frm As frmAccTreeview = CType(SUse.DropDownForm, frmAccTreeview)
        ' The account tree behind SUse offers accounts of all levels.
        frm._Type = enmAccLevel.All
    End Sub
    Private Sub SUse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SUse.KeyDown
        If e.KeyCode = Keys.F2 Then
            If SUse.Visible Then
                SUse.OpenDropDown()
            End If
        End If
    End Sub
    Private Sub SUse_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SUse.Leave
        ' Keeps txtRPID and AstCode in step with the value picked in SUse.
        Me.txtRPID.Text = Me.SUse.Value.ToString
        AstCode = Me.SUse.Value.ToString
    End Sub
    ''' <summary>
    ''' Runs whenever SUse formats its value. It looks up the description under the opposite RPCode
    ''' and keeps that row in RSSUse for save and the base checks. When the row has a BaseType, it
    ''' shows the base fields, clears the number and defaults the year to the financial year.
    ''' </summary>
    Private Sub SUse_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles SUse.Formatting
        On Error Resume Next
        RSSUse = UseX("R_vwRPTypeDsc", "RPCode = " & IIf(RPCode = 1, 2, 1) & " AND RPID = " & Val(NullCheck(SUse.Value, 0)))
        If RSSUse.Rows.Count > 0 Then
            e.Text = RSSUse.Rows(0)("RPDsc")
            If NullCheck(RSSUse.Rows(0)("BaseType"), 0) <> 0 Then
                Me.lblBaseTitle.Text = Trim(RSSUse.Rows(0)("TypeDsc"))
                Me.lblBaseTitle.Visible = True
                Me.Label12.Visible = True
                Me.txtBaseNo.Visible = True
                Me.txtBaseYear.Visible = True
                Me.txtBaseNo.Text = ""
                Me.txtBaseYear.Text = objYear.Financyear
            Else
                Me.lblBaseTitle.Visible = False
                Me.Label12.Visible = False
                Me.txtBaseNo.Visible = False
                Me.txtBaseYear.Visible = False
            End If
        Else
            ' A value with no description shows as blank, and focus returns to SUse.
            e.Text = ""
            SUse.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Moves up by displacement each control of the named frame whose top lies below limit. Both
    ''' values are in twips, so tops are converted both ways. Example: limit 600 and displacement
    ''' 400 move a control at 900 twips to 500.
    ''' </summary>
    Private Sub moveControls(ByRef frameName As String, ByRef limit As Short, ByRef displacement As Short)
        On Error Resume Next
        Dim ctrl As Control
        Dim Cont As Control

        For Each ctrl In Me.Controls

            If ctrl.Name = frameName Then
                For Each Cont In ctrl.Controls
                    If PixelsToTwipsY(Cont.Top) > limit Then
                        Cont.Top = TwipsToPixelsY(PixelsToTwipsY(Cont.Top) - displacement)
                    End If
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Moves down by displacement twips each control of the named frame whose Tag is above
    ''' ExeptTag. Val reads an empty or non-numeric Tag as 0, so such controls stay put when
    ''' ExeptTag is 0 or more.
    ''' </summary>
    Private Sub moveControlsDown(ByRef frameName As String, ByRef limit As Short, ByRef displacement As Short, ByRef ExeptTag As Short)
        On Error Resume Next
        Dim ctrl As Control
        Dim Cont As Control

        For Each ctrl In Me.Controls

            If ctrl.Name = frameName Then
                For Each Cont In ctrl.Controls
                    If Val(Cont.Tag) > ExeptTag Then
                        Cont.Top = TwipsToPixelsY(PixelsToTwipsY(Cont.Top) + displacement)
                    End If
                Next
            End If
        Next

    End Sub
	
	Private Sub DetailCode3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode3.Enter
		DetailCode3.SelectAll()
	End Sub
	
	Private Sub DetailCode3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 fills DetailCode3 and its description from the detail search.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.scDetail, DetailCode3, DetailDesc3)
            DetailCode3.Focus()
        End If
    End Sub
	
	Private Sub DetailCode3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode3.Leave
		RetDetailAcc(DetailCode3.Text, DetailDesc3.Text)
	End Sub
	
    Private Sub txtRPID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRPID.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim HelpFrm As frmDescSearch
        ' Escape (27) puts back the SUse value.
        If KeyCode = 27 Then
            Me.txtRPID.Text = Me.SUse.Value.ToString
        End If

        ' F2 runs the search and copies the chosen code into both txtRPID and SUse.
        If KeyCode = System.Windows.Forms.Keys.F2 And Me.txtRPID.Enabled = True Then
            HelpFrm = New frmDescSearch
            DscSrch(enmSearchCode.scPArticl4, txtRPID)
            Me.txtRPID.Text = Dsc_Srch.fvpCode
            Me.SUse.Value = Dsc_Srch.fvpCode
            Me.Frame1.Enabled = True
            Me.txtRPID.Focus()
        End If

    End Sub
    Private Sub txtRPID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRPID.Leave
        ' The typed code reaches SUse through Val, so text without a leading number becomes 0,
        ' while AstCode keeps the raw text.
        SUse.Value = Val(txtRPID.Text)
        AstCode = txtRPID.Text
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into column 0 of each visible row, and returns the sum of column 3
    ''' read at row J, the running number. The total is reset to 0 while the grid's current row is
    ''' 0. Example: with no hidden rows, prices 100, 200 and 50 return 350.
    ''' </summary>
    Function insertRowNumberOLE(ByRef VSFlex As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) As Double

        Dim I As Short, J As Short
        Dim Total As Double

        insertRowNumberOLE = 0
        J = 1
        Total = 0
        For I = 1 To VSFlex.Rows - 1
            If Not VSFlex.get_RowHidden(I) Then
                VSFlex.set_TextMatrix(I, 0, CStr(J))
                If VSFlex.Row >= 1 Then
                    Total = Total + VSFlex.get_ValueMatrix(J, 3)
                Else
                    Total = 0
                End If
                J = J + 1
            End If
        Next I
        insertRowNumberOLE = Total
    End Function

    ''' <summary>
    ''' Leaving the device box drops both status lists and reruns the device handler, so a device
    ''' picked with the mouse still reloads its statuses.
    ''' </summary>
    Private Sub DeviceType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeviceType.Leave
        FStatus.DataSource = Nothing
        TStatus.DataSource = Nothing
		DeviceType_Validating(Me.DeviceType, New System.ComponentModel.CancelEventArgs())
        DeviceType.CausesValidation = True
    End Sub

    ''' <summary>
    ''' Same base-number check as txtBaseNo_Leave.
    ''' </summary>
    Private Sub txtBaseYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If fgList2.Rows < 2 Then
            Exit Sub
        End If
        Dim dt As DataTable = SelectX("SELECT DISTINCT InvCode,DetailCode1,DetailDesc1 FROM dbo.RecPayV R INNER JOIN dbo.Inventory I ON Branch = DetailCode where RPCode = " & RPCode & " AND ReceiveNo = " & fgList2.get_TextMatrix(1, cl2ReceiveNo) & " And FinancYear ='" & fgList2.get_TextMatrix(1, cl2FinancYear) & "' And DevID = " & Me.DeviceType.SelectedValue.ToString)
        If dt.Rows.Count > 0 Then
            If Trim(txtBaseYear.Text) = "" Then
                Dim strMsg As String
                strMsg = "سال مبنا را وارد كنيد."
                Msg(strMsg)
                txtBaseYear.Focus()
                Exit Sub
            End If
            If Trim(txtBaseNo.Text) = "" Then
                Dim strMsg As String
                strMsg = "شماره مبنا را وارد كنيد."
                Msg(strMsg)
                txtBaseNo.Focus()
                Exit Sub
            End If
            Dim Search As String = "TypeNo =" & RSSUse.Rows(0)("BaseTypeNo") & " AND FinancYear = " & Val(txtBaseYear.Text) & " AND  InvCode = " & dt.Rows(0)("InvCode") & " AND "
            Dim sTable As String = ""
            Select Case RSSUse.Rows(0)("BaseType")
                Case 3
                    Search = Search & " RDBaseNo = " & Val(txtBaseNo.Text)
                    sTable = "GoodRDBaseV"
                Case 5
                    Search = Search & " FactNo = " & Val(txtBaseNo.Text)
                    sTable = "R_vwFactPriceRem"
            End Select
            Dim rowBase As DataTable = UseX(sTable, Search)
            If rowBase.Rows.Count = 0 Then
                Dim strMsg As String
                strMsg = "اين " & Me.lblBaseTitle.Text & " در این شعبه موجود نیست"
                Msg(strMsg)
                txtBaseNo.Text = ""
                txtBaseNo.Focus()
            End If
        Else
            MsgBox("منبع یا مصرف  یا سطررا تعیین کنید")
            Me.SUse.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks that the typed base number exists for the branch of the first chosen cheque. The
    ''' branch's InvCode comes from RecPayV joined to Inventory; when none is found, the user is
    ''' sent back to SUse.
    ''' </summary>
    Private Sub txtBaseNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBaseNo.Leave
        If fgList2.Rows < 2 Then
            Exit Sub
        End If
        Dim dt As DataTable = SelectX("SELECT DISTINCT InvCode,DetailCode1,DetailDesc1 FROM dbo.RecPayV R INNER JOIN dbo.Inventory I ON Branch = DetailCode where RPCode = " & RPCode & " AND ReceiveNo = " & fgList2.get_TextMatrix(1, cl2ReceiveNo) & " And FinancYear ='" & fgList2.get_TextMatrix(1, cl2FinancYear) & "' And DevID = " & Me.DeviceType.SelectedValue.ToString)
        If dt.Rows.Count > 0 Then
            ' The base year and the base number are both required before the lookup.
            If Trim(txtBaseYear.Text) = "" Then
                Dim strMsg As String
                strMsg = "سال مبنا را وارد كنيد."
                Msg(strMsg)
                txtBaseYear.Focus()
                Exit Sub
            End If
            If Trim(txtBaseNo.Text) = "" Then
                Dim strMsg As String
                strMsg = "شماره مبنا را وارد كنيد."
                Msg(strMsg)
                txtBaseNo.Focus()
                Exit Sub
            End If
            ' The search uses BaseTypeNo from the SUse entry, the base year and the InvCode.
            ' BaseType 3 looks up RDBaseNo in GoodRDBaseV, and BaseType 5 looks up FactNo in
            ' R_vwFactPriceRem.
            Dim Search As String = "TypeNo =" & RSSUse.Rows(0)("BaseTypeNo") & " AND FinancYear = " & Val(txtBaseYear.Text) & " AND  InvCode = " & dt.Rows(0)("InvCode") & " AND "
            Dim sTable As String = ""
            Select Case RSSUse.Rows(0)("BaseType")
                Case 3
                    Search = Search & " RDBaseNo = " & Val(txtBaseNo.Text)
                    sTable = "GoodRDBaseV"
                Case 5
                    Search = Search & " FactNo = " & Val(txtBaseNo.Text)
                    sTable = "R_vwFactPriceRem"
            End Select
            Dim rowBase As DataTable = UseX(sTable, Search)
            ' A base number that is not found is cleared, and focus stays on it.
            If rowBase.Rows.Count = 0 Then
                Dim strMsg As String
                strMsg = "اين " & Me.lblBaseTitle.Text & " در این شعبه موجود نیست"
                Msg(strMsg)
                txtBaseNo.Text = ""
                txtBaseNo.Focus()
            End If
        Else
            MsgBox("منبع یا مصرف  یا سطررا تعیین کنید")
            Me.SUse.Focus()
        End If

    End Sub
End Class
End Namespace
