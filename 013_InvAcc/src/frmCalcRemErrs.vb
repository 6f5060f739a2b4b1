' Lists inventory documents that the stored procedure Ina_SpCalcBeforErrorList reports for a
' financial year, end date, category and chosen goods, and lets the user correct their dates.
' Recovery_Form runs the query, ReportFG_ThisForm copies the result into fgList by column name,
' and arrangeGrid groups the rows and stores each row's group header index in RowData. chkForm
' reads that RowData to tick rows. Save_Form writes the corrected date from column 9 for each
' ticked row, then reloads the grid. Column 17 holds an ADD/EDIT/DELETE flag, and columns 15-17
' are hidden on load.
Imports JMPUB

Friend Class frmCalcRemErrs
    Dim UserAcR As typAccess
    ''' <summary>
    ''' Defaults fill in when an argument is empty: the year from objYear, the date from curDate and
    ''' category code 11. An explicit InCatcode overwrites the first category that the combo load
    ''' wrote into txtCatCode. A Nothing Owner opens the form modeless; otherwise it opens modal
    ''' over Owner.
    ''' </summary>
    Public Sub outcall(ByRef InFinancyear As String, ByVal InTodate As String, ByVal InCatcode As String, ByVal Owner As Form)
        Dim intCompanyFinanceSetting As Integer = 0
        Dim shortCurrencyId As Short = 0
        UserAcR = AccessRight(intCompanyFinanceSetting, shortCurrencyId, 2)

        Dim DS As DataTable
        Dim S As String = " Select CatCode , Ltrim(RTrim(CatName)) as CatName From  GoodCategory  "

        DS = JMPUB.SQLLib.SelectX(S,,,,,,, , 3600)
        If DS.Rows.Count > 0 Then
            cmbCatCode.DataSource = DS
            cmbCatCode.SelectedValue = DS.Rows(0)("CatCode")
            txtCatCode.Text = CStr(DS.Rows(0)("CatCode"))
        End If

        If InFinancyear = "" Then

            txtFinancYear.Text = objYear.Financyear
        Else
            txtFinancYear.Text = InFinancyear
        End If
        If InTodate = "" Then

            mseToDate.Text = curDate
        Else
            mseToDate.Text = InTodate
        End If
        If InCatcode = "" Then
            txtCatCode.Text = 11
        Else
            txtCatCode.Text = InCatcode
        End If
        If Owner Is Nothing Then
            Me.Show()
        Else
            Me.ShowDialog(Owner)
        End If

    End Sub

    ''' <summary>
    ''' Command1 is a control array, and the index picks the action. Add and Delete only change the
    ''' grid and mark column 17. Save_Form does not read that flag, so these rows are not written.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim Index As Integer = Command1.GetIndex(eventSender)

        Select Case Index
            Case 0 'Exit
                Close()
            Case 1 'Save

                Call Save_Form()
            Case 2 'Recovery
                Recovery_Form()
            Case 3 'Add
                fgList.Rows += 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, 17) = "ADD"
                fgList.Refresh()

            Case 4 'Delete
                ' The row is hidden, not removed, so it stays in the grid and in the loop of
                ' Save_Form.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, 17) = "DELETE"
        End Select
    End Sub
    ''' <summary>
    ''' The trigger is turned off only when an I_InvVerify row has a ToDate on or after the chosen
    ''' date. Turning it off runs outside the transaction, so both the success path and the error
    ''' path turn it back on when boolSpTriggerFlag is set.
    ''' </summary>
    Private Sub Save_Form()
        Dim SqlStr As String
        Dim i As Integer
        Dim myTrans As SqlClient.SqlTransaction
        Dim ErrLevel As Short
        SplitContainer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim boolSpTriggerFlag As Boolean = False
        SqlStr = "SELECT TOP 1  VfyRDNo FROM dbo.I_InvVerify I WHERE ToDate >=" & DateConvert.DtoN(mseToDate.Text)
        Dim TempDt As DataTable = JMPUB.SQLLib.SelectX(SqlStr)
        If TempDt.Rows.Count > 0 Then

            SqlStr = "alter table   dbo.GoodRecDlvH disable trigger Trg_CheckInvVerify"
            If JMPUB.SQLLib.ExecuteX(SqlStr, , , , , ErrLevel) < -1 Then
                boolSpTriggerFlag = False
                GoTo ErrHandle
            Else
                boolSpTriggerFlag = True
            End If
        Else
            boolSpTriggerFlag = False
        End If
        ' Every UPDATE and renewal call below shares this transaction, so one failing row rolls
        ' back the whole batch.
        myTrans = MyCn.BeginTransaction


        For i = 1 To fgList.Rows - 1

            ' A row is written only if it is ticked ("True" in column 0), has TypeID "1" in column
            ' 16, and has a non-blank idRD in column 15.
            If fgList.TextMatrix(i, 0) = "True" And fgList.TextMatrix(i, 16) = "1" And fgList.TextMatrix(i, 15).Trim <> "" Then
                Dim lngIdRD As Long
                ' A non-numeric idRD sends control to ErrHandle and rolls back every row handled
                ' before it.
                If Not Long.TryParse(fgList.TextMatrix(i, 15).Trim, lngIdRD) Then GoTo ErrHandle
                SqlStr = "UPDATE dbo.GoodRecDlvH Set RDDate =" & DateConvert.DtoN(fgList.TextMatrix(i, 9)) & " , StrDate ='" & Replace(fgList.TextMatrix(i, 9), "'", "''") & "' WHERE idRD =" & lngIdRD.ToString()
                ' Any negative result counts as failure here, whereas the renewal call and the
                ' trigger statements fail only below -1.
                If JMPUB.SQLLib.ExecuteX(SqlStr, , , , , , myTrans) < 0 Then GoTo ErrHandle

                SqlStr = "INA_RenewInvDocuments " & lngIdRD.ToString()
                If JMPUB.SQLLib.ExecuteX(SqlStr, , , , , , myTrans) < -1 Then GoTo ErrHandle

            End If
        Next


        myTrans.Commit()
        myTrans = Nothing
        If boolSpTriggerFlag = True Then
            SqlStr = "alter table   dbo.GoodRecDlvH enable trigger Trg_CheckInvVerify"
            If JMPUB.SQLLib.ExecuteX(SqlStr, True, , , , ErrLevel) < -1 Then GoTo ErrHandle
        End If

        SplitContainer1.Enabled = True
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        ' The cursor is not reset on this path. Recovery_Form sets it back to Default when it
        ' finishes.
        Recovery_Form()
        Exit Sub
