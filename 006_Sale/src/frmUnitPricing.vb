' Maintains per-goods fees for a detail group on one execution date and stores them in
' G_DetailGroupGoodFee. The user picks a detail class and a goods category, with each combo kept
' in step with its code text box. Retrieve (LoadData) fills flxCredit, where only the fee column
' can be edited, and Save (PostData) writes each changed fee as an insert or an update.
' cmdDetail_Click shows or hides a second grid, flxDetail, listing saved pricings; clicking one of
' its rows reloads that pricing into flxCredit and the input boxes, and cmdDel deletes it. The
' form-level flagGrid records whether flxDetail is shown, and callers reset it to 0 before calling
' cmdDetail_Click when they want the list reloaded rather than hidden.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.DateConvert
Imports JMPUB.Pub1
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmUnitPricing
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Column indexes of flxCredit; together with clGoodCode through cloldFee below they cover
	''' columns 0 to 9.
	''' </summary>
	Const clRowId As Short = 0
	Const clGroupId As Short = 1
	Const clGroupName As Short = 2

    ''' <summary>
    ''' Column indexes of flxDetail. flxDetail_Click and cmdDel_Click read these columns by the
    ''' literal numbers 1 to 4, so those calls must change with any change here.
    ''' </summary>
    Const cl2RowId As Short = 0
    Const cl2Gcode As Short = 1
    Const cl2GName As Short = 2
    Const cl2strDate As Short = 3
    Const cl2Groupid As Short = 4

	Const clGoodCode As Short = 3
	Const clGoodName As Short = 4
    ''' <summary>
    ''' Column 5 is the only flxCredit column that can be edited (see flxCredit_BeforeEdit, which
    ''' tests the literal 5).
    ''' </summary>
    Const clFee As Short = 5
    Const clstrExecutivDate As Short = 6
    Const clExecutivDate As Short = 7
    ''' <summary>
    ''' flxDetail_Click reads this column by the literal 8 to decide which goods category to show
    ''' after loading a saved pricing.
    ''' </summary>
    Const clcatCode As Short = 8
    ''' <summary>
    ''' Holds the fee as loaded; PostData writes only the rows whose clFee text differs from this,
    ''' so a reload resets what counts as changed.
    ''' </summary>
    Const cloldFee As Short = 9

	Dim RowFlxDetail As Short
	''' <summary>
	''' 0 while flxDetail is hidden and 1 while it is shown; cmdDetail_Click branches on it and
	''' flips it, and does nothing for any other value.
	''' </summary>
	Dim flagGrid As Short
	
	''' <summary>
	''' Kept as fields because the Validating handlers read the data type of their Code columns when
	''' choosing a combo item.
	''' </summary>
	Dim RSDetailClass As DataTable
	Dim rsGoodGroup As DataTable
	
	''' <summary>
	''' Text a flxCredit cell had when editing began, captured in flxCredit_StartEdit.
	''' </summary>
	Dim strCheckValue As String
	
	Private Sub cmbDetailClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDetailClass.Click
		txtDetailClass.Text = cmbDetailClass.SelectedValue
	End Sub

    Private Sub cmbGoodGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGoodGroup.Click
        txtGoodGroup.Text = cmbGoodGroup.SelectedValue
    End Sub

    ' The code boxes follow the item picked (Mono raises the combo's Click before the pick).
    Private Sub cmbDetailClass_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDetailClass.TextChanged
        If cmbDetailClass.SelectedIndex <> -1 Then txtDetailClass.Text = CStr(cmbDetailClass.SelectedValue)
    End Sub

    Private Sub cmbGoodGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGoodGroup.TextChanged
        If cmbGoodGroup.SelectedIndex <> -1 Then txtGoodGroup.Text = CStr(cmbGoodGroup.SelectedValue)
    End Sub

    ''' <summary>
    ''' cmdAction is a control array: index 0 closes the form, 1 saves and 2 retrieves.
    ''' </summary>
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        Dim Index As Short = cmdAction.GetIndex(eventSender)
        Dim i As Short
        Dim rs As New DataTable
        Dim strSQL As String
        Dim lngDetailClass As Long

        Select Case Index
            Case 0 ' Exit
                Me.Close()
            Case 1 'save
                ' The detail class code must parse as a Long here because it is placed unquoted in
                ' the SQL below; the goods group only has to be non-blank.
                If Trim(txtDetailClass.Text) = "" OrElse Not Long.TryParse(Trim(txtDetailClass.Text), lngDetailClass) Then
                    MsgBox("كد طبقه تفصيل را وارد نماييد")
                    txtDetailClass.Focus()
                    Exit Sub
                End If
                If Trim(txtGoodGroup.Text) = "" Then
                    MsgBox("كد طبقه كالا را وارد نماييد")
                    txtGoodGroup.Focus()
                    Exit Sub
                End If
                ' These button states are set before the existence check, so they stay as set even
                ' when that check stops the save; cmdNew or a completed delete switches them back.
                cmdAction(1).Enabled = False
                cmdDel.Enabled = True
                ' Sends the class code and the date text, with single quotes doubled, to
                ' sal_spLetInsert; if it returns any row, the save stops before PostData runs.
                strSQL = "sal_spLetInsert " & lngDetailClass & ",'" & Replace(mebDate.Text, "'", "''") & "'"
                rs = SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)
                If rs.Rows.Count <> 0 Then
                    MsgBox("گروه تفضيلي انتخاب شده در تاريخ مورد نظر وجود دارد" & vbCr & "براي ثبت قيمت جديد قيمت گذاري قبلي بايد حذف شود", MsgBoxStyle.Critical, "اخطار- عمليات غير مجاز              ")
                    Exit Sub
                End If
                PostData()

            Case 2 'Retrieve
                ' Only non-blank is checked here; LoadData itself returns without a message if
                ' either code fails to parse as a Long.
                If Trim(txtDetailClass.Text) = "" Then
                    MsgBox("كد طبقه تفصيل را وارد نماييد")
                    txtDetailClass.Focus()
                    Exit Sub
                End If
                If Trim(txtGoodGroup.Text) = "" Then
                    MsgBox("كد طبقه كالا را وارد نماييد")
                    txtGoodGroup.Focus()
                    Exit Sub
                End If
                LoadData()
        End Select
    End Sub

    ''' <summary>
    ''' Deletes every fee row for the group id (flxDetail column 4) and date text (column 3) of the
    ''' current flxDetail row, in one transaction. The transaction is opened before the
    ''' confirmation, so a Cancel commits it with no work done and still resets the buttons.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        On Error GoTo EH
        Dim intLevel As Short = 1
        Dim lngRes As Integer
        Dim strSQL As String
        Dim msgRes As Short
        Dim i As Short
        Dim useDB As Boolean = True
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim Tr1 As SqlClient.SqlTransaction = MyCn.BeginTransaction
        msgRes = MsgBox("آيا رکوردهاي مورد نظر حذف شود", MsgBoxStyle.OkCancel)
        If msgRes = MsgBoxResult.Ok Then

            strSQL = "delete from G_DetailGroupGoodFee where groupid= " & flxDetail.get_TextMatrix(flxDetail.Row, 4) & " and strExecutivDate='" & Replace(flxDetail.get_TextMatrix(flxDetail.Row, 3), "'", "''") & "'"
            lngRes = ExecuteX(strSQL, False, 200, False, True, intLevel + 1, Tr1)
            ' A negative result skips the error reporting in EH and jumps straight to the rollback
            ' in EH2.
            If lngRes < 0 Then GoTo EH2

            ' Rows are removed from the bottom up so each remaining index stays valid; row 0, the
            ' header, is kept.
            If flxCredit.Rows - 1 > 0 Then
                For i = flxCredit.Rows - 1 To 1 Step -1
                    flxCredit.RemoveItem(i)
                Next
            End If

            ' With flagGrid at 0, cmdDetail_Click takes its show branch and reloads the list
            ' without the deleted pricing.
            flagGrid = 0
            cmdDetail_Click(cmdDetail, New System.EventArgs())
            MsgBox("حذف انجام شد")
        End If
        ' Cleared before Commit so that, if Commit raises an error, the error path does not also
        ' call Rollback.
        useDB = False
        Tr1.Commit()
        cmdDel.Enabled = False
        cmdAction(1).Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
