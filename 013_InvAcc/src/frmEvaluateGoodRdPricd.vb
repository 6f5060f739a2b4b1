' Lists priced goods-receipt invoices from the ina_vuEvaluatePrice view as grouped, collapsible
' grid rows. It lets the user tick invoices that have no FactNo, then runs
' Fact_GoodRecDlvUpdateBatch on them inside one transaction. The session temporary table #Fact is
' created on load, refilled before each batch run and dropped on close. LoadData_First rebuilds
' the grid after every load or batch run. Expanding any group widens the form to show the detail
' columns, and collapsing them all narrows it again.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.DateConvert

Friend Class frmEvaluateGoodRdPricd


    ''' <summary>
    ''' Running count of grid groups the user has expanded; zero selects the narrow layout, anything
    ''' above zero the wide one.
    ''' </summary>
    Dim FLXExpand As Double
    ''' <summary>
    ''' Fact types with a positive PricingMask that occur in this financial year, bound to
    ''' dcmFactType and released on close.
    ''' </summary>
    Dim RSTypeNo As DataTable

    ''' <summary>
    ''' Grid column indices; column clSelected holds "-1" for a ticked row and "0" for an unticked
    ''' one.
    ''' </summary>
    Const clSelected As Short = 0
    Const clIdFact As Short = 1
    Const clFactNoDesc As Short = 2
    Const clTypeDsc As Short = 3
    Const clFactDateDesc As Short = 4
    Const clDetailAccDesc As Short = 5
    Const clInv As Short = 6
    Const clRDType As Short = 7
    Const clGoodCode As Short = 8
    Const clGoodName As Short = 9
    Const clFinishedPrice As Short = 10
    Const clCurrentPrice As Short = 11
    ''' <summary>
    ''' The hidden FactNo column decides editability: a row with a non-blank FactNo cannot be ticked
    ''' and is never sent to the batch.
    ''' </summary>
    Const clFactNo As Short = 12
    Const clFactDate As Short = 13

    ''' <summary>
    ''' Ticks every data row. Unchecking the box does nothing, so clearing is left to
    ''' chkCancelSelect.
    ''' </summary>
    Private Sub chkAllSelect_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAllSelect.CheckStateChanged
        Dim i As Short

        If chkAllSelect.CheckState = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        For i = 1 To flxEvaluate.Rows - 1 Step 1
            flxEvaluate.TextMatrix(i, clSelected) = "-1"
        Next

        ' Keeps the two boxes mutually exclusive; the other handler exits on Unchecked, so this
        ' cannot loop back.
        Me.chkCancelSelect.CheckState = System.Windows.Forms.CheckState.Unchecked

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkCancelSelect_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCancelSelect.CheckStateChanged
        Dim i As Short

        ' Mirror of chkAllSelect: writes "0" to every row and unchecks the select-all box.
        If chkCancelSelect.CheckState = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        For i = 1 To flxEvaluate.Rows - 1 Step 1
            flxEvaluate.TextMatrix(i, clSelected) = "0"
        Next
        Me.chkAllSelect.CheckState = CheckState.Unchecked
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The type combo is only consulted while this box is checked; otherwise an empty type is
    ''' passed and every type is loaded.
    ''' </summary>
    Private Sub chkFactType_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFactType.CheckStateChanged
        If chkFactType.CheckState = CheckState.Checked Then
            dcmFactType.Enabled = True
        Else
            dcmFactType.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Button array: 0 closes, 1 runs the batch update on ticked invoices and reloads, 2 reloads
    ''' the grid with the current filters.
    ''' </summary>
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        Dim Index As Short = cmdAction.GetIndex(eventSender)
        On Error GoTo DbErrorHandler
        Dim TransFlag As Boolean
        Dim ErrLevel As Short = 1
        Dim strSql As String
        Dim Trans As SqlTransaction
        With Me
            Select Case Index

                Case 0
                    Me.Close()
                Case 1
                    With flxEvaluate
                        Dim No As Short
                        Dim RetVal As Integer
                        ' The delete, inserts and procedure call share this transaction, so a
                        ' failure at any step rolls back all of them.
                        Trans = MyCn.BeginTransaction()
                        TransFlag = True
                        ' Empties #Fact so that only the current selection reaches the procedure.
                        strSql = "Delete from #Fact "
                        RetVal = ExecuteX(strSql, False, 200, False, True, ErrLevel, Trans)
                        If RetVal = -1 Then GoTo DbErrorHandler
                        For No = 1 To .Rows - 1
                            ' Only ticked rows with a blank FactNo and a non-blank IdFact are
                            ' queued.
                            If .TextMatrix(No, clSelected) = "-1" And Trim(.TextMatrix(No, clFactNo)) = "" And Trim(.TextMatrix(No, clIdFact)) <> "" Then
                                ' IdFact is concatenated unquoted, as the column is bigint.
                                strSql = "Insert Into #Fact ( IdFact )  values(" & Trim(.TextMatrix(No, clIdFact)) & " )"
                                RetVal = ExecuteX(strSql, False, 200, False, True, ErrLevel, Trans)
                                If RetVal < 0 Then GoTo DbErrorHandler
                            End If
                        Next No
                        strSql = "Exec  Fact_GoodRecDlvUpdateBatch  " & objConnect.SystemCode & "," & MyUserCode
                        RetVal = ExecuteX(strSql, False, 200, False, True, ErrLevel, Trans)
                        ' Only results below -1 count as failure here, so a -1 from the procedure
                        ' call still commits.
                        If RetVal < -1 Then GoTo DbErrorHandler
                        Trans.Commit()
                        TransFlag = False
                        ' The wait cursor is turned back to default at the end of LoadData_First.
                        Me.Cursor = Cursors.WaitCursor
                        LoadData_First(txtFinance.Text, mskFormDate.Text, IIf(chkFactType.CheckState = CheckState.Checked, dcmFactType.SelectedValue, ""))
                    End With
                Case 2
                    Me.Cursor = Cursors.WaitCursor
                    LoadData_First(txtFinance.Text, mskFormDate.Text, IIf(chkFactType.CheckState = CheckState.Checked, dcmFactType.SelectedValue, ""))
            End Select

            Exit Sub
        End With