' If the jump comes from the trigger step, myTrans is still Nothing, so only the error report and
' trigger handling run.
ErrHandle:

        If JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel) = False Then
            If JMPUB.SQLLib.CheckVBErr(ErrLevel) = False Then

                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If

        If Not myTrans Is Nothing Then myTrans.Rollback()
        If boolSpTriggerFlag = True Then
            SqlStr = "alter table   dbo.GoodRecDlvH enable trigger Trg_CheckInvVerify"

            If JMPUB.SQLLib.ExecuteX(SqlStr, True, , , , ErrLevel) < -1 Then

                SQLLib.PushErr("CmdSave: Can't Complete The Operations! Enable Trigger" & SQLLib.SqlErrorDesc, ErrLevel)
            End If

        End If
        SplitContainer1.Enabled = True
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    ''' <summary>
    ''' Reloads the goods checklist for the selected category and shows each item as "code - name".
    ''' If the category has no goods, the data source is not replaced.
    ''' </summary>
    Private Sub cmbCatCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCatCode.SelectedIndexChanged
        Dim DtTemp As DataTable
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        ChkComboGood.Properties.Items.Clear()

        DtTemp = JMPUB.SQLLib.SelectX("Select (GoodCode + ' - ' + GoodName) As GoodName,GoodCode  From Good Where CatCode = '" & Replace(Convert.ToString(cmbCatCode.SelectedValue), "'", "''") & "'")

        If DtTemp.Rows.Count > 0 Then

            ChkComboGood.Properties.DataSource = DtTemp
            ChkComboGood.Properties.ValueMember = "GoodCode"
            ChkComboGood.Properties.DisplayMember = "GoodName"

        End If
        txtCatCode.Text = cmbCatCode.SelectedValue
        DtTemp.Dispose()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' The goods argument is "%" when the number of checked items equals the item count, which
    ''' includes an empty list (0 = 0). Otherwise it is the combo's EditValue. The document type is
    ''' 1 when the first radio item is selected and 2 otherwise.
    ''' </summary>
    Private Sub Recovery_Form()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim SqlStr As String

        SqlStr = "dbo.Ina_SpCalcBeforErrorList '" & Replace(txtFinancYear.Text, "'", "''") & _
"'," & DateConvert.DtoN(mseToDate.Text).ToString & _
",'" & Replace(txtCatCode.Text, "'", "''") & _
"'," & IIf(RadSelDocType.SelectedIndex = 0, 1, 2).ToString & _
",'" + Replace(Convert.ToString(IIf(ChkComboGood.Properties.GetItems().Count = ChkComboGood.Properties.GetItems().GetCheckedValues().Count, "%", ChkComboGood.EditValue)), "'", "''") & _
"' "
        ' Passing an empty clause runs SqlStr unchanged. Append False means the grid is rebuilt
        ' from row 1.
        Call ReportFG_ThisForm(SqlStr, fgList, "", False, False, False, 0)
        arrangeGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        ' This runs after any edit, so it replaces an ADD flag on a new row with EDIT.
        fgList.TextMatrix(e.Row, 17) = "EDIT"
    End Sub

    ''' <summary>
    ''' Column 15 holds idRD. A loaded id cannot be changed, but an empty cell, as on an added row,
    ''' can still be typed into.
    ''' </summary>
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        If e.Col = 15 Then
            If fgList.TextMatrix(e.Row, 15) <> "" Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        ' Unlike Add in Command1_Click, this appends a row without setting the column 17 flag.
        If e.KeyCode = Keys.Insert Then
            fgList.Rows = fgList.Rows + 1

            fgList.TopRow = fgList.Rows - 1
            fgList.Row = fgList.Rows - 1
        End If
    End Sub

    Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CntFrm(Me)
        With fgList
            .ColHidden(15) = True
            .ColHidden(17) = True
            .ColHidden(16) = True
        End With
    End Sub
    ''' <summary>
    ''' These constants name the grid column positions. The code above uses the same numbers as
    ''' literals: 0 for the tick, 9 for the date, 15 for idRD, 16 for TypeID and 17 for the flag.
    ''' </summary>
    Private Const clSel As Short = 0
    Private Const clGoodCode As Short = 1
    Private Const clGoodName As Short = 2
    Private Const clInvCode As Short = 3
    Private Const clRelated As Short = 4
    Private Const clRowId As Short = 5
    Private Const clErrDesc As Short = 6
    Private Const clAmount As Short = 7
    Private Const clRDDate As Short = 8
    Private Const clRDDatePos As Short = 9
    Private Const clRDNo As Short = 10
    Private Const clTypeNo As Short = 11
    Private Const clPricingTypeDesc As Short = 12
    Private Const clFee As Short = 13
    Private Const clFeeMod As Short = 14
    Private Const clIdrd As Short = 15
    Private Const clTypeID As Short = 16
    Private Const clFlag As Short = 17
    ''' <summary>
    ''' Fills VSList from a query by matching each non-blank grid column Name to a result column of
    ''' the same name. If a named column is missing from the result, the DataRow lookup throws.
    ''' Blank-named columns are skipped.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, _
                                       ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic,
                                       Optional ByRef Cluase As String = "",
                                       Optional ByRef Append As Boolean = False,
                                       Optional ByRef TableNameFlag As Boolean = True,
                                       Optional ByRef UseSecondCnn As Boolean = False,
                                       Optional ByVal pTimeOut As Short = -1,
                                       Optional ByRef ErrLevel As Short = 1) As Boolean


        Dim XCount As Integer
        Dim DtRec As DataTable
        Dim str2 As String
        Dim TempData As DataTable
        Dim Last As Short


        ' Last is the number of data rows to keep ahead of the new ones: 0 for a fresh fill, or
        ' Rows - 1 when appending.
        If Append = 0 Then
            Last = 0
        Else
            Last = VSList.Rows - 1
        End If
        VSList.Rows = 1

        If TableNameFlag Then
            str2 = viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            str2 = viewName + IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If UseSecondCnn Then
            DtRec = JMPUB.SQLLib.SelectX(str2, , , , pTimeOut, , True)
        Else
            TempData = JMPUB.SQLLib.SelectX(str2, , , , , pTimeOut)

            DtRec = TempData
        End If
        ' For example, 3 result rows with Last = 0 give Rows = 4. The loop then fills rows 1 to 3
        ' and finishes with i = 4, so the final Rows = i gives the same 4.
        VSList.Rows = DtRec.Rows.Count + Last + 1
        Dim i As Integer
        i = 1 + Last
        For Each Rw As DataRow In DtRec.Rows
            For XCount = 0 To VSList.Cols - 1

                If Trim(VSList.ColumnCollection(XCount).Name) <> "" Then
                    ' A "RowId" column is not read from the result. It receives the grid row
                    ' number instead.
                    If Trim(VSList.ColumnCollection(XCount).Name) = "RowId" Then
                        VSList(i, XCount) = i
                    Else
                        Dim c As String
                        ' Values are trimmed, and DBNull becomes an empty string, so later checks
                        ' such as Trim <> "" work on plain text.
                        If Not IsDBNull(Rw(Trim(VSList.ColumnCollection(XCount).Name))) Then
                            c = Trim(Rw(Trim(VSList.ColumnCollection(XCount).Name)))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, XCount, i, XCount) = c
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, XCount, i, XCount) = ""
                        End If
                    End If
                End If
            Next
            i += 1
        Next
        DtRec.Dispose()
        VSList.Rows = i

        ReportFG_ThisForm = True
    End Function

    ''' <summary>
    ''' Index 0 ticks the rows and index 1 clears the ticks. Unchecking the opposite box at the end
    ''' fires this handler again, but that call exits at the first test because the state is
    ''' Unchecked.
    ''' </summary>
    Private Sub chkForm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkForm.CheckStateChanged
        Dim Index As Integer = chkForm.GetIndex(eventSender)
        If chkForm(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Exit Sub
        Dim i As Integer
        With fgList

            For i = 1 To .Rows - 1
                Select Case Index
                    Case 0 'select CHK
                        ' RowData comes from arrangeGrid. A row under a subtotal header holds that
                        ' header's index, and the header's own RowData is also its index. Such a
                        ' row therefore gets -1, while rows before any header (RowData 0) get
                        ' "True".
                        If .RowData(i) > 0 Then
                            If Me.fgList.RowData(CInt(fgList.RowData(i))) > 0 Then
                                .TextMatrix(i, 0) = CStr(-1)
                            Else
                                .TextMatrix(i, 0) = 0
                            End If
                        Else
                            .TextMatrix(i, 0) = "True"
                        End If
                    Case 1 'deselct
                        ' Only "True" is cleared. Cells set to -1 or 0 above keep their value.
                        If Me.fgList.TextMatrix(i, 0) = "True" Then
                            Me.fgList.TextMatrix(i, 0) = "False"
                        End If
                End Select

            Next i

        End With
        Select Case Index
            Case 0 'select CHK
                chkForm(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 1 'deselct
                chkForm(0).CheckState = System.Windows.Forms.CheckState.Unchecked
        End Select
    End Sub
    ''' <summary>
    ''' Builds the outline in column 4, using Average subtotal rows based on columns 1 and 4. Each
    ''' header is collapsed, coloured and set to outline level 1. Redraw is off while the grid is
    ''' rebuilt.
    ''' </summary>
    Public Sub arrangeGrid()
        Dim Lastparent As Integer
        Dim i As Integer
        With fgList
            .OutlineCol = 4
            .OutlineBar = C1.Win.C1FlexGrid.Classic.OutlineBarSettings.flexOutlineBarCompleteLeaf
            .GridLines = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridNone
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Average, 1, 4, 4)
            Lastparent = 0
            For i = 1 To .Rows - 1
                If CBool(.IsSubtotal(i) = True) Then
                    Lastparent = i
                    .IsCollapsed(i) = True
                    .RowOutlineLevel(i) = 1
                    .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1) = System.Drawing.Color.Orchid
                End If
                ' Each row records the nearest subtotal row at or above it. For example, with
                ' headers at rows 1 and 4, rows 1-3 get 1 and rows 4 onward get 4; rows before the
                ' first header get 0.
                .RowData(i) = Lastparent
            Next
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        End With
    End Sub

End Class
