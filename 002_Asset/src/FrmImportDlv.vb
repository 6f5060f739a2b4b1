' Moves asset records delivered from the inventory system into the asset register through two
' grids. TlbInvImport fills the source grid FlxScr from a table-valued function. The user hides
' surplus columns with Ctrl+D and selects rows, and TlbValid copies the selected visible cells
' into FlxDst, merging rows by barcode. FlxDst holds the editable staging rows in the positions
' given by the Col* constants, and its row-error event checks the cursor row against the lookup
' tables. TlbImport then writes each row with a positive cost into As_zcMain, inserting new
' barcodes and updating existing ones, with one transaction per row.
Imports JMPUB
Imports System.Data.SqlClient
Imports System.Windows.Forms.MessageBox
Imports DevTools
Imports C1.Win.C1FlexGrid

Public Class FrmImportDlv
    ''' <summary>
    ''' Selects how TlbInvImport fills the source grid; only AssetImportBatch triggers a load, and
    ''' any other value leaves FlxScr untouched.
    ''' </summary>
    Public Enum EnumAssetInvImportType
        AssetImportBatch
        AssetImportRec
    End Enum
    ''' <summary>
    ''' Shared, so the value belongs to the class rather than to one form instance and is seen by
    ''' every instance; TlbInvImport_Click reads it.
    ''' </summary>
    Public Shared AssetInvImportType As EnumAssetInvImportType
    Public Shared AssetInvRecFromDate As Integer
    Public Shared AssetInvRecToDate As Integer

    Private oper As New Global.Asset.Asset.BaseClass.Operation
    ''' <summary>
    ''' Column indexes into FlxDst. TransferDestGrid copies source columns into positions 1 onward
    ''' purely by order, and TlbImport builds its parameters from these indexes, so the source query
    ''' must deliver its columns in this order.
    ''' </summary>
    Const ColRowId As Short = 0 'ردیف
    Const Colbh As Short = 1 'بارکد
    Const Colmc As Short = 2 'نام دارایی
    Const Colxh As Short = 3 ' مدل و نوع
    Const Colzclb As Short = 4 ' طبقه ثابت
    Const Colgbbh As Short = 5 'شمارنده
    Const Colxxpz As Short = 6 'مشخصات پلاک
    Const Colsccj As Short = 7 'سازنده
    Const Colccrq As Short = 8 'تاریخ تولید
    Const Colzjfs As Short = 9 'نوع خرید
    Const Colsybm As Short = 10 'بخش مصرف کننده
    Const Colsyqk As Short = 11 ' نوع استفاده
    Const Colcfdd As Short = 12 'محل استقرار
    Const Colbgry As Short = 13 'جمعدار
    Const Colrzrq As Short = 14 ' تاریخ مصرف
    Const Colsl As Short = 15 'تعداد
    Const Coldw As Short = 16 'واحد
    Const Coldj As Short = 17 'قیمت واحد
    Const Colzcyz As Short = 18 ' بهای تمام شده دارایی
    Const Colljzj As Short = 19 'مجموع درسنوات سابق
    Const Colzcjz As Short = 20 'ارزش دفتری
    Const Coljczl As Short = 21 'نرخ استهلاک
    Const Colzjff As Short = 22 'روش تعیین استهلاک
    Const Colnx As Short = 23 'عمر مفید
    Const Coldjrq As Short = 24 'تاریخ ثبت درارایی
    Const Coldjr As Short = 25 'کاربر ثبت ثبت در دارایی
    Const coltempdocno As Short = 26 '  شماره مصرف  از انبار
    Const Coldocyear As Short = 27 '  سال مصرف از انبار
    Const Colrdno As Short = 28 '  شماره رسید انبار
    Const Colinvname As Short = 29 '  نام انبار

    ''' <summary>
    ''' After a Yes answer, cuts both grids back to their header row, discarding all loaded and
    ''' staged data; nothing is written to the database.
    ''' </summary>
    Private Sub TlbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbOpen.Click
        Dim errAccDocs = ""
        Dim errAccDocsDel = ""

        On Error GoTo ErrPointLatest

        Dim mProcRejector As Integer
        ' بارگذاری اولیه در محل موقت
        If MsgBox(" در صورت بارگذاری مجدد کلیه اطلاعات مقصد حذف خواهند شد ایا مطمئن هستید ؟", vbYesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        FlxDst.Rows.Count = 1
        ' FlxScr uses the classic grid API, where Rows is a plain integer count, so 1 keeps only
        ' the header row.
        FlxScr.Rows = 1
        Exit Sub
ErrPointLatest:

        ' The ADO and VB checkers run first; the fallback message runs only when neither claims
        ' the error, and which text it uses depends on which of the two error strings is
        ' non-blank.
        If CheckAdoErr(Err, mProcRejector, False) Then GoTo ErrPointstartup
        If CheckVBErr(mProcRejector) Then GoTo ErrPointstartup

        If Trim(errAccDocs) <> "" Then
            PushErr("Load Excell: ! ", errAccDocs & " کد پرسنلی دارای مقادیر نا صحیح می باشد   ")

        Else
            If Trim(errAccDocsDel) <> "" Then
                PushErr("Load Excell: ! ", errAccDocsDel & " کد پرسنلی موجود نیست   ")

            Else
                PushErr("Load Excell: ! ", " خطا نا مشخص فایل اکسل چک شود")

            End If
        End If
ErrPointstartup:
        ' Pending errors are stored through MyCn and then cleared, so a later failure does not
        ' store them again.
        If PossibleErrors <> "" Then

            StoreArray(MyCn, PossibleErrors)
            PossibleErrors = ""
        End If

        PushErr("Load Excell: !: Can't Complete The Operations!", mProcRejector)
    End Sub

    ''' <summary>
    ''' Date boxes get a ####/##/## mask that rejects prompt characters as input, then default to
    ''' the range from objYear.StartDate (converted by NtoD) to the current date.
    ''' </summary>
    Private Sub FrmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With CType(InvFromDate.Control, MaskedTextBox)
            .AllowPromptAsInput = False
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Mask = "####/##/##"
        End With

        With CType(InvToDate.Control, MaskedTextBox)
            .AllowPromptAsInput = False
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Mask = "####/##/##"
        End With
        InvFromDate.Text = DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
        InvToDate.Text = JMPUB.Pub1.curDate
        ' Combos are built before the column locks. The lock list leaves columns 0, 3, 4, 6, 8, 9
        ' and 22 editable, so every other column is filled only from the source grid or by
        ' TransferDestGrid.
        buildCombos()
        FlxDst.Cols(1).AllowEditing = False
        FlxDst.Cols(2).AllowEditing = False
        FlxDst.Cols(5).AllowEditing = False
        FlxDst.Cols(7).AllowEditing = False
        FlxDst.Cols(10).AllowEditing = False
        FlxDst.Cols(11).AllowEditing = False
        FlxDst.Cols(12).AllowEditing = False
        FlxDst.Cols(13).AllowEditing = False
        FlxDst.Cols(14).AllowEditing = False
        FlxDst.Cols(15).AllowEditing = False
        FlxDst.Cols(16).AllowEditing = False
        FlxDst.Cols(17).AllowEditing = False
        FlxDst.Cols(18).AllowEditing = False
        FlxDst.Cols(19).AllowEditing = False
        FlxDst.Cols(20).AllowEditing = False
        FlxDst.Cols(21).AllowEditing = False
        FlxDst.Cols(23).AllowEditing = False
        FlxDst.Cols(24).AllowEditing = False
        FlxDst.Cols(25).AllowEditing = False
        FlxDst.Cols(26).AllowEditing = False
        FlxDst.Cols(27).AllowEditing = False
        FlxDst.Cols(28).AllowEditing = False
        FlxDst.Cols(29).AllowEditing = False
        ' Min and max are equal, so every row is exactly 30 pixels tall.
        FlxDst.Rows.MaxSize = 30
        FlxDst.Rows.MinSize = 30
    End Sub

    ''' <summary>
    ''' Fills the drop-down lists of eight destination columns from lookup tables. Each list is
    ''' built as a pipe followed by the values, and C1FlexGrid treats a leading pipe as an editable
    ''' combo. An empty table leaves an empty string, so that column gets no list.
    ''' </summary>
    Sub buildCombos()

        Dim sql As String
        Dim dt As DataTable
        Dim row As DataRow
        Dim ComboLists As String
        ComboLists = ""
        sql = " Select * from As_BaseZclb"
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("zclb")
            Next row
        End If
        FlxDst.Cols(4).ComboList = ComboLists

        ComboLists = ""
        sql = " Select * from As_BaseZjfs"
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("zjfs")
            Next row
        End If
        FlxDst.Cols(9).ComboList = ComboLists


        ComboLists = ""
        ' Consumer departments come from detail accounts whose class has ClassType 4, aliased to
        ' sybm so the loop can read that column name.
        sql = " SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 "
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("sybm")
            Next row
        End If
        FlxDst.Cols(10).ComboList = ComboLists

        ComboLists = ""
        sql = " SELECT * from As_BaseSyqk "
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("Syqk")
            Next row
        End If
        FlxDst.Cols(11).ComboList = ComboLists

        ComboLists = ""
        sql = " SELECT * from As_BaseCfdd "
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("Cfdd")
            Next row
        End If
        FlxDst.Cols(12).ComboList = ComboLists

        ComboLists = ""
        sql = " SELECT * from As_BaseBgry "
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("Bgry")
            Next row
        End If
        FlxDst.Cols(13).ComboList = ComboLists

        ComboLists = ""
        sql = " SELECT * from As_BaseJldw "
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("jldw")
            Next row
        End If
        FlxDst.Cols(16).ComboList = ComboLists

        ComboLists = ""
        ' Asset names are goods in category classes 2, 3 and 6, sorted by name; GetRowErrorInfo
        ' runs the same join to confirm that a typed name is in this list.
        sql = " SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (2,3,6) order by G.GoodName"
        dt = SelectX(sql)
        If dt.Rows.Count > 0 Then
            For Each row In dt.Rows
                ComboLists = ComboLists & "|" & row("zcmc")
            Next row
        End If
        FlxDst.Cols(2).ComboList = ComboLists

    End Sub


    ''' <summary>
    ''' Copies the selected rows of FlxScr into FlxDst, updating a row whose barcode is already
    ''' staged and appending a row otherwise.
    ''' </summary>
    Sub TransferDestGrid()
        Dim mErrors As String = ""
        Dim RowCountSelected As String = ""
        Dim i As Integer
        Dim Cols As Integer = 0
        On Error GoTo ErrPointTransLoad
        ' Visible columns are counted from index 0, while the copy loop below starts at 1. For
        ' example, 30 visible source columns including column 0 match FlxDst's 30 columns and
        ' yield 29 copied values for FlxDst columns 1 to 29.
        For i = 0 To FlxScr.Cols - 1
            If FlxScr.ColumnCollection(i).IsVisible Then Cols += 1
        Next i
        If Cols <> FlxDst.Cols.Count Then
            MessageBox.Show("تعداد ستون های مبدا و مقصد نمی خواند!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' Source redraw is suspended during the copy and restored on success.
        FlxScr.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone

        ' A scratch grid holds just the selected rows, compacted so that the j-th visible source
        ' column lands in scratch column j.
        Dim srcGrd As New C1.Win.C1FlexGrid.C1FlexGrid
        Dim destrow As Integer
        srcGrd.Cols.Fixed = 0
        srcGrd.Rows.Fixed = 0
        srcGrd.Rows.Count = 0
        srcGrd.Cols.Count = Cols - 1
        For i = 0 To FlxScr.Rows - 1
            ' IsSelected tests the row selection; Ctrl+A in FlxScr_KeyDown selects every data row.
            If FlxScr.IsSelected(i) Then
                srcGrd.Rows.Add()
                Dim j As Integer = 0
                For k = 1 To FlxScr.Cols - 1
                    If FlxScr.ColumnCollection(k).IsVisible Then
                        srcGrd(srcGrd.Rows.Count - 1, j) = FlxScr(i, k)
                        j += 1
                    End If
                Next k
            End If
        Next
        For i = 0 To srcGrd.Rows.Count - 1
            ' Scratch column 0 is the barcode, searched in FlxDst column 1 from row 1 onward.
            ' FindRow returns -1 when nothing matches, so only a hit below the header row counts.
            destrow = FlxDst.FindRow(srcGrd(i, 0), 1, 1, True)
            If destrow > 0 Then

                ' On a match, every column from 1 onward is overwritten, including the
                ' registration date and user columns, which then hold the source values.
                For j = 0 To srcGrd.Cols.Count - 1
                    FlxDst(destrow, j + 1) = srcGrd(i, j)
                Next j
            Else
                ' A new row gets its grid position as its row number in column 0.
                FlxDst.Rows.Add()
                FlxDst(FlxDst.Rows.Count - 1, 0) = FlxDst.Rows.Count - 1
                FlxDst(FlxDst.Rows.Count - 1, Coldjrq) = JMPUB.Pub1.curDate
                FlxDst(FlxDst.Rows.Count - 1, Coldjr) = JMPUB.Pub1.MyUserName
                For j = 0 To srcGrd.Cols.Count - 1
                    FlxDst(FlxDst.Rows.Count - 1, j + 1) = srcGrd(i, j)
                Next j
                ' Date and user are written again after the copy because the loop above overwrites
                ' columns 24 and 25 with source cells, so the earlier assignment does not survive.
                FlxDst(FlxDst.Rows.Count - 1, Coldjrq) = JMPUB.Pub1.curDate
                FlxDst(FlxDst.Rows.Count - 1, Coldjr) = JMPUB.Pub1.MyUserName
            End If
            ' The cost test reads the last row of FlxDst, which in the append branch is the row
            ' just added. A cost of zero or less paints that row pink, and TlbImport skips rows
            ' whose cost is not positive.
            If FlxDst(FlxDst.Rows.Count - 1, Colzcyz) <= 0 Then
                Dim sSatyleError As C1.Win.C1FlexGrid.CellStyle = FlxDst.Styles.Add("RowColor")
                sSatyleError.BackColor = Color.Pink
                FlxDst.Rows(FlxDst.Rows.Count - 1).Style = sSatyleError
            End If
        Next i

        FlxScr.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        FlxDst.Redraw = True
        srcGrd.Dispose()
        Exit Sub
' After the ADO and VB error checks, QueryErrors shows the collected errors and the cursor is
' reset.
ErrPointTransLoad:

        Dim mProcRejector As Integer
        If CheckAdoErr(Err, mProcRejector, False) Then GoTo tmpSelectErr
        If CheckVBErr(mProcRejector) Then GoTo tmpSelectErr

        PushErr("CmdSave: Unknown Error! ", mProcRejector)

tmpSelectErr:
        QueryErrors(False)

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Ctrl+D hides the current source column, which is how the visible column count is brought
    ''' down to what TransferDestGrid requires. Ctrl+A selects all data rows across columns 1
    ''' onward.
    ''' </summary>
    Private Sub FlxScr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlxScr.KeyDown
        If e.KeyCode = Keys.D AndAlso e.Modifiers = (Keys.Control) Then
            FlxScr.ColumnCollection(FlxScr.Col).Visible = False
        ElseIf e.KeyCode = Keys.A AndAlso e.Modifiers = (Keys.Control) Then
            ' Ctrl+A key Select All
            FlxScr.Select(1, 1, FlxScr.Rows - 1, FlxScr.Cols - 1, True)
            Exit Sub


        End If

    End Sub

    Private Sub TlbValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbValid.Click
        ' انتقال داده ها از مبدا به مقصد
        TransferDestGrid()
    End Sub

    ''' <summary>
    ''' Saves the staging rows to As_zcMain. Each row is looked up by barcode, then inserted or
    ''' updated inside its own transaction.
    ''' </summary>
    Private Sub TlbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbImport.Click
        Dim mProcRejector As Integer
        Dim sql As String
        Dim drs As DataTable
        Dim xFixed As Boolean
        If MsgBox(" کاربر محترم ردیفهای صورتی در اطلاعات مقصد اموالی هستند که هنوز برای آنها فاکتور خرید ثبت نشده و فقط جهت آگاهی نمایش داده شده اند و اطلاعات اموال فوق ثبت نخواهند شد. ثبت و پلاک گذاری این اموال فقط در صورت ثبت فاکتور خرید  امکان پذبر خواهد بود آیا ثبت برای بقیه انجام شود ؟", vbYesNo, "توجه") = MsgBoxResult.No Then Exit Sub

        ' Unchecking the toolbar toggle fires its CheckedChanged handler, which turns off FlxDst's
        ' error display during the save.
        TlbErrorCheck.Checked = False

        On Error GoTo save_Error
        Dim sqlTrStu As SqlTransaction


        Dim mCounter As Integer
        ' The upper bound is read once, when the loop starts.
        For mCounter = 1 To FlxDst.Rows.Count - 1
            ' Pink rows (no cost yet) are shown only and not saved, as the prompt above tells.
            If Val(FlxDst(mCounter, Colzcyz)) <= 0 Then Continue For
            ' A stored barcode equal to this one sends the row to the UPDATE branch, whose WHERE
            ' clause uses the same equality on @p30.
            sql = "select * from As_zcMain where bh = @p0"
            ' The lookup runs before BeginTransaction because SqlClient rejects a command that
            ' lacks the transaction while the connection has a pending local one, and
            ' SelectWithParams attaches none. Convert.ToString turns an empty cell into an empty
            ' string rather than Nothing.
            drs = SelectWithParams(sql, Convert.ToString(FlxDst(mCounter, 1)))
            Dim sqlIns = ""
            Dim sqlVal = ""
            Dim sqlCmd = ""
            Dim sqlArgs() As Object
            If drs.Rows.Count = 0 Then
                ' Thirty columns are listed, and @pN takes the Nth element of sqlArgs, so this
                ' column list, the VALUES list and the array must stay in the same order.
                sqlIns = "INSERT INTO dbo.As_zcMain ( bh ,mc ,xh ,zclb ,gbbh ,xxpz ,sccj ,ccrq ,zjfs ,sybm ,syqk ,cfdd ,bgry ,rzrq ,sl ,dw ,dj ,zcyz ,ljzj ,zcjz ,jczl ,zjff ,nx ,djrq ,djr,tempdocno,docyear,rdno,invname,rdtype ) "


                sqlVal = sqlVal & "Values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29)"

                ' The barcode is trimmed. Production date swaps an empty cell for an empty string
                ' before DtoN, while the other dates are converted from the cell text directly.
                ' The last element sets rdtype to 1 when the store name contains the literal text
                ' in the IIf and to 2 otherwise; a blank store name gives 2.
                sqlArgs = New Object() { _
                    Trim(FlxDst(mCounter, Colbh).ToString()), _
                    FlxDst(mCounter, Colmc).ToString(), _
                    FlxDst(mCounter, Colxh).ToString(), _
                    FlxDst(mCounter, Colzclb).ToString(), _
                    Convert.ToString(FlxDst(mCounter, Colgbbh)), _
                    FlxDst(mCounter, Colxxpz).ToString(), _
                    FlxDst(mCounter, Colsccj).ToString(), _
                    DateConvert.DtoN(IIf(IsNothing(FlxDst(mCounter, Colccrq)), "", FlxDst(mCounter, Colccrq)).ToString()), _
                    Convert.ToString(FlxDst(mCounter, Colzjfs)), _
                    FlxDst(mCounter, Colsybm).ToString(), _
                    FlxDst(mCounter, Colsyqk).ToString(), _
                    FlxDst(mCounter, Colcfdd).ToString(), _
                    Convert.ToString(FlxDst(mCounter, Colbgry)), _
                    DateConvert.DtoN(FlxDst(mCounter, Colrzrq).ToString()), _
                    FlxDst(mCounter, Colsl), _
                    FlxDst(mCounter, Coldw).ToString(), _
                    FlxDst(mCounter, Coldj), _
                    FlxDst(mCounter, Colzcyz), _
                    FlxDst(mCounter, Colljzj), _
                    FlxDst(mCounter, Colzcjz), _
                    FlxDst(mCounter, Coljczl), _
                    FlxDst(mCounter, Colzjff).ToString(), _
                    FlxDst(mCounter, Colnx), _
                    DateConvert.DtoN(FlxDst(mCounter, Coldjrq).ToString()), _
                    Convert.ToString(FlxDst(mCounter, Coldjr)), _
                    FlxDst(mCounter, coltempdocno), _
                    Convert.ToString(FlxDst(mCounter, Coldocyear)), _
                    FlxDst(mCounter, Colrdno), _
                    Convert.ToString(FlxDst(mCounter, Colinvname)), _
                    IIf(FlxDst(mCounter, Colinvname).ToString().Contains("انبار"), 1, 2)}

                sqlCmd = sqlIns & sqlVal
            Else  'Update

                ' All thirty columns are rewritten, barcode included, and the extra @p30 carries
                ' the trimmed barcode for the WHERE clause, so this array has 31 elements.
                sqlCmd = "Update dbo.As_zcMain Set "
                sqlCmd &= "bh=@p0"
                sqlCmd &= ",mc=@p1"
                sqlCmd &= ",xh=@p2"
                sqlCmd &= ",zclb=@p3"
                sqlCmd &= ",gbbh=@p4"
                sqlCmd &= ",xxpz=@p5"
                sqlCmd &= ",sccj=@p6"
                sqlCmd &= ",ccrq=@p7"
                sqlCmd &= ",zjfs=@p8"
                sqlCmd &= ",sybm=@p9"
                sqlCmd &= ",syqk=@p10"
                sqlCmd &= ",cfdd=@p11"
                sqlCmd &= ",bgry=@p12"
                sqlCmd &= ",rzrq=@p13"
                sqlCmd &= ",sl=@p14"
                sqlCmd &= ",dw=@p15"
                sqlCmd &= ",dj=@p16"
                sqlCmd &= ",zcyz=@p17"
                sqlCmd &= ",ljzj=@p18"
                sqlCmd &= ",zcjz=@p19"
                sqlCmd &= ",jczl=@p20"
                sqlCmd &= ",zjff=@p21"
                sqlCmd &= ",nx=@p22"
                sqlCmd &= ",djrq=@p23"
                sqlCmd &= ",djr=@p24"
                sqlCmd &= ",tempdocno=@p25"
                sqlCmd &= ",docyear=@p26"
                sqlCmd &= ",rdno=@p27"
                sqlCmd &= ",invname=@p28"
                sqlCmd &= ",rdtype=@p29"
                sqlCmd &= " Where bh = @p30"

                ' Unlike the insert array, this one passes more fields through ToString and sends
                ' rdtype as a string; AddWithValue infers each parameter's SQL type from the value
                ' it gets.
                sqlArgs = New Object() { _
                    Trim(FlxDst(mCounter, Colbh).ToString()), _
                    FlxDst(mCounter, Colmc).ToString(), _
                    FlxDst(mCounter, Colxh).ToString(), _
                    FlxDst(mCounter, Colzclb).ToString(), _
                    FlxDst(mCounter, Colgbbh).ToString(), _
                    FlxDst(mCounter, Colxxpz).ToString(), _
                    FlxDst(mCounter, Colsccj).ToString(), _
                    DateConvert.DtoN(IIf(IsNothing(FlxDst(mCounter, Colccrq)), "", FlxDst(mCounter, Colccrq)).ToString()), _
                    FlxDst(mCounter, Colzjfs).ToString(), _
                    FlxDst(mCounter, Colsybm).ToString(), _
                    FlxDst(mCounter, Colsyqk).ToString(), _
                    FlxDst(mCounter, Colcfdd).ToString(), _
                    FlxDst(mCounter, Colbgry).ToString(), _
                    DateConvert.DtoN(FlxDst(mCounter, Colrzrq).ToString()), _
                    FlxDst(mCounter, Colsl), _
                    FlxDst(mCounter, Coldw).ToString, _
                    FlxDst(mCounter, Coldj), _
                    FlxDst(mCounter, Colzcyz), _
                    FlxDst(mCounter, Colljzj), _
                    FlxDst(mCounter, Colzcjz), _
                    FlxDst(mCounter, Coljczl), _
                    FlxDst(mCounter, Colzjff).ToString, _
                    FlxDst(mCounter, Colnx), _
                    DateConvert.DtoN(FlxDst(mCounter, Coldjrq).ToString()), _
                    FlxDst(mCounter, Coldjr).ToString, _
                    FlxDst(mCounter, coltempdocno).ToString, _
                    FlxDst(mCounter, Coldocyear).ToString, _
                    FlxDst(mCounter, Colrdno), _
                    FlxDst(mCounter, Colinvname).ToString, _
                    CStr(IIf(FlxDst(mCounter, Colinvname).ToString().Contains("انبار"), 1, 2)), _
                    Trim(FlxDst(mCounter, Colbh).ToString())}
            End If 'if row count = 0

            ' xFixed marks a transaction that is open but not yet committed, so the error path
            ' knows whether a rollback is needed.
            sqlTrStu = Pub1.MyCn.BeginTransaction
            xFixed = True

            Dim recordsEffected As Integer = ExecuteWithParams(sqlCmd, sqlTrStu, sqlArgs)
            ' A negative count skips the commit and jumps to the rollback. Rows committed in
            ' earlier iterations stay saved, because each row commits on its own.
            If recordsEffected < 0 Then GoTo tmpSave
            sqlTrStu.Commit()
            xFixed = False
        Next mCounter

        ' Reached only after every row has been written or skipped; the grid is then cleared back
        ' to its header.
        FlxDst.Rows.Count = 1
        MsgBox("کلیه اطلاعات منتقل شد")
        Exit Sub

save_Error:

        If CheckAdoErr(Err, mProcRejector, False) Then GoTo tmpSave
        If CheckVBErr(mProcRejector) Then GoTo tmpSave

        PushErr("CmdSave: Unknown Error! ", mProcRejector)

' Both the error path and a negative row count end here. The rollback happens only while a
' transaction is open, and FlxDst keeps its rows, so a retry sends barcodes already saved to the
' UPDATE branch.
tmpSave:
        If xFixed Then
            sqlTrStu.Rollback()
            xFixed = False
        End If

        QueryErrors(False)

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Leaving a cell in column 18 (cost) or 19 (accumulated depreciation) recomputes column 20 of
    ''' that row as 18 minus 19. For example, 1,000,000 minus 250,000 gives a book value of 750,000.
    ''' </summary>
    Private Sub FlxDst_AfterRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FlxDst.AfterRowColChange
        If e.OldRange.IsValid Or e.NewRange.IsValid Then
            If e.OldRange.c1 = 18 Or e.OldRange.c1 = 19 Then
                ' محاسبه ارزش دفتری
                FlxDst(e.OldRange.r1, 20) = FlxDst(e.OldRange.r1, 18) - FlxDst(e.OldRange.r1, 19)
            End If

        End If
    End Sub

    ''' <summary>
    ''' With exactly one data row under the header, moving the cursor turns error display on,
    ''' whatever the state of TlbErrorCheck.
    ''' </summary>
    Private Sub FlxDst_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FlxDst.BeforeRowColChange
        If FlxDst.Rows.Count = 2 Then FlxDst.ShowErrors = True
    End Sub
    ' اعتبار سنجی متقابل اطلاعات در سطر جاری
    Private Sub FlxDst_GetRowErrorInfo(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.GetErrorInfoEventArgs) Handles FlxDst.GetRowErrorInfo
        ' Only the cursor row is checked. Each failing test overwrites ErrorText, so the message
        ' shown comes from the last failing test in this order. VB's Or evaluates both sides, so
        ' the seven lookup queries below run on every call, even for blank cells.
        If FlxDst.Rows.Count > 1 And e.Row > 0 And e.Row = FlxDst.CursorCell.r1 Then

            ' The barcode must contain the firstNO value from the first row of As_BaseDefaultNO.
            If Trim(CStr(FlxDst(e.Row, Colbh))) = "" Or Not FlxDst(e.Row, Colbh).ToString.Contains(CStr(SelectX("SELECT  firstNO FROM As_BaseDefaultNO").Rows(0)("firstNO"))) Then e.ErrorText = "شماره پلاک صحیح وارد گردد"
            If Trim(CStr(FlxDst(e.Row, Colmc))) = "" Or SelectWithParams("SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (2,3,6) and  GoodName = @p0", FlxDst(e.Row, Colmc).ToString()).Rows.Count = 0 Then e.ErrorText = "نام دارایی از لیست انتخاب گردد"
            If Trim(CStr(FlxDst(e.Row, Colzclb))) = "" Or SelectWithParams("SELECT  zclb FROM As_BaseZclb  Where zclb = @p0", FlxDst(e.Row, Colzclb).ToString()).Rows.Count = 0 Then e.ErrorText = "طبقه دارایی از لیست انتخاب گردد"
            If Trim(CStr(FlxDst(e.Row, Colzjfs))) = "" Or SelectWithParams("SELECT  zjfs FROM As_BaseZjfs   Where zjfs = @p0", FlxDst(e.Row, Colzjfs).ToString()).Rows.Count = 0 Then e.ErrorText = "نوع خرید از لیست انتخاب گردد"

            If Trim(CStr(FlxDst(e.Row, Colsyqk))) = "" Or SelectWithParams("SELECT * FROM  As_BaseSyqk WHERE  syqk = @p0", FlxDst(e.Row, Colsyqk).ToString()).Rows.Count = 0 Then e.ErrorText = "نوع مصرف از لیست انتخاب گردد"
            If Trim(CStr(FlxDst(e.Row, Colbgry))) = "" Or SelectWithParams("SELECT * FROM  As_BaseBgry WHERE  bgry = @p0", FlxDst(e.Row, Colbgry).ToString()).Rows.Count = 0 Then e.ErrorText = "جمعدار از لیست انتخاب گردد"
            If Trim(CStr(FlxDst(e.Row, Coldw))) = "" Or SelectWithParams("SELECT * FROM  As_BaseJldw WHERE  jldw = @p0", FlxDst(e.Row, Coldw).ToString()).Rows.Count = 0 Then e.ErrorText = "واحد از لیست انتخاب گردد"

            ' The depreciation method is compared against three fixed texts rather than a lookup
            ' table.
            If Trim(CStr(FlxDst(e.Row, Colzjff))) = "" Or (FlxDst(e.Row, Colzjff) <> "بدون استهلاک" AndAlso FlxDst(e.Row, Colzjff) <> "روش خط مستقيم (خط مستقيم)" AndAlso FlxDst(e.Row, Colzjff) <> "روش استهلاک نزولي") Then e.ErrorText = "روش استهلاک از لیست انتخاب گردد"

            ' Quantity must be a nonzero integer and unit price an integer above zero, while cost
            ' and accumulated depreciation only need to be integers.
            If Trim(CStr(FlxDst(e.Row, Colsl))) = "" Or Not IsInt(FlxDst(e.Row, Colsl)) Or FlxDst(e.Row, Colsl) = 0 Then e.ErrorText = "مقدار صحیح وارد گردد"
            If Trim(CStr(FlxDst(e.Row, Coldj))) = "" Or Not IsInt(FlxDst(e.Row, Coldj)) Or FlxDst(e.Row, Coldj) <= 0 Then e.ErrorText = "قيمت واحد صحیح وارد گردد"
            If Trim(CStr(FlxDst(e.Row, Colzcyz))) = "" Or Not IsInt(FlxDst(e.Row, Colzcyz)) Then e.ErrorText = "هزينه دارايي صحیح وارد گردد"
            If Trim(CStr(FlxDst(e.Row, Colljzj))) = "" Or Not IsInt(FlxDst(e.Row, Colljzj)) Then e.ErrorText = "استهلاک انباشته صحیح وارد گردد"
            If Trim(CStr(FlxDst(e.Row, Colzcjz))) = "" Or Not IsInt(FlxDst(e.Row, Colzcjz)) Or FlxDst(e.Row, Colzcjz) = 0 Then e.ErrorText = "قيمت تمام شده دارايي صحیح وارد گردد"
            ' A zero rate is rejected only when the declining method is selected.
            If Trim(CStr(FlxDst(e.Row, Coljczl))) = "" Or Not IsInt(FlxDst(e.Row, Coljczl)) Or (FlxDst(e.Row, Coljczl) = 0 AndAlso (FlxDst(e.Row, Colzjff) = "روش استهلاک نزولي")) Then e.ErrorText = "نرخ استهلاک صحیح وارد گردد"
            If Trim(CStr(FlxDst(e.Row, Colnx))) = "" Or Not IsInt(FlxDst(e.Row, Colnx)) Or FlxDst(e.Row, Colnx) = 0 Then e.ErrorText = "عمر مفيد تخميني  صحیح وارد گردد"
            ' The registration date must convert through DtoN to zero or more.
            If Trim(CStr(FlxDst(e.Row, Coldjrq))) = "" Or DateConvert.DtoN(FlxDst(e.Row, Coldjrq)) < 0 Then e.ErrorText = "تاريخ ثبت صحیح وارد گردد"

        End If
    End Sub

    Private Function SelectWithParams(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using cmd As New SqlCommand(sql, Pub1.MyCn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Uses the same positional binding as SelectWithParams, enlisted in tr, and returns
    ''' ExecuteNonQuery's affected-row count, which TlbImport tests for a negative value.
    ''' </summary>
    Private Function ExecuteWithParams(ByVal sql As String, ByVal tr As SqlTransaction, ByVal ParamArray values() As Object) As Integer
        Using cmd As New SqlCommand(sql, Pub1.MyCn, tr)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Also fires when TlbImport unchecks the toggle before saving.
    ''' </summary>
    Private Sub TlbErrorCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbErrorCheck.CheckedChanged
        FlxDst.ShowErrors = TlbErrorCheck.Checked
    End Sub

    ''' <summary>
    ''' Only the batch import type loads data. The result of As_fnImportFromInvDlv(20,2) is bound as
    ''' FlxScr's data source with redraw suspended, and its column order decides where
    ''' TransferDestGrid puts each value.
    ''' </summary>
    Private Sub TlbInvImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbInvImport.Click
        If AssetInvImportType = EnumAssetInvImportType.AssetImportBatch Then
            Dim sql = "Select * From dbo.As_fnImportFromInvDlv(20,2) "

            FlxScr.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            FlxScr.DataSource = SelectX(sql)
            FlxScr.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        End If
    End Sub
End Class
