' Builds new goods in bulk for one category. Choosing a category loads its spec labels, plus the
' distinct spec values and count units already used in it. The checked spec values are crossed
' into every combination, and each combination gets a code from dbo.GoodCodeGen and becomes a grid
' row. Rows can instead come from the first sheet of an Excel file, mapped through the GoodImport
' table. Analyze must run before saving: it numbers barcodes in sequence, flags rows by whether
' their code or barcode already exists or has the wrong length, and shows the save button. Save
' then inserts each approved row into Good and GoodCompInfo in its own transaction, and the
' row-style handler colours rows by that flag.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.Utils

Imports C1.Win.C1FlexGrid
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.mduRS


Public Class FrmGoodGen
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Spec boxes in screen order, so index 0 holds _dcmSpec_1 and index N-1 the box bound to
    ''' column SpecN. InitArrayControls fills it, and Load must call that before the first category
    ''' is chosen.
    ''' </summary>
    Dim dcmSpec As New ArrayList
    Dim dcmSpecFlag(20) As Boolean
    Dim dcmCountUnitFlag As Boolean
    Dim dcmLatinCountUnitFlag(1) As Boolean
    Dim OpenAdodcFlag As Boolean
    Dim varCheck As Short
    ''' <summary>
    ''' Set by the F2 group search. The save writes it as GId on every inserted row, whatever the
    ''' grid's GCode column holds.
    ''' </summary>
    Public GoodGroupId As Integer ' گروه کالا
    Public OriginalHeight As Integer    ' ارتفاع اصلی
    Dim dcmCountunit As New ArrayList
    ''' <summary>
    ''' Access rights of the current user, fetched on Load.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess

  

    ' The list's text changes only with its choice (a drop-down list; Mono raises no TextChanged for a choice).
    Private Sub cmbCatCode_TextChanged(sender As Object, e As EventArgs) Handles cmbCatCode.SelectedIndexChanged
        'تنظیم ویژگی های درخواست شده براي طبقه کالا ارسالي از کاربر  ، فلگ زده شده است

        If cmbCatCode.SelectedIndex > -1 Then
            Dim varSQL As String
            Dim dtSpecDescription As DataTable
            Dim dtDcm As DataTable

            Dim SpecCount As Integer
            Dim myCount As Integer

            ' Reads the chosen category's row. A null SpecDn column hides label n and spec box n;
            ' otherwise its text becomes the label. Rows(0) is read without a count check, so the
            ' chosen code must exist in GoodCategory.
            varSQL = "GoodCategory"
            dtSpecDescription = JMPUB.SQLLib.UseX(varSQL, "CatCode = '" & Trim(cmbCatCode.SelectedValue) & "'")
            CatCode.Text = cmbCatCode.SelectedValue
            ' SpecDesc is indexed from 1 and dcmSpec from 0, hence myCount - 1. dcmSpec holds 15
            ' boxes, so more than 15 labels would index past its end.
            SpecCount = SpecDesc.Count
            For myCount = 1 To SpecCount
                SpecDesc(myCount).Visible = IIf(IsDBNull(dtSpecDescription.Rows(0)("SpecD" & myCount)), False, True)
                SpecDesc(myCount).Text = IIf(IsDBNull(dtSpecDescription.Rows(0)("SpecD" & myCount)), "",
                                             dtSpecDescription.Rows(0)("SpecD" & myCount))
                dcmSpec(myCount - 1).Visible = IIf(IsDBNull(dtSpecDescription.Rows(0)("SpecD" & myCount)), False, True)


                Dim cmbSpec As DevExpress.XtraEditors.CheckedComboBoxEdit
                cmbSpec = CType(dcmSpec(myCount - 1), DevExpress.XtraEditors.CheckedComboBoxEdit)
                cmbSpec.Properties.ValueMember = "Spec" & myCount
                cmbSpec.Properties.DisplayMember = "Spec" & myCount
                ' Offers only values already stored for goods of this category, sorted, leaving
                ' out nulls and values that begin with a space.
                Dim strSQL As String = "SELECT DISTINCT Spec" & myCount & " FROM GoodCompInfo  GC Join Good G On G.GoodCode=GC.GoodCode   WHERE NOT Spec" & myCount & "  IS NULL AND  NOT Spec" & myCount & " LIKE ' %' And G.CatCode = " & cmbCatCode.SelectedValue & " order by Spec" & myCount

                Dim dtbLoadCmbSpec As DataTable = JMPUB.SQLLib.SelectX(strSQL)
                cmbSpec.Properties.DataSource = dtbLoadCmbSpec
                dcmSpecFlag(myCount - 1) = True
            Next
            ' The flag is cleared right before it is tested, so the unit block below runs on every
            ' category change.
            dcmCountUnitFlag = False
            Dim index As String
            index = ""
            If dcmCountUnitFlag = False Then
                ' With an empty index the first unit list binds to column CountUnit, which the
                ' query builds from this category's trimmed Good.CountUnit values.
                _dcmCountunit_1.ValueMember = "CountUnit" & index
                _dcmCountunit_1.DisplayMember = "CountUnit" & index
                varSQL = "Select * from (" &
                            "SELECT DISTINCT ltrim(rtrim(CountUnit)) as CountUnit " & index & " FROM Good  WHERE NOT Countunit" & index & "  IS NULL AND  NOT Countunit" & index & " LIKE ' %' And  CatCode = '" &
                         Trim(cmbCatCode.SelectedValue) & "') T order by Countunit" & index

                dtDcm = JMPUB.SQLLib.SelectX(varSQL, useCache:=True, Async:=False)
                _dcmCountunit_1.DataSource = dtDcm
                ' Starts with no unit chosen. GenerateConcatenatedValues copies the list text into
                ' each row, so an unpicked unit gives an empty unit.
                _dcmCountunit_1.SelectedIndex = -1
                dcmCountUnitFlag = True

                index = "2"
                _dcmCountunit_2.ValueMember = "CountUnit" & index
                _dcmCountunit_2.DisplayMember = "CountUnit" & index
                ' Reads Good.SecondUnit but names the column CountUnit2, so it matches the
                ' ValueMember set just above.
                varSQL =
                    "SELECT DISTINCT ltrim(rtrim(secondunit)) as CountUnit" & index & " FROM Good  WHERE NOT secondunit" &
                    "  IS NULL AND  NOT secondunit LIKE ' %' " & " And  CatCode = '" & Trim(cmbCatCode.SelectedValue) &
                    "'" &
                    " order by CountUnit" & index
                dtDcm = JMPUB.SQLLib.SelectX(varSQL)
                _dcmCountunit_2.DataSource = dtDcm
                _dcmCountunit_2.SelectedIndex = -1
            End If


        End If
    End Sub

    Private Sub FrmGoodGen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.UserAcR = JMPUB.UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 104)

        ' Fills the parent's client width and its client height less 200 pixels.
        Me.Width = Me.ParentForm.ClientSize.Width
        Me.Height = Me.ParentForm.ClientSize.Height - 200
        ' Must run before the category list is bound. Binding it and setting SelectedValue raise
        ' SelectedIndexChanged, whose handler indexes dcmSpec.
        InitArrayControls()

        Dim varSQL As String

        ' Outside developer mode, only categories allowed for the user's type in the current
        ' system are listed; in developer mode every category is.
        If Not objConnect.DeveloperFlag Then
            varSQL =
                "Select  I.CatCode,GC.CatName From I_vuUserTypeGoodCategoryAllow I  Join GoodCategory GC On GC.CatCode=I.CatCode Where I.AllowFlag=1 And I.SysCode=" &
                objConnect.SystemCode & " And I.UserTypeCode=" & objConnect.UserTypeCode
        Else
            varSQL = "Select CatCode,CatName From GoodCategory"
        End If


        adcGoodCat.DataSource = JMPUB.SQLLib.SelectX(varSQL)


        ' With no allowed category the form stays open, but nothing below runs: no spec or unit
        ' list is loaded and the code suggestions are not set.
        If adcGoodCat.Count = 0 Then
            MsgBox(
                "براي کاربر با شماره " & MyUserCode & "  در سيستم  " & objConnect.systemName & " طبقه کالاي مجاز تعرف نشده است")
            Exit Sub
        End If

        adcGoodCat.MoveFirst()
        cmbCatCode.DisplayMember = "CatName"
        cmbCatCode.ValueMember = "CatCode"
        cmbCatCode.DataSource = adcGoodCat
        CatCode.Text = adcGoodCat(0)("CatCode")

        ' Selecting the first category fires the category handler, which loads that category's
        ' labels, spec values and units.
        cmbCatCode.SelectedValue = adcGoodCat(0)("CatCode")

        GoodCode.AutoCompleteDataSource = GoodTextSuggestTable
        GoodCode.AutoCompleteValueMember = "GoodCode"
        ' Lines up the generate button with the last spec box.
        CmdNewGoodCode.Left = _dcmSpec_15.Left
    End Sub

    ''' <summary>
    ''' Order matters: dcmSpec(i) must be the box for Spec(i+1), because the category handler binds
    ''' box i to that column.
    ''' </summary>
    Sub InitArrayControls()
        'Initialize arrays
        dcmCountunit.Add(_dcmCountunit_1)
        dcmCountunit.Add(_dcmCountunit_2)

        dcmSpec.Add(_dcmSpec_1)
        dcmSpec.Add(_dcmSpec_2)
        dcmSpec.Add(_dcmSpec_3)
        dcmSpec.Add(_dcmSpec_4)
        dcmSpec.Add(_dcmSpec_5)
        dcmSpec.Add(_dcmSpec_6)
        dcmSpec.Add(_dcmSpec_7)
        dcmSpec.Add(_dcmSpec_8)
        dcmSpec.Add(_dcmSpec_9)
        dcmSpec.Add(_dcmSpec_10)
        dcmSpec.Add(_dcmSpec_11)
        dcmSpec.Add(_dcmSpec_12)
        dcmSpec.Add(_dcmSpec_13)
        dcmSpec.Add(_dcmSpec_14)
        dcmSpec.Add(_dcmSpec_15)

        ' Clears the grid, so it has no rows until generation or an Excel import.
        GridGood.DataSource = Nothing
    End Sub


    Private Sub GrpCode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _
        GrpCode.Enter
        ' The F2 search hint shows while the group box has focus and is cleared on Leave.
        stbMsg("F2 : جستجو")
    End Sub
    Private Sub GrpCode_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles _
        GrpCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' PrgKeyPress may rewrite the key or set it to 0. A 0 is marked handled, so the character
        ' never reaches the box.
        PrgKeyPress(KeyAscii, KeyMode.T_number + KeyMode.F_number)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub GrpCode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles GrpCode.Leave
        stbMsg("")
    End Sub
    Private Sub GrpCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles GrpCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' Opens the group tree for a pick. Once outcall returns, the chosen group's GId is
            ' read from the shared Dsc_Srch.fvpDesc.
            Dim F As New frmGrpGoodTree()
            F.Command1.Visible = True
            F.Command2.Visible = True
            WhichOpenForm = 2
            F.outcall(1, Me)
            Dim strSQL As String
            strSQL = String.Format("Select GCode,GName,GId From GoodGroup Where GId ={0} ", Dsc_Srch.fvpDesc)

            Dim myDt As DataTable = JMPUB.SQLLib.SelectX(strSQL)
            ' If nothing was picked or the id matches no group, the group code, name and
            ' GoodGroupId keep their previous values.
            If myDt.Rows.Count > 0 Then
                GrpCode.Text = myDt.Rows(0)("GCode")
                GrpName.Text = myDt.Rows(0)("GName")
                GoodGroupId = myDt.Rows(0)("GId")
            End If
            ' Clears the shared search values, so a later lookup does not pick up this result.
            Dsc_Srch.fvpCond = ""
            Dsc_Srch.fvpDesc = ""
        End If
    End Sub
    Private Sub CmdNewGoodCode_Click(sender As Object, e As EventArgs) Handles CmdNewGoodCode.Click


        Me.Cursor = Cursors.WaitCursor
        ' Analyze is hidden while rows are built, so it cannot run on a half-filled grid.
        CmdAnalyze.Visible = False
        Dim dv As DataTable = GenerateConcatenatedValues()
        GridGood.DataSource = dv
        VGood.BestFitColumns()
        Dim aColumn As DevExpress.XtraGrid.Columns.GridColumn
        ' Only the active flag and the barcode stay editable. Code, name, specs and units come
        ' from generation and are fixed in the grid.
        For Each aColumn In VGood.Columns
            If aColumn.FieldName = "batchFlag" Or aColumn.FieldName = "OtherT3" Then
                aColumn.OptionsColumn.AllowEdit = True
            Else
                aColumn.OptionsColumn.AllowEdit = False
            End If
            ' Text-heavy columns are widened to their best fit plus 10 pixels.
            If aColumn.FieldName = "GoodCode" Or aColumn.FieldName = "GoodName" Or aColumn.FieldName = "Spec9" Or aColumn.FieldName = "Spec10" Or aColumn.FieldName = "OtherT3" Then
                VGood.CalcColumnBestWidth(aColumn)
                aColumn.Width = aColumn.GetBestWidth + 10
            End If

        Next
        CmdAnalyze.Visible = True
        Me.Cursor = Cursors.Default

        Call JMPUB.Message.Msg(
            "ساخت کد کالاها با موفقیت انجام شد و به لیست منتقل گردید" & " " & "ابتدا عملیات آنالیز و سپس ثبت گردد")

    End Sub
    ''' <summary>
    ''' Returns one row per combination of checked spec values, with an unchecked box counting as
    ''' one empty value. For example, two values checked in Spec9, three in Spec10 and none
    ''' elsewhere give 2 × 3 = 6 rows.
    ''' </summary>
    Private Function GenerateConcatenatedValues() As DataTable

        Dim dtb As New DataTable
        Dim result As New List(Of String)
        Dim cmbBoxes() As DevExpress.XtraEditors.CheckedComboBoxEdit =
                New DevExpress.XtraEditors.CheckedComboBoxEdit() _
                    {_dcmSpec_1, _dcmSpec_2, _dcmSpec_3, _dcmSpec_4, _dcmSpec_5, _dcmSpec_6, _dcmSpec_7, _dcmSpec_8,
                     _dcmSpec_9, _dcmSpec_10, _dcmSpec_11, _dcmSpec_12, _dcmSpec_13, _dcmSpec_14, _dcmSpec_15}
        Dim newList As New List(Of List(Of String)) 'ایجاد لیست کلی، که باید لیست های جدید به آن اضافه شوند 
        For Each cmbBox As DevExpress.XtraEditors.CheckedComboBoxEdit In cmbBoxes
            Dim subList As New List(Of String)
            For Each box As CheckedListBoxItem In cmbBox.Properties.Items
                ' SqlText doubles each value's quotes and the value is wrapped in quotes, so it
                ' can go straight into the GoodCodeGen call as a SQL literal.
                If box.CheckState = CheckState.Checked Then subList.Add("'" + SqlText(box.Value) + "'")  'ایجاد لیست جدید
            Next
            ' Without this placeholder an empty box would make the product below empty. '' keeps
            ' the box's position and yields an empty spec.
            If subList.Count = 0 Then subList.Add("''")
            newList.Add(subList) 'اضافه کردن لیست جدید به لیست کلی
        Next

        ' Cartesian product, built one box at a time. Each pass appends every value of the next
        ' box, plus a null-char separator, to every string built so far. After box 1 with 'A','B'
        ' and box 2 with '', the list holds 'A'\0''\0 and 'B'\0''\0.
        Dim currentList As New List(Of String) From {String.Empty} 'مقدار اولیه 
        For Each list As List(Of String) In newList 'پیمایش لیست های جدید شکل گرفته
            Dim templist As New List(Of String)
            For Each currentString As String In currentList
                For Each listString As String In list
                    templist.Add(currentString & listString & ControlChars.NullChar) ' تشکیل استرینگ جدید ی که در برگیرنده ترکیب تمام استرینگ های ستون های قبلی و جدید می باشد
                Next
            Next
            currentList = templist ' همه ترکیبات در درون لیست
        Next

        For Each tmp As String In currentList
            ' Every segment is at least two quote characters, so TrimEnd removes only the final
            ' separator. The later Split then gives exactly 15 parts, with part k holding
            ' Spec(k+1).
            Dim tempval As String = tmp.TrimEnd(ControlChars.NullChar)
            result.Add(tempval)
        Next

        ' Columns are added in the grid's display order: flag, code, barcode, name, specs, units,
        ' ratio, category, group.
        Dim dCoumns As New DataColumn("batchFlag", GetType(Boolean))
        dCoumns.Caption = "فعال"
        dtb.Columns.Add(dCoumns)
        dCoumns = New DataColumn("GoodCode", GetType(String))
        dCoumns.Caption = "کدکالا"
        dtb.Columns.Add(dCoumns)

        dCoumns = New DataColumn("OtherT3", GetType(String))
        dCoumns.Caption = "بارکد"
        dtb.Columns.Add(dCoumns)

        dCoumns = New DataColumn("GoodName", GetType(String))
        dCoumns.Caption = "شرح کالا"
        dtb.Columns.Add(dCoumns)

        ' One string column per spec label. The Spec1 to Spec15 writes below need SpecDesc.Count
        ' to be at least 15.
        Dim SpecCount As Integer = SpecDesc.Count
        For myCount = 1 To SpecCount


            dCoumns = New DataColumn("Spec" & myCount, GetType(String))
            dCoumns.Caption = SpecDesc(myCount).Text
            dtb.Columns.Add(dCoumns)
        Next


        dCoumns = New DataColumn("CountUnit", GetType(String))
        dCoumns.Caption = "واحد اول"
        dtb.Columns.Add(dCoumns)

        dCoumns = New DataColumn("SecondUnit", GetType(String))
        dCoumns.Caption = "واحد دوم"
        dtb.Columns.Add(dCoumns)

        dCoumns = New DataColumn("UnitsRatio", GetType(Int32))
        dCoumns.Caption = "نسبت تبدیل"
        dtb.Columns.Add(dCoumns)

        dCoumns = New DataColumn("CatCode", GetType(Int32))
        dCoumns.Caption = "طبقه کالا"
        dtb.Columns.Add(dCoumns)

        dCoumns = New DataColumn("GCode", GetType(Int64))
        dCoumns.Caption = "گروه کالا"
        dtb.Columns.Add(dCoumns)

        Dim mySplitVals As String()

        For Each resultstring In result
            Dim drow As DataRow = dtb.NewRow
            ' Generated rows start with the flag False, so RowStyle shows them Bisque until
            ' Analyze runs.
            drow("batchFlag") = False
            mySplitVals = resultstring.Split(ControlChars.NullChar)
            ' The code function gets, in order, Spec1, an empty literal, Spec6 to Spec10, then
            ' Spec15 and Spec14, each already a quoted literal. The first cell of its result
            ' becomes the code.
            Dim dt As Object =
                    JMPUB.SQLLib.SelectX(
                        String.Format("Select  dbo.GoodCodeGen({0},{1},{2},{3},{4},{5},{6},{7},{8})", mySplitVals(0), "''",
                                      mySplitVals(5), mySplitVals(6), mySplitVals(7), mySplitVals(8), mySplitVals(9),
                                      mySplitVals(14), mySplitVals(13)))
            ' When the function returns no row, the user is told, but the row is still added
            ' without a code. The save skips rows whose code is blank.
            If dt.Rows.Count > 0 Then
                drow("GoodCode") = dt.Rows(0)(0)
            Else
                Call JMPUB.Message.Msg("اين کد قابل تعریف نیست.")
            End If

            drow("GoodName") = GoodName.Text
            drow("CountUnit") = _dcmCountunit_1.Text
            drow("SecondUnit") = _dcmCountunit_2.Text
            ' An empty ratio or group code becomes DBNull rather than a failed conversion into the
            ' Int32 and Int64 columns.
            drow("UnitsRatio") = If(Ratio.Text.Trim = "", CObj(DBNull.Value), CObj(Ratio.Text))
            drow("CatCode") = cmbCatCode.SelectedValue
            drow("GCode") = If(GrpCode.Text.Trim = "", CObj(DBNull.Value), CObj(GrpCode.Text))
            drow("OtherT3") = txtBarCode.Text
            ' Strips the surrounding quotes and undoes SqlText's doubling, so the grid shows the
            ' raw value. A placeholder '' becomes an empty string.
            drow("Spec1") = mySplitVals(0).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec2") = mySplitVals(1).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec3") = mySplitVals(2).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec4") = mySplitVals(3).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec5") = mySplitVals(4).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec6") = mySplitVals(5).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec7") = mySplitVals(6).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec8") = mySplitVals(7).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec9") = mySplitVals(8).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec10") = mySplitVals(9).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec11") = mySplitVals(10).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec12") = mySplitVals(11).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec13") = mySplitVals(12).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec14") = mySplitVals(13).TrimEnd("'").TrimStart("'").Replace("''", "'")
            drow("Spec15") = mySplitVals(14).TrimEnd("'").TrimStart("'").Replace("''", "'")
            dtb.Rows.Add(drow)
            dtb.AcceptChanges()
        Next
        Return dtb

    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal. Convert.ToString turns
    ''' Nothing into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Saves the grid rows that Analyze approved; both save buttons run this handler.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles CmdListSave.Click, cmdSave.Click

        Dim ErrPnt As Integer
        Dim SaveTrans As System.Data.SqlClient.SqlTransaction
        Dim myInsertQuery As String
        Dim InsertCount As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ' The button stays hidden after the run, on success or error. Another save therefore needs
        ' another Analyze, which shows it again.
        cmdSave.Visible = False
        Dim goodIns As Integer
        For i As Integer = 0 To VGood.RowCount - 1
            Dim goodFlag As Boolean

            ' A row qualifies only with a non-blank code, a true flag and a 13-character barcode.
            ' A flag that Analyze cleared or set False excludes the row.
            If Not (VGood.GetRowCellValue(i, "GoodCode").ToString().Trim() = "") AndAlso
               JMPUB.Tools.NullCheck(VGood.GetRowCellValue(i, "batchFlag"), False) = True Then
                goodFlag = True
            Else
                goodFlag = False
            End If

            If goodFlag And (Not (VGood.GetRowCellValue(i, "OtherT3").ToString().Trim() = "")) And
               VGood.GetRowCellValue(i, "OtherT3").ToString().Trim().Length = 13 Then
                ' Each row gets its own transaction on the shared connection, so rows committed
                ' before a failure stay saved.
                SaveTrans = JMPUB.Pub1.MyCn.BeginTransaction
                myInsertQuery = ""
                ' A null UnitsRatio becomes the SQL literal Null, and GId comes from GoodGroupId
                ' rather than the row. Only rows flagged true reach this point, so each one stores
                ' batchFlag as 0. Standard is 1 when chkMaliat is checked.
                myInsertQuery = String.Format(" INSERT INTO Good (GoodCode, CatCode, GoodName, CountUnit, " &
                                              " SecondUnit, UnitsRatio, " &
                                              " GId, batchFlag, Standard)" & vbCrLf &
                                              "                                     VALUES ('{0}', {1}, '{2}', '{3}', '{4}', {5},{6},{7}, {8}) ",
                                              SqlText(VGood.GetRowCellValue(i, "GoodCode")),
                                              VGood.GetRowCellValue(i, "CatCode"),
                                              SqlText(VGood.GetRowCellValue(i, "GoodName")),
                                              SqlText(VGood.GetRowCellValue(i, "CountUnit")),
                                              SqlText(VGood.GetRowCellValue(i, "SecondUnit")),
                                              JMPUB.Tools.NullCheck(VGood.GetRowCellValue(i, "UnitsRatio"), "Null"),
                                              GoodGroupId,
                                              IIf(CBool(VGood.GetRowCellValue(i, "batchFlag")), "0", "1"),
                                              IIf(chkMaliat.Checked = True, "1", "0"))
                goodIns = JMPUB.SQLLib.ExecuteX(myInsertQuery, True, 0, False, True, ErrPnt, SaveTrans)
                ' A negative result from ExecuteX is taken as failure and jumps out of the whole
                ' loop to the error block.
                If goodIns < 0 Then

                    GoTo ErrorSaveThis
                End If


                'حالا ویژگی های این کالا ذخیره می شود
                myInsertQuery = String.Format(" INSERT INTO GoodCompInfo (GoodCode, Spec1, Spec2, Spec3, Spec4, Spec5, Spec6, Spec7, Spec8, Spec9, Spec10, Spec11, Spec12, Spec13, Spec14, Spec15,OtherT3)" & vbCrLf &
                                              "                                     VALUES ('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}','{9}','{10}','{11}','{12}','{13}','{14}','{15}','{16}') ",
                                              SqlText(VGood.GetRowCellValue(i, "GoodCode")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec1")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec2")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec3")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec4")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec5")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec6")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec7")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec8")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec9")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec10")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec11")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec12")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec13")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec14")),
                                              SqlText(VGood.GetRowCellValue(i, "Spec15")),
                                              SqlText(VGood.GetRowCellValue(i, "OtherT3")))
                ' The specs and barcode go into GoodCompInfo under the same code and inside the
                ' same transaction as the Good row, so both inserts commit or neither does.
                Dim goodCompInsert As Integer = JMPUB.SQLLib.ExecuteX(myInsertQuery, True, 0,
                                                                      False,
                                                                      True,
                                                                      ErrPnt, SaveTrans)


                If goodCompInsert < 0 Then
                    GoTo ErrorSaveThis
                End If

                ' Counted only after both inserts succeed, just before the commit.
                InsertCount += 1
                SaveTrans.Commit()

            End If
        Next
        CmdAnalyze.Visible = True
        Me.Cursor = Cursors.Default

        Call JMPUB.Message.Msg(
            " تعداد " & InsertCount.ToString & " کالا در سیستم ثبت گردید")
        Exit Sub
        ' Reached only through GoTo. It rolls back the current row's transaction, reports the
        ' error and skips the count message; rows saved earlier are not undone.
        ErrorSaveThis:
        If (SaveTrans IsNot Nothing) Then SaveTrans.Rollback()
        JMPUB.SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", ErrPnt)
        QueryErrors(False)

        cmdSave.Visible = False
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub CmdAnalyze_Click(sender As Object, e As EventArgs) Handles CmdAnalyze.Click
        Dim dt As DataTable
        Dim varSQL As String
        If VGood.RowCount <= 0 Then Exit Sub

        varSQL = ""

        ' Barcodes continue from a start value. With the box empty, the start is the category's
        ' highest OtherT3 plus 1; isnull turns an empty category into '0', so numbering starts at
        ' 1. Otherwise the typed value plus 1 is used. For example, 2000000000123 gives
        ' 2000000000124 for row 0 and 2000000000125 for row 1.
        Dim newBar As Long = 1
        If txtBarCode.Text.Trim = "" Then

            varSQL = String.Format("Select isnull(Max(G.OtherT3),'0') As MaxBar   From GoodV G WHERE G.CatCode = {0}",
                                   cmbCatCode.SelectedValue)
            dt = JMPUB.SQLLib.SelectX(varSQL)
            If dt.Rows.Count > 0 Then newBar = Val(dt.Rows(0)("MaxBar")) + 1

        Else
            newBar = Val(txtBarCode.Text.Trim) + 1
        End If

        ' Overwrites every row's barcode, including barcodes typed in the grid or imported from
        ' Excel.
        For i As Integer = 0 To VGood.RowCount - 1
            VGood.SetRowCellValue(i, "OtherT3", newBar + i)
        Next
        VGood.Columns.Item("OtherT3").BestFit()
        For i As Integer = 0 To VGood.RowCount - 1
            ' A row matches when an existing code contains its code or an existing barcode equals
            ' its barcode. Matched rows get their flag cleared, which RowStyle paints Azure when
            ' it reads back as DBNull.
            varSQL = String.Format(
                "Select GoodCode From GoodV G Where GoodCode Like '%{0}%' Or OtherT3 ='{1}'",
                                   VGood.GetRowCellValue(i, "GoodCode").ToString().Trim().Replace("'", "''"),
                                   VGood.GetRowCellValue(i, "OtherT3").ToString.Trim.Replace("'", "''"))

            dt = JMPUB.SQLLib.SelectX(varSQL, useCache:=True)
            If dt.Rows.Count > 0 Then
                VGood.SetRowCellValue(i, "batchFlag", Nothing)
            Else
                VGood.SetRowCellValue(i, "batchFlag", True)
                ' Unmatched rows are approved only with a 13-character barcode and an 18-character
                ' trimmed code. Others are set False and painted Bisque.
                If Not (VGood.GetRowCellValue(i, "OtherT3").ToString.Length = 13) Or Not (VGood.GetRowCellValue(i, "GoodCode").ToString.Trim.Length = 18) Then
                    VGood.SetRowCellValue(i, "batchFlag", False)
                Else
                    VGood.SetRowCellValue(i, "batchFlag", True)


                End If
            End If
        Next

        ' Saving is offered only after an analysis.
        cmdSave.Visible = True
        cmdSave.Enabled = True
        varSQL = "آنالیز با موفقیت انجام شد به ردیف های رنگی توجه شود"
        Call JMPUB.Message.Msg(varSQL)
    End Sub


    Private Sub VGood_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) _
        Handles VGood.RowStyle
        If VGood Is Nothing Then Exit Sub
        If VGood.RowCount <= 0 Then Exit Sub
        If e.RowHandle < 0 Then Exit Sub
        ' Colours follow the flag: null marks an existing code or barcode, and False marks a
        ' length problem or an unanalyzed row. True rows keep the default look.
        If IsDBNull(VGood.GetRowCellValue(e.RowHandle, "batchFlag")) Then
            e.Appearance.BackColor = Color.Azure
        ElseIf VGood.GetRowCellValue(e.RowHandle, "batchFlag") = False Then
            e.Appearance.BackColor = Color.Bisque
        End If

    End Sub

    Private Sub CmdLoadExcel_Click(sender As Object, e As EventArgs) Handles CmdLoadExcel.Click
        Dim filePath As String = ""
        Dim sheetName As String = ""
        Dim MyConnection As String = ""
        ' Any runtime error jumps to the handler at the end, which shows the error's description.
        On Error GoTo Err_btnImport_Click
        Err.Clear()
        If (MsgBox("از شیت اول طبق فرمت ساخته شده توسط سیستم اطلاعات استخراج می گردد " _
                   & " آیا انتقال شروع شود ؟", MsgBoxStyle.YesNo, "توجه") = vbNo) Then Exit Sub

        If OpenFileDialogExcel.ShowDialog() <> DialogResult.OK Then Exit Sub
        filePath = OpenFileDialogExcel.FileName
        Cursor = Cursors.WaitCursor
        GridGood.DataSource = Nothing
        Dim sn As String
        Dim sheetCount As Integer
        Dim flx As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        ' Only the first sheet is loaded into flx, though the loop still walks every sheet name.
        For Each sn In flx.LoadExcelSheetNames(filePath)
            sheetCount += 1
            flx.FixedCols = 0
            flx.FixedRows = 0
            If sheetCount = 1 Then
                flx.LoadExcel(filePath, sn)
            End If

        Next


        Dim startRow As Integer
        ' With ChkHeader checked, copying starts at sheet row 0; otherwise row 0 is skipped. Rows
        ' keep their sheet index, so skipped rows stay empty in flx2, which is made startRow rows
        ' longer.
        If ChkHeader.Checked = True Then
            startRow = 0
        Else
            startRow = 1
        End If


        flx.AllowFiltering = True
        Dim flx2 As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        ' Redrawing is off while values are copied cell by cell, and is turned back on before
        ' disposal.
        flx2.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        flx2.Rows = flx.Rows + startRow
        flx2.Cols = flx.Cols
        For m = startRow To flx.Rows - 1

            For n = 0 To flx.Cols - 1
                flx2.TextMatrix(m, n) = flx.Item(m, n)
            Next
        Next

        flx.Dispose()


        ' GoodImport maps the sheet's columns: its column i+1 gives the field name in row 0 and
        ' the caption in row 1 for sheet column i. Row 1 is read, so the table needs two rows. A
        ' null name leaves that column unnamed.
        Dim dt As DataTable = JMPUB.SQLLib.UseX("GoodImport")
        If dt.Rows.Count = 0 Then
            MsgBox("جدول نگاشت تنطیم نیست ")
            Exit Sub
        End If

        For i As Integer = 0 To flx2.ColumnCollection.Count - 1
            If i + 1 < dt.Columns.Count AndAlso Not IsDBNull(dt.Rows(0)(i + 1)) Then
                flx2.ColumnCollection.Item(i).Caption = dt.Rows(1)(i + 1)
                flx2.ColumnCollection.Item(i).Name = dt.Rows(0)(i + 1)
            End If

        Next

        ' Adds the active flag as the first column and an empty GoodCodeSys column at position 2.
        flx2.ColumnCollection.Add()
        flx2.ColumnCollection.Item(flx2.Cols - 1).Caption = "فعال"
        flx2.ColumnCollection.Item(flx2.Cols - 1).DataType = GetType(Boolean)
        flx2.ColumnCollection.Item(flx2.Cols - 1).Name = "batchFlag"
        flx2.ColumnCollection.Item(flx2.Cols - 1).Move(0)

        flx2.ColumnCollection.Add()
        flx2.ColumnCollection.Item(flx2.Cols - 1).Caption = "کد سیستم"
        flx2.ColumnCollection.Item(flx2.Cols - 1).Name = "GoodCodeSys"
        flx2.ColumnCollection.Item(flx2.Cols - 1).Move(2)

        flx2.FixedCols = 0
        Dim dtb = FlxCreateDataTable(flx2)
        GridGood.DataSource = dtb
        ' Captions are copied only where a grid column's field name matches the flex column at the
        ' same position.
        VGood.PopulateColumns()
        For i As Integer = 0 To flx2.ColumnCollection.Count - 1
            If VGood.Columns(i).FieldName = flx2.ColumnCollection.Item(i).Name Then VGood.Columns(i).Caption = flx2.ColumnCollection.Item(i).Caption
        Next
        VGood.BestFitColumns()
        flx2.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        flx2.Dispose()
        CmdAnalyze.Visible = True
        Cursor = Cursors.Default
        Exit Sub

Err_btnImport_Click:
        err_cls()
        MsgBox(Err.Description)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Any comma in the EditValue of these 13 boxes, as several checked items produce, blocks
    ''' leaving the box being validated and shows the error on it. Spec9 and Spec10 are not checked
    ''' here, so only they can feed several values into the combinations.
    ''' </summary>
    Private Sub _dcmSpec__Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _dcmSpec_1.Validating, _dcmSpec_3.Validating, _dcmSpec_2.Validating, _dcmSpec_4.Validating, _dcmSpec_6.Validating, _dcmSpec_5.Validating, _dcmSpec_8.Validating, _dcmSpec_7.Validating, _dcmSpec_13.Validating, _dcmSpec_14.Validating, _dcmSpec_15.Validating, _dcmSpec_11.Validating, _dcmSpec_12.Validating

        If Convert.ToString(_dcmSpec_1.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_2.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_3.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_4.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_5.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_6.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_7.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_8.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_11.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_12.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_13.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_14.EditValue).Contains(",") Or Convert.ToString(_dcmSpec_15.EditValue).Contains(",") Then
            e.Cancel = True
            Dim cc = DirectCast(sender, DevExpress.XtraEditors.CheckedComboBoxEdit)
            cc.ErrorText = "فقط یک مقدار انتخاب گردد"
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the grid to an .xlsx file chosen by the user; cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub CmdExportExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        Dim dlgSave As SaveFileDialog = New SaveFileDialog()
        Dim filePath As String = ""

        dlgSave.Filter = "Excel files (*.xlsx)|*.xlsx"
        dlgSave.Title = "ذخیره فایل اکسل"
        dlgSave.DefaultExt = "xlsx"
        dlgSave.OverwritePrompt = True
        dlgSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlgSave.RestoreDirectory = True

        If dlgSave.ShowDialog() = DialogResult.OK Then
            filePath = dlgSave.FileName
            Cursor = Cursors.WaitCursor

            Me.GridGood.ExportToXlsx(filePath)
            Cursor = Cursors.Default
        End If
        dlgSave.Dispose()
    End Sub

   
End Class
