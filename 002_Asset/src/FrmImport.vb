' Imports asset rows from an Excel workbook into the As_zcMain table in three steps the user
' drives. TlbOpen_Click loads the sheet into the source grid FlxScr and numbers its rows. The user
' can hide columns with Ctrl+D and select rows; TlbValid_Click then calls TransferDestGrid, which
' copies the visible cells of the selected rows into the destination grid FlxDst and matches
' existing destination rows by the value in column 1. FlxDst gets drop-down lists from buildCombos
' at load, and FlxDst_GetRowErrorInfo validates rows whenever error display is on. TlbImport_Click
' writes every FlxDst row to the database, inserting or updating by the bh key, with one
' transaction per row.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.DateConvert
Imports JMPUB.Tools
Imports C1.Win.C1FlexGrid.Classic
Public Class FrmImport
    Private Const ColRowId As Short = 0
    Private Const Colbh As Short = 1
    Private Const Colmc As Short = 2
    Private Const Colxh As Short = 3
    Private Const Colzclb As Short = 4
    Private Const Colgbbh As Short = 5
    Private Const Colxxpz As Short = 6
    Private Const Colsccj As Short = 7
    Private Const Colccrq As Short = 8
    Private Const Colzjfs As Short = 9
    Private Const Colsybm As Short = 10
    Private Const Colsyqk As Short = 11
    Private Const Colcfdd As Short = 12
    Private Const Colbgry As Short = 13
    Private Const Colrzrq As Short = 14
    Private Const Colsl As Short = 15
    Private Const Coldw As Short = 16
    Private Const Coldj As Short = 17
    Private Const Colzcyz As Short = 18
    Private Const Colljzj As Short = 19
    Private Const Colzcjz As Short = 20
    Private Const Coljczl As Short = 21
    Private Const Colzjff As Short = 22
    Private Const Colnx As Short = 23
    Private Const Coldjrq As Short = 24
    Private Const Coldjr As Short = 25


    Public Enum EnumAssetInvImportType
        AssetImportBatch
        AssetImportRec
    End Enum
    Public Shared AssetInvImportType As EnumAssetInvImportType
    Public Shared AssetInvRecFromDate As Integer
    Public Shared AssetInvRecToDate As Integer

    Dim oper As New Global.Asset.Asset.BaseClass.Operation

    ''' <summary>
    ''' Reloads the source grid from an Excel file the user picks. FlxDst is cut back to its header
    ''' row before the file dialog opens, so cancelling the dialog after confirming still leaves the
    ''' destination empty.
    ''' </summary>
    Private Sub TlbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbOpen.Click
        Dim ecADOError As Integer
        Dim ErrStr As String = ""
        Dim PerCode, CodMoin As String
        PerCode = ""
        CodMoin = ""
        On Error GoTo LocalError
        ' Answering No leaves both grids untouched.
        If MsgBox(" در صورت بارگذاری مجدد کلیه اطلاعات مقصد حذف خواهند شد ایا مطمئن هستید ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        FlxDst.Rows.Count = 1
        Dim r As DialogResult = OpenFileDialogExcel.ShowDialog()
        If r <> DialogResult.OK Then Exit Sub
        ErrStr = OpenFileDialogExcel.FileName
        FlxScr.Redraw = RedrawSettings.False
        FlxScr.LoadExcel(ErrStr)
        ' Row 0 is the header, so data rows start at 1. Column ColRowId (0) receives the row's own
        ' index; for example, the third data row gets 3.
        For I As Integer = 1 To FlxScr.Rows - 1
            FlxScr.Item(I, ColRowId) = I
        Next
        FlxScr.Redraw = RedrawSettings.True
        Exit Sub
' The error path tries CheckAdoErr first and then CheckVBErr. Only when both return False does it
' choose a message: the first non-blank of PerCode and CodMoin, or else a generic message asking
' the user to check the Excel file. Any pending PossibleErrors are stored through MyCn and cleared
' before the final PushErr.
LocalError:

        If Not CheckAdoErr(Err, ecADOError, False) Then
            If Not CheckVBErr(ecADOError) Then
                If Not Trim(PerCode) = "" Then
                    PushErr("Load Excell: ! ", PerCode & " کد پرسنلی دارای مقادیر نا صحیح می باشد   ")
                ElseIf Not Trim(CodMoin) = "" Then
                    PushErr("Load Excell: ! ", CodMoin & " کد پرسنلی موجود نیست   ")
                Else
                    PushErr("Load Excell: ! ", " خطا نا مشخص فایل اکسل چک شود")
                End If
            End If
        End If
        If Not PossibleErrors = "" Then
            StoreArray(MyCn, PossibleErrors)
            PossibleErrors = ""
        End If
        PushErr("Load Excell: !: Can't Complete The Operations!", ecADOError)
    End Sub

    Private Sub FrmImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        buildCombos()
    End Sub

    ''' <summary>
    ''' Fills the FlxDst drop-down lists from lookup tables. Each list is built as a string with a
    ''' pipe before every item, so rows A and B give "|A|B". In C1FlexGrid the leading pipe makes
    ''' the combo editable, so values not on the list can still be typed, and GetRowErrorInfo
    ''' re-checks them against the same tables. An empty table leaves the string empty, so that
    ''' column gets no list.
    ''' </summary>
    Sub buildCombos()
        Dim str As String = ""
        Dim StrSql As String = " Select * from As_BaseZclb"
        ' Every lookup calls SelectX with the same arguments; only the SQL text changes.
        Dim dt As DataTable = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("zclb")
            Next
        End If
        FlxDst.Cols(Colzclb).ComboList = str
        str = ""
        StrSql = " Select * from As_BaseZjfs"
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("zjfs")
            Next
        End If
        FlxDst.Cols(Colzjfs).ComboList = str
        str = ""
        ' Only detail accounts whose class has ClassType 4 feed the Colsybm list. GetRowErrorInfo
        ' validates against the same join and filter.
        StrSql = " SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 "
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("sybm")
            Next
        End If
        FlxDst.Cols(Colsybm).ComboList = str
        str = ""
        StrSql = " SELECT * from As_BaseSyqk "
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("Syqk")
            Next
        End If
        FlxDst.Cols(Colsyqk).ComboList = str
        str = ""
        StrSql = " SELECT * from As_BaseCfdd "
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("Cfdd")
            Next
        End If
        FlxDst.Cols(Colcfdd).ComboList = str

        str = ""
        StrSql = " SELECT * from As_BaseBgry "
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("Bgry")
            Next
        End If
        FlxDst.Cols(Colbgry).ComboList = str

        str = ""
        StrSql = " SELECT * from As_BaseJldw "
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("jldw")
            Next
        End If
        FlxDst.Cols(Coldw).ComboList = str

        str = ""
        ' Names come from Good rows whose category has catClassCode 2, 3 or 6, sorted by name.
        ' GetRowErrorInfo repeats this filter, so both places must change together.
        StrSql = " SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (2,3,6) order by G.GoodName"
        dt = SelectX(StrSql, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                str &= "|" & dr("zcmc")
            Next
        End If
        FlxDst.Cols(Colmc).ComboList = str
    End Sub

    ''' <summary>
    ''' Copies the selected FlxScr rows into FlxDst. The number of visible source columns must equal
    ''' FlxDst's column count; otherwise the method warns and stops. The selected rows are first
    ''' packed into a temporary grid with no header, holding only the visible cells from column 1
    ''' onward. Each packed row is then merged: if its first cell is found in FlxDst column 1, that
    ''' row is overwritten; otherwise a new row is appended.
    ''' </summary>
    Sub TransferDestGrid()
        Dim ErrStr As String = ""
        Dim PerCode, CodMoin As String
        Dim ecADOError As Integer
        Dim ColCount As Integer
        ColCount = 0
        PerCode = ""
        CodMoin = ""
        On Error GoTo LocalError
        For I As Integer = 0 To FlxScr.Cols - 1
            If FlxScr.ColumnCollection(I).IsVisible = True Then
                ColCount += 1
            End If
        Next
        ' For example, with FlxDst at 26 columns, a source with 30 visible columns needs four of
        ' them hidden with Ctrl+D before the transfer.
        If Not ColCount = FlxDst.Cols.Count Then
            MessageBox.Show("تعداد ستون های مبدا و مقصد نمی خواند!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        FlxScr.Redraw = RedrawSettings.False
        FlxDst.Redraw = False
        Dim DestTempGrid As New C1FlexGrid
        DestTempGrid.Cols.Fixed = 0
        DestTempGrid.Rows.Fixed = 0
        DestTempGrid.Rows.Count = 0
        ' The temporary grid has no fixed rows or columns, so its indexes are zero-based data
        ' positions. It gets one column fewer than ColCount because the copy loop starts at source
        ' column 1.
        DestTempGrid.Cols.Count = ColCount - 1
        For I As Integer = 0 To FlxScr.Rows - 1
            ' Ctrl+A in FlxScr_KeyDown selects from row 1, which keeps the header row out of the
            ' selection.
            If FlxScr.IsSelected(I) = True Then
                DestTempGrid.Rows.Add()
                Dim j As Integer = 0
                For K As Integer = 1 To FlxScr.Cols - 1
                    If FlxScr.ColumnCollection(K).IsVisible = True Then
                        ' j counts only visible columns, so hidden source columns close up. With
                        ' column 3 hidden, source column 4 lands in temporary column 2.
                        DestTempGrid.Item(DestTempGrid.Rows.Count - 1, j) = FlxScr.Item(I, K)
                        j += 1
                    End If
                Next
            End If
        Next
        Dim CheckRow As Integer
        For i As Integer = 0 To DestTempGrid.Rows.Count - 1
            ' FindRow searches FlxDst column 1 from row 1, case-sensitively, for the packed row's
            ' first value. A result above 0 means the asset is already in the destination.
            CheckRow = FlxDst.FindRow(DestTempGrid.Item(i, 0), 1, 1, True)
            If CheckRow > 0 Then
                For J As Integer = 0 To DestTempGrid.Cols.Count - 1
                    ' Temporary column J maps to destination column J+1 because FlxDst column 0
                    ' holds the row number. On a match, Coldjrq and Coldjr take whatever the sheet
                    ' holds in those positions.
                    FlxDst.Item(CheckRow, J + 1) = DestTempGrid.Item(i, J)
                Next
            Else
                ' New rows are numbered by their position. Appending to a grid with a header and
                ' two data rows gives Rows.Count 4, so the new row number is 3.
                FlxDst.Rows.Add()
                FlxDst.Item(FlxDst.Rows.Count - 1, ColRowId) = FlxDst.Rows.Count - 1
                FlxDst.Item(FlxDst.Rows.Count - 1, Coldjrq) = curDate
                FlxDst.Item(FlxDst.Rows.Count - 1, Coldjr) = MyUserName
                For K As Integer = 0 To DestTempGrid.Cols.Count - 1
                    FlxDst.Item(FlxDst.Rows.Count - 1, K + 1) = DestTempGrid.Item(i, K)
                Next
                ' curDate and MyUserName are written again after the copy because the copy loop
                ' reaches Coldjrq and Coldjr and would otherwise leave the sheet's values there.
                FlxDst.Item(FlxDst.Rows.Count - 1, Coldjrq) = curDate
                FlxDst.Item(FlxDst.Rows.Count - 1, Coldjr) = MyUserName
            End If
        Next
        FlxScr.Redraw = RedrawSettings.True
        FlxDst.Redraw = True
        DestTempGrid.Dispose()
        Exit Sub

' Errors go through CheckAdoErr and CheckVBErr, and then QueryErrors; after that the cursor is
' reset.
LocalError:
        If Not CheckAdoErr(Err, ecADOError, False) Then
            If Not CheckVBErr(ecADOError) Then
                PushErr("CmdSave: Unknown Error! ", ecADOError)
            End If
        End If
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Ctrl+D hides the current source column, so it no longer counts toward TransferDestGrid's
    ''' column match. Ctrl+A selects every cell from row 1 and column 1 onward, leaving out the
    ''' header row and column 0.
    ''' </summary>
    Private Sub FlxScr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlxScr.KeyDown
        If e.KeyCode = Keys.D AndAlso e.Modifiers = Keys.Control Then
            FlxScr.ColumnCollection(FlxScr.Col).Visible = False
        ElseIf e.KeyCode = Keys.A AndAlso e.Modifiers = Keys.Control Then
            FlxScr.Select(1, 1, FlxScr.Rows - 1, FlxScr.Cols - 1, True)
        End If
    End Sub

    Private Sub TlbValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbValid.Click
        TransferDestGrid()
    End Sub

    ''' <summary>
    ''' Writes every FlxDst data row to As_zcMain. For each row it looks up bh. With no match it
    ''' builds an INSERT; otherwise it builds an UPDATE keyed on bh. Both statements bind the same
    ''' 25 CmdArgs in column order, and each row runs in its own transaction.
    ''' </summary>
    Private Sub TlbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbImport.Click
        Dim CurrentOpr As Integer
        Dim CommitTrans As Boolean
        Dim MyTrans As SqlTransaction
        CommitTrans = False
        If MsgBox(" کاربر محترم قبل از انتقال اطلاعات به بانک اطلاعاتی از صحت اطلاعات با انتخاب نمایش خطای اطلاعات مطمئن شوید  " & "ایا مطمئن هستید که اطلاعات صحیح می باشند ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        ' Clearing TlbErrorCheck also turns FlxDst.ShowErrors off through its CheckedChanged
        ' handler.
        TlbErrorCheck.Checked = False
        On Error GoTo LocalError
        For i As Integer = 1 To FlxDst.Rows.Count - 1
            Dim SqlStr As String = "select * from As_zcMain where bh = @p0"
            ' Column 1 is Colbh. One or more rows back means UPDATE; none means INSERT.
            Dim RequestDT As DataTable = DevTools.ParamSelect(SqlStr, Nothing, Convert.ToString(FlxDst.Item(i, 1)))

            Dim CmdTxtFiledsName As String = ""
            Dim CmdTxtFiledsVlaues As String = ""
            Dim CmdTxtUpdate As String = ""
            ' The argument order binds @p0 to @p24 to the columns Colbh through Coldjr. The date
            ' columns Colccrq, Colrzrq and Coldjrq go through DtoN, and a Nothing in Colccrq
            ' becomes an empty string first. Cells read with .ToString throw if they are Nothing,
            ' which sends control to LocalError; cells read with Convert.ToString give an empty
            ' string instead.
            Dim CmdArgs() As Object = {Trim(FlxDst.Item(i, Colbh).ToString), FlxDst.Item(i, Colmc).ToString, FlxDst.Item(i, Colxh).ToString, FlxDst.Item(i, Colzclb).ToString, Convert.ToString(FlxDst.Item(i, Colgbbh)), FlxDst.Item(i, Colxxpz).ToString, FlxDst.Item(i, Colsccj).ToString, DtoN(IIf(IsNothing(FlxDst.Item(i, Colccrq)), "", FlxDst.Item(i, Colccrq)).ToString),
                Convert.ToString(FlxDst.Item(i, Colzjfs)), FlxDst.Item(i, Colsybm).ToString, FlxDst.Item(i, Colsyqk).ToString, FlxDst.Item(i, Colcfdd).ToString, Convert.ToString(FlxDst.Item(i, Colbgry)), DtoN(FlxDst.Item(i, Colrzrq).ToString), FlxDst.Item(i, Colsl), FlxDst.Item(i, Coldw).ToString,
                FlxDst.Item(i, Coldj), FlxDst.Item(i, Colzcyz), FlxDst.Item(i, Colljzj), FlxDst.Item(i, Colzcjz), FlxDst.Item(i, Coljczl), FlxDst.Item(i, Colzjff).ToString, FlxDst.Item(i, Colnx), DtoN(FlxDst.Item(i, Coldjrq).ToString), Convert.ToString(FlxDst.Item(i, Coldjr))}
            If RequestDT.Rows.Count = 0 Then
                CmdTxtFiledsName = "INSERT INTO dbo.As_zcMain ( bh ,mc ,xh ,zclb ,gbbh ,xxpz ,sccj ,ccrq ,zjfs ,sybm ,syqk ,cfdd ,bgry ,rzrq ,sl ,dw ,dj ,zcyz ,ljzj ,zcjz ,jczl ,zjff ,nx ,djrq ,djr ) "
                CmdTxtFiledsVlaues = CmdTxtFiledsVlaues & "Values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24)"
                CmdTxtUpdate = CmdTxtFiledsName & CmdTxtFiledsVlaues
            Else
                ' The UPDATE sets every column, including bh, from @p0 and matches on bh = @p0, so
                ' the key value itself does not change.
                CmdTxtUpdate = "Update dbo.As_zcMain Set "
                CmdTxtUpdate = CmdTxtUpdate & "bh="
                CmdTxtUpdate &= "@p0"
                CmdTxtUpdate = CmdTxtUpdate & ",mc="
                CmdTxtUpdate &= "@p1"
                CmdTxtUpdate = CmdTxtUpdate & ",xh="
                CmdTxtUpdate &= "@p2"
                CmdTxtUpdate = CmdTxtUpdate & ",zclb="
                CmdTxtUpdate &= "@p3"
                CmdTxtUpdate = CmdTxtUpdate & ",gbbh="
                CmdTxtUpdate &= "@p4"
                CmdTxtUpdate = CmdTxtUpdate & ",xxpz="
                CmdTxtUpdate &= "@p5"
                CmdTxtUpdate = CmdTxtUpdate & ",sccj="
                CmdTxtUpdate &= "@p6"
                CmdTxtUpdate = CmdTxtUpdate & ",ccrq="
                CmdTxtUpdate &= "@p7"
                CmdTxtUpdate = CmdTxtUpdate & ",zjfs="
                CmdTxtUpdate &= "@p8"
                CmdTxtUpdate = CmdTxtUpdate & ",sybm="
                CmdTxtUpdate &= "@p9"
                CmdTxtUpdate = CmdTxtUpdate & ",syqk="
                CmdTxtUpdate &= "@p10"
                CmdTxtUpdate = CmdTxtUpdate & ",cfdd="
                CmdTxtUpdate &= "@p11"
                CmdTxtUpdate = CmdTxtUpdate & ",bgry="
                CmdTxtUpdate &= "@p12"
                CmdTxtUpdate = CmdTxtUpdate & ",rzrq="
                CmdTxtUpdate &= "@p13"
                CmdTxtUpdate = CmdTxtUpdate & ",sl="
                CmdTxtUpdate &= "@p14"
                CmdTxtUpdate = CmdTxtUpdate & ",dw="
                CmdTxtUpdate &= "@p15"
                CmdTxtUpdate = CmdTxtUpdate & ",dj="
                CmdTxtUpdate &= "@p16"
                CmdTxtUpdate = CmdTxtUpdate & ",zcyz="
                CmdTxtUpdate &= "@p17"
                CmdTxtUpdate = CmdTxtUpdate & ",ljzj="
                CmdTxtUpdate &= "@p18"
                CmdTxtUpdate = CmdTxtUpdate & ",zcjz="
                CmdTxtUpdate &= "@p19"
                CmdTxtUpdate = CmdTxtUpdate & ",jczl="
                CmdTxtUpdate &= "@p20"
                CmdTxtUpdate = CmdTxtUpdate & ",zjff="
                CmdTxtUpdate &= "@p21"
                CmdTxtUpdate = CmdTxtUpdate & ",nx="
                CmdTxtUpdate &= "@p22"
                CmdTxtUpdate = CmdTxtUpdate & ",djrq="
                CmdTxtUpdate &= "@p23"
                CmdTxtUpdate = CmdTxtUpdate & ",djr="
                CmdTxtUpdate &= "@p24"
                CmdTxtUpdate &= " Where bh = @p0"
            End If

            ' CommitTrans marks that a transaction is open, so the CancelTrans path knows to roll
            ' it back. It is cleared right after Commit.
            MyTrans = MyCn.BeginTransaction
            CommitTrans = True
            ' A negative count jumps to CancelTrans and rolls back the current row. The loop does
            ' not resume after that, so later rows are not written, while rows already committed
            ' stay.
            If DevTools.ParamCommand(CmdTxtUpdate, MyTrans, CmdArgs).ExecuteNonQuery() < 0 Then GoTo CancelTrans
            MyTrans.Commit()
            CommitTrans = False
        Next
        MsgBox("کلیه اطلاعات منتقل شد")
        Exit Sub
LocalError:
        If Not CheckAdoErr(Err, CurrentOpr, False) Then
            If Not CheckVBErr(CurrentOpr) Then
                PushErr("CmdSave: Unknown Error! ", CurrentOpr)
            End If
        End If
' Reached both from the error handler and from a negative row count. It rolls back only the
' transaction still open for the current row.
CancelTrans:
        If CommitTrans Then
            MyTrans.Rollback()
            CommitTrans = False
        End If
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns ShowErrors on when the grid holds a header and exactly one data row, so a single row
    ''' is validated even without TlbErrorCheck.
    ''' </summary>
    Private Sub FlxDst_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FlxDst.BeforeRowColChange
        If FlxDst.Rows.Count = 2 Then
            FlxDst.ShowErrors = True
        End If
    End Sub
    ''' <summary>
    ''' Validates only the row under the cursor, so other rows show no error text until they are
    ''' selected. Each failing check overwrites e.ErrorText, so the message shown comes from the
    ''' last failing check. A row that fails both the bh check and the Coldjrq check shows the
    ''' Coldjrq message.
    ''' </summary>
    Private Sub FlxDst_GetRowErrorInfo(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.GetErrorInfoEventArgs) Handles FlxDst.GetRowErrorInfo
        If FlxDst.Rows.Count > 1 And e.Row > 0 And e.Row = FlxDst.CursorCell.r1 Then
            ' bh must contain firstNO from the first As_BaseDefaultNO row anywhere in its text;
            ' for example, a firstNO of 12 accepts both 1205 and 3120. The setting is read from
            ' the database again on every call.
            If (Trim(FlxDst.Item(e.Row, Colbh)) = "") Or Not (FlxDst.Item(e.Row, Colbh).ToString.Contains(SelectX("SELECT  firstNO FROM As_BaseDefaultNO", Nothing, "", True, 0, 200, False, False, 3600).Rows(0)("firstNO"))) Then e.ErrorText = "شماره پلاک صحیح وارد گردد"
            ' These lookups repeat the filters used in buildCombos, so a typed value passes only
            ' if it matches a row the drop-down would list.
            If (Trim(FlxDst.Item(e.Row, Colmc)) = "" Or DevTools.ParamSelect("SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (2,3,6) and  GoodName = @p0", Nothing, FlxDst.Item(e.Row, Colmc).ToString).Rows.Count = 0) Then e.ErrorText = "نام دارایی از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colzclb)) = "" Or DevTools.ParamSelect("SELECT  zclb FROM As_BaseZclb  Where zclb = @p0", Nothing, FlxDst.Item(e.Row, Colzclb).ToString).Rows.Count = 0) Then e.ErrorText = "طبقه دارایی از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colzjfs)) = "" Or DevTools.ParamSelect("SELECT  zjfs FROM As_BaseZjfs   Where zjfs = @p0", Nothing, FlxDst.Item(e.Row, Colzjfs).ToString).Rows.Count = 0) Then e.ErrorText = "نوع خرید از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colsybm)) = "" Or DevTools.ParamSelect("SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 and  DetailAccDesc = @p0", Nothing, FlxDst.Item(e.Row, Colsybm).ToString).Rows.Count = 0) Then e.ErrorText = "مرکز هزینه از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colsyqk)) = "" Or DevTools.ParamSelect("SELECT * FROM  As_BaseSyqk WHERE  syqk = @p0", Nothing, FlxDst.Item(e.Row, Colsyqk).ToString).Rows.Count = 0) Then e.ErrorText = "نوع مصرف از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colcfdd)) = "" Or DevTools.ParamSelect("SELECT * FROM  As_BaseCfdd WHERE  Cfdd = @p0", Nothing, FlxDst.Item(e.Row, Colcfdd).ToString).Rows.Count = 0) Then e.ErrorText = "مکان استقرار از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colbgry)) = "" Or DevTools.ParamSelect("SELECT * FROM  As_BaseBgry WHERE  bgry = @p0", Nothing, FlxDst.Item(e.Row, Colbgry).ToString).Rows.Count = 0) Then e.ErrorText = "جمعدار از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Coldw)) = "" Or DevTools.ParamSelect("SELECT * FROM  As_BaseJldw WHERE  jldw = @p0", Nothing, FlxDst.Item(e.Row, Coldw).ToString).Rows.Count = 0) Then e.ErrorText = "واحد از لیست انتخاب گردد"
            ' Colzjff must match one of three fixed method texts exactly. It is compared as text,
            ' not against a table.
            If (Trim(FlxDst.Item(e.Row, Colzjff)) = "" Or (FlxDst.Item(e.Row, Colzjff) <> "بدون استهلاک" AndAlso FlxDst.Item(e.Row, Colzjff) <> "روش خط مستقيم (خط مستقيم)" AndAlso FlxDst.Item(e.Row, Colzjff) <> "روش استهلاک نزولي")) Then e.ErrorText = "روش استهلاک از لیست انتخاب گردد"
            If (Trim(FlxDst.Item(e.Row, Colrzrq)) = "" Or DtoN(FlxDst.Item(e.Row, Colrzrq)) < 0) Then e.ErrorText = "تاريخ بهره برداري صحیح وارد گردد"
            ' Colsl and Colnx must pass IsInt and be non-zero, and Coldj must also be above 0.
            ' Colzcyz, Colljzj and Colzcjz only need to pass IsInt.
            If (Trim(FlxDst.Item(e.Row, Colsl)) = "" Or Not IsInt(FlxDst.Item(e.Row, Colsl)) Or FlxDst.Item(e.Row, Colsl) = 0) Then e.ErrorText = "مقدار صحیح وارد گردد"
            If (Trim(FlxDst.Item(e.Row, Coldj)) = "" Or Not IsInt(FlxDst.Item(e.Row, Coldj)) Or FlxDst.Item(e.Row, Coldj) <= 0) Then e.ErrorText = "قيمت واحد صحیح وارد گردد"
            If (Trim(FlxDst.Item(e.Row, Colzcyz)) = "" Or Not IsInt(FlxDst.Item(e.Row, Colzcyz))) Then e.ErrorText = "هزينه دارايي صحیح وارد گردد"
            If (Trim(FlxDst.Item(e.Row, Colljzj)) = "" Or Not IsInt(FlxDst.Item(e.Row, Colljzj))) Then e.ErrorText = "استهلاک انباشته صحیح وارد گردد"
            If (Trim(FlxDst.Item(e.Row, Colzcjz)) = "" Or Not IsInt(FlxDst.Item(e.Row, Colzcjz))) Then e.ErrorText = "قيمت تمام شده دارايي صحیح وارد گردد"
            ' Coljczl may be 0 unless Colzjff holds the third of the method texts accepted above.
            If (Trim(FlxDst.Item(e.Row, Coljczl)) = "" Or Not IsInt(FlxDst.Item(e.Row, Coljczl)) Or (FlxDst.Item(e.Row, Coljczl) = 0 AndAlso FlxDst.Item(e.Row, Colzjff) = "روش استهلاک نزولي")) Then e.ErrorText = "نرخ استهلاک صحیح وارد گردد"
            If (Trim(FlxDst.Item(e.Row, Colnx)) = "" Or Not IsInt(FlxDst.Item(e.Row, Colnx)) Or FlxDst.Item(e.Row, Colnx) = 0) Then e.ErrorText = "عمر مفيد تخميني  صحیح وارد گردد"
            If (Trim(FlxDst.Item(e.Row, Coldjrq)) = "" Or DtoN(FlxDst.Item(e.Row, Coldjrq)) < 0) Then e.ErrorText = "تاريخ ثبت صحیح وارد گردد"

        End If
    End Sub

    ''' <summary>
    ''' Lets the user turn validation display on or off. TlbImport_Click clears it before writing.
    ''' </summary>
    Private Sub TlbErrorCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbErrorCheck.CheckedChanged
        FlxDst.ShowErrors = TlbErrorCheck.Checked
    End Sub
End Class
