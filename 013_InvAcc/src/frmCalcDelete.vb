' Lists the costing calculation runs recorded in INA_CalculateHistory for the current financial
' year and lets the user roll back a run or open the deletion of its documents. arranggrid loads
' the runs into flxGood and colours each row: Lavender when documents still reference the run,
' PaleGreen for the first row of a category group, Pink for the rest. flxGood_Click reads that row
' colour back to enable cmdDelete or cmdDeleteDoc, and both handlers call arranggrid again
' afterwards. outcall must set CallType before ShowDialog raises Load, because arranggrid filters
' categories by CallType. ExecuteX runs the delete statement and reports failure as a negative
' result.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports JMPUB
Friend Class frmCalcDelete
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Header captions and widths for these columns are set only by SetFlx; their indices overlap
    ''' the cl constants below but describe a different layout.
    ''' </summary>
    Const COL_ROW As Short = 0
    Const COL_SELECT As Short = 1
    Const COL_GOODCODE As Short = 2
    Const COL_GOODNAME As Short = 3
    Const COL_LastDate_ As Short = 4
    Const COL_IRecCount As Short = 5
    Const COL_ORecCount As Short = 6
    ''' <summary>
    ''' Set by outcall: 1 lists runs of every category except 31, and 2 lists only category 31.
    ''' </summary>
    Public CallType As Byte
    ''' <summary>
    ''' Column indices of the grid as ReportFGOLE fills it. The document lookup is keyed by
    ''' clCatCode and clCalculateNumber, and the delete is keyed by clCalculateid.
    ''' </summary>
    Const clCatCode As Short = 2
    Const clCalculateNumber As Short = 10
    Const clCalculateflag As Short = 1
    Const clCalculateid As Short = 11
    ''' <summary>
    ''' Deletes the history record of the selected run after the user confirms. The button is
    ''' enabled only for PaleGreen rows, which have no referencing documents.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        On Error GoTo ErrorHandler
        Dim errProcName As Short = 1

        Dim s As String
        Dim Xstring As String
        If JMPUB.Message.Msg("آيابراي حذف محاسبات مطمين هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' SqlInteger throws on empty or non-numeric cell text, so a malformed row jumps to
        ' ErrorHandler instead of running the statement.
        s = "delete INA_CalculateHistory where IdCalculate =" & SqlInteger(flxGood.TextMatrix(flxGood.Row, clCalculateid))
        ' ExecuteX returns a negative code on failure. A delete that matches no rows returns 0 and
        ' is still treated as success.
        If ExecuteX(s, False, 0, False, True, errProcName + 1, Nothing) < 0 Then GoTo ErrorExit
        Call System.Windows.Forms.Application.DoEvents()
        ' The list is rebuilt and recoloured. After the newest run of a category is removed, the
        ' next run in that group becomes its first row and turns PaleGreen if no documents
        ' reference it.
        Call arranggrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

ErrorHandler:
        If Not CheckAdoErr(Err, errProcName, False) Then
            If Not CheckVBErr(errProcName) Then
                Xstring = "CmdSave: Unknown Error! "
                Call PushErr(Xstring, errProcName)
            End If
        End If
ErrorExit:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        DevTools.QueryErrors(False)
    End Sub
    ''' <summary>
    ''' Opens the document deletion form for the selected run and recolours the list once that modal
    ''' form closes.
    ''' </summary>
    Private Sub cmdDeleteDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteDoc.Click
        On Error GoTo ERRORHANDLER
        Dim frm As frmDocDelete
        Dim errProcName As Short

        frm = New frmDocDelete
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Uses the same CatCode and CalculateNumber filter that arranggrid uses to mark a row
        ' Lavender, so the documents listed are the ones blocking the rollback.
        Dsc_Srch.BackCallQuery = "select DocNo,RecDlvTypeDsc,invCode,RDNo,ItemRow,GoodCode,GoodName,Amount,Fee,Price,CountUnit,RD_UID,idAutoDoc,GP_UID" & " from INA_vwGoodRDPriceDocDelFilter    " & "Where CatCode =" & SqlInteger(flxGood.TextMatrix(flxGood.Row, clCatCode)) & " And CalculateNumber =  " & SqlInteger(flxGood.TextMatrix(flxGood.Row, clCalculateNumber))
        ' Shown modally, so arranggrid below colours the runs again once the user has deleted the
        ' documents in frmDocDelete (shown modeless, the run stayed marked as referenced).
        frm.ShowDialog(Me)
        Call System.Windows.Forms.Application.DoEvents()
        Call arranggrid()

        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
ERRORHANDLER:
        If Not CheckAdoErr(Err, errProcName, False) Then
            If Not CheckVBErr(errProcName) Then
                Dim STR As String
                STR = "CmdSave: Unknown Error! "
                Call PushErr(STR, errProcName)
            End If
        End If
        DevTools.QueryErrors(False)

    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses which action is allowed from the back colour that arranggrid gave the clicked row. A
    ''' row of any other colour leaves both buttons as they were.
    ''' </summary>
    Private Sub flxGood_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxGood.Click
        Dim gg As System.Drawing.Color

        gg = CType(flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, flxGood.Row, 0, flxGood.Row, 10), System.Drawing.Color)
        If gg = System.Drawing.Color.Lavender Then
            Me.cmdDelete.Enabled = False
            cmdDeleteDoc.Enabled = True
        Else
            gg = CType(flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, flxGood.Row, 0, flxGood.Row, 10), System.Drawing.Color)

            If gg = System.Drawing.Color.PaleGreen Then
                Me.cmdDelete.Enabled = True
                cmdDeleteDoc.Enabled = False
            Else
                gg = CType(flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, flxGood.Row, 0, flxGood.Row, 10), System.Drawing.Color)

                If gg = System.Drawing.Color.Pink Then
                    Me.cmdDelete.Enabled = False
                    Me.cmdDeleteDoc.Enabled = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs inside the ShowDialog call in outcall, so CallType is already set when arranggrid runs
    ''' here.
    ''' </summary>
    Private Sub frmCalcDelete_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERRORHANDLER
        Dim frm As frmMain
        Dim errProcName As Short
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Must come before arranggrid, whose query filters on this text box's FinancYear.
        txtFinancYear.Text = Trim(objYear.FinancYear)
        frm = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        Call mduRS.SetFormToCenter(frm, Me, 0, 0)
        Call arranggrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
