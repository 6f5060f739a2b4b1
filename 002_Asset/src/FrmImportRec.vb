' Imports selected inventory receipt or consumption-issue lines into the asset master table
' As_zcMain. TransferSrcGrid loads rows for a date range into the source grid FlxScr.
' TransferDestGrid copies the selected rows, packed to their visible columns, into the editable
' grid FlxDst. There the user completes each row from combo lists, and FlxDst_GetRowErrorInfo must
' pass before the cursor can leave a row. TlbImport_Click checks for duplicate tags and for
' documents that were only partly transferred, then inserts each row in its own transaction. The
' shared AssetInvImportType is set by the type combo and again by each row's usage text. It
' decides which table-function variant is loaded, which columns are editable and how issue rows
' are reshaped, while errorRow carries the last validation message between the grid events.
Option Explicit On

Imports JMPUB
Imports System.Globalization

Public Class FrmImportRec
    ''' <summary>
    ''' Column indexes into FlxDst, where column 0 holds the row number. TransferDestGrid copies by
    ''' position: the k-th visible source column after column 0 lands in destination column k. So
    ''' this order must match the visible column order of the table function's result.
    ''' </summary>
    Private Const ColRowId As Short = 0
    Private Const Colbh As Short = 1
    Private Const Colmc As Short = 2
    Private Const Colxh As Short = 3
    Private Const Colzclb As Short = 4
    Private Const Colgbbh As Short = 5
    Private Const Colxxpz As Short = 6
    Private Const Colsccj As Short = 7
    Private Const ColsccjDesc As Short = 8

    Private Const Colccrq As Short = 9
    Private Const Colzjfs As Short = 10
    Private Const Colsybm As Short = 11
    Private Const Colsyqk As Short = 12
    Private Const Colcfdd As Short = 13
    Private Const Colbgry As Short = 14
    Private Const Colrzrq As Short = 15
    Private Const Colsl As Short = 16
    Private Const Coldw As Short = 17
    Private Const Coldj As Short = 18
    Private Const Colzcyz As Short = 19
    Private Const Colljzj As Short = 20
    Private Const Colzcjz As Short = 21
    Private Const Coljczl As Short = 22
    Private Const Colzjff As Short = 23
    Private Const Colnx As Short = 24
    Private Const Coldjrq As Short = 25
    Private Const Coldjr As Short = 26
    ''' <summary>
    ''' The last six columns carry source document details. The insert writes rdno, rdnouse and
    ''' yearrdnouse as NULL when they are empty, and tempdocno as 0.
    ''' </summary>
    Private Const Coltempdocno As Short = 27
    Private Const Coldocyear As Short = 28
    Private Const Colrdno As Short = 29
    Private Const Colinvname As Short = 30
    Private Const Colrdnouse As Short = 31
    Private Const Colyearrdnouse As Short = 32
    ''' <summary>
    ''' AssetImportRec makes TransferSrcGrid pass 2 to As_fnImportFromInvRec, and AssetImportDlv
    ''' makes it pass 2; the enum value also selects the editable column set in EnaDisCols.
    ''' </summary>
    Public Enum EnumAssetInvImportType
        AssetImportRec
        AssetImportDlv
    End Enum


    ''' <summary>
    ''' Shared, so the mode outlives this form instance and is visible to every instance. Both
    ''' RCmbInvType_ChangeCommitted and FlxDst_AfterRowColChange overwrite it.
    ''' </summary>
    Public Shared AssetInvImportType As EnumAssetInvImportType
    ''' <summary>
    ''' Used only by FlxDst_ComboCloseUp to read the depreciation defaults of a chosen category.
    ''' </summary>
    Private oper As New Global.Asset.Asset.BaseClass.Operation

    ''' <summary>
    ''' Holds the text from the most recent FlxDst_GetRowErrorInfo run. A non-empty value cancels
    ''' row changes in FlxDst_BeforeRowColChange and lets nextCol step down a row.
    ''' </summary>
    Private errorRow As String
    Public Shared AssetInvRecFromDate As Integer
    Public Shared AssetInvRecToDate As Integer


    ''' <summary>
    ''' Clears both grids back to their header rows after the user confirms.
    ''' </summary>
    Private Sub TlbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbOpen.Click

        Dim SerrIdx As Integer
        Dim strErr As String
        Dim strErr2 As String

        strErr = ""
        strErr2 = ""

        ' strErr and strErr2 are never filled in this method, so the handler below always takes
        ' the generic message branch.
        Err.Clear()
        On Error GoTo LocalError
        If MsgBox(" در صورت بارگذاری مجدد کلیه اطلاعات مقصد حذف خواهند شد ایا مطمئن هستید ؟", vbYesNo, "توجه") = vbNo Then
            Exit Sub
        End If

        ' A row count of 1 keeps only the fixed header row, so every imported and edited
        ' destination row is discarded.
        FlxDst.Rows.Count = 1
        FlxScr.Rows = 1
        Exit Sub
LocalError:
        If Not SQLLib.CheckAdoErr(Err, SerrIdx, False) Then
            If Not SQLLib.CheckVBErr(SerrIdx) Then
                If Trim(strErr) <> "" Then
                    SQLLib.PushErr("Load Excell: ! ", CShort(strErr & " کد پرسنلی دارای مقادیر نا صحیح می باشد   "))
                ElseIf Trim(strErr2) <> "" Then
                    SQLLib.PushErr("Load Excell: ! ", CShort(strErr2 & " کد پرسنلی موجود نیست   "))
                Else
                    SQLLib.PushErr("Load Excell: ! ", CShort(" خطا نا مشخص فایل اکسل چک شود"))
                End If
            End If
        End If

        ' Errors queued in Pub1.PossibleErrors are written out through SQLLib.StoreArray and then
        ' reset, so a later handler does not store them again.
        If Pub1.PossibleErrors <> "" Then
            SQLLib.StoreArray(Pub1.MyCn, Pub1.PossibleErrors)
            Pub1.PossibleErrors = ""
        End If

        SQLLib.PushErr("Load Excell: !: " & "Can't Complete The Operations!", SerrIdx)
    End Sub
    ''' <summary>
    ''' Sets up the date inputs, default range, combo lists and import-type choices before any data
    ''' is loaded.
    ''' </summary>
    Private Sub FrmImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' The mask "####/##/##" accepts four digits, then two and two, which is the shape
        ' DateConvert.DtoN reads in TransferSrcGrid.
        With CType(Me.InvFromDate.Control, MaskedTextBox)
            .AllowPromptAsInput = False
            .BorderStyle = BorderStyle.FixedSingle
            .Mask = "####/##/##"
        End With
        With CType(Me.InvToDate.Control, MaskedTextBox)
            .AllowPromptAsInput = False
            .BorderStyle = BorderStyle.FixedSingle
            .Mask = "####/##/##"
        End With

        ' The range defaults to running from the start of the current fiscal year
        ' (Pub1.objYear.StartDate, converted with DateConvert.NtoD) to Pub1.curDate.
        InvFromDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
        InvToDate.Text = Pub1.curDate

        buildCombos()
        ' The first item's text must match the literal tested in RCmbInvType_ChangeCommitted; any
        ' other selection switches the form to issue mode.
        RCmbInvType.Items.Add("رسید خرید")
        RCmbInvType.Items.Add("حواله مصرف")

        ' Equal minimum and maximum sizes pin every destination row at 30 pixels.
        FlxDst.Rows.MaxSize = 30
        FlxDst.Rows.MinSize = 30
    End Sub

    ''' <summary>
    ''' Sets per-column edit permission for the given mode. The two sets differ only in sccj, ccrq,
    ''' cfdd, dj, zcyz and zcjz, which are editable in issue mode and locked in receipt mode.
    ''' nextCol relies on these flags to choose where Enter moves.
    ''' </summary>
    Public Sub EnaDisCols(_Type As EnumAssetInvImportType)

        If _Type = EnumAssetInvImportType.AssetImportRec Then
            FlxDst.Cols(Colbh).AllowEditing = False
            FlxDst.Cols(Colmc).AllowEditing = False
            FlxDst.Cols(Colxh).AllowEditing = True
            FlxDst.Cols(Colzclb).AllowEditing = True
            FlxDst.Cols(Colgbbh).AllowEditing = False
            FlxDst.Cols(Colxxpz).AllowEditing = True
            FlxDst.Cols(Colsccj).AllowEditing = False
            FlxDst.Cols(ColsccjDesc).AllowEditing = False
            FlxDst.Cols(Colccrq).AllowEditing = False
            FlxDst.Cols(Colzjfs).AllowEditing = True
            FlxDst.Cols(Colsybm).AllowEditing = False
            FlxDst.Cols(Colsyqk).AllowEditing = False
            FlxDst.Cols(Colcfdd).AllowEditing = False
            FlxDst.Cols(Colbgry).AllowEditing = True
            FlxDst.Cols(Colrzrq).AllowEditing = False
            FlxDst.Cols(Colsl).AllowEditing = False
            FlxDst.Cols(Coldw).AllowEditing = False
            FlxDst.Cols(Coldj).AllowEditing = False
            FlxDst.Cols(Colzcyz).AllowEditing = False
            FlxDst.Cols(Colljzj).AllowEditing = True
            FlxDst.Cols(Colzcjz).AllowEditing = False
            FlxDst.Cols(Coljczl).AllowEditing = True
            FlxDst.Cols(Colzjff).AllowEditing = True
            FlxDst.Cols(Colnx).AllowEditing = True
            FlxDst.Cols(Coldjrq).AllowEditing = False
            FlxDst.Cols(Coldjr).AllowEditing = False
            FlxDst.Cols(Coltempdocno).AllowEditing = True
            FlxDst.Cols(Coldocyear).AllowEditing = True
            FlxDst.Cols(Colrdno).AllowEditing = False
            FlxDst.Cols(Colinvname).AllowEditing = False
            FlxDst.Cols(Colrdnouse).AllowEditing = False
        Else
            FlxDst.Cols(Colbh).AllowEditing = False
            FlxDst.Cols(Colmc).AllowEditing = False
            FlxDst.Cols(Colxh).AllowEditing = True
            FlxDst.Cols(Colzclb).AllowEditing = True
            FlxDst.Cols(Colgbbh).AllowEditing = False
            FlxDst.Cols(Colxxpz).AllowEditing = True
            FlxDst.Cols(Colsccj).AllowEditing = True
            FlxDst.Cols(ColsccjDesc).AllowEditing = False
            FlxDst.Cols(Colccrq).AllowEditing = True
            FlxDst.Cols(Colzjfs).AllowEditing = True
            FlxDst.Cols(Colsybm).AllowEditing = False
            FlxDst.Cols(Colsyqk).AllowEditing = False
            FlxDst.Cols(Colcfdd).AllowEditing = True
            FlxDst.Cols(Colbgry).AllowEditing = True
            FlxDst.Cols(Colrzrq).AllowEditing = False
            FlxDst.Cols(Colsl).AllowEditing = False
            FlxDst.Cols(Coldw).AllowEditing = False
            FlxDst.Cols(Coldj).AllowEditing = True
            FlxDst.Cols(Colzcyz).AllowEditing = True
            FlxDst.Cols(Colljzj).AllowEditing = True
            FlxDst.Cols(Colzcjz).AllowEditing = True
            FlxDst.Cols(Coljczl).AllowEditing = True
            FlxDst.Cols(Colzjff).AllowEditing = True
            FlxDst.Cols(Colnx).AllowEditing = True
            FlxDst.Cols(Coldjrq).AllowEditing = False
            FlxDst.Cols(Coldjr).AllowEditing = False
            FlxDst.Cols(Coltempdocno).AllowEditing = True
            FlxDst.Cols(Coldocyear).AllowEditing = True
            FlxDst.Cols(Colrdno).AllowEditing = False
            FlxDst.Cols(Colinvname).AllowEditing = False
            FlxDst.Cols(Colrdnouse).AllowEditing = False

        End If

    End Sub
    ''' <summary>
    ''' Fills the drop-down lists of seven destination columns from lookup tables. Each item is
    ''' appended after a "|" separator, so an empty table leaves an empty list.
    ''' </summary>
    Public Sub buildCombos()
        Dim tmpString As String
        Dim tbl As DataTable
        Dim qstr As String
        'BuildZclbCombo
        tmpString = ""
        qstr = " Select * from As_BaseZclb"
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)

        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("zclb")
            Next
        End If
        FlxDst.Cols(Colzclb).ComboList = tmpString
        'Build Zjfs Combo
        tmpString = ""
        qstr = " Select * from As_BaseZjfs"
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("zjfs")
            Next
        End If
        FlxDst.Cols(Colzjfs).ComboList = tmpString
        'Build Sybm Combo
        tmpString = ""
        ' The user-department list is taken from detail accounts whose class type is 4.
        qstr = " SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 "
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("sybm")
            Next
        End If
        FlxDst.Cols(Colsybm).ComboList = tmpString
        'Build Syqk Combo
        tmpString = ""
        qstr = " SELECT * from As_BaseSyqk "
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("Syqk")
            Next
        End If
        FlxDst.Cols(Colsyqk).ComboList = tmpString

        'Build Cfdd Combo
        tmpString = ""
        qstr = " SELECT * from As_BaseCfdd "
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("Cfdd")
            Next
        End If
        FlxDst.Cols(Colcfdd).ComboList = tmpString

        'Build Businses Department Combo
        tmpString = ""
        qstr = " SELECT * from As_BaseBgry "
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("Bgry")
            Next
        End If
        FlxDst.Cols(Colbgry).ComboList = tmpString

        'Build jldw Combo
        tmpString = ""
        qstr = " SELECT * from As_BaseJldw "
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("jldw")
            Next
        End If
        FlxDst.Cols(Coldw).ComboList = tmpString

        'Build zcmc Combo
        tmpString = ""
        ' Asset names are limited to goods in category classes 2, 3 and 6, sorted by name.
        ' FlxDst_GetRowErrorInfo repeats this filter to validate the name, so the two queries must
        ' change together.
        qstr = " SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (2,3,6) order by G.GoodName"
        tbl = SQLLib.SelectX(qstr, Nothing, "", True, 0, 200, False, False, 3600)
        If tbl.Rows.Count > 0 Then
            For Each xrow As DataRow In tbl.Rows
                tmpString &= "|" & xrow("zcmc")
            Next
        End If
        FlxDst.Cols(Colmc).ComboList = tmpString

    End Sub

    ''' <summary>
    ''' Moves the selected source rows into FlxDst. A row whose first packed value already appears
    ''' in destination column 1 is updated; any other row is appended.
    ''' </summary>
    Public Sub TransferDestGrid()
        Dim SerrIdx As Integer
        Dim strErr As String
        Dim SCol As Integer
        Dim i As Integer
        Dim x As Integer
        Dim ColDst As Integer

        Dim flxtmp As C1.Win.C1FlexGrid.C1FlexGrid
        strErr = ""
        SCol = 0

        Err.Clear()
        On Error GoTo LocalError

        ' Counts the visible source columns, including column 0, and requires the count to equal
        ' FlxDst's column count. Hiding a column with Ctrl+D therefore changes whether the
        ' transfer is allowed.
        For i = 0 To FlxScr.Cols - 1
            If FlxScr.ColumnCollection(i).IsVisible Then SCol = SCol + 1
        Next

        If SCol <> FlxDst.Cols.Count Then
            MessageBox.Show("تعداد ستون های مبدا و مقصد نمی خواند!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        FlxDst.Redraw = False

        ' A scratch grid with no fixed rows or columns. It holds one row per selected source row,
        ' packed to SCol - 1 columns taken from the visible source columns after column 0.
        flxtmp = New C1.Win.C1FlexGrid.C1FlexGrid

        flxtmp.Cols.Fixed = 0
        flxtmp.Rows.Fixed = 0
        flxtmp.Rows.Count = 0

        flxtmp.Cols.Count = SCol - 1


        ' For example, with source columns 1 to 5 and column 3 hidden, the values from columns 1,
        ' 2, 4 and 5 go to scratch columns 0 to 3.
        For RowScr As Integer = 0 To FlxScr.Rows - 1
            If FlxScr.get_IsSelected(RowScr) Then
                flxtmp.Rows.Add()
                ColDst = 0
                For ColScr As Integer = 1 To FlxScr.Cols - 1
                    If FlxScr.ColumnCollection(ColScr).IsVisible Then
                        flxtmp(flxtmp.Rows.Count - 1, ColDst) = FlxScr(RowScr, ColScr)
                        ColDst += 1
                    End If
                Next
            End If
        Next


        For i = 0 To flxtmp.Rows.Count - 1
            ' Looks up the first packed value in destination column 1, starting at row 1. A
            ' positive hit means the row was transferred before, and its columns 1 and up are
            ' overwritten in place.
            x = FlxDst.FindRow(flxtmp(i, 0), 1, 1, True)

            If x > 0 Then
                For J As Integer = 0 To flxtmp.Cols.Count - 1
                    FlxDst(x, J + 1) = flxtmp(i, J)
                Next
            Else
                ' New rows get a provisional number in column 0 and default registration date and
                ' user. insertRowNumberOLflx rewrites all three afterwards.
                FlxDst.Rows.Add()
                FlxDst(FlxDst.Rows.Count - 1, 0) = FlxDst.Rows.Count - 1

                FlxDst(FlxDst.Rows.Count - 1, Coldjrq) = Pub1.curDate
                FlxDst(FlxDst.Rows.Count - 1, Coldjr) = Pub1.MyUserName


                For J As Integer = 0 To flxtmp.Cols.Count - 1
                    FlxDst(FlxDst.Rows.Count - 1, J + 1) = flxtmp(i, J)
                    ' In issue mode the packed index J is compared with column constants after
                    ' each copy. Because later copies write to J + 1, the final row ends up with
                    ' rzrq taken from packed column 8, sybm taken from packed column 6, and sccj,
                    ' sccjDesc and ccrq empty.
                    If AssetInvImportType = EnumAssetInvImportType.AssetImportDlv Then

                        Select Case J
                            Case Colrzrq
                                FlxDst(FlxDst.Rows.Count - 1, Colrzrq) = flxtmp(i, ColsccjDesc)
                            Case Colsccj
                                FlxDst(FlxDst.Rows.Count - 1, Colsccj) = ""
                            Case ColsccjDesc
                                FlxDst(FlxDst.Rows.Count - 1, ColsccjDesc) = ""
                            Case Colcfdd
                                FlxDst(FlxDst.Rows.Count - 1, ColsccjDesc) = ""
                            Case Colccrq
                                FlxDst(FlxDst.Rows.Count - 1, Colccrq) = ""
                            Case Colsybm
                                FlxDst(FlxDst.Rows.Count - 1, Colsybm) = flxtmp(i, Colxxpz)
                        End Select
                    End If
                Next
            End If

        Next

        FlxDst.Redraw = True
        ' Renumbering also colours zero-value rows pink and restamps the registration date and
        ' user on every row.
        insertRowNumberOLflx(FlxDst)
        flxtmp.Dispose()
        FlxDst.RowSel = 1

        Exit Sub

' Errors raised here go through the shared SQLLib checks before the cursor is reset.
LocalError:
        If Not SQLLib.CheckAdoErr(Err, SerrIdx, False) Then
            If Not SQLLib.CheckVBErr(SerrIdx) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", SerrIdx)
            End If
        End If

        DevTools.QueryErrors(False)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Ctrl+D hides the current source column, so it is left out of the next transfer. Ctrl+A
    ''' selects the block from row 1, column 1 to the last cell.
    ''' </summary>
    Private Sub FlxScr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlxScr.KeyDown
        If e.KeyCode = Keys.D AndAlso e.Modifiers = Keys.Control Then
            FlxScr.ColumnCollection.Item(FlxScr.Col).Visible = False

        ElseIf (e.KeyCode = Keys.A AndAlso e.Modifiers = Keys.Control) Then
            Dim r1 As Integer = 1
            Dim c1 As Integer = 1
            Dim r2 As Integer = FlxScr.Rows - 1
            Dim c2 As Integer = FlxScr.Cols - 1
            FlxScr.Select(r1, c1, r2, c2, True)
        End If

    End Sub
    ''' <summary>
    ''' The validate button only performs the transfer; validation of each row happens as the cursor
    ''' moves in FlxDst.
    ''' </summary>
    Private Sub TlbValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbValid.Click
        TransferDestGrid()
    End Sub

    ''' <summary>
    ''' Writes every destination row to As_zcMain. Each row is checked and committed on its own, so
    ''' rows inserted before a failure remain stored.
    ''' </summary>
    Private Sub TlbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbImport.Click
        Dim i As Integer
        Dim strRetWarn As String
        Dim HasErr As Boolean
        Dim SerrIdx As Integer
        Dim l As Integer
        Dim SqlTrans As SqlClient.SqlTransaction
        HasErr = False

        ' In receipt mode a confirmation about the pink zero-value rows comes first, and answering
        ' No cancels before any check runs.
        If AssetInvImportType = EnumAssetInvImportType.AssetImportRec Then
            If MsgBox(" کاربر محترم ردیفهای صورتی در اطلاعات مقصد اموالی هستند که هنوز برای آنها فاکتور خرید ثبت نشده و فقط جهت آگاهی نمایش داده شده اند و اطلاعات اموال فوق ثبت نخواهند شد. ثبت و پلاک گذاری این اموال فقط در صورت ثبت فاکتور خرید  امکان پذبر خواهد بود آیا ثبت برای بقیه انجام شود ؟", vbYesNo, "توجه") = vbNo Then
                Exit Sub
            End If
        End If

        ' Unchecking fires TlbErrorCheck_CheckedChanged, which turns off the grid's error display
        ' during the import.
        TlbErrorCheck.Checked = False

        On Error GoTo LocalError

        ' Any duplicate tag or partly transferred document makes validatationData return text. The
        ' message then has only an OK button, and the method exits without inserting anything.
        strRetWarn = validatationData()

        If strRetWarn <> "" Then
            MsgBox("ردیف های " & strRetWarn & " از اطلاعات مقصد دارای یک رسیدانبار از اطلاعات مبدا می باشند لطفا برای پلاک گذاری تمامی کالاهای یک رسید یا حواله انبار را از مبدا انتخاب فرمایید ایا برای بقیه ادامه می دهید ؟", MsgBoxStyle.OkOnly, "توجه")
            Exit Sub
        End If

        For i = 1 To FlxDst.Rows.Count - 1

            Dim AdoCh As DataTable
            ' Only an existing tag equal to this one counts as a duplicate.
            Dim xstrSQL = "select * from As_zcMain where bh = '" & SqlText(FlxDst(i, 1)) & "'"

            ' A match here stops the loop with a message; rows committed in earlier iterations
            ' stay in the table.
            AdoCh = SQLLib.SelectX(xstrSQL, Nothing, "", True, 0, 200, False, False, 3600)
            Dim tmpSQLString As String
            Dim strSQLValue As String
            Dim StrInsertSQL As String
            tmpSQLString = ""
            strSQLValue = ""
            StrInsertSQL = ""

            ' Rows with zero value (pink, no purchase invoice yet) whose usage text contains
            ' "انبار" are skipped without an insert.
            If Val(FlxDst(i, Colzcyz)) = 0 And FlxDst(i, Colsyqk).ToString.Contains("انبار") Then
                Continue For
            End If


            If AdoCh.Rows.Count = 0 Then

                ' The 32 column names must line up one-for-one with the values built below.
                tmpSQLString = "INSERT INTO dbo.As_zcMain ( bh ,mc ,xh ,zclb ,gbbh ,xxpz ,sccj ,sccjDesc,ccrq ,zjfs ,sybm ,syqk ,cfdd ,bgry ,rzrq ,sl ,dw ,dj ,zcyz ,ljzj ,zcjz ,jczl ,zjff ,nx ,djrq ,djr,tempdocno,docyear,rdno,invname,rdnouse,yearrdnouse )"

                ' Text values pass through SqlText and are quoted, numbers pass through SqlNumber
                ' unquoted, and dates are written unquoted as the number from DateConvert.DtoN.
                strSQLValue = "Values('" & SqlText(Trim(FlxDst(i, Colbh).ToString)) & "','" & SqlText(FlxDst(i, Colmc).ToString) & "','" & SqlText(FlxDst(i, Colxh).ToString) & "','" & SqlText(FlxDst(i, Colzclb).ToString) & "','"
                strSQLValue = strSQLValue & SqlText(FlxDst(i, Colgbbh)) & "','" & SqlText(FlxDst(i, Colxxpz).ToString) & "','" & SqlText(FlxDst(i, Colsccj).ToString) & "','" & SqlText(FlxDst(i, ColsccjDesc).ToString) & "',"
                ' An empty ccrq cell is turned into an empty string before conversion, so a null
                ' value reaches DtoN as text.
                strSQLValue = strSQLValue & DateConvert.DtoN(IIf(IsNothing(FlxDst(i, Colccrq)), "", FlxDst(i, Colccrq)).ToString) & ",'"
                strSQLValue = strSQLValue & SqlText(FlxDst(i, Colzjfs)) & "','" & SqlText(FlxDst(i, Colsybm).ToString) & "','" & SqlText(FlxDst(i, Colsyqk).ToString) & "','" & SqlText(FlxDst(i, Colcfdd).ToString) & "','"
                strSQLValue = strSQLValue & SqlText(FlxDst(i, Colbgry)) & "',"
                strSQLValue = strSQLValue & DateConvert.DtoN(FlxDst(i, Colrzrq).ToString) & "," & SqlNumber(FlxDst(i, Colsl)) & ",'" & SqlText(FlxDst(i, Coldw).ToString) & "',"
                strSQLValue = strSQLValue & SqlNumber(FlxDst(i, Coldj)) & "," & SqlNumber(FlxDst(i, Colzcyz)) & "," & SqlNumber(FlxDst(i, Colljzj)) & "," & SqlNumber(FlxDst(i, Colzcjz)) & ","
                strSQLValue = strSQLValue & SqlNumber(FlxDst(i, Coljczl)) & ",'" & SqlText(FlxDst(i, Colzjff).ToString) & "'," & SqlNumber(FlxDst(i, Colnx)) & "," & DateConvert.DtoN(FlxDst(i, Coldjrq).ToString) & ",'"
                ' NullCheck supplies the default shown when a cell is empty: an empty tempdocno
                ' becomes 0, and an empty rdno, rdnouse or yearrdnouse becomes NULL.
                strSQLValue = strSQLValue & SqlText(FlxDst(i, Coldjr)) & "'," & If(JMPUB.Tools.NullCheck(FlxDst(i, Coltempdocno), "") <> "", SqlNumber(FlxDst(i, Coltempdocno)), "0") & ",'"
                strSQLValue = strSQLValue & SqlText(FlxDst(i, Coldocyear)) & "'," & If(JMPUB.Tools.NullCheck(FlxDst(i, Colrdno), -1) = -1, "NULL", SqlNumber(FlxDst(i, Colrdno))) & ",'"
                strSQLValue = strSQLValue & SqlText(FlxDst(i, Colinvname)) & "'," & If(JMPUB.Tools.NullCheck(FlxDst(i, Colrdnouse), -1) = -1, "NULL", SqlNumber(FlxDst(i, Colrdnouse))) & ""
                strSQLValue = strSQLValue & "," & IIf(JMPUB.Tools.NullCheck(FlxDst(i, Colyearrdnouse), -1) = -1, "NULL", "'" + SqlText(FlxDst(i, Colyearrdnouse)) + "'").ToString & ")"


                StrInsertSQL = strSQLValue

                tmpSQLString = tmpSQLString & StrInsertSQL

            Else
                MsgBox("پلاک اموال تکراری کاربر محترم لطفا مورد را به مدیر سیستم اطلاع دهید")
                Exit Sub

            End If

            ' HasErr stays True from here until the commit, so any raised error or a negative
            ' ExecuteX result rolls back this row at LocalExit.
            SqlTrans = Pub1.MyCn.BeginTransaction
            HasErr = True

            l = SQLLib.ExecuteX(tmpSQLString, False, 200, False, True, CShort(SerrIdx + 1), SqlTrans)

            ' A negative count from ExecuteX skips the commit and goes to the rollback at
            ' LocalExit.
            If l < 0 Then GoTo LocalExit
            SqlTrans.Commit()
            HasErr = False
        Next


        ' After all rows are written, the destination is emptied and the source reloaded, so rows
        ' already imported can be seen against the current source data.
        FlxDst.Rows.Count = 1
        TransferSrcGrid()
        MsgBox("پلاک گذاری ومعرفی اموال انتخابی به اتمام رسیدبرای مشاهده پلاک های تبت شده به فرم اصلی مراجعه کنید")
        Exit Sub

LocalError:
        If Not SQLLib.CheckAdoErr(Err, SerrIdx, False) Then
            If Not SQLLib.CheckVBErr(SerrIdx) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", SerrIdx)
            End If
        End If
' Reached both from the error handler and from a failed execute. Only an open transaction is
' rolled back.
LocalExit:
        If HasErr Then
            SqlTrans.Rollback()
            HasErr = False
        End If
        DevTools.QueryErrors(False)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Issue mode only. An sccj edit loads the account description for that numeric code, which
    ''' needs a matching row. A dj edit sets zcyz to dj × sl, for example 1500 × 2 = 3000.
    ''' </summary>
    Private Sub FlxDst_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxDst.AfterEdit
        If AssetInvImportType = EnumAssetInvImportType.AssetImportDlv Then

            Select Case e.Col

                Case Colsccj
                    If FlxDst(e.Row, e.Col) <> "" Then FlxDst(e.Row, ColsccjDesc) = SQLLib.SelectX("SELECT DetailAccDesc FROM dbo.A_DetailAccIdent WHERE DetailAccCode = " & Val(FlxDst(e.Row, e.Col)), Nothing, "", True, 0, 200, False, False, 3600).Rows(0).Item(0)
                Case Coldj
                    If FlxDst(e.Row, e.Col) <> "" Then FlxDst(e.Row, Colzcyz) = FlxDst(e.Row, Coldj) * FlxDst(e.Row, Colsl)
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Leaving a zcyz or ljzj cell sets zcjz to zcyz − ljzj, for example 3000 − 500 = 2500. The new
    ''' row's usage text then sets the shared mode: text containing "انبار" gives receipt mode,
    ''' other text gives issue mode, and an empty cell keeps the previous mode. The column
    ''' permissions are reapplied afterwards.
    ''' </summary>
    Private Sub FlxDst_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FlxDst.AfterRowColChange
        If e.OldRange.IsValid Or e.NewRange.IsValid Then
            If e.OldRange.c1 = Colzcyz Or e.OldRange.c1 = Colljzj Then

                FlxDst(e.OldRange.r1, Colzcjz) = FlxDst(e.OldRange.r1, Colzcyz) - FlxDst(e.OldRange.r1, Colljzj)
            End If
        End If
        If FlxDst.Rows.Count > 1 Then
            If FlxDst.GetDataDisplay(e.NewRange.r1, Colsyqk) <> "" Then
                If FlxDst(e.NewRange.r1, Colsyqk).ToString.Contains("انبار") Then
                    AssetInvImportType = EnumAssetInvImportType.AssetImportRec
                Else
                    AssetInvImportType = EnumAssetInvImportType.AssetImportDlv
                End If

            End If

            EnaDisCols(AssetInvImportType)

        End If
    End Sub

    ''' <summary>
    ''' When the row changes, the row being left is validated by calling FlxDst_GetRowErrorInfo
    ''' directly. A non-empty errorRow cancels the move and locks editing on the target row.
    ''' </summary>
    Private Sub FlxDst_BeforeRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FlxDst.BeforeRowColChange

        If FlxDst.Rows.Count >= 2 Then
            FlxDst.ShowErrors = True
        End If

        If e.OldRange.r1 <> e.NewRange.r1 AndAlso e.NewRange.IsValid AndAlso e.OldRange.IsValid Then

            Call FlxDst_GetRowErrorInfo(sender, New C1.Win.C1FlexGrid.GetErrorInfoEventArgs(e.OldRange.r1, e.OldRange.c1))

            If errorRow <> "" Then

                e.Cancel = True
                FlxDst.Rows(e.NewRange.r1).AllowEditing = False
            Else
                FlxDst.Rows(e.NewRange.r1).AllowEditing = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' After a category is picked, its first matching record supplies defaults for the depreciation
    ''' method, useful life and rate. The method falls back to a fixed text and the other two fall
    ''' back to "0".
    ''' </summary>
    Private Sub FlxDst_ComboCloseUp(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxDst.ComboCloseUp
        If e.Col = Colzclb Then
            With oper
                Dim tmpDs As DataSet
                Dim _zclb As String
                _zclb = FlxDst.ComboBoxEditor.SelectedItem
                tmpDs = .GetDataSetBaseZclb(_zclb)
                Dim xrow As DataRow
                If tmpDs.Tables(0).Rows.Count > 0 Then
                    xrow = tmpDs.Tables(0).Rows(0)
                    FlxDst(e.Row, Colzjff) = Tools.NullCheck(xrow.Item("zjff").ToString(), "بدون استهلاک")
                    FlxDst(e.Row, Colnx) = Tools.NullCheck(xrow.Item("nx"), "0").ToString
                    FlxDst(e.Row, Coljczl) = Tools.NullCheck(xrow.Item("jczl"), "0").ToString

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Validates only the row under the cursor. The checks run in a fixed order and stop at the
    ''' first failure, whose text goes into e.ErrorText. Every path ends at SetErrorRow, so errorRow
    ''' mirrors the result; for other rows it receives whatever ErrorText the event arrived with.
    ''' </summary>
    Private Sub FlxDst_GetRowErrorInfo(sender As Object, e As C1.Win.C1FlexGrid.GetErrorInfoEventArgs) Handles FlxDst.GetRowErrorInfo

        With FlxDst

            Dim zcmcEmpty As Boolean
            Dim zclbEmpty As Boolean
            Dim zjfsEmpty As Boolean
            Dim syqkEmpty As Boolean
            Dim bgryEmpty As Boolean
            Dim jldwEmpty As Boolean
            Dim slEmpty As Boolean
            Dim jczlEmpty As Boolean


            Dim zjffEmpty As Boolean
            Dim DjrqEmpty As Boolean
            Dim nxEmpty As Boolean
            Dim bhEmpty As Boolean


            If .Rows.Count > 1 And e.Row > 0 And e.Row = .CursorCell.r1 Then

                ' The tag must be non-empty and contain the firstNO value from the first row of
                ' As_BaseDefaultNO. The check is Contains, so the value may appear anywhere in the
                ' tag.
                bhEmpty = Trim(.Item(e.Row, Colbh)) = ""

                Dim ptrn As String = (.Item(e.Row, Colbh)).ToString
                Dim xadoCheck As DataTable = SQLLib.SelectX("SELECT  firstNO FROM As_BaseDefaultNO", Nothing, "", True, 0, 200, False, False, 3600)
                If bhEmpty Or Not ptrn.Contains(xadoCheck.Rows(0).Item("firstNO")) Then
                    e.ErrorText = "شماره پلاک صحیح وارد گردد"
                    GoTo SetErrorRow
                End If


                ' The asset name must exist among goods that pass the same category-class filter
                ' that buildCombos uses.
                zcmcEmpty = Trim(.Item(e.Row, Colmc)) = ""
                Dim xadoCheck2 As DataTable = SQLLib.SelectX("SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (2,3,6) and  GoodName ='" + SqlText(.Item(e.Row, Colmc)) + "'", Nothing, "", True, 0, 200, False, False, 3600)
                If zcmcEmpty Or xadoCheck2.Rows.Count = 0 Then
                    e.ErrorText = "نام دارایی از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                ' Category, purchase type, usage, keeper and unit must each be non-empty and exist
                ' in their own lookup table.
                zclbEmpty = Trim(.Item(e.Row, Colzclb)) = ""
                xadoCheck = SQLLib.SelectX("SELECT  zclb FROM As_BaseZclb  Where zclb ='" + SqlText(.Item(e.Row, Colzclb)) + "'", Nothing, "", True, 0, 200, False, False, 3600)
                If zclbEmpty Or xadoCheck.Rows.Count = 0 Then
                    e.ErrorText = "طبقه دارایی از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                ' The company code is optional, but when it is filled it must be an integer.
                If Trim(.Item(e.Row, Colsccj)) <> "" Then
                    If Not Tools.IsInt(.Item(e.Row, Colsccj)) Then
                        e.ErrorText = "کد شرکت صحیح وارد گردد"
                        GoTo SetErrorRow
                    End If
                End If

                zjfsEmpty = Trim(.Item(e.Row, Colzjfs)) = ""
                xadoCheck = SQLLib.SelectX("SELECT  zjfs FROM As_BaseZjfs   Where zjfs ='" + SqlText(.Item(e.Row, Colzjfs)) + "'", Nothing, "", True, 0, 200, False, False, 3600)
                If zjfsEmpty Or xadoCheck.Rows.Count = 0 Then
                    e.ErrorText = "نوع خرید از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                syqkEmpty = Trim(.Item(e.Row, Colsyqk)) = ""
                xadoCheck = SQLLib.SelectX("SELECT * FROM  As_BaseSyqk WHERE  syqk ='" + SqlText(.Item(e.Row, Colsyqk)) + "'", Nothing, "", True, 0, 200, False, False, 3600)
                If syqkEmpty Or xadoCheck.Rows.Count = 0 Then
                    e.ErrorText = "نوع مصرف از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                bgryEmpty = Trim(.Item(e.Row, Colbgry)) = ""
                xadoCheck = SQLLib.SelectX("SELECT * FROM  As_BaseBgry WHERE  bgry ='" + SqlText(.Item(e.Row, Colbgry)) + "'", Nothing, "", True, 0, 200, False, False, 3600)
                If bgryEmpty Or xadoCheck.Rows.Count = 0 Then
                    e.ErrorText = "جمعدار از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                jldwEmpty = Trim(.Item(e.Row, Coldw)) = ""
                xadoCheck = SQLLib.SelectX("SELECT * FROM  As_BaseJldw WHERE  jldw ='" + SqlText(.Item(e.Row, Coldw)) + "'", Nothing, "", True, 0, 200, False, False, 3600)
                If jldwEmpty Or xadoCheck.Rows.Count = 0 Then
                    e.ErrorText = "واحد از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                ' Fails when the method is empty or equals the same fallback text that
                ' FlxDst_ComboCloseUp writes. The two inequality tests are then always true.
                zjffEmpty = Trim(.Item(e.Row, Colzjff)) = "" Or (.Item(e.Row, Colzjff) = "بدون استهلاک" AndAlso .Item(e.Row, Colzjff) <> "روش خط مستقيم (خط مستقيم)" AndAlso .Item(e.Row, Colzjff) <> "روش استهلاک نزولي")
                If zjffEmpty Then
                    e.ErrorText = "روش استهلاک از لیست انتخاب گردد"
                    GoTo SetErrorRow
                End If

                ' The quantity must be a non-zero integer.
                slEmpty = Trim(.Item(e.Row, Colsl)) = "" Or Not Tools.IsInt(.Item(e.Row, Colsl)) Or .Item(e.Row, Colsl) = 0
                If slEmpty Then
                    e.ErrorText = "مقدار صحیح وارد گردد"
                    GoTo SetErrorRow
                End If

                ' The rate must be an integer. A zero rate is rejected only for the
                ' declining-balance method literal.
                jczlEmpty = Trim(.Item(e.Row, Coljczl)) = "" Or Not Tools.IsInt(.Item(e.Row, Coljczl)) Or (Val(.Item(e.Row, Coljczl)) = 0 AndAlso .Item(e.Row, Colzjff) = "روش استهلاک نزولي")
                If jczlEmpty Then
                    e.ErrorText = "نرخ استهلاک صحیح وارد گردد"
                    GoTo SetErrorRow
                End If

                ' The useful life must be a non-zero integer.
                nxEmpty = Trim(.Item(e.Row, Colnx)) = "" Or Not Tools.IsInt(.Item(e.Row, Colnx)) Or Val(.Item(e.Row, Colnx)) = 0
                If nxEmpty Then
                    e.ErrorText = "عمر مفيد تخميني  صحیح وارد گردد"
                    GoTo SetErrorRow
                End If

                ' The registration date must be non-empty and convert to a non-negative number.
                DjrqEmpty = Trim(.Item(e.Row, Coldjrq)) = "" Or DateConvert.DtoN(.Item(e.Row, Coldjrq)) < 0
                If DjrqEmpty Then
                    e.ErrorText = "تاريخ ثبت صحیح وارد گردد"
                    GoTo SetErrorRow
                End If

                If Val(.Item(e.Row, Coljczl) <> 0 AndAlso .Item(e.Row, Colzjff) = "روش خط مستقيم (خط مستقيم)") <> 0 Then
                    e.ErrorText = "نرخ استهلاک در روش مستقیم صفر وارد گردد"
                    GoTo SetErrorRow
                End If

                ' All checks passed, so the error marks are cleared and errorRow becomes empty.
                _errorProvider.Clear()
                e.ErrorText = ""

            End If

        End With
SetErrorRow:
        errorRow = e.ErrorText

    End Sub

    ''' <summary>
    ''' Shows or hides the grid's error glyphs to match the toolbar toggle.
    ''' </summary>
    Private Sub TlbErrorCheck_CheckedChanged(sender As Object, e As EventArgs) Handles TlbErrorCheck.CheckedChanged
        FlxDst.ShowErrors = TlbErrorCheck.Checked
    End Sub

    ''' <summary>
    ''' Loading the source requires an import type, because the chosen type picks the table-function
    ''' variant.
    ''' </summary>
    Private Sub TlbInvImport_Click(sender As Object, e As EventArgs) Handles TlbInvImport.Click


        If Trim(RCmbInvType.Text) = "" Then
            MsgBox("ابتدا نوع دریافت مشخص گردد", MsgBoxStyle.Critical, "توجه")
            Exit Sub
        End If

        TransferSrcGrid()

    End Sub
    ''' <summary>
    ''' Returns the row number i as text when a source row with the same gbbh and document number
    ''' has a tag missing from FlxDst's tag column, and an empty string otherwise. The document
    ''' number is rdno for rows whose usage mentions "انبار" and rdnouse for all others. Column
    ''' constants are used on both grids, so FlxScr must share FlxDst's layout.
    ''' </summary>
    Public Function ValidateDest(ByVal i As Integer) As String
        Dim a As String
        a = ""
        If FlxDst(i, Colsyqk).ToString.Contains("انبار") Then
            With FlxDst
                For _RowScr As Integer = 1 To FlxScr.Rows - 1
                    If FlxDst(i, Colgbbh) = FlxScr(_RowScr, Colgbbh) And FlxDst(i, Colrdno) = FlxScr(_RowScr, Colrdno) Then
                        If .FindRow(FlxScr(_RowScr, Colbh), 0, Colbh, False) < 0 Then
                            a = i.ToString
                        End If
                    End If

                Next
            End With
        Else
            With FlxDst
                For _RowScr As Integer = 1 To FlxScr.Rows - 1
                    If FlxDst(i, Colgbbh) = FlxScr(_RowScr, Colgbbh) And FlxDst(i, Colrdnouse) = FlxScr(_RowScr, Colrdnouse) Then
                        If .FindRow(FlxScr(_RowScr, Colbh), 0, Colbh, False) < 0 Then
                            a = i.ToString
                        End If
                    End If
                Next
            End With

        End If
        Return a
    End Function
    ''' <summary>
    ''' Builds the blocking message for TlbImport_Click. A duplicate tag replaces the text gathered
    ''' so far with a fixed message, and each failing row number is appended after a comma. For
    ''' example, rows 2 and 5 failing gives ",2,5".
    ''' </summary>
    Public Function validatationData() As String
        Dim _error As String
        _error = ""
        Dim xcheck As String
        For _Row As Integer = 1 To FlxDst.Rows.Count - 1

            Dim xstrSQL = "select * from As_zcMain where bh = '" & SqlText(FlxDst(_Row, Colbh)) & "'"
            Dim xAdoDt = SQLLib.SelectX(xstrSQL, Nothing, "", True, 0, 200, False, False, 3600)
            If xAdoDt.Rows.Count <> 0 Then
                _error = "خطا پلاک تکراری"
            End If
            xcheck = Trim(ValidateDest(_Row))
            If xcheck <> "" Then
                _error &= "," & xcheck
            End If

        Next
        Return _error
    End Function

    ''' <summary>
    ''' Writes consecutive numbers into column 0 of the non-hidden rows of the classic source grid.
    ''' The Short counter overflows past 32767 rows.
    ''' </summary>
    Public Sub insertRowNumberOLE(ByRef VSFlex As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        Dim iRow As Short
        Dim nR As Short

        nR = 1
        For iRow = 0 To VSFlex.Rows - 1
            If Not VSFlex.get_RowHidden(iRow) Then
                VSFlex.set_TextMatrix(iRow, 0, CStr(nR))
                nR = CShort(nR + 1)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Delete or Backspace removes the current destination row and renumbers. The row-count guard
    ''' leaves the header row in place.
    ''' </summary>
    Private Sub FlxDst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlxDst.KeyDown
        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) And FlxDst.Rows.Count > 1 Then
            FlxDst.Rows.Remove(FlxDst.Row)
            insertRowNumberOLflx(FlxDst)
        End If
    End Sub
    ''' <summary>
    ''' Numbers data rows from 1 and colours any row with zcyz ≤ 0 pink; TlbImport_Click skips such
    ''' rows when their usage mentions "انبار". It also restamps the registration date and user on
    ''' every row.
    ''' </summary>
    Public Sub insertRowNumberOLflx(ByRef VSFlex As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim iRow As Short
        Dim nR As Short

        nR = 1

        For iRow = 1 To VSFlex.Rows.Count - 1

            VSFlex.Item(iRow, 0) = nR

            nR = CShort(nR + 1)

            If VSFlex.Item(iRow, Colzcyz) <= 0 Then
                Dim cs As C1.Win.C1FlexGrid.CellStyle = VSFlex.Styles.Add("RowColor")
                cs.BackColor = Color.Pink
                VSFlex.Rows(iRow).Style = cs
            End If

            VSFlex.Item(iRow, Coldjrq) = Pub1.curDate
            VSFlex.Item(iRow, Coldjr) = Pub1.MyUserName

        Next

    End Sub

    ''' <summary>
    ''' F2 opens the shared search dialog, which fills two temporary text boxes. Editing is finished
    ''' before their code and description are written into sccj and sccjDesc of the current row.
    ''' </summary>
    Private Sub FlxDst_KeyDownEdit(sender As Object, e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles FlxDst.KeyDownEdit
        If e.KeyCode = Keys.F2 Then
            Dim txt1 As New TextBox
            Dim txt2 As New TextBox

            Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.SearchID, txt1, txt2, JMPUB.Pub1.CallTypeEnum.FromTextBox, "", CType(0, JMPUB.Pub1.enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
            FlxDst.FinishEditing(True)
            FlxDst(FlxDst.Row, Colsccj) = txt1.Text
            FlxDst(FlxDst.Row, ColsccjDesc) = txt2.Text
            txt1.Dispose()
            txt2.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Enter hands the current cell to nextCol so the cursor jumps to the next editable column.
    ''' </summary>
    Private Sub FlxDst_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlxDst.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim tRow As Integer = FlxDst.Row
            Dim tCol As Integer = FlxDst.Col
            nextCol(tRow, tCol)
        End If
    End Sub

    Private Sub FlxDst_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FlxDst.MouseMove
        If errorRow <> "" Then
            TlbImport.Enabled = True
        Else
            TlbImport.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Walks right from tCol + 1 to the first visible, editable column. Past the last column it
    ''' wraps to column 1 and moves down a row, but only when errorRow is non-empty and this is not
    ''' the last row. The loop ends only after it finds such a column, so at least one must exist.
    ''' </summary>
    Private Sub nextCol(ByRef tRow As Integer, ByRef tCol As Integer)
        Dim _col As Short
        Dim bolCol As Boolean
        _col = tCol + 1
        bolCol = False
        Do Until bolCol
            If FlxDst.Cols(_col).IsVisible AndAlso FlxDst.Cols(_col).AllowEditing = True Then
                FlxDst.Col = _col
                bolCol = True
            Else
                _col = _col + 1
            End If
            If _col > FlxDst.Cols.Count - 1 Then
                _col = 1
                If tRow <> FlxDst.Rows.Count - 1 Then
                    If errorRow <> "" Then
                        FlxDst.Row = tRow + 1
                    End If

                End If
            End If
        Loop
        FlxDst.Col = _col

    End Sub
    ''' <summary>
    ''' Checks both dates, then binds the table function's rows for the current mode. An empty
    ''' result shows a message and leaves the previous grid contents untouched. The bound rows are
    ''' numbered and the grid is made read-only.
    ''' </summary>
    Public Sub TransferSrcGrid()
        Dim st As String
        Dim dt As DataTable

        If DateConvert.DtoN(InvFromDate.Text) <= 0 Then
            MsgBox("تاریخ شروع مشخص گردد")
            InvFromDate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(InvToDate.Text) <= 0 Then
            MsgBox("تاریخ پایان مشخص گردد")
            InvToDate.Focus()
            Exit Sub
        End If
        If AssetInvImportType = EnumAssetInvImportType.AssetImportRec Then
            ' The first argument is always 20, and the second is 1 or 2 for the mode. The dates
            ' are passed as DateConvert.DtoN numbers placed directly into the query text.
            st = "Select * From dbo.As_fnImportFromInvRec(20,1," & DateConvert.DtoN(InvFromDate.Text) & " , " & DateConvert.DtoN(InvToDate.Text) & ") "
        Else
            st = "Select * From dbo.As_fnImportFromInvRec(20,2," & DateConvert.DtoN(InvFromDate.Text) & " , " & DateConvert.DtoN(InvToDate.Text) & ") "
        End If

        dt = SQLLib.SelectX(st, Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count = 0 Then
            MsgBox("اطلاعات انبار یافت نشد")
            Exit Sub
        End If

        ' Drawing is suspended while the data is bound and numbered, then resumed.
        FlxScr.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        FlxScr.DataSource = dt
        insertRowNumberOLE(FlxScr)
        FlxScr.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        FlxScr.AllowAddNew = False
        FlxScr.AllowEditing = False
        FlxScr.AllowDelete = False

    End Sub


    ''' <summary>
    ''' Only the exact receipt text selects receipt mode; every other choice selects issue mode.
    ''' </summary>
    Private Sub RCmbInvType_ChangeCommitted(sender As Object, e As EventArgs) Handles RCmbInvType.ChangeCommitted
        If RCmbInvType.Text = "رسید خرید" Then
            AssetInvImportType = EnumAssetInvImportType.AssetImportRec
        Else
            AssetInvImportType = EnumAssetInvImportType.AssetImportDlv
        End If

    End Sub

    ''' <summary>
    ''' Each combo editor is flat, 500 pixels wide when dropped, and opens at once so the list shows
    ''' without a second click.
    ''' </summary>
    Private Sub FlxDst_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxDst.SetupEditor
        If TypeOf (FlxDst.Editor) Is ComboBox Then
            Dim cb As ComboBox = CType(FlxDst.Editor, ComboBox)
            cb.FlatStyle = FlatStyle.Flat
            cb.DropDownWidth = 500
            cb.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses the cell with the current culture, allowing a decimal point, an exponent and
    ''' thousands separators, then writes it with the invariant culture. For example, "1,234.5"
    ''' under a culture using "," for thousands gives "1234.5". An empty or non-numeric cell throws,
    ''' and the caller's On Error handler receives the error.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return Decimal.Parse(Convert.ToString(value, CultureInfo.CurrentCulture), NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
