' Drives a receipt and payment entry form through its edit states and handles deletion, printing
' and filtering. SetState joins the current Cstate and the requested state into a two-digit code,
' and that code decides which controls and toolbar items are enabled. For states 2 and 3 it then
' reloads the status list for the chosen device type. cmdDel_Click checks the user's rights and,
' for device type 1, reads the record's status history. A record with several statuses goes to a
' separate delete form. Otherwise cmdDel_Click asks for confirmation, opens a transaction on MyCn
' and runs DeletePrc inside it, committing or rolling back. cmdExport_Click and sbrGroupChap print
' Crystal reports, and cmdFilter_Click opens a report-generator filter.
Imports Telerik.WinControls
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports C1.Win.C1FlexGrid.Classic

Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Permission flags for this user; cmdDel_Click needs both IsDel and IsWriteAll to be True
    ''' before it deletes anything.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess

    'لیستی شامل نوع دریافت /نوع چک  /تاریخ چک
    Dim strSQL As String
    ''' <summary>
    ''' Holds the last state SetState accepted; cmdExit_Click asks for confirmation before closing
    ''' only when this is 2.
    ''' </summary>
    Dim Cstate As Byte    ' current state of add/modify/delete processes
    ''' <summary>
    ''' cmdDel_Click first fills this and TDocNo from the form fields, then, for device type 1,
    ''' overwrites them from the newest status row (0 when that row holds null).
    ''' </summary>
    Dim TDocYear As String
    Dim TDocNo As Integer
    Dim BaseDetailNo As Short

    ''' <summary>
    ''' Set by cmdDel_Click from the newest status row of a type-1 device, or 0 when that column is
    ''' null.
    ''' </summary>
    Public idAutoDoc As Integer

    Dim DevType As Short  ' نوع وسیله RecPayType شناسه
    ''' <summary>
    ''' cmdDel_Click reads DevType from row 0, so this table must hold at least one row before a
    ''' delete.
    ''' </summary>
    Dim rsCurDevice As DataTable
    ''' <summary>
    ''' Key of the current record; it is the argument to R_spDeleteRecPay and the filter for its
    ''' R_RPStatus rows.
    ''' </summary>
    Public idRP As Integer

    ''' <summary>
    ''' Set to True when the filter form is opened from cmdFilter_Click.
    ''' </summary>
    Dim activefilter As Boolean
    ''' <summary>
    ''' Cleared by SetState when it enters state 2, and when it enters state 3 after the status list
    ''' reloads.
    ''' </summary>
    Dim IsChangeDev As Boolean

    ''' <summary>
    ''' Two passes. The first toggles controls by transition code. The second reloads the status
    ''' list for states 2 and 3. Cstate changes only if both passes get through. A call with the
    ''' current state does nothing.
    ''' </summary>
    Private Sub SetState(ByRef n_state As Short)
        Dim ErrorMessage As String
        Dim errStyle As MsgBoxStyle
        ' Kept as the list's own value, so setting it back selects the same status (Mono's list matches values by type).
        Dim curStatus As Object
        Dim ErrState As Short
        If Cstate = n_state Then Exit Sub
        ' Old state times ten plus new state, e.g. Cstate 2 and n_state 1 give 21, and 3 to 2
        ' gives 32; the cases below match these codes.
        ErrState = Cstate * 10 + n_state
        Select Case (ErrState)
            Case 12
                ReceiveNo.Enabled = False   'cmbReceiveNo 
                FinancYear.Enabled = False
                Description.Enabled = True
                Desc2.Enabled = True
                RPDsc.Enabled = True
                ReceiveDate.Enabled = True
                DeviceType.Enabled = True
                DetailCode1.Enabled = True
                MaliatPrice.Enabled = True
                ntxtPrice.Enabled = True
                TempDocNo.Enabled = True
                txtGrpRecNo.Enabled = True
                ssfRecCheq.Enabled = True
                CmbCheqGrp.Enabled = True
                TlbChapDoc.Enabled = True
                TlbChapCheq.Enabled = True
                Frame1.Enabled = True
                cmdSave.Enabled = True
                CmdAquire.Enabled = True
                cmdNew.Enabled = True
                SerialNo.Enabled = True

            Case 13  'Edit To View
                ReceiveNo.Enabled = False   'cmbReceiveNo 
                FinancYear.Enabled = False
                CmdAquire.Enabled = True
                cmdNew.Enabled = True
                tlbMain.Items("TlbDel").Enabled = True
                tlbMain.Items("TlbModify").Enabled = True
                tlbMain.Items("Tlbchap").Enabled = True
                tlbMain.Items("TlbGrpPrn").Enabled = True
                tlbMain.Items("TlbSaveAs").Enabled = True
                tlbMain.Items("TlbSaveAs").Visible = True
                tlbMain.Items("TlbChapDoc").Visible = True
                tlbMain.Items("TlbChapDoc").Enabled = True
                tlbMain.Items("TlbChapCheq").Visible = True
                tlbMain.Items("TlbChapCheq").Enabled = True
                tlbMain.Items("TlbChange").Enabled = True
            Case 21  'Select to Add
                ReceiveNo.Enabled = True    'cmbReceiveNo 
                FinancYear.Enabled = True
                Description.Enabled = False
                DeviceType.Enabled = False
                Desc2.Enabled = False
                RPDsc.Enabled = False
                SerialNo.Enabled = False
                ReceiveDate.Enabled = False
                DetailCode1.Enabled = False
                MaliatPrice.Enabled = False
                ntxtPrice.Enabled = False
                TempDocNo.Enabled = False
                txtGrpRecNo.Enabled = False
                ssfRecCheq.Enabled = False
                CmbCheqGrp.Enabled = False
                Frame1.Enabled = False
                cmdSave.Enabled = False
                CmdAquire.Enabled = False
                cmdNew.Enabled = False

            Case 23   'Select to View
                Description.Enabled = False
                DeviceType.Enabled = False
                Desc2.Enabled = False
                RPDsc.Enabled = False

                ReceiveDate.Enabled = False
                DetailCode1.Enabled = False
                MaliatPrice.Enabled = False
                ntxtPrice.Enabled = False
                TempDocNo.Enabled = False
                txtGrpRecNo.Enabled = False
                ssfRecCheq.Enabled = False
                CmbCheqGrp.Enabled = False
                Frame1.Enabled = False
                SerialNo.Enabled = False
                cmdSave.Enabled = False
                tlbMain.Items("TlbDel").Enabled = True
                tlbMain.Items("TlbModify").Enabled = True
                tlbMain.Items("Tlbchap").Enabled = True
                tlbMain.Items("TlbSaveAs").Enabled = True
                tlbMain.Items("TlbSaveAs").Visible = True
                tlbMain.Items("TlbChapDoc").Visible = True
                tlbMain.Items("TlbChapDoc").Enabled = True
                tlbMain.Items("TlbChapCheq").Visible = True
                tlbMain.Items("TlbChapCheq").Enabled = True
                tlbMain.Items("TlbGrpPrn").Enabled = True
                tlbMain.Items("TlbChange").Enabled = True
            Case 31 'Search to Add
                ReceiveNo.Enabled = True
                FinancYear.Enabled = True
                cmdNew.Enabled = False
                CmdAquire.Enabled = False
                tlbMain.Items("TlbDel").Enabled = False
                tlbMain.Items("TlbModify").Enabled = False
                tlbMain.Items("Tlbchap").Enabled = False
                tlbMain.Items("TlbGrpPrn").Enabled = False
                tlbMain.Items("TlbSaveAs").Enabled = False
                tlbMain.Items("TlbSaveAs").Visible = False
                tlbMain.Items("TlbChapDoc").Visible = False
                tlbMain.Items("TlbChapDoc").Enabled = False
                tlbMain.Items("TlbChapCheq").Visible = False
                tlbMain.Items("TlbChapCheq").Enabled = False
                tlbMain.Items("TlbChange").Enabled = False
            Case 32 'Search to Modify
                Description.Enabled = True
                DeviceType.Enabled = True
                Desc2.Enabled = True
                RPDsc.Enabled = True
                ReceiveDate.Enabled = True
                SerialNo.Enabled = True
                DetailCode1.Enabled = True
                MaliatPrice.Enabled = True
                ntxtPrice.Enabled = True
                TempDocNo.Enabled = True
                txtGrpRecNo.Enabled = True
                ssfRecCheq.Enabled = True
                CmbCheqGrp.Enabled = True
                Frame1.Enabled = True
                cmdSave.Enabled = True
                CmdAquire.Enabled = True
                cmdNew.Enabled = True
                tlbMain.Items("TlbDel").Enabled = False
                tlbMain.Items("TlbModify").Enabled = False
                tlbMain.Items("Tlbchap").Enabled = False
                tlbMain.Items("TlbGrpPrn").Enabled = False
                tlbMain.Items("TlbSaveAs").Enabled = False
                tlbMain.Items("TlbSaveAs").Visible = False
                tlbMain.Items("TlbChapDoc").Visible = False
                tlbMain.Items("TlbChapDoc").Enabled = False
                tlbMain.Items("TlbChapCheq").Visible = False
                tlbMain.Items("TlbChapCheq").Enabled = False
                tlbMain.Items("TlbChange").Enabled = False
            ' Handled codes are 12, 13, 21, 23, 31 and 32; any other pair only shows the code in a
            ' message, and execution still goes on to the second Select and the Cstate update.
            Case Else
                ErrorMessage = " Error in SetState = " & Str(ErrState)
                errStyle = MsgBoxStyle.OkOnly
                Call JMPUB.Message.Msg(ErrorMessage, errStyle)
        End Select
        Select Case n_state
            Case 2  'Edit
                ' The status list is rebuilt only when the status combo is shown; otherwise the
                ' state changes without touching it.
                If status.Visible = True Then   'if logic field status is visible
                    'this is a timing patch because this a multi-tier application
                    curStatus = status.SelectedValue
                    ' Entering state 2 offers only the statuses marked initFlag = 1 for the
                    ' selected device type, so a record starts in an initial status.
                    rsStatus.DataSource = UseX("R_StatusType", "initFlag = 1 and DevID = " & DeviceType.SelectedValue, Nothing, "", 0, 200, False, 3600)
                    If rsStatus.Count = 0 Then
                        ErrorMessage = ".براي اين نوع وسيله هيچ وضعيت ابتدايي تعريف نشده است"
                        errStyle = MsgBoxStyle.OkOnly
                        Call JMPUB.Message.Msg(ErrorMessage, errStyle)
                        DeviceType.Focus()
                        ' Leaves before Cstate is assigned, so the state stays unchanged even
                        ' though the first Select has already toggled the controls.
                        Exit Sub
                    Else
                        status.DataSource = rsStatus
                        status.SelectedValue = curStatus
                    End If
                End If
                IsChangeDev = False
            Case 3 'save in edit state only: it checks in case which user change device type in modify state
                If status.Visible = True Then   'if logic field status is visible
                    'this is a timing patch because this a multi-tier application
                    curStatus = status.SelectedValue
                    ' Entering state 3 offers every status defined for the device type, with no
                    ' initFlag filter, because the device type may have been changed while
                    ' modifying.
                    rsStatus.DataSource = UseX("R_StatusType", "DevID = " & DeviceType.SelectedValue, Nothing, "", 0, 200, False, 3600)
                    If rsStatus.Count = 0 Then
                        ErrorMessage = ".براي اين نوع وسيله هيچ وضعيتي تعريف نشده است"
                        errStyle = MsgBoxStyle.OkOnly
                        Call JMPUB.Message.Msg(ErrorMessage, errStyle)
                        Exit Sub
                    Else
                        status.DataSource = rsStatus
                        status.SelectedValue = curStatus
                        IsChangeDev = False
                    End If
                End If
        End Select
        ' Reached only when no status reload failed above.
        Cstate = n_state
    End Sub


    Private Sub Account_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Account.Enter
        Account.SelectAll()
    End Sub


    ''' <summary>
    ''' When an item is selected (index other than -1), the A_Arz row with that ACode gives APrice
    ''' for ArzUnitFee; if no row matches, the fee text is left as it was.
    ''' </summary>
    Private Sub Arz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Arz.TextChanged
        Dim rsRPArz As DataTable
        If Arz.SelectedIndex <> -1 Then
            rsRPArz = UseX("A_Arz", "ACode = " & Arz.SelectedValue, Nothing, "", 0, 200, False, 3600)
            If rsRPArz.Rows.Count > 0 Then
                ArzUnitFee.Text = rsRPArz.Rows(0)("APrice")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties the cheque number when IsNormal returns False for the text typed.
    ''' </summary>
    Private Sub CheqNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheqNo.Leave
        If Not IsNormal(CheqNo.Text) Then
            CheqNo.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Opens a nested description/code search for the base type in the current adcRecPayType row,
    ''' with txtBaseYear and txtBaseNo passed for the result, then moves focus to the number box.
    ''' </summary>
    Private Sub cmdBaseHelp_Click()
        Dim n_filterType As JMPUB.Pub1.enuSRCH_Type
        n_filterType = JMPUB.Pub1.enuSRCH_Type.SRCH_DESCCODE

        Call Dsc_Srch.NestedBaseSearch(n_filterType, adcRecPayType.Current("BaseTypeNo"), lblBaseTitle.Text, txtBaseYear, txtBaseNo, -1, -1, Nothing, True, 1, False, True, True, "")

        txtBaseNo.Focus()
    End Sub

    Private Sub cmdDel_GotFocus()
    End Sub

    ''' <summary>
    ''' Returns 1 when the delete procedure succeeds and 0 otherwise, after pushing error messages.
    ''' It runs inside the caller's Owntrans, so the caller decides whether to commit. Detail errors
    ''' go one level deeper than the summary: called with 2, they are pushed at 3 and "Can't
    ''' Delete!" at 2.
    ''' </summary>
    Private Function DeletePrc(Optional ByRef ErrorLevel As Short = 0, Optional ByRef Owntrans As IDbTransaction = Nothing) As Byte
        On Error GoTo ErrHandler
        Err.Clear()
        On Error GoTo ErrHandler
        Dim ConLevel As Byte = 2

        strSQL = " R_spDeleteRecPay " & idRP
        ' Any ExecuteX result of -1 or more counts as success; a lower value skips to CantDelete.
        If ExecuteX(strSQL, False, 200, False, False, ErrorLevel + 1, Owntrans) >= -1 Then
            DeletePrc = 1
            Exit Function
        End If
        GoTo CantDelete