' Reached both by runtime errors and by the explicit GoTo on a bad result, then falls through into
' ExitHandler.
DbErrorHandler:
' ===============================================================================================
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
          
ExitHandler:
' ===============================================================================================
        If TransFlag Then
            Trans.Rollback()
            TransFlag = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps FLXExpand in step with each group the user opens or closes, and switches the layout
    ''' whenever the count reaches or leaves zero.
    ''' </summary>
    Private Sub flxEvaluate_AfterCollapse(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxEvaluate.AfterCollapse
        Const cExpand As Boolean = True
        ' Negative row indices carry no group and are ignored.
        If EventArgs.Row < 0 Then Exit Sub
        If flxEvaluate.IsCollapsed(EventArgs.Row) = False Then
            FLXExpand = FLXExpand + 1
        Else
            If flxEvaluate.IsCollapsed(EventArgs.Row) = cExpand Then
                FLXExpand = FLXExpand - 1
            End If
        End If
        ' The clamp stops extra collapse events from driving the counter below zero.
        If FLXExpand < 0 Then FLXExpand = 0
        If FLXExpand = 0 Then
            Call HiddenCols()
        Else
            Call ShowCols()
        End If
    End Sub

    ''' <summary>
    ''' After the tick column is edited, clears whichever bulk box contradicts the new value and
    ''' copies the value to the rows that follow.
    ''' </summary>
    Private Sub flxEvaluate_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxEvaluate.AfterEdit
        Dim i As Short
        With flxEvaluate
            Select Case EventArgs.Col
                Case 0
                    If .TextMatrix(EventArgs.Row, clSelected) = "0" Then 'Full True
                        chkAllSelect.CheckState = CheckState.Unchecked
                    Else ' Full False
                        chkCancelSelect.CheckState = CheckState.Unchecked
                    End If

                    ' Copies the value to every later row whose IdFact equals the row directly
                    ' below the edited one. For example, after ticking a group header at row 3,
                    ' rows 4 onward that share row 4's IdFact become "-1". On the last row the
                    ' loop does not run.
                    For i = EventArgs.Row + 1 To .Rows - 1 Step 1
                        If .TextMatrix(i, clIdFact) = .TextMatrix(EventArgs.Row + 1, clIdFact) Then
                            .TextMatrix(i, clSelected) = .TextMatrix(EventArgs.Row, clSelected)
                        End If
                    Next
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Only the tick column is editable, and only on rows whose FactNo is blank.
    ''' </summary>
    Private Sub flxEvaluate_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxEvaluate.BeforeEdit
        If EventArgs.Col <> 0 Then
            EventArgs.Cancel = True
        Else
            If Trim(flxEvaluate.TextMatrix(EventArgs.Row, clFactNo)) <> "" Then
                EventArgs.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on the header row (MouseRow not above 0) sorts ascending by the clicked column;
    ''' clicks on data rows are ignored.
    ''' </summary>
    Private Sub flxEvaluate_Click(ByVal sender As Object, ByVal EventArgs As System.EventArgs) Handles flxEvaluate.Click
        With flxEvaluate
            If .MouseRow > 0 Then Exit Sub
            .ColSort(.Col) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortGenericAscending
            .Sort = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortUseColSort
            .Refresh()
        End With
    End Sub


    ''' <summary>
    ''' Centres the form on the main form, fills the default year and date, and starts in the narrow
    ''' layout.
    ''' </summary>
    Private Sub frmEvaluateGoodRdPricd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim TransFlag As Boolean
        Dim frmMain As frmMain
        On Error GoTo DbErrorHandler
        Dim ErrLevel As Short = 1
        Dim strSql As String
        frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        Call mduRS.SetFormToCenter(frmMain, Me, 0, 800)
        txtFinance.Text = objYear.Financyear
        mskFormDate.Text = curDate
        With flxEvaluate
            ' FactNo and FactDate stay hidden; they are read only by the selection and batch
            ' logic.
            .ColHidden(clFactNo) = True
            .ColHidden(clFactDate) = True
            .Sort = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortUseColSort
        End With

        Call HiddenCols()
        ' Local temporary tables live only in the SQL Server session that creates them. The later
        ' inserts and procedure call depend on this table existing for the form's lifetime.
        strSql = " Create Table #Fact ( IdFact bigint ) "
        If ExecuteX(strSql, False, 200, False, True, 1, Nothing) = -1 Then GoTo DbErrorHandler
        ' Only types that already appear in this year's invoices are offered.
        RSTypeNo = SelectX("select * from FactType where PricingMask > 0 and TypeNo in ( select typeNo from fact where FinancYear = " & objYear.Financyear & " )", Nothing, "", True, 1, 200, False, False, 3600)
        ' With no matching types the combo stays unbound.
        If RSTypeNo.Rows.Count > 0 Then dcmFactType.DataSource = RSTypeNo
        Exit Sub
DbErrorHandler:
' ===============================================================================================
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
          
ExitHandler:
' ===============================================================================================
        If TransFlag Then
            TransFlag = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Drops #Fact so that a later opening of the form can create it again.
    ''' </summary>
    Private Sub frmEvaluateGoodRdPricd_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim TransFlag As Boolean
        On Error GoTo DbErrorHandler
        Dim ErrLevel As Short = 1
        Dim strSql As String

        strSql = " Drop Table #Fact "
        If ExecuteX(strSql, False, 200, False, True, 1, Nothing) = -1 Then GoTo DbErrorHandler
        RSTypeNo = Nothing
        Exit Sub
DbErrorHandler:
' ===============================================================================================
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
          
ExitHandler:
' ===============================================================================================
        If TransFlag Then
            TransFlag = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Enter moves focus on by sending Tab. Any key that mduRS.IsNumber rejects is replaced by
    ''' character 0 and marked handled, so it never reaches the box.
    ''' </summary>
    Private Sub mskFormDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mskFormDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If mduRS.IsNumber(KeyAscii) = False Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as the date box.
    ''' </summary>
    Private Sub txtFinance_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFinance.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If mduRS.IsNumber(KeyAscii) = False Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Narrow layout: hides the six goods detail columns and resizes and repositions the form,
    ''' frames and filter controls. Every position set here has a counterpart in ShowCols, so the
    ''' two must be changed together.
    ''' </summary>
    Public Sub HiddenCols()
        With flxEvaluate
            .ColHidden(clInv) = True
            .ColHidden(clRDType) = True
            .ColHidden(clGoodCode) = True
            .ColHidden(clGoodName) = True
            .ColHidden(clFinishedPrice) = True
            .ColHidden(clCurrentPrice) = True
            ' Sizes are written in twips and converted to pixels.
            .Width = VB6.TwipsToPixelsX(7260)
        End With
        Me.Width = VB6.TwipsToPixelsX(7335)
        frm1.Width = VB6.TwipsToPixelsX(7240)
        frm2.Width = VB6.TwipsToPixelsX(7240)
        chkAllSelect.Left = VB6.TwipsToPixelsX(5880)
        chkCancelSelect.Left = VB6.TwipsToPixelsX(4500)
        lblForm(0).Left = VB6.TwipsToPixelsX(6120)
        lblForm(1).Left = VB6.TwipsToPixelsX(3360)
        txtFinance.Left = VB6.TwipsToPixelsX(5280)
        mskFormDate.Left = VB6.TwipsToPixelsX(2160)
        Me.dcmFactType.Left = VB6.TwipsToPixelsX(2160)
        chkFactType.Left = VB6.TwipsToPixelsX(5520)
    End Sub
    ''' <summary>
    ''' Wide layout used while any group is expanded, mirroring HiddenCols with larger widths and
    ''' offsets.
    ''' </summary>
    Public Sub ShowCols()
        With flxEvaluate
            .ColHidden(clInv) = False
            .ColHidden(clRDType) = False
            .ColHidden(clGoodCode) = False
            .ColHidden(clGoodName) = False
            .ColHidden(clFinishedPrice) = False
            .ColHidden(clCurrentPrice) = False
            .Width = VB6.TwipsToPixelsX(13620)
        End With
        Me.Width = VB6.TwipsToPixelsX(13695)
        frm1.Width = VB6.TwipsToPixelsX(13605)
        frm2.Width = VB6.TwipsToPixelsX(13605)
        chkAllSelect.Left = VB6.TwipsToPixelsX(12120)
        chkCancelSelect.Left = VB6.TwipsToPixelsX(10440)
        lblForm(0).Left = VB6.TwipsToPixelsX(12600)
        lblForm(1).Left = VB6.TwipsToPixelsX(9840)
        txtFinance.Left = VB6.TwipsToPixelsX(11760)
        mskFormDate.Left = VB6.TwipsToPixelsX(8640)
        dcmFactType.Left = VB6.TwipsToPixelsX(8640)
        chkFactType.Left = VB6.TwipsToPixelsX(12000)
    End Sub


    ''' <summary>
    ''' The load button is enabled only when both the year and the date are non-blank; the
    ''' validation result itself is left unchanged.
    ''' </summary>
    Private Sub txtFinance_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtFinance.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Trim(txtFinance.Text) <> "" And Trim(mskFormDate.Text) <> "" Then
            cmdAction(2).Enabled = True
        Else
            cmdAction(2).Enabled = False
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the view, applies the filters, groups rows under header rows,
    ''' collapses them and makes every column sortable.
    ''' </summary>
    Sub LoadData_First(ByRef Finance_ As String, ByRef strDate_ As String, ByRef FactType_ As String)
        Dim index As Short
        Dim strSql As String
        Me.Cursor = Cursors.WaitCursor
        ' Starts the counter at zero to match the narrow layout that HiddenCols sets below.
        FLXExpand = 0
        ' Checking this box clears the ticks on the old rows and unchecks select-all before the
        ' grid is cleared.
        chkCancelSelect.CheckState = CheckState.Checked
        chkAllSelect.CheckState = CheckState.Unchecked
        With flxEvaluate
            ' Redraw stays off while rows are rebuilt and is turned back on at the end.
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Clear)
            ' Removes the old subtotals and all data rows, keeping only the header row.
            .Rows = 1
            HiddenCols()
            strSql = "ina_vuEvaluatePrice "
            ' The year text is quoted with its quotes doubled, and the date goes through DtoN as a
            ' number. With no type, the filter becomes "TypeNo= TypeNo ", which matches every row
            ' with a non-null type; with type 5 it becomes "TypeNo=5".
            ReportFGOLE(strSql, flxEvaluate, "FinancYear ='" & Replace(Trim(Finance_), "'", "''") & "' " & _
            " and FactDate<=" & DtoN(strDate_) & " And TypeNo=" & IIf(Trim(FactType_) = "", " TypeNo ", Trim(FactType_)), False, True, False, -1, 1, Nothing, "")
            ' Group rows are inserted above their data rows with no aggregate, so they act only as
            ' collapsible headers.
            .SubtotalPosition = C1.Win.C1FlexGrid.SubtotalPositionEnum.AboveData
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.None, 1, 2, 1, "Ьук")
            ' Stops at Rows - 2 so that index + 1 is always a valid row.
            For index = 1 To .Rows - 2 Step 1
                ' A row with a blank date-description column takes its date, type and
                ' detail-account descriptions from the row beneath it.
                If Trim(.TextMatrix(index, 4)) = "" Then
                    .TextMatrix(index, clFactDateDesc) = .TextMatrix(index + 1, clFactDateDesc)
                    .TextMatrix(index, clTypeDsc) = .TextMatrix(index + 1, clTypeDsc)
                    .TextMatrix(index, 5) = .TextMatrix(index + 1, 5)
                End If
                ' Collapses each row in the range, so every group starts closed.
                .IsCollapsed(index) = True
            Next index
            ' Every column except the tick column gets an ascending generic sort, which is then
            ' applied.
            For index = 1 To .Cols - 1
                .ColSort(index) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortGenericAscending
            Next
            .Sort = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortUseColSort
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        End With
        Me.Cursor = Cursors.Default
    End Sub
End Class