ERRORHANDLER:
        If Not CheckAdoErr(Err, errProcName, False) Then
            If Not CheckVBErr(errProcName) Then
                Dim STR As String
                STR = "CmdSave: Unknown Error! "
                Call PushErr(STR, errProcName)
            End If
        End If
        DevTools.QueryErrors(False)

    End Sub
    ''' <summary>
    ''' Sets header captions and column widths for the goods layout named by the COL_ constants.
    ''' Column COL_ORecCount gets a caption but keeps its default width.
    ''' </summary>
    Public Sub SetFlx()
        With flxGood
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .TextMatrix(0, COL_ROW) = "رديف"
            .TextMatrix(0, COL_SELECT) = "انتخاب"
            .TextMatrix(0, COL_GOODCODE) = "كد كالا"
            .TextMatrix(0, COL_GOODNAME) = "نام كالا"
            .TextMatrix(0, COL_LastDate_) = "تا تاريخ"
            .TextMatrix(0, COL_IRecCount) = "تع.ورودي"
            .TextMatrix(0, COL_ORecCount) = "تع.خروجي"

            .ColWidth(COL_ROW) = 510
            .ColWidth(COL_SELECT) = 615
            .ColWidth(COL_GOODCODE) = 840
            .ColWidth(COL_GOODNAME) = 2430
            .ColWidth(COL_LastDate_) = 1200
            .ColWidth(COL_IRecCount) = 1155
        End With

    End Sub

    ''' <summary>
    ''' Entry point: stores the call type, sets the matching window title, then shows the form
    ''' modally. Load, and therefore the first arranggrid, runs only after CallType is assigned.
    ''' </summary>
    Public Sub outcall(ByRef pCallType As Short)
        CallType = pCallType
        If CallType = 1 Then
            Text = "برگشت محاسبات قيمت گذاري مواد و کالا"
        End If
        If CallType = 2 Then
            Text = "برگشت محاسبات قيمت گذاري محصول"
        End If
        Call ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills flxGood with the year's calculation runs, then issues one lookup per row against
    ''' INA_vwGoodRDPriceDocDelFilter to decide the row's picture and colour.
    ''' </summary>
    Public Sub arranggrid()

        Dim Str As String
        Dim strNote As String
        Dim rsFGItems As DataTable
        Dim i As Short
        ' Derived table of runs joined with user, system and category names. Single quotes in the
        ' year text are doubled so they cannot end the SQL literal.
        Str = "(SELECT   GC.CatName, I.CatCode, I.UserCode, ZU.UserName, ZS.SysDesc, I.SysCode, " _
            & "I.IdCalculate, I.CalculateDate, I.strCalculateDate, I.CalculateTime, I.HostName , " _
            & "I.CalculateNumber FROM  INA_CalculateHistory    I" _
            & " left outer  JOIN  Z_Users   ZU ON I.UserCode =" _
            & "  ZU.UserCode left outer  JOIN Z_Systems  ZS ON I.SysCode = ZS.SysCode " _
            & " Left Outer Join GoodCategory GC On GC.CatCode = I.CatCode " _
            & " Where FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' ) T"
        ' Carries the category filter and an ordering that puts each category's highest
        ' IdCalculate first. If CallType is neither 1 nor 2, strNote is left unassigned.
        If CallType = 1 Then
            strNote = "CatCode <> 31 Order By CatCode , IdCalculate Desc"
        ElseIf CallType = 2 Then
            strNote = "CatCode = 31 Order By CatCode , IdCalculate Desc"
        End If
        If Not JMPUB.Tools.ReportFGOLE(Str, flxGood, strNote, False, True, False, -1, 1, Nothing, "") Then
        End If
        ' Row 0 is the header, so data rows start at 1.
        For i = 1 To flxGood.Rows - 1
            Str = "select RDNo from INA_vwGoodRDPriceDocDelFilter    " _
                 & "Where CatCode =" & SqlInteger(flxGood.TextMatrix(i, clCatCode)) & " And CalculateNumber =  " & SqlInteger(flxGood.TextMatrix(i, clCalculateNumber))
            ' One query runs for every data row, so loading time grows with the number of runs
            ' listed.
            rsFGItems = SelectX(Str, Nothing, "", True, 0, 200, False, False, 3600)

            Str = "(SELECT   GC.CatName, I.CatCode, I.UserCode, ZU.UserName, ZS.SysDesc, I.SysCode, " _
              & "I.IdCalculate, I.CalculateDate, I.strCalculateDate, I.CalculateTime, I.HostName , " _
              & "I.CalculateNumber FROM  INA_CalculateHistory    I" _
              & " left outer  JOIN  Z_Users   ZU ON I.UserCode =" _
              & "  ZU.UserCode left outer  JOIN Z_Systems  ZS ON I.SysCode = ZS.SysCode " _
              & " Left Outer Join GoodCategory GC On GC.CatCode = I.CatCode " _
              & " Where FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' ) T"

            ' Referencing documents take precedence over position: such a row is Lavender even
            ' when it is its category's first row.
            If rsFGItems.Rows.Count > 0 Then
                flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPictureAlignment, i, COL_SELECT, i, COL_SELECT) = 6
                flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, i, COL_SELECT, i, COL_SELECT) = Me.ImageList1.Images(2)
                flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, 0, i, 10) = System.Drawing.Color.Lavender
            Else
                ' Compares each row with the one above it, so only the first row of each CatCode
                ' group passes. For example, rows (5, Id 30), (5, Id 22), (7, Id 40) with no
                ' documents become PaleGreen, Pink, PaleGreen. Row 1 is compared with the header
                ' row.
                If flxGood.TextMatrix(i, clCatCode) <> flxGood.TextMatrix(i - 1, clCatCode) Then
                    flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPictureAlignment, i, COL_SELECT, i, COL_SELECT) = 6
                    flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, i, COL_SELECT, i, COL_SELECT) = Me.ImageList1.Images(0)
                    flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, 0, i, 10) = System.Drawing.Color.PaleGreen
                Else

                    flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPictureAlignment, i, COL_SELECT, i, COL_SELECT) = 6
                    flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, i, COL_SELECT, i, COL_SELECT) = Me.ImageList1.Images(1)
                    flxGood.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, 0, i, 10) = System.Drawing.Color.Pink
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Round-trips the text through Long with the invariant culture, so only an optional sign and
    ''' digits reach the SQL. For example, " 42 " becomes "42" and "-7" stays "-7", while "" or "4a"
    ''' throws FormatException.
    ''' </summary>
    Private Shared Function SqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Runs a non-query on MyCn (SqlClient) or MyCn2 (ODBC), optionally inside the caller's
    ''' transaction, and returns the affected row count. On failure it returns a negative code and
    ''' records the error.
    ''' </summary>
    Public Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200, Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As IDbTransaction = Nothing) As Integer
        SQLLib.SqlError = 0
        SqlErrorDesc = ""
        Err.Clear()
        On Error GoTo ErrorHandler
        Dim odbcAdapter As OdbcDataAdapter
        Dim odbcCmd As OdbcCommand
        Dim odbcCn As OdbcConnection
        Dim sqlAdapter As SqlDataAdapter
        Dim sqlCmd As SqlCommand
        Dim sqlCn As SqlConnection
        If UseSecondCnn Then
            If Not MyCn2.State = ConnectionState.Open Then
                MyCn2.Open()
                ' Temporaries are created only when this call has just opened a closed connection,
                ' not on every call.
                CreateDoc.CreateTemporaries()
            End If
            odbcCn = MyCn2
            odbcAdapter = New OdbcDataAdapter
            If OwnTrans Is Nothing Then
                odbcCmd = New OdbcCommand(cmd, odbcCn)
            Else
                odbcCmd = New OdbcCommand(cmd, odbcCn, CType(OwnTrans, OdbcTransaction))
            End If
            ' The ODBC path ignores pTimeOut and never times out.
            odbcCmd.CommandTimeout = 0
            ExecuteX = odbcCmd.ExecuteNonQuery()
            odbcAdapter.Dispose()
            odbcCmd.Dispose()
        Else
            If Not MyCn.State = ConnectionState.Open Then
                MyCn.Open()
                CreateDoc.CreateTemporaries()
            End If
            sqlCn = MyCn
            sqlAdapter = New SqlDataAdapter
            If OwnTrans Is Nothing Then
                sqlCmd = New SqlCommand(cmd, sqlCn)
            Else
                sqlCmd = New SqlCommand(cmd, sqlCn, CType(OwnTrans, SqlTransaction))
            End If
            ' A positive pTimeOut becomes the limit in seconds. Zero or a negative value means no
            ' limit, as in cmdDelete's call, which passes 0.
            sqlCmd.CommandTimeout = IIf(pTimeOut > 0, pTimeOut, 0)
            ExecuteX = sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
            sqlAdapter.Dispose()
        End If
        SQLLib.SqlError = 0
        Exit Function

