' Handles the buttons, check boxes and grids of a batch update form, where batch numbers and years
' of stock lines can be reassigned. The action button loads stock lines into flxGoodList by goods
' code and date range, or by a receipt/delivery document number, and posts the changes through
' PostData. flxBatchList lists batches that can be picked into the new batch number and year
' boxes. Editing the batch columns of flxGoodList keeps the number and year paired through
' BatchDepend_. It also moves the line's quantity between batches with ChangeAmount before
' ProduceJob is called for that row.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports JMPUB
Partial Friend Class frmBatchUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents txtInvCode As System.Windows.Forms.TextBox
    Private WithEvents GrpTypeSelection As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents mseTDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents mseFDate As System.Windows.Forms.MaskedTextBox
    Private WithEvents SplitContainerControlMain As DevExpress.XtraEditors.SplitContainerControl
    Private WithEvents SplitContainerControlParam As DevExpress.XtraEditors.SplitContainerControl
    Private WithEvents SplitContainerGrid As System.Windows.Forms.SplitContainer
    Public WithEvents txtBatchNoNew As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtBatchNoOld As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents CmdApplyFilter As System.Windows.Forms.Button
    Public WithEvents txtBatchYearNew As System.Windows.Forms.TextBox
    Public WithEvents txtBatchYearOld As System.Windows.Forms.TextBox

    Public WithEvents pop_gcat As System.Windows.Forms.ContextMenuStrip