' After reporting, control falls through into EH2, which rolls back if the transaction is still
' open.
EH:
        If CheckAdoErr(Err, intLevel, False) = False Then
            If CheckVBErr(intLevel) = False Then
                PushErr("CmdSave: Unknown Error! ", intLevel)
            End If
        End If
EH2:
        If useDB Then
            useDB = False
            Tr1.Rollback()
        End If
        DevTools.QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles flxDetail and the form height between 6705 and 4800 twips. Each show re-runs
    ''' sal_vuUnitPricingDetail, so the list always reflects the database at the moment it is
    ''' opened.
    ''' </summary>
    Private Sub cmdDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDetail.Click
        Dim i As Integer
        Dim rsFlxDetail As DataTable
        Dim strSQL As String
        ' Save stays disabled after either branch; only cmdNew or a completed delete enables it
        ' again.
        cmdAction(1).Enabled = False
        If (flagGrid = 0) Then
            flxDetail.Visible = True
            flagGrid = 1
            Me.Height = VB6.TwipsToPixelsY(6705)

            strSQL = "sal_vuUnitPricingDetail "
            rsFlxDetail = SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            i = 0
            If rsFlxDetail.Rows.Count > 0 Then
                With flxDetail
                    .Enabled = True
                    ' One extra row for the fixed header at row 0, so data rows run from 1 to
                    ' Rows.Count.
                    .Rows = rsFlxDetail.Rows.Count + 1
                    ' Redraw is switched off during the fill and back on afterwards so the grid
                    ' repaints once rather than once per cell.
                    .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                    For Each row As DataRow In rsFlxDetail.Rows
                        i = i + 1
                        .set_TextMatrix(i, cl2RowId, i)
                        .set_TextMatrix(i, cl2Gcode, Trim(CStr(NullCheck(row("GCode"), ""))))
                        .set_TextMatrix(i, cl2GName, Trim(CStr(NullCheck(row("GName"), ""))))
                        .set_TextMatrix(i, cl2strDate, Trim(CStr(NullCheck(row("StrDate"), ""))))
                        .set_TextMatrix(i, cl2Groupid, Trim(CStr(NullCheck(row("idCode"), ""))))
                    Next
                    .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                    .AutoSize(.Cols - 1)
                End With
            Else
                ' An empty result disables the grid and clears the rows from any earlier listing.
                flxDetail.Enabled = False
                If flxDetail.Rows - 1 > 0 Then
                    For i = flxDetail.Rows - 1 To 1 Step -1
                        flxDetail.RemoveItem(i)
                    Next i
                End If
            End If
            Cursor = System.Windows.Forms.Cursors.Default
        Else
            If (flagGrid = 1) Then
                flxDetail.Visible = False
                flagGrid = 0
                Me.Height = VB6.TwipsToPixelsY(4800)
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to a blank entry state: the inputs are cleared, flxCredit keeps only its
    ''' header row, the date is reset, Save is enabled and Delete disabled.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        cmbDetailClass.SelectedIndex = -1
        cmbGoodGroup.Text = ""
        txtDetailClass.Text = ""
        txtGoodGroup.Text = ""
        flxCredit.Rows = 1
        mebDate.Text = sdate()
        cmdAction(1).Enabled = True
        cmdDel.Enabled = False
    End Sub

    Private Sub flxCredit_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxCredit.BeforeEdit

        ' Any column other than the fee column has its edit cancelled.
        If e.Col <> 5 Then
            e.Cancel = True
        End If

    End Sub

    Private Sub flxCredit_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxCredit.KeyPressEdit
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        ' PrgKeyPress may set KeyAscii to 0 to reject the key; only that rejection takes effect,
        ' because a changed code is not written back to e.KeyChar.
        PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyTableNum)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub flxCredit_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxCredit.StartEdit
        strCheckValue = flxCredit.get_TextMatrix(e.Row, e.Col)
    End Sub

    ''' <summary>
    ''' flxDetail is a read-only pick list; every edit attempt is cancelled.
    ''' </summary>
    Private Sub flxDetail_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDetail.BeforeEdit
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Loads the pricing from the clicked flxDetail row into flxCredit, then fills the input boxes
    ''' to match. The goods group box is set to 0, the code of the extra row added to the category
    ''' combo in Load, when the loaded rows span more than one category; otherwise it takes row 1's
    ''' category. The Validating handlers are then called directly so both combos move to the new
    ''' codes.
    ''' </summary>
    Private Sub flxDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxDetail.Click
        Dim strSQL As String
        Dim rsUnit As DataTable
        Dim i As Integer
        Dim temp, temp2 As Short
        Dim flagDifFee As Boolean
        cmdAction(1).Enabled = False
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Passes the group id (column 4) unquoted and the group name (column 2) and date text
        ' (column 3) as quoted strings with single quotes doubled.
        strSQL = "Sal_spUnitPricingfromDetail " & flxDetail.get_TextMatrix(flxDetail.Row, 4) & ",'" & Replace(flxDetail.get_TextMatrix(flxDetail.Row, 2), "'", "''") & "','" & Replace(flxDetail.get_TextMatrix(flxDetail.Row, 3), "'", "''") & "'"
        rsUnit = SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)
        i = 0
        flagDifFee = False
        ' Delete is enabled only when the pricing returns rows.
        If rsUnit.Rows.Count > 0 Then
            cmdDel.Enabled = True
            With flxCredit
                .Rows = rsUnit.Rows.Count + 1
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                For Each row As DataRow In rsUnit.Rows
                    i = i + 1
                    .set_TextMatrix(i, clRowId, i)
                    .set_TextMatrix(i, clGroupId, Trim(CStr(NullCheck(row("GroupId"), ""))))
                    .set_TextMatrix(i, clGroupName, Trim(CStr(NullCheck(row("groupname"), ""))))
                    .set_TextMatrix(i, clGoodCode, Trim(CStr(NullCheck(row("GoodCode"), ""))))
                    .set_TextMatrix(i, clGoodName, Trim(CStr(NullCheck(row("GoodName"), ""))))
                    .set_TextMatrix(i, clFee, Trim(CStr(NullCheck(row("Fee"), ""))))
                    .set_TextMatrix(i, clstrExecutivDate, Trim(CStr(NullCheck(row("strExecutivDate"), ""))))
                    .set_TextMatrix(i, clExecutivDate, Trim(CStr(NullCheck(row("ExecutivDate"), ""))))
                    .set_TextMatrix(i, clcatCode, Trim(CStr(NullCheck(row("CatCode"), ""))))
                    .set_TextMatrix(i, cloldFee, Trim(CStr(NullCheck(row("oldFee"), ""))))

                Next
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                .AutoSize(0, .Cols - 1)
            End With
            ' Row 1's category code, or 0 when it does not parse as a Short.
            If Not Short.TryParse(flxCredit.get_TextMatrix(1, 8), temp) Then temp = 0
            ' Every row is compared with row 1 without stopping early. For example, categories 3,
            ' 3, 3 leave flagDifFee False and the group box becomes 3; categories 3, 5 set it True
            ' and the box becomes 0.
            For i = flxCredit.Rows - 1 To 1 Step -1
                If flxCredit.get_TextMatrix(1, 8) <> flxCredit.get_TextMatrix(i, 8) Then
                    flagDifFee = True
                End If
            Next i

            If flagDifFee Then
                txtGoodGroup.Text = 0 ' all Good group Code
                mebDate.Text = flxDetail.get_TextMatrix(flxDetail.Row, 3) ' strExecutivData
                ' Column 1 holds the detail group code shown in flxDetail, which becomes the
                ' detail class code.
                txtDetailClass.Text = flxDetail.get_TextMatrix(flxDetail.Row, 1)
                txtDetailClass_Validating(txtDetailClass, New System.ComponentModel.CancelEventArgs(True))
                txtGoodGroup_Validating(txtGoodGroup, New System.ComponentModel.CancelEventArgs(True))
            Else
                txtGoodGroup.Text = temp
                mebDate.Text = flxDetail.get_TextMatrix(flxDetail.Row, 3) ' strExecutivData
                txtDetailClass.Text = flxDetail.get_TextMatrix(flxDetail.Row, 1)
                txtDetailClass_Validating(txtDetailClass, New System.ComponentModel.CancelEventArgs(True))
                txtGoodGroup_Validating(txtGoodGroup, New System.ComponentModel.CancelEventArgs(True))
            End If

        Else
            ' When nothing comes back, the previous contents of flxCredit are removed and Delete
            ' keeps its current state.
            If flxCredit.Rows - 1 > 0 Then
                For i = flxCredit.Rows - 1 To 1 Step -1
                    flxCredit.RemoveItem(i)
                Next
            End If
        End If
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Binds both combos, selects their first rows, hides helper columns in both grids and sets the
    ''' starting date.
    ''' </summary>
    Private Sub frmUnitPricing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        Dim strSQL As String
        Dim rs As DataTable


        RSDetailClass = SelectX("Select groupcode as Code , groupname as Name from A_DetailGroup ", Nothing, "", True, 0, 200, False, False, 3600)
        If RSDetailClass.Rows.Count > 0 Then
            cmbDetailClass.DataSource = RSDetailClass
            ' The first row's code is selected and copied into the code box so that a Retrieve
            ' without any change has valid input.
            cmbDetailClass.SelectedValue = RSDetailClass.Rows(0)("Code")
            txtDetailClass.Text = cmbDetailClass.SelectedValue
        End If

        ' The union adds a row with code 0, which flxDetail_Click uses for a pricing that spans
        ' several categories.
        rsGoodGroup = SelectX("select catcode as code, catname as name from GoodCategory union select 0 as code , 'همه' as Name", Nothing, "", True, 0, 200, False, False, 3600)

        If rsGoodGroup.Rows.Count > 0 Then
            cmbGoodGroup.DataSource = rsGoodGroup
            cmbGoodGroup.SelectedValue = rsGoodGroup.Rows(0)("Code")
            txtGoodGroup.Text = cmbGoodGroup.SelectedValue
        End If
        ' These hidden columns still hold data that the code reads: group id and old fee are used
        ' by PostData, and the category code is used by flxDetail_Click.
        With flxCredit
            .set_ColHidden(clGroupId, True)
            .set_ColHidden(clGroupName, True)
            .set_ColHidden(clcatCode, True)
            .set_ColHidden(clExecutivDate, True)
            .set_ColHidden(cloldFee, True)

        End With
        ' Hidden from view, but flxDetail_Click and cmdDel_Click still read the group id from this
        ' column.
        flxDetail.set_ColHidden(cl2Groupid, True)
        ' Setting the text fires mebDate_TextChanged, which makes flxCredit editable.
        mebDate.Text = sdate()

    End Sub

    ''' <summary>
    ''' Drops the form's references to the combo tables.
    ''' </summary>
    Private Sub frmUnitPricing_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rsGoodGroup = Nothing
        RSDetailClass = Nothing
    End Sub

    Private Sub mebDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mebDate.TextChanged
        ' The fee grid is read-only only while the date mask is fully blank; any typed character
        ' makes it editable.
        If mebDate.Text <> "____/__/__" Then
            flxCredit.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Else
            flxCredit.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
        End If
    End Sub

    Private Sub mebDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mebDate.Leave

        ' A DtoN result below 1 counts as an invalid date; focus goes back to the box with all ten
        ' mask characters selected, so the user cannot leave until the date is fixed.
        If DtoN(mebDate.Text) < 1 Then
            MsgBox("لطفا تاريخ را اصلاح کنيد    " & vbCr & "نمونه صحيح تاريخ 1369/10/06", MsgBoxStyle.Critical, "اخطار - ورود اطلاعات نامعتبر")

            mebDate.Focus()
            mebDate.SelectionStart = 0
            mebDate.SelectionLength = 10
            Exit Sub
        End If
    End Sub

    Private Sub txtDetailClass_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDetailClass.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' PrgKeyPress may replace the key code or set it to 0; the replacement is written back and
        ' a 0 suppresses the key.
        PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyTableInt)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Selects the combo item whose Code equals Val of the text, so leading digits decide the item
    ''' ("12x" gives 12, text with no digits gives 0). If no item matches, the text box is emptied.
    ''' Cancel is read and written back unchanged, so validation never blocks focus.
    ''' </summary>
    Private Sub txtDetailClass_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDetailClass.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' in the code column's type: Mono's ComboBox matches SelectedValue without converting
        cmbDetailClass.SelectedValue = Convert.ChangeType(Val(txtDetailClass.Text), RSDetailClass.Columns("Code").DataType)
        If cmbDetailClass.SelectedIndex = -1 Then txtDetailClass.Text = ""
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub txtGoodGroup_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGoodGroup.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyTableInt)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes each changed flxCredit row to G_DetailGroupGoodFee for the date in mebDate, giving
    ''' every row its own transaction that is committed at the end of its iteration. Because of
    ''' this, rows saved before a failing row stay saved while the failing row is rolled back.
    ''' </summary>
    Public Sub PostData()
        On Error GoTo EH
        Dim intLevel As Short = 1
        Dim i As Integer
        Dim rs As DataTable
        Dim lngRes As Integer
        Dim useDB As Boolean = True
        Dim strSQL As String, strWhere As String
        Dim Tr1 As SqlClient.SqlTransaction
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Rows whose fee equals the old fee still open and commit a transaction but send no SQL;
        ' for example, a fee of 1500 against an old fee of 1200 is written, while 1200 against
        ' 1200 is skipped.
        With flxCredit
            For i = 1 To .Rows - 1
                Tr1 = MyCn.BeginTransaction
                useDB = True
                If .get_TextMatrix(i, clFee) <> .get_TextMatrix(i, cloldFee) Then
                    ' The fee goes unquoted into the SQL, so a blank or non-numeric fee ends the
                    ' whole save at EH1 without touching later rows.
                    If Not IsNumeric(.get_TextMatrix(i, clFee)) Then GoTo EH1

                    ' Rows are matched on group id, goods code and the numeric date from DtoN of
                    ' the current mebDate, not on the date held in the row.
                    strWhere = "groupid= " & .get_TextMatrix(i, clGroupId) & " And GoodCode = '" & Replace(.get_TextMatrix(i, clGoodCode), "'", "''") & "' and ExecutivDate= " & DtoN(mebDate.Text)

                    rs = UseX("G_DetailGroupGoodFee", strWhere, Tr1, "", 0, 200, False, 3600)
                    ' With no match an insert stores both the numeric and the text form of the
                    ' date; otherwise only the fee is updated.
                    If rs.Rows.Count = 0 Then

                        strSQL = " Insert Into G_DetailGroupGoodFee (groupId,goodCode,ExecutivDate,strExecutivDate,fee ) "
                        strSQL = strSQL & " Values(" & flxCredit.get_TextMatrix(i, clGroupId) & ",'" & Replace(flxCredit.get_TextMatrix(i, clGoodCode), "'", "''") & "'," & DtoN(mebDate.Text) & ",'" & Replace(mebDate.Text, "'", "''") & "'," & flxCredit.get_TextMatrix(i, clFee) & ")"
                        lngRes = ExecuteX(strSQL, False, 200, False, True, intLevel + 1, Tr1)
                        If lngRes < 0 Then GoTo EH1
                    Else
                        strSQL = " Update G_DetailGroupGoodFee Set fee =" & flxCredit.get_TextMatrix(i, clFee)
                        strSQL = strSQL & " Where  " & strWhere

                        lngRes = ExecuteX(strSQL, False, 200, False, True, intLevel + 1, Tr1)
                        If lngRes < 0 Then GoTo EH1
                    End If
                    ' Set only when a row was written, so the cmdDetail_Click after the loop then
                    ' shows and reloads the list; with no change that call only flips the list's
                    ' visibility.
                    flagGrid = 0
                End If
                ' Cleared before Commit so that an error raised by Commit itself does not lead to
                ' a Rollback in EH.
                useDB = False
                Tr1.Commit()
            Next i

            cmdDetail_Click(cmdDetail, New System.EventArgs())
            MsgBox("عمليات انجام شد")

        End With

' Normal completion also passes through this label to restore the cursor.
EH2:
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
EH:
        If CheckAdoErr(Err, intLevel, False) = False Then
            If CheckVBErr(intLevel) = False Then
                PushErr("CmdSave: Unknown Error! ", intLevel)
            End If
        End If
        ' Tr1 is Nothing if the error happened before the first row's transaction was opened.
        If useDB AndAlso Tr1 IsNot Nothing Then
            useDB = False
            Tr1.Rollback()
        End If
        DevTools.QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
' Reached on a non-numeric fee or a negative ExecuteX result; it rolls back only the current row's
' transaction.
EH1:
        If useDB Then
            useDB = False
            Tr1.Rollback()
        End If
        PushErr("CmdSave: Can't Complete The Operations!", intLevel)
        DevTools.QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills flxCredit from Sal_spUnitPricing for the class and goods group codes, and copies the
    ''' loaded fee into the hidden old-fee column so that PostData can detect edits. It returns
    ''' without a message if either code is not a whole number.
    ''' </summary>
    Public Sub LoadData()

        Dim rs As DataTable
        Dim lngDetailClass As Long
        Dim lngGoodGroup As Long
        If Not Long.TryParse(Trim(txtDetailClass.Text), lngDetailClass) OrElse Not Long.TryParse(Trim(txtGoodGroup.Text), lngGoodGroup) Then
            Exit Sub
        End If
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        rs = SelectX("Sal_spUnitPricing " & lngDetailClass & ", " & lngGoodGroup, Nothing, "", True, 0, 200, False, False, 3600)
        Dim i As Integer = 0
        If rs.Rows.Count > 0 Then
            With flxCredit
                ' Header row 0 plus one row per result row; column 0 gets the 1-based row number.
                .Rows = rs.Rows.Count + 1
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone

                For Each row As DataRow In rs.Rows
                    i = i + 1
                    .set_TextMatrix(i, clRowId, i)

                    .set_TextMatrix(i, clGroupId, Trim(CStr(NullCheck(row("GroupId"), ""))))
                    .set_TextMatrix(i, clGroupName, Trim(CStr(NullCheck(row("groupname"), ""))))
                    .set_TextMatrix(i, clGoodCode, Trim(CStr(NullCheck(row("GoodCode"), ""))))
                    .set_TextMatrix(i, clGoodName, Trim(CStr(NullCheck(row("GoodName"), ""))))
                    .set_TextMatrix(i, clFee, Trim(CStr(NullCheck(row("Fee"), ""))))
                    .set_TextMatrix(i, clstrExecutivDate, Trim(CStr(NullCheck(row("strExecutivDate"), ""))))
                    .set_TextMatrix(i, clExecutivDate, Trim(CStr(NullCheck(row("ExecutivDate"), ""))))
                    .set_TextMatrix(i, clcatCode, Trim(CStr(NullCheck(row("CatCode"), ""))))
                    .set_TextMatrix(i, cloldFee, Trim(CStr(NullCheck(row("oldFee"), ""))))

                Next
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                .AutoSize(0, .Cols - 1)
            End With

        Else
            ' An empty result clears the earlier rows so stale fees cannot be saved against the
            ' new selection.
            If flxCredit.Rows - 1 > 0 Then
                For i = flxCredit.Rows - 1 To 1 Step -1
                    flxCredit.RemoveItem(i)
                Next i
            End If
        End If

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Same matching as txtDetailClass_Validating: Val of the text is converted to the Code
    ''' column's type, so "0" or text with no digits selects the code-0 row added in Load, and an
    ''' unmatched code empties the box.
    ''' </summary>
    Private Sub txtGoodGroup_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGoodGroup.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cmbGoodGroup.SelectedValue = Convert.ChangeType(Val(txtGoodGroup.Text), rsGoodGroup.Columns("Code").DataType)
        If cmbGoodGroup.SelectedIndex = -1 Then txtGoodGroup.Text = ""
        eventArgs.Cancel = Cancel
    End Sub

End Class