ErrorHandler:
        ' -2 is the default failure code, replaced below by a provider-specific code when the
        ' exception type is known.
        SQLLib.SqlError = -1
        SqlErrorDesc = Err.Description
        ExecuteX = -2
        If UseSecondCnn Then
            If Not (odbcAdapter Is Nothing Or odbcCmd Is Nothing) Then
                odbcAdapter.Dispose()
                odbcCmd.Dispose()
            End If
            If TypeOf Err.GetException() Is OdbcException Then
                ExecuteX = CType(Err.GetException(), OdbcException).ErrorCode
            End If
        Else
            If Not (sqlAdapter Is Nothing Or sqlCmd Is Nothing) Then
                sqlAdapter.Dispose()
                sqlCmd.Dispose()
            End If
            If TypeOf Err.GetException() Is SqlException Then
                ' SQL Server error numbers are positive, so negating them keeps the result below
                ' zero: Number 547 returns -547.
                ExecuteX = -1 * CType(Err.GetException(), SqlException).Number
            End If
        End If
        Dim errMessage As String
        If MsgFlag Then
            ' The failing command text and error number are added to the message only when
            ' cmdMsgFlag is True.
            errMessage = Err.Description & IIf(Not cmdMsgFlag, "", vbCr & vbCr & " Command : " & cmd & vbCr & " Errore Code : " & Err.Number)
            MsgBox(errMessage, MsgBoxStyle.OkOnly, "Errore in ExecuteX ")
        End If
        ' The error is pushed one level above the caller's ErrLevel. cmdDelete passes 2, so it is
        ' recorded at level 3.
        If Not CheckAdoErr(Err, ErrLevel + 1, False) Then
            If Not CheckVBErr(ErrLevel + 1) Then
                PushErr("Unknown Error! ", ErrLevel + 1)
                PushErr("", ErrLevel + 1)
            End If
        End If
    End Function
End Class