#Region "EVENTS"

    ''' <summary>
    ''' Reloads with the goods-mode arguments, "-1" for document type and number, whichever load
    ''' mode was last used.
    ''' </summary>
    Private Sub chkOrder_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOrder.CheckStateChanged
        LoadData(txtFinance.Text, "-1", txtInvCode.Text, "-1", VB.Trim(txtGoodCode.Text), mseFDate.Text,
        mseTDate.Text)
    End Sub
    ''' <summary>
    ''' Hides batch rows whose column 5 value is zero while the box is checked, and shows them again
    ''' when it is cleared. It then rebuilds the grand-total subtotal of column 5. On Error Resume
    ''' Next lets the loop go on past any bad cell.
    ''' </summary>
    Private Sub chkStock_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkStock.CheckStateChanged
        Dim fg As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Dim I As Short
        Dim HasBalance As Boolean = False
        On Error Resume Next
        fg = flxBatchList
        ' Row 0 is the header, so scanning starts at 1.
        For I = 1 To fg.Rows - 1
            With fg
                If .ValueMatrix(I, 5) = 0 Then
                    .RowHidden(I) = VB.IIf(chkStock.CheckState = CheckState.Checked, True, False)
                Else
                    HasBalance = True
                End If
            End With
        Next
        ' Old subtotal rows are cleared first so they are not counted again. The sum row and the
        ' filter refresh on both grids are only added back when at least one row has a nonzero
        ' value.
        fg.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Clear)
        If HasBalance Then
            ' A group of -1 gives a single grand total over the whole grid, summing column 5.
            fg.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, -1, 0, 5, "جمع")
            fg.ApplyFilters()
            flxGoodList.ApplyFilters()
        End If
        fg = Nothing
    End Sub

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' cmdAction is a control array. Index 0 closes the form, 1 saves and 2 loads.
        Dim Index As Short = cmdAction.GetIndex(eventSender)
        Dim MyMsg As String
        ' The Finally block restores the cursor on every exit path, including the early Exit Sub
        ' returns.
        Cursor = Cursors.WaitCursor
        Try
        Select Case Index
            Case 0
                Me.Close()
                Exit Sub
            Case 1
                ' Saving requires write permission from UserAcR.
                If UserAcR.IsWrite = False Then
                    MyMsg = "اجازه ثبت نداريد"
                    Msg(MyMsg)
                    Exit Sub
                End If
                If PostData() = True Then
                    ' Both outcomes reload through the Load branch (index 2) so the grids show
                    ' what was actually stored. That nested call resets the cursor before the
                    ' message box appears. After a failure the save button is enabled again.
                    cmdAction_Click(cmdAction.Item(2), New System.EventArgs())
                    MsgBox("اصلاحات انجام شد.")
                Else
                    cmdAction_Click(cmdAction.Item(2), New System.EventArgs())
                    MsgBox("اصلاحات انجام نشد.")
                    cmdAction.Item(1).Enabled = True
                End If
            Case 2

                ' opnLoadType(0) selects loading by goods code and date range. Otherwise loading
                ' is by receipt/delivery number.
                If opnLoadType(0).Checked = True Then
                    If VB.Trim(txtGoodCode.Text) = "" Then
                        MsgBox("لطفا كد كالا را وارد نماييد.")
                        txtGoodCode.Focus()
                        Exit Sub
                    End If

                    If VB.Trim(txtInvCode.Text) = "" Then
                        MsgBox("لطفا كد انبار را وارد نماييد.")
                        txtInvCode.Focus()
                        Exit Sub
                    End If
                    ' DateConvert.DtoN returns a negative value for a date it cannot read, so that
                    ' value is rejected.
                    If DateConvert.DtoN(mseFDate.Text) < 0 Then
                        MsgBox("تاریخ شروع صحیح وارد گردد.")
                        mseFDate.Focus()
                        Exit Sub
                    End If
                    If DateConvert.DtoN(mseTDate.Text) < 0 Then
                        MsgBox("تاریخ پایان محدوده صحیح وارد گردد.")
                        mseTDate.Focus()
                        Exit Sub
                    End If
                    LoadData(txtFinance.Text, "-1", txtInvCode.Text, "-1", VB.Trim(txtGoodCode.Text), mseFDate.Text,
                    mseTDate.Text)
                Else
                    If VB.Trim(txtInvCode.Text) = "" Then
                        MsgBox("لطفا كد انبار را وارد نماييد.")
                        txtInvCode.Focus()
                        Exit Sub
                    End If

                    If VB.Trim(txtRDNo.Text) = "" Then
                        MsgBox("لطفا شماره رسيد / تحويل را وارد نماييد.")
                        txtRDNo.Focus()
                        Exit Sub
                    End If
                    ' Document type is "1" when opnRDType(0) is checked, else "2". Goods code "%"
                    ' is passed in place of a single goods code.
                    LoadData(txtFinance.Text, IIf(opnRDType(0).Checked = True, "1", "2"), txtInvCode.Text, txtRDNo.Text, "%", mseFDate.Text,
                    mseTDate.Text)
                End If
        End Select
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "DOUBLE CLICKS"

    Private Sub flxBatchList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxBatchList.BeforeEdit
        ' Cancelling every edit makes the batch list read-only. Selection happens by double-click
        ' or Enter.
        e.Cancel = True
    End Sub
    Private Sub flxBatchList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxBatchList.DoubleClick
        ' Column 2 holds the batch number and column 1 the batch year, and both are copied into
        ' the "new" boxes.
        txtBatchNoNew.Text = flxBatchList.Item(flxBatchList.Row, 2)
        txtBatchYearNew.Text = flxBatchList.Item(flxBatchList.Row, 1)

    End Sub

    Private Sub flxBatchList_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles flxBatchList.KeyPress
        ' Chr(13) is Enter, which acts like a double-click.
        If e.KeyChar = Chr(13) Then
            flxBatchList_DoubleClick(flxBatchList, New System.EventArgs())
        End If
    End Sub
    Private Sub flxGoodList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoodList.AfterEdit
        Dim PBNO, PLBNO, STR, STR1 As String
        Dim fg As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Dim i, o As Short
        fg = flxGoodList
        ' Columns 8 and 9 form a pair. Both branches call BatchDepend_ with column 8's value
        ' first, column 9's second and the edited column third. The result is written into the
        ' other column unless it is "-99999".
        Select Case eventArgs.Col
            Case 8
                PBNO = VB.Trim(fg.TextMatrix(fg.Row, 8))
                PLBNO = VB.Trim(fg.TextMatrix(fg.Row, 9))
                STR = BatchDepend_(PBNO, PLBNO, 8)
                If STR <> "-99999" Then
                    fg.TextMatrix(fg.Row, 9) = STR
                Else
                End If
            Case 9
                PBNO = VB.Trim(fg.TextMatrix(fg.Row, 9))
                PLBNO = VB.Trim(fg.TextMatrix(fg.Row, 8))
                STR = BatchDepend_(PLBNO, PBNO, 9)
                If STR <> "-99999" Then
                    fg.TextMatrix(fg.Row, 8) = STR
                Else
                End If
        End Select
        With fg
            PBNO = VB.Trim(.TextMatrix(eventArgs.Row, 8))
            PLBNO = VB.Trim(.TextMatrix(eventArgs.Row, 9))
            STR1 = VB.Trim(.TextMatrix(eventArgs.Row, 3))
            ' OLDBN and OLDBY hold the pair from before the edit. Only a real change moves
            ' quantity from the old batch row to the new one found by RowBatch for the column 3
            ' key.
            If OLDBN <> PBNO Or OLDBY <> PLBNO Then
                i = RowBatch(OLDBN, OLDBY, STR1)
                o = RowBatch(PBNO, PLBNO, STR1)
                Dim Temp As Double = VB.Trim(.TextMatrix(eventArgs.Row, 11))
                ' The column 11 quantity is moved with direction 1 when column 0 holds the receipt
                ' label, otherwise 2.
                ChangeAmount(i, o, Temp, VB.IIf(VB.Trim(.TextMatrix(eventArgs.Row, 0)) = "رسيد", 1, 2))
                ' Temp is reused to pass the edited row number to ProduceJob.
                Temp = eventArgs.Row
                ProduceJob(Temp)
            End If
        End With
        fg = Nothing
    End Sub
    Private Sub ToggleSwitch1_Toggled(sender As Object, e As EventArgs) Handles ToggleSwitch1.Toggled
        ' Off collapses the form to Panel1 only.
        If ToggleSwitch1.IsOn Then
            SplitContainerControlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
        Else

            SplitContainerControlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If
    End Sub

    Private Sub flxGoodList_AfterFilter(sender As Object, e As EventArgs) Handles flxGoodList.AfterFilter

    End Sub
#End Region
End Class