' No Exit sits between the handler and CantDelete, so after an exception both the detail messages
' and the "Can't Delete!" summary are pushed.
ErrHandler:
        'Common error handling 
        If Not CheckAdoErr(Err, ErrorLevel + 1, False) Then
            If Not CheckVBErr(ErrorLevel + 1) Then
                PushErr("Unknown Error!", ErrorLevel + 1)
                PushErr("", ErrorLevel + 1)
            End If
        End If
CantDelete:
        PushErr("Can't Delete!", ErrorLevel)
        PushErr("", ErrorLevel)
        DeletePrc = 0
    End Function

    ''' <summary>
    ''' Checks rights, picks the single-record or multi-status delete path, confirms with the user,
    ''' then deletes inside a transaction and leaves the form in state 2 on success.
    ''' </summary>
    Private Sub cmdDel_Click()
        Dim ErrorMessage As String
        Dim errStyle As MsgBoxStyle
        Dim cn As System.Data.SqlClient.SqlTransaction
        Dim ConLevel As Short = 1

        On Error GoTo ErrHandler

        If UserAcR.IsDel = False Then
            ErrorMessage = "اجازه حذف نداريد."
            errStyle = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(ErrorMessage, errStyle)
            Exit Sub
        End If
        If UserAcR.IsWriteAll = False Then
            ErrorMessage = "اجازه اصلاح اطلاعات ديگران نداريد."
            errStyle = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(ErrorMessage, errStyle)
            Exit Sub
        End If

        ' Defaults taken from the form; for device type 1 they are replaced from the status
        ' history below.
        TDocYear = FinancYear.Text
        TDocNo = Val(TempDocNo.Text)

        Dim frmPayDel1 As New frmRecPayDel
        ' Only device type 1 looks at the status history; other types go straight to confirmation.
        If rsCurDevice.Rows(0)("DevType") = 1 Then  'الف. چک یا ج. حقوق پرسنل

            strSQL = "idRP = " & idRP
            ' Rows are ordered by idStatus, so the last row is the newest status and supplies the
            ' document year, number and idAutoDoc.
            RPStatus.DataSource = UseX("R_RPStatus", strSQL, Nothing, "idStatus", 0, 200, False, 3600)
            ' No status rows means the record could not be found, so the delete stops before any
            ' transaction starts.
            If RPStatus.Count = 0 Then
                ErrorMessage = "اين دريافت/پرداخت وجود ندارد"
                errStyle = MsgBoxStyle.OkOnly
                Call JMPUB.Message.Msg(ErrorMessage, errStyle)
                Exit Sub
            End If
            RPStatus.MoveLast()
            TDocYear = IIf(IsDBNull(RPStatus.Current("DocYear")), 0, RPStatus.Current("DocYear"))
            TDocNo = IIf(IsDBNull(RPStatus.Current("TempDocNo")), 0, RPStatus.Current("TempDocNo"))
            idAutoDoc = IIf(IsDBNull(RPStatus.Current("idAutoDoc")), 0, RPStatus.Current("idAutoDoc"))

            ' Moving to the last row and back to the first leaves the list at its first row before
            ' it is handed to the delete form.
            RPStatus.MoveLast()
            RPStatus.MoveFirst()
            ' With more than one status, frmRecPayDel handles the delete with this form as PF, and
            ' this method returns without starting its own transaction.
            If RPStatus.Count > 1 Then  'حذف ليست
                frmPayDel1.PF = Me
                frmPayDel1.ShowDialog()
                Exit Sub
            End If
        End If

        ' Numeric message code for the confirmation prompt; answering No cancels with nothing
        ' changed.
        ErrorMessage = CStr(3)
        errStyle = MsgBoxStyle.YesNo
        If JMPUB.Message.Msg(ErrorMessage, errStyle) = MsgBoxResult.No Then
            Exit Sub
        End If


        ' The transaction is passed into DeletePrc so the stored procedure runs inside it; it is
        ' committed only when DeletePrc returns 1.
        cn = MyCn.BeginTransaction
        Select Case DeletePrc(ConLevel + 1, cn)
            Case 1
                cn.Commit()
                ErrorMessage = CStr(4)
                errStyle = MsgBoxStyle.OkOnly
                Call JMPUB.Message.Msg(ErrorMessage, errStyle)

                Call SetState(2)
                'determine frgrid +
                If fgList.get_TextMatrix(fgList.Rows - 1, 9) <> "" Then
                    fgList.Rows = fgList.Rows + 1
                End If
                cmdNew.Focus()
            Case 0
                ' A failed delete jumps to the handler, where the open transaction is rolled back.
                GoTo ErrHandler
        End Select

        Exit Sub
