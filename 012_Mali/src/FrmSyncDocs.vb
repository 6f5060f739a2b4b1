' Windows form that copies schema, data and documents from a source database to a destination
' database through SQLLib, running the copy on BackgroundWorker1 so the form stays responsive.
' Each sync button calls DisForm, sets _AllObjects, _Dependecies and _TypeOfSync, then starts the
' worker. DoWork reads those flags and the connection and filter fields to choose which SQLLib
' sync calls to run. The fields are refreshed from the controls by one shared TextChanged handler,
' so the worker reads plain fields instead of controls. RunWorkerCompleted shows the outcome and
' calls EnbForm to re-enable the form.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Clss1
Imports JMPUB.SQLLib
Imports System.ComponentModel

Public Class frmSyncDocs
    ''' <summary>
    ''' Selects the work DoWork runs: Both runs SyncSchema, then SyncData, then SyncDataDoc, and
    ''' SchemaLog runs only SyncSchemaLog.
    ''' </summary>
    Private Enum TypeSync
        SchemaSync
        DataSync
        Both
        SchemaLog
        DocSync
    End Enum


    ''' <summary>
    ''' Passed to SyncData and SyncDataDoc.
    ''' </summary>
    Private errmsg As String = String.Empty
    Private VisText As String = String.Empty
    Private InvText As String = String.Empty
    ''' <summary>
    ''' True for the DataAll, SchemaAll and SchemaLog buttons and False for the others; DoWork
    ''' passes it to every SQLLib sync call.
    ''' </summary>
    Private _AllObjects As Boolean = False
    ''' <summary>
    ''' Used only by SyncSchema; only CmdSyncSchema (True) and CmdSyncSchemaNoDep (False) set it, so
    ''' other buttons leave the previous value in place.
    ''' </summary>
    Private _Dependecies As Boolean = False
    Private _TypeOfSync As TypeSync
    ''' <summary>
    ''' Server and database names for source (S) and destination (D), copied from the text boxes by
    ''' cmbinv_TextChanged.
    ''' </summary>
    Private DatabaseNameS As String
    Private DatabaseNameD As String
    Private Sdb As String
    Private Ddb As String

    Private FinancYear As String
    Private DateFrom As String
    Private DateTo As String
    ''' <summary>
    ''' SelectedValue of the two combos; the first row of each combo holds -1.
    ''' </summary>
    Private inv As Int32
    Private DetailCode2 As Int32

    Private Suser As String
    Private SPass As String

    Private DUser As String
    Private DPass As String


    ''' <summary>
    ''' The source is the current connection and the destination is the configured sync target.
    ''' Setting these texts raises the shared TextChanged handler, which copies them into the
    ''' fields.
    ''' </summary>
    Private Sub frmstocSync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDdb.Text = Pub1.objConnect.SyncDatabaseName
        txtDatabaseNameD.Text = Pub1.objConnect.SyncServerName
        txtSdb.Text = Pub1.objConnect.DatabaseName
        txtDatabaseNameS.Text = Pub1.objConnect.ServerName

        TxtFinancYear.Text = objYear.Financyear
        MskDateFrom.Text = DateConvert.NtoD(objYear.StartDate)
        ' The end date is capped at the financial year's end: if today's number is past
        ' objYear.EndDate, the year end is shown, otherwise today.
        MskDateTo.Text = IIf(curDateN > objYear.EndDate, DateConvert.NtoD(objYear.EndDate), curDate)


        'Begin Fill Inventory Combo

        cmbinv.DisplayMember = "Invname"
        cmbinv.ValueMember = "InvCode"
        ' The union puts a fixed first row with code -1 ahead of the real inventories;
        ' cmbinv_TextChanged converts that value to Int32.
        Dim strSQL = " Select 'همه' As Invname,'-1' As InvCode Union All Select Invname,InvCode from  dbo.Inventory   "
        Dim dt As DataTable
        dt = JMPUB.SQLLib.SelectX(strSQL)
        If dt.Rows.Count > 0 Then
            cmbinv.DataSource = dt
        Else
            MsgBox("اطلاعات مربوط به انبار باز خوانی نشد")
        End If
        'End Fill Inventory Combo

        'Begin Fill Detail Code 2 Combo

        CmbDetailCode2.DisplayMember = "DetailDesc2"
        CmbDetailCode2.ValueMember = "DetailCode2"
        ' ORDER BY applies to the whole union; the ClassCode of -1 on the fixed row puts it ahead
        ' of rows with higher class codes.
        strSQL = " Select 'همه' As DetailDesc2, -1 As DetailCode2, -1 AS ClassCode  Union All Select D.DetailAccDesc AS DetailDesc2 ,D.DetailAccCode AS DetailCode2,DC.ClassCode from  dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass DC ON DC.ClassCode = D.DetailClass ORDER BY ClassCode "
        dt = JMPUB.SQLLib.SelectX(strSQL, , , True)
        If dt.Rows.Count > 0 Then
            CmbDetailCode2.DataSource = dt
        Else
            MsgBox("اطلاعات مربوط به تفصیل 2 باز خوانی نشد")
        End If
        'End Fill Detail Code 2 Combo

        EnbForm()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub CmdCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCut.Click
        ' CancelAsync only requests a stop; SQLLib receives the worker and decides when to stop.
        ' The form is re-enabled at once, without waiting for RunWorkerCompleted.
        BackgroundWorker1.CancelAsync()
        EnbForm()
    End Sub

    Private Sub BackgroundWorker1_DoWork1(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim ErrNo As Integer
        ' Any runtime error jumps to L1, which runs the same error path as a failed step.
        On Error GoTo L1
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        If _TypeOfSync = TypeSync.SchemaLog Then
            e.Result = SQLLib.SyncSchemaLog(worker, e, _AllObjects, DatabaseNameS, Sdb, DatabaseNameD, Ddb, Suser, SPass, DUser, DPass, CType(0, Int16))
            ' Each step treats an empty result or that one fixed text as success; any other text
            ' jumps to L1 and skips the remaining steps, so with Both a failed schema step stops
            ' data and document sync.
            If Trim(CStr(e.Result)) <> "" And e.Result <> "اتمام عملیات یکسان سازی بانک های اطلاعاتی..." Then GoTo L1
        End If


        If _TypeOfSync = TypeSync.Both Or _TypeOfSync = TypeSync.SchemaSync Then
            e.Result = SQLLib.SyncSchema(worker, e, _Dependecies, _AllObjects, DatabaseNameS, Sdb, DatabaseNameD, Ddb, Suser, SPass, DUser, DPass, CType(0, Int16), ChkLogins.Checked)
            If Trim(CStr(e.Result)) <> "" And e.Result <> "اتمام عملیات یکسان سازی بانک های اطلاعاتی..." Then GoTo L1
        End If

        If _TypeOfSync = TypeSync.Both Or _TypeOfSync = TypeSync.DataSync Then
            e.Result = SQLLib.SyncData(worker, e, errmsg, _AllObjects, DatabaseNameS, Sdb, DatabaseNameD, Ddb, FinancYear, DateFrom, DateTo, inv, DetailCode2, Suser, SPass, DUser, DPass, CType(0, Int16))
            If Trim(CStr(e.Result)) <> "" And e.Result <> "اتمام عملیات یکسان سازی بانک های اطلاعاتی..." Then GoTo L1
        End If

        If _TypeOfSync = TypeSync.Both Or _TypeOfSync = TypeSync.DocSync Then
            e.Result = SQLLib.SyncDataDoc(worker, e, errmsg, _AllObjects, DatabaseNameS, Sdb, DatabaseNameD, Ddb, FinancYear, DateFrom, DateTo, inv, DetailCode2, Suser, SPass, DUser, DPass, CType(0, Int16))
            If Trim(CStr(e.Result)) <> "" And e.Result <> "اتمام عملیات یکسان سازی بانک های اطلاعاتی..." Then GoTo L1
        End If


        Exit Sub
' Reports the error through CheckAdoErr, then CheckVBErr, and falls back to PushErr with the last
' result text. e.Cancel = True makes RunWorkerCompleted take its Cancelled branch.
L1:
        If Not SQLLib.CheckAdoErr(Err, ErrNo, False) Then
            If Not SQLLib.CheckVBErr(ErrNo) Then
                Call SQLLib.PushErr("Table Names: Unknown Error For Sync Shcema! " & CStr(e.Result), ErrNo)
            End If
        End If
        e.Cancel = True
        worker.CancelAsync()
        DevTools.QueryErrors(False)
    End Sub

    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' An exception that escapes DoWork shows its message; otherwise e.Result holds the last
        ' SQLLib call's text, shown in LblState.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            LblState.Text = "انصراف"
        Else
            LblState.Text = e.Result.ToString
        End If
        EnbForm()
    End Sub

    ''' <summary>
    ''' Locks the form for a run: every sync button is disabled and CmdCut is the only enabled
    ''' command. The developer-flag block keeps the four connection text boxes enabled.
    ''' </summary>
    Private Sub DisForm()
        Cursor = Cursors.WaitCursor
        LblState.Text = "در حال دریافت اطلاعات لطفا صبر کنید..."
        Panel1.Enabled = False
        CmdSync.Enabled = False
        CmdSyncSchema.Enabled = False
        CmdSyncSchemaNoDep.Enabled = False
        CmdSyncDataAll.Enabled = False
        CmdSyncSchemaAll.Enabled = False
        CmdSyncSchemaLog.Enabled = False
        CmdCut.Enabled = True
        cmdCancel.Enabled = False
        ProgressBar1.Visible = True
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        If Pub1.objConnect.DeveloperFlag Then
            txtSdb.Enabled = True
            txtDdb.Enabled = True
            txtDatabaseNameS.Enabled = True
            txtDatabaseNameD.Enabled = True
            txtSdb.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Reverses DisForm and resets the progress bar to 0, so the next run starts from an empty bar.
    ''' </summary>
    Private Sub EnbForm()
        Cursor = Cursors.Default
        LblState.Text = "آماده برای دریافت اطلاعات"
        Panel1.Enabled = True
        CmdSync.Enabled = True
        CmdSyncSchema.Enabled = True
        CmdSyncDataAll.Enabled = True
        CmdSyncSchemaAll.Enabled = True
        CmdSyncSchemaNoDep.Enabled = True
        CmdSyncSchemaLog.Enabled = True
        CmdCut.Enabled = False
        cmdCancel.Enabled = True
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        If Pub1.objConnect.DeveloperFlag Then
            txtSdb.Enabled = True
            txtDdb.Enabled = True
            txtDatabaseNameS.Enabled = True
            txtDatabaseNameD.Enabled = True
            txtSdb.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Document sync only, with _AllObjects False. After a cancellation request,
    ''' CancellationPending is True and the run is not started.
    ''' </summary>
    Private Sub CmdSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSync.Click
        DisForm()
        InvText = cmbinv.Text
        If BackgroundWorker1.CancellationPending Then
            LblState.Text = "سرور اماده دریافت نمی باشد"
        Else

            _AllObjects = False
            _TypeOfSync = TypeSync.DocSync
            BackgroundWorker1.RunWorkerAsync()

        End If
    End Sub

    ''' <summary>
    ''' Schema sync with dependencies and _AllObjects False.
    ''' </summary>
    Private Sub CmdSyncSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSyncSchema.Click
        DisForm()
        InvText = cmbinv.Text
        If BackgroundWorker1.CancellationPending Then
            LblState.Text = "سرور اماده دریافت نمی باشد"
        Else
            _AllObjects = False
            _Dependecies = True
            _TypeOfSync = TypeSync.SchemaSync
            BackgroundWorker1.RunWorkerAsync()

        End If
    End Sub

    ''' <summary>
    ''' Runs all three steps (Both) with _AllObjects True.
    ''' </summary>
    Private Sub CmdSyncDataAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSyncDataAll.Click
        DisForm()
        InvText = cmbinv.Text
        If BackgroundWorker1.CancellationPending Then
            LblState.Text = "سرور اماده دریافت نمی باشد"
        Else
            _AllObjects = True
            _TypeOfSync = TypeSync.Both
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    Private Sub MskDateFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MskDateFrom.Validating
        'Date Valid 
        If Not SemiDocDate_Valid(MskDateFrom) Then
            MsgBox("تاریخ شروع صحیح وارد گردد")
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Rejects a mask left completely empty and any text that DateConvert.DtoN turns into a
    ''' negative number. Either rejection cancels Validating, so focus stays on the date box.
    ''' </summary>
    Private Function SemiDocDate_Valid(ByVal DateObject As MaskedTextBox) As Boolean
        If DateObject.Text = "____/__/__" Or DateConvert.DtoN(DateObject.Text) < 0 Then
            SemiDocDate_Valid = False
        Else
            SemiDocDate_Valid = True
        End If
    End Function

    Private Sub MskDateTo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MskDateTo.Validating
        'Date Valid 

        If Not SemiDocDate_Valid(MskDateTo) Then
            MsgBox("تاریخ پایان صحیح وارد گردد")
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' One handler for thirteen controls; any change recopies every value into the fields that
    ''' DoWork reads. A combo with no selection gives 0, since CType of Nothing to Int32 is 0.
    ''' </summary>
    Private Sub cmbinv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbinv.TextChanged, txtSdb.TextChanged, txtDatabaseNameD.TextChanged, txtDatabaseNameS.TextChanged, txtDdb.TextChanged, CmbDetailCode2.TextChanged, TxtFinancYear.TextChanged, MskDateFrom.TextChanged, MskDateTo.TextChanged, TxtUserS.TextChanged, TxtPassS.TextChanged, TxtUserD.TextChanged, TxtPassD.TextChanged

        DatabaseNameS = txtDatabaseNameS.Text
        DatabaseNameD = txtDatabaseNameD.Text
        Sdb = txtSdb.Text
        Ddb = txtDdb.Text

        FinancYear = TxtFinancYear.Text
        DateFrom = MskDateFrom.Text
        DateTo = MskDateTo.Text
        inv = CType(cmbinv.SelectedValue, Int32)
        DetailCode2 = CType(CmbDetailCode2.SelectedValue, Int32)

        Suser = TxtUserS.Text
        DUser = TxtUserD.Text
        SPass = TxtPassS.Text
        DPass = TxtPassD.Text
    End Sub

    ''' <summary>
    ''' Runs only SyncSchemaLog, with _AllObjects True.
    ''' </summary>
    Private Sub CmdSyncSchemaLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSyncSchemaLog.Click
        DisForm()
        InvText = cmbinv.Text

        If BackgroundWorker1.CancellationPending Then
            LblState.Text = "سرور اماده دریافت نمی باشد"
        Else
            _AllObjects = True
            _TypeOfSync = TypeSync.SchemaLog
            BackgroundWorker1.RunWorkerAsync()
        End If


    End Sub

    ''' <summary>
    ''' Schema sync with _AllObjects True; _Dependecies keeps whatever value the last schema button
    ''' set.
    ''' </summary>
    Private Sub CmdSyncSchemaAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSyncSchemaAll.Click
        DisForm()
        InvText = cmbinv.Text
        If BackgroundWorker1.CancellationPending Then
            LblState.Text = "سرور اماده دریافت نمی باشد"
        Else

            _AllObjects = True
            _TypeOfSync = TypeSync.SchemaSync
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Schema sync without dependencies, with _AllObjects False.
    ''' </summary>
    Private Sub CmdSyncSchemaNoDep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSyncSchemaNoDep.Click
        DisForm()
        InvText = cmbinv.Text
        If BackgroundWorker1.CancellationPending Then
            LblState.Text = "سرور اماده دریافت نمی باشد"
        Else

            _AllObjects = False

            _Dependecies = False

            _TypeOfSync = TypeSync.SchemaSync
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
End Class
