' Validates the rows of an asset-import grid before they are saved, and drives the single-asset
' entry fields on the same form. Checked_aseet walks the selected grid rows and checks each
' required field, and each lookup value against its base table through SQLLib.SelectX. It stops at
' the first bad row, then rejects plate numbers already stored in as_zcmain. On load the form
' checks read access, fills the lookup combos and resets the entry fields. The goods-code box and
' the asset-name combo keep each other in step, and price, quantity or depreciation edits
' recompute the value field.
Imports JMPUB

Imports System.Linq
Imports System.Windows.forms
Imports System
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "مطابقت داده های انتخابی"

    ''' <summary>
    ''' Returns True only when at least one row is selected, every selected row passes all field
    ''' checks and none of their plate numbers already exists. It returns False at the first failing
    ''' row, so later rows are not checked until that one is corrected.
    ''' </summary>
    Private Function Checked_aseet() As Boolean
        ' TotalPelak collects the plate numbers of the selected rows as a quoted, comma-separated
        ' list for a single IN query after the loop.
        Dim error_flag As Integer = 0, selected_count As Integer = 0, TotalPelak As String = ""
        Dim result As DataTable
        Dim msgerr As String
        For i = 0 To EqGrid.RowCount - 1
            Dim str As Object = EqGrid.GetRowCellValue(i, EqGrid.Columns("Selected"))
            ' Only rows whose Selected cell reads "True" are validated, counted and added to the
            ' plate list.
            If str.ToString = "True" Then
                selected_count = selected_count + 1
                ' Messages for one row are gathered here, so one row can report several problems
                ' at once.
                msgerr = ""
                If Trim(GetValue(i, "bh").ToString) = "" Then msgerr = msgerr & "شماره پلاک صحیح وارد گردد" + vbCrLf
                ' Single quotes are doubled before quoting, so a plate O'B is added as 'O''B',
                ' followed by a trailing comma.
                TotalPelak = TotalPelak & "'" & Trim(GetValue(i, "bh").ToString).Replace("'", "''") & "',"
                If Trim(GetValue(i, "bh").ToString) = "" Then msgerr = msgerr & "شماره پلاک صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "gbbh").ToString) = "" Then msgerr = msgerr & "کد کالا وارد گردد" + vbCrLf
                ' The asset name must match a GoodName exactly, in a category whose catClassCode
                ' is 4.
                If Trim(GetValue(i, "mc").ToString) = "" Or SQLLib.SelectX(" SELECT G.CatCode AS ID,G.GoodName AS zcmc  FROM Good G INNER JOIN GoodCategory GC ON G.CatCode = GC.CatCode WHERE catClassCode IN (4) and  GoodName ='" & GetValue(i, "mc").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "نام دارایی از لیست انتخاب گردد" + vbCrLf
                If Trim(GetValue(i, "zclb")) = "" Or SQLLib.SelectX("SELECT  zclb FROM As_BaseZclb  Where zclb ='" & GetValue(i, "zclb").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "طبقه دارایی از لیست انتخاب گردد" + vbCrLf
                If Trim(GetValue(i, "zjfs")) = "" Or SQLLib.SelectX("SELECT  zjfs FROM As_BaseZjfs   Where zjfs ='" & GetValue(i, "zjfs").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "نوع خرید از لیست انتخاب گردد" + vbCrLf
                ' The cost centre is optional: an empty value passes, and a non-empty one must
                ' exist as a detail account of ClassType 4.
                If Trim(GetValue(i, "sybm")) <> "" And SQLLib.SelectX("SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 and  DetailAccDesc ='" & GetValue(i, "sybm").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "مرکز هزینه از لیست انتخاب گردد" + vbCrLf
                ' The company description is checked only when the sccj code is empty and a
                ' description was typed.
                If Trim(GetValue(i, "sccj")) = "" AndAlso (GetValue(i, "sccjdesc").ToString <> "" And SQLLib.SelectX("SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D INNER JOIN dbo.A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 and  DetailAccDesc ='" & GetValue(i, "sccjdesc").ToString.Replace("'", "''") & "'").Rows.Count = 0) Then msgerr = msgerr & "تفضیل شرکت نادرست است" + vbCrLf
                If Trim(GetValue(i, "syqk")) = "" Or SQLLib.SelectX("SELECT * FROM  As_BaseSyqk WHERE  syqk ='" & GetValue(i, "syqk").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "نوع مصرف از لیست انتخاب گردد" + vbCrLf
                If Trim(GetValue(i, "cfdd")) = "" Or SQLLib.SelectX("SELECT * FROM  As_BaseCfdd WHERE  Cfdd ='" & GetValue(i, "cfdd").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "مکان استقرار از لیست انتخاب گردد" + vbCrLf
                If Trim(GetValue(i, "bgry")) = "" Or SQLLib.SelectX("SELECT * FROM  As_BaseBgry WHERE  bgry ='" & GetValue(i, "bgry").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "جمعدار از لیست انتخاب گردد" + vbCrLf
                If Trim(GetValue(i, "dw")) = "" Or SQLLib.SelectX("SELECT * FROM  As_BaseJldw WHERE  jldw ='" & GetValue(i, "dw").ToString.Replace("'", "''") & "'").Rows.Count = 0 Then msgerr = msgerr & "واحد از لیست انتخاب گردد" + vbCrLf
                ' DateConvert.DtoN returning a negative value is treated as an invalid date.
                If Trim(GetValue(i, "rzrq")) = "" Or DateConvert.DtoN(GetValue(i, "rzrq")) < 0 Then msgerr = msgerr & "تاريخ بهره برداري صحیح وارد گردد" + vbCrLf
                ' Quantity must be an integer and not zero. Unit price and salvage value below
                ' must be integers above zero.
                If Trim(GetValue(i, "sl")) = "" Or Not Tools.IsInt(GetValue(i, "sl")) Or Val(GetValue(i, "sl")) = 0 Then msgerr = msgerr & "مقدار صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "dj")) = "" Or Not Tools.IsInt(GetValue(i, "dj")) Or Val(GetValue(i, "dj")) <= 0 Then msgerr = msgerr & "قيمت واحد صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "valdispose")) = "" Or Not Tools.IsInt(GetValue(i, "valdispose")) Or Val(GetValue(i, "valdispose")) <= 0 Then msgerr = msgerr & "ارزش اسقاط صحیح وارد گردد" + vbCrLf
                If CStr(Trim(GetValue(i, "zcyz"))) = "" Or (Not Tools.IsInt(GetValue(i, "zcyz"))) Then msgerr = msgerr & "هزينه دارايي صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "ljzj")) = "" Or Not Tools.IsInt(GetValue(i, "ljzj")) Then msgerr = msgerr & "استهلاک انباشته صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "zcjz")) = "" Or Not Tools.IsInt(GetValue(i, "zcjz")) Or Val(GetValue(i, "zcjz")) = 0 Then msgerr = msgerr & "قيمت تمام شده دارايي صحیح وارد گردد" + vbCrLf
                ' An empty rate always fails. A zero rate fails only when the chosen calculation
                ' method is the declining-depreciation entry.
                If (Trim(GetValue(i, "jczl").ToString) = "") Or (Val(GetValue(i, "jczl").ToString) = "0" AndAlso GetValue(i, "zjff").ToString = "روش استهلاک نزولي") Then msgerr = msgerr & "نرخ استهلاک صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "djrq")) = "" Or DateConvert.DtoN(GetValue(i, "djrq")) < 0 Then msgerr = msgerr & "تاريخ ثبت صحیح وارد گردد" + vbCrLf
                ' The method text must be one of the items already loaded into CMBZJFF.
                If Trim(GetValue(i, "zjff")) = "" Or Not CMBZJFF.Properties.Items.Contains(GetValue(i, "zjff").ToString) Then msgerr = msgerr & "روش محاسبه صحیح وارد گردد" + vbCrLf
                If Trim(GetValue(i, "zjff")) = "" Or Not CMBZJFF.Properties.Items.Contains(GetValue(i, "zjff").ToString) Then msgerr = msgerr & "روش محاسبه صحیح وارد گردد" + vbCrLf
                Dim detailCode As Long
                ' The receiver code must parse as a Long and exist as a DetailAcccode. It is
                ' written back with the invariant culture, so the number goes into the SQL without
                ' group separators.
                If Trim(GetValue(i, "detailcode")) = "" OrElse Not Long.TryParse(GetValue(i, "detailcode").ToString, detailCode) OrElse SQLLib.SelectX("SELECT D.DetailAccDesc AS sybm FROM dbo.A_DetailAccIdent D Where DetailAcccode =" & detailCode.ToString(Globalization.CultureInfo.InvariantCulture) & "").Rows.Count = 0 Then msgerr = msgerr & "تحویل گیرنده از لیست انتخاب گردد" + vbCrLf
                ' Both the usage voucher number and its year must be filled.
                If Trim(GetValue(i, "rdnouse")) = "" Or Trim(GetValue(i, "yearrdnouse")) = "" Then msgerr = msgerr & "حواله مصرف انتخاب گردد" + vbCrLf
                If msgerr <> "" Then
                    error_flag = error_flag + 1
                    ' The failing row is focused and its messages are attached to the bh column,
                    ' headed by the row's plate number, so the user sees them in the grid.
                    EqGrid.ClearSelection()
                    EqGrid.FocusedRowHandle = i
                    EqGrid.SetColumnError(EqGrid.Columns("bh"), "شماره پلاک : " & GetValue(i, "bh") & vbCrLf & msgerr, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                    Return False
                End If
            End If
        Next
        If selected_count = 0 Then
            MsgBox("هیچ ردیفی انتخاب نشده")
            Return False
        Else
            ' Mid drops the trailing comma, so 'A','B', becomes 'A','B'. The list is never empty
            ' here, because each selected row added one entry.
            result = SQLLib.SelectX("select bh from as_zcmain where bh in (" & Mid(TotalPelak, 1, Len(TotalPelak) - 1) & ")")
            If result.Rows.Count > 0 Then
                Dim S As String = ""
                For i = 0 To result.Rows.Count - 1
                    ' Existing plates are joined with a trailing dash and shown in one message.
                    S = S & result.Rows(i)(0) & "-"
                Next
                MsgBox("شماره پلاک های زیر در سیستم موجود است !" & vbCrLf & S)
                Return False
            End If
            If error_flag = 0 Then
                MsgBox("اطلاعات وارد شده صحیح است!")
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Private Sub BTNValidation_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNValidation.ItemClick
        ' The result is discarded; the button only shows the validation messages and grid errors.
        Checked_aseet()
    End Sub
#End Region
    ''' <summary>
    ''' Every lookup uses the same column for its value and its display, so EditValue holds the
    ''' description text itself, which is what Checked_aseet compares against the base tables. Each
    ''' lookup is first set to its first item, except cmbSyqk.
    ''' </summary>
    Private Sub BindComboBox()
        cmbBgry.Properties.DataSource = oper.GetDataSetBaseBgry.Tables(0).DefaultView
        cmbBgry.Properties.ValueMember = "bgry"
        cmbBgry.Properties.DisplayMember = "bgry"
        cmbBgry.ItemIndex = 0
        cmbBgry.Properties.Columns.Clear()
        cmbBgry.Properties.Columns.Add(New Controls.LookUpColumnInfo("bgry", "شرح"))
        cmbCfdd.Properties.DataSource = oper.GetDataSetBaseCfdd.Tables(0).DefaultView
        cmbCfdd.Properties.ValueMember = "cfdd"
        cmbCfdd.Properties.DisplayMember = "cfdd"
        cmbCfdd.ItemIndex = 0
        cmbCfdd.Properties.Columns.Clear()
        cmbCfdd.Properties.Columns.Add(New Controls.LookUpColumnInfo("cfdd", ""))
        CmbMC.Properties.DataSource = oper.GetDataSetBaseZcmc.Tables(0).DefaultView
        CmbMC.Properties.ValueMember = "zcmc"
        CmbMC.Properties.DisplayMember = "zcmc"
        CmbMC.ItemIndex = 0
        CmbMC.Properties.Columns.Clear()
        ' The asset-name lookup also shows the ID column. CmbMC_EditValueChanged reads that first
        ' column back as the goods code.
        CmbMC.Properties.Columns.Add(New Controls.LookUpColumnInfo("ID", 5, "کد"))
        CmbMC.Properties.Columns.Add(New Controls.LookUpColumnInfo("zcmc", "شرح"))
        cmbSybm.Properties.DataSource = oper.GetDataSetBaseSybm.Tables(0).DefaultView
        cmbSybm.Properties.ValueMember = "sybm"
        cmbSybm.Properties.DisplayMember = "sybm"
        cmbSybm.ItemIndex = 0
        cmbSybm.Properties.Columns.Clear()
        cmbSybm.Properties.Columns.Add(New Controls.LookUpColumnInfo("sybm", ""))
        cmbSyqk.Properties.DataSource = oper.GetDataSetBaseSyqk.Tables(0).DefaultView
        cmbSyqk.Properties.ValueMember = "syqk"
        cmbSyqk.Properties.DisplayMember = "syqk"
        cmbSyqk.ItemIndex = -1
        cmbSyqk.Properties.Columns.Clear()
        cmbSyqk.Properties.Columns.Add(New Controls.LookUpColumnInfo("syqk", ""))
        cmbZclb.Properties.DataSource = oper.GetDataSetBaseZclb.Tables(0).DefaultView
        cmbZclb.Properties.ValueMember = "zclb"
        cmbZclb.Properties.DisplayMember = "zclb"
        cmbZclb.ItemIndex = 0
        cmbZclb.Properties.Columns.Clear()
        cmbZclb.Properties.Columns.Add(New Controls.LookUpColumnInfo("zclb", ""))
        cmbZjfs.Properties.DataSource = oper.GetDataSetBaseZjfs.Tables(0).DefaultView
        cmbZjfs.Properties.ValueMember = "zjfs"
        cmbZjfs.Properties.DisplayMember = "zjfs"
        cmbZjfs.ItemIndex = 0
        cmbZjfs.Properties.Columns.Clear()
        cmbZjfs.Properties.Columns.Add(New Controls.LookUpColumnInfo("zjfs", ""))
        Cmbdw.Properties.DataSource = oper.GetDataSetBaseJldw.Tables(0).DefaultView
        Cmbdw.Properties.ValueMember = "jldw"
        Cmbdw.Properties.DisplayMember = "jldw"
        Cmbdw.ItemIndex = 0
        Cmbdw.Properties.Columns.Clear()
        Cmbdw.Properties.Columns.Add(New Controls.LookUpColumnInfo("jldw", ""))
        dtpLogin.Text = Pub1.curDate
    End Sub

    Private Sub frmImportData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim x1 As Integer = 0
        Dim x2 As Short = 0
        ' Without read right 714 the form closes before any data is loaded, unless the developer
        ' flag is set.
        If UserAccess.AccessRight(x1, x2, 714).IsRead = False And Not Pub1.mvarDeveloperFlag Then
            Me.Close()
            Exit Sub
        End If
        BindComboBox()
        ' The default date range runs from the start of the current fiscal year to the current
        ' date.
        DtpFromDate.EditValue = DateConvert.NtoD(Pub1.objYear.StartDate)
        DtpToDate.EditValue = Pub1.curDate
        ' Runs the method-combo handler once directly, passing Nothing for both arguments.
        cmbZjff_SelectedIndexChanged(Nothing, Nothing)
        txtLoginer.Text = Trim(Pub1.MyUserName)
        ' Overrides the -1 index set in BindComboBox, so the usage type starts on its second item.
        cmbSyqk.ItemIndex = 1
        dtpRzrq.Text = "____/__/__"
        txtJZ.Text = ""
        cmbSyqk.Enabled = True
        dtpRzrq.Enabled = True
        cmbSybm.Enabled = True
        cmbCfdd.Enabled = True
        txtGjbh.Enabled = True
        CmbMC.Enabled = True
        txtSccj.Enabled = True
        cmbZclb.Enabled = True
        cmbZjfs.Enabled = True
        cmbBgry.Enabled = True
        txtSL.Enabled = True
        CMBZJFF.Enabled = True
        txtdj.Enabled = True
        txtLjzj.Enabled = True
    End Sub

    ''' <summary>
    ''' Looks up the name for a typed goods code and puts it in CmbMC. An unknown code clears the
    ''' combo, and the {نابرابر} marker is copied across unchanged. Together with
    ''' CmbMC_EditValueChanged, each handler writes into the other's control.
    ''' </summary>
    Private Sub txtGjbh_TextChanged(sender As Object, e As EventArgs) Handles txtGjbh.TextChanged
        If txtGjbh.Text.Trim <> "" Then
            If txtGjbh.Text.Trim <> "{نابرابر}" Then
                Dim codeName As String
                codeName = RetGoodName(txtGjbh.Text)
                Select Case codeName
                    Case ""
                        CmbMC.EditValue = ""
                    Case Else
                        CmbMC.EditValue = codeName
                End Select
            Else
                CmbMC.EditValue = "{نابرابر}"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first GoodName whose GoodCode matches exactly. It returns an empty string when
    ''' the code is blank or not found. The N prefix sends the code as a Unicode literal.
    ''' </summary>
    Function RetGoodName(ByRef GoodCode As String) As String
        If Trim(GoodCode) <> "" Then
            Dim dt As DataTable
            Dim sql As String
            sql = "Select  GoodName from Good where GoodCode = N'" & GoodCode.Replace("'", "''") & "'"
            dt = SQLLib.SelectX(sql)
            If dt.Rows.Count > 0 Then
                Return dt.Rows(0).Item("GoodName")
            Else
                Return ""
            End If

        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Sets txtJZ to unit price times quantity minus accumulated depreciation, after commas are
    ''' stripped. For example, 1,200 times 3 minus 600 gives 3000. Val reads non-numeric text as 0.
    ''' </summary>
    Private Sub Calc_Value()
        ' If price or depreciation holds the {نابرابر} marker, the result is that marker instead
        ' of a number.
        If txtLjzj.Text = "{نابرابر}" Or txtdj.Text = "{نابرابر}" Then
            txtJZ.Text = "{نابرابر}"
            Exit Sub
        End If
        txtJZ.Text = CStr(Val(Val(txtdj.Text.Replace(",", "")) * Val(txtSL.Text.Replace(",", ""))) - Val(txtLjzj.Text.Replace(",", "")))
    End Sub

    Private Sub txtdj_EditValueChanged(sender As Object, e As EventArgs) Handles txtdj.EditValueChanged
        Calc_Value()
    End Sub

    Private Sub txtSL_EditValueChanged(sender As Object, e As EventArgs) Handles txtSL.EditValueChanged
        Calc_Value()
    End Sub

    Private Sub txtLjzj_TextChanged(sender As Object, e As EventArgs) Handles txtLjzj.EditValueChanged
        Calc_Value()
    End Sub

    Private Sub CmbMC_EditValueChanged(sender As Object, e As EventArgs) Handles CmbMC.EditValueChanged
        If CmbMC.EditValue Is Nothing Then Exit Sub
        If CmbMC.EditValue.ToString = "" Then Exit Sub
        ' The {نابرابر} marker is copied to the code box. Otherwise the code is read from the
        ' first column of the selected lookup row, and the box is cleared when the value matches
        ' no row.
        If CmbMC.EditValue = "{نابرابر}" Then
            txtGjbh.Text = "{نابرابر}"
        Else
            Dim dv = DirectCast(CmbMC.GetSelectedDataRow(), System.Data.DataRowView)
            If dv IsNot Nothing Then
                Dim dr = dv.Row
                txtGjbh.Text = dr(0).ToString
            Else
                txtGjbh.Text = ""
            End If
        End If
    End Sub
End Class