ErrHandler:
        'Common error handling 
        If Not CheckAdoErr(Err, ConLevel, False) Then
            If Not CheckVBErr(ConLevel) Then
                PushErr("CmdSave: Unknown Error! ", ConLevel)
            End If
        End If
        ' cn is still Nothing when an error happens before BeginTransaction, and
        ' SqlTransaction.Connection becomes null once the transaction is committed or rolled back,
        ' so this rolls back only a transaction that is still open.
        If cn IsNot Nothing AndAlso cn.Connection IsNot Nothing Then cn.Rollback()
        PushErr("CmdSAve: Can't Complete The Operations!", ConLevel)
        ' Shows the errors pushed by DeletePrc and by this handler.
        DevTools.QueryErrors(False)
    End Sub

    Private Sub cmdExit_Click()
        Dim ErrorMessage As String
        Dim errStyle As MsgBoxStyle
        ' Only state 2 asks the user to confirm leaving; in every other state the form closes at
        ' once.
        If Cstate = 2 Then
            ErrorMessage = CStr(7)
            errStyle = MsgBoxStyle.YesNo
            If JMPUB.Message.Msg(ErrorMessage, errStyle) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub cmdExit_GotFocus()
    End Sub

    ''' <summary>
    ''' Prints the linked accounting document when one is configured, then either hands printing to
    ''' frmRPChap or prints the receipt report straight away.
    ''' </summary>
    Private Sub cmdExport_Click()
        Dim rs As DataTable
        On Error GoTo ErrHandler
        If Not rsConfig.IsInitialized Then rsConfig.BeginInit()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The accounting document prints only when a temporary document number exists and the
        ' AutoDocChap setting in row 0 is true; quotes in the year are doubled so the text stays a
        ' valid SQL literal.
        If TempDocNo.Text <> "" And rsConfig(0)("AutoDocChap") Then
            DocReport.ReportFileName = JMPUB.Pub1.PubRepPath & "\" & "AutoDocChap.rpt"
            DocReport.Connect = objConnect.RepCon
            DocReport.SQLQuery = "SELECT * FROM A_AccDocChap WHERE FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And TempDocNo = " & Val(TempDocNo.Text)
            DocReport.set_Formulas(0, "totalpage=" & Str(Report1.ReportLatestPage))
            DocReport.set_Formulas(10, "UserName ='" & JMPUB.Pub1.MyUserName & "'")
            DocReport.WindowShowPrintSetupBtn = True
            DocReport.Action = 1
        End If
        ' If any formType 0 print layout exists for this device type, printing is left to
        ' frmRPChap and the method returns here.
        rs = SelectX("select count(*) from R_RPChapType where formType = 0 and  DevID = " & DeviceType.SelectedValue, Nothing, "", True, 0, 200, False, False, 3600)
        If rs.Rows.Count > 0 Then
            If rs.Rows(0).Item(0) > 0 Then
                Dsc_Srch.glbintChapFile = ""
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Dim frmRPChap1 As New frmRPChap
                frmRPChap1.outcall(DeviceType.SelectedValue, FinancYear.Text, ReceiveNo.Text, 0)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' A count of exactly 1 uses that device's own ChapFileName under indiv; any other count
        ' uses the general Z_RPChap report.
        If rs.Rows(0).Item(0) = 1 Then
            rs.Dispose()
            'صفحه چاپ براي در آمدات
            rs = UseX("R_RPChapType", "formType = 0 and DevID = " & DeviceType.SelectedValue, Nothing, "", 0, 200, False, 3600)
            Report1.ReportFileName = JMPUB.Pub1.objConnect.RepPath & "\..\indiv\" & rs.Rows(0).Item("ChapFileName")
            rs.Dispose()
        Else
            Report1.ReportFileName = JMPUB.Pub1.objConnect.RepPath & "\..\indiv\Pub\Z_RPChap.RPT"  'chap General from Incom
        End If
        With Report1
            ' Filters by year, device type and receive number; Val turns non-numeric year or
            ' number text into 0.
            .SQLQuery = "select * from RecPayV where FinancYear = " & Val(Me.FinancYear.Text) & " and DevID = " & DeviceType.SelectedValue & " and ReceiveNo = " & Val(ReceiveNo.Text)
            .Connect = JMPUB.Pub1.objConnect.RepCon
            .set_Formulas(30, "UserName ='" & Trim(JMPUB.Pub1.MyUserName) & "'")
            .WindowShowPrintSetupBtn = True
            .Action = 1
        End With
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
ErrHandler:
        ' Error 20507 retries the print with the same report file names under
        ' SisRep instead of indiv. Any other error is shown in a message.
        If Err.Number = 20507 Then
            ' When the error happened before rs was assigned, Resume Next carries on from the
            ' statement after the failing one instead of retrying.
            If rs Is Nothing Then Resume Next
            Err.Clear()
            'form for first
            If rs.Rows(0).Item(0) = 1 Then
                rs.Dispose()
                'صفحه چاپ براي در آمدات
                rs = UseX("R_RPChapType", "formType = 0 and DevID = " & DeviceType.SelectedValue, Nothing, "", 0, 200, False, 3600)
                Report1.ReportFileName = JMPUB.Pub1.objConnect.RepPath & "\..\SisReP\" & rs.Rows(0).Item("ChapFileName")
                rs.Dispose()
            Else
                Report1.ReportFileName = JMPUB.Pub1.objConnect.RepPath & "\..\SisRep\Pub\Z_RPChap.RPT"  'chap General from Incom
            End If
            Report1.WindowShowPrintSetupBtn = True
            Report1.Action = 1
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(Err.Description)
        End If
    End Sub


    ''' <summary>
    ''' Prints the fixed report for the current DetailCode1, and silently does nothing when
    ''' DetailCode1 or Branch is empty.
    ''' </summary>
    Private Sub sbrGroupChap()
        On Error GoTo ErrHandler
        If DetailCode1.Text = "" Then
            Exit Sub
        End If
        If Branch.Text = "" Then
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        With Me.Report1
            .ReportFileName = JMPUB.Pub1.objConnect.RepPath & "\..\sisRep\Sale\102365.rpt"
            .WindowState = Crystal.WindowStateConstants.crptMaximized
            ' Val makes a non-numeric code 0, so the filter stays a valid number.
            .SQLQuery = "select * from  dbo.san102338 where DetailCode1 =" & Val(Me.DetailCode1.Text)
            .Connect = JMPUB.Pub1.objConnect.RepCon
            .set_Formulas(30, "UserName ='" & JMPUB.Pub1.MyUserName & "'")
            .Action = 1
        End With
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Opens the report generator as a filter with code 310 and this form as callerForm, marks the
    ''' filter as active, and then disables this form.
    ''' </summary>
    Private Sub cmdFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFilter.Click
        Dim frmInvRepFilt As New frmReportGenerator
        frmInvRepFilt.callerForm = Me
        activefilter = True
        frmInvRepFilt.outcall(310, True, "فيلتر دریافت ها وپرداخت ها", Nothing, "", True, "", False)
        Me.Enabled = False
    End Sub

End Class
End Namespace
