' Loads the item lines of one stock receipt or delivery document into a grid and lets the user
' overwrite their quantities. The user supplies a financial year, warehouse code, receipt/delivery
' option and document number, and the Refresh action calls LoadData, which fills the grid and sets
' the lowest allowed date. Save Changes walks the grid inside one transaction and updates every
' row whose new amount differs from the stored one. The zero-all action fills new amounts and then
' reuses Save. Changing any selection input calls ClearFlx, which empties the grid and disables
' saving, so a Refresh must come before each save.
#Region " Imports  "

Imports JMPUB
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient

#End Region

#Region " Class frmAmountUpdate  "

Friend Class frmAmountUpdate
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Variables and Constants  "
    Dim rs1 As DataTable
    Dim Rs2 As DataTable
    ''' <summary>
    ''' Grid column indexes. Columns 5 and 6 are hidden on load: column 5 holds the row key used by
    ''' the UPDATE, and column 6 holds text that, when non-empty, blocks editing and zeroing of that
    ''' row.
    ''' </summary>
    Const colRowNumber_ As Short = 0
    Const colGoodCode_ As Short = 1
    Const colGoodName_ As Short = 2
    Const colAmount_ As Short = 3
    Const colNewAmount_ As Short = 4
    Const colRd_Uid_ As Short = 5
    Const colDescription_ As Short = 6

    Dim OldValue As String
    Dim idRD As Double
    ''' <summary>
    ''' Serial date numbers set by LoadData. RDDate is the document's own date and DocDate is one
    ''' past the latest accounting document date; mskDate_Validating uses both as lower bounds.
    ''' </summary>
    Dim DocDate, RDDate As Double

#End Region

#Region " Procedures  "
    Private Sub cmbAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAction.Click
        ' Index tells which button of the cmbAction array raised the click: 0 Refresh, 1 Save, 2
        ' zero all, 3 Exit.
        Dim Index As Short = Me.cmbAction.GetIndex(eventSender)

        On Error GoTo CmdErr
        ' CmdSaveTR is True only while the transaction is open, so the error handler knows whether
        ' a Rollback is needed.
        Dim CmdSaveTR As Boolean
        Dim CmdErr As Short = 1
        Dim StrSql As String
        Dim tr As SqlTransaction
        Dim DataChanged As Boolean

        With flxDetail
            Select Case Index
                Case 0 'Refresh
                    ' Refresh needs the year, warehouse code and document number; each empty check
                    ' shows a message and returns before LoadData runs.
                    If Trim(txtObject(0).Text) = "" Then
                        MsgBox("سال مالى نامشخص است")
                        Exit Sub
                    End If
                    If Trim(txtObject(1).Text) = "" Then
                        MsgBox("لطفا كد انبار را وارد نماييد")
                        txtObject(1).Focus()
                        Exit Sub
                    End If
                    If Trim(txtObject(3).Text) = "" Then
                        MsgBox("لطفا شماره رسيد / تحويل را وارد نماييد")
                        txtObject(3).Focus()
                        Exit Sub
                    End If
                    Call LoadData()
                Case 1 ' Save Changes
                    ' DtoN returns -1 for a date it cannot read, and Save refuses to run in that
                    ' case.
                    If DateConvert.DtoN(mskDate.Text) = -1 Then
                        MsgBox("لطفا تاريخ را وارد نماييد")
                        mskDate.Focus()
                        Exit Sub
                    End If
                    DataChanged = False
                    ' Row 0 is the header, so Rows = 1 means no document lines are loaded.
                    If flxDetail.Rows = 1 Then Exit Sub
                    Me.Cursor = Cursors.WaitCursor
                    ' All row updates share one transaction, so a failure on any row rolls back
                    ' the rows already written.
                    tr = Pub1.MyCn.BeginTransaction()
                    CmdSaveTR = True
                    For Row As Short = 1 To .Rows - 1
                        ' A blank new amount means the row was not touched. Only a numeric
                        ' difference triggers an update: with a stored amount of 5, a new "5" is
                        ' skipped and a new "7" is written.
                        If Trim(.TextMatrix(Row, colNewAmount_)) <> "" Then
                            If CDbl(.TextMatrix(Row, colNewAmount_)) <> CDbl(.TextMatrix(Row, colAmount_)) Then
                                StrSql = "Update GoodRecDlv set Amount =" & Trim(.TextMatrix(Row, colNewAmount_))
                                StrSql = StrSql & " where RD_UID=" & Trim(.TextMatrix(Row, colRd_Uid_))
                                ' A negative result from ExecuteX counts as failure and jumps to
                                ' the handler, which rolls the transaction back.
                                If SQLLib.ExecuteX(StrSql, False, 200, False, True, CmdErr, tr) < 0 Then GoTo CmdErr
                                DataChanged = True

                            End If
                        End If
                    Next Row
                    ' The flag is cleared before Commit, so an error raised by Commit itself
                    ' reaches the handler without a Rollback call.
                    CmdSaveTR = False
                    tr.Commit()
                    If DataChanged Then
                        MsgBox("تغييرات انجام شده است")
                        ' Reloading shows the saved values in the Amount column and blanks the New
                        ' Amount column again.
                        Call LoadData()
                    Else
                        MsgBox("تغييرى در مقادير مشاهده نشده است.")
                    End If
                    Me.Cursor = Cursors.Default
                Case 2
                    ' After confirmation, new amount is set to 0 on each row whose hidden
                    ' description is empty. Rows with a description keep a blank new amount and
                    ' are skipped by Save.
                    If MsgBox("مقدار تمام اقلام قابل اصلاح صفر خواهند شد.آيا عملايات انجام پذيرد؟", MsgBoxStyle.YesNo, "حذف تمام اقلام") = MsgBoxResult.Yes Then
                        If .Rows <> 1 Then
                            For Row As Short = 1 To .Rows - 1
                                If Trim(.TextMatrix(Row, colDescription_)) = "" Then
                                    .TextMatrix(Row, colNewAmount_) = "0"
                                End If
                            Next Row
                        End If
                        ' Reuses the Save branch by calling this handler with button 1 as sender,
                        ' so GetIndex returns 1.
                        Call cmbAction_Click(cmbAction.Item(1), New System.EventArgs())
                    End If
                Case 3 ' Exit
                    Me.Close()
            End Select
        End With
        Exit Sub
' The handler first tries to classify the error as ADO, then as a VB error, and otherwise queues
' an unknown-error entry. It rolls back an open transaction and then shows all queued errors.
CmdErr:

        If SQLLib.CheckAdoErr(Err, CmdErr, False) = False Then
            If SQLLib.CheckVBErr(CmdErr) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", CmdErr)
            End If
        End If
        If CmdSaveTR Then
            tr.Rollback()
            CmdSaveTR = False
        End If
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", CmdErr)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Changing the combo selection invalidates the loaded lines.
    ''' </summary>
    Private Sub cmbObject_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObject_0.Click
        Call ClearFlx()
    End Sub
    Private Sub cmbObject_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbObject_0.KeyPress
    End Sub
    ''' <summary>
    ''' Reloads the type list for the current option and clears the grid.
    ''' </summary>
    Private Sub cmbOption_Click()

        Call FillResTah()
        Call ClearFlx()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control, and non-digit keys are cancelled by zeroing the ByRef
    ''' key code.
    ''' </summary>
    Private Sub cmbOption_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        If mduRS.IsNumber(KeyAscii) = 0 Then
            KeyAscii = 0
        End If
    End Sub


    ''' <summary>
    ''' Normalises the edited text through CDbl (for example "007.50" becomes "7.5") and enables
    ''' Save once any value has been entered.
    ''' </summary>
    Private Sub flxDetail_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDetail.AfterEdit
        With flxDetail
            If Trim(.TextMatrix(eventArgs.Row, eventArgs.Col)) <> "" Then
                .TextMatrix(eventArgs.Row, eventArgs.Col) = CStr(CDbl(.TextMatrix(eventArgs.Row, eventArgs.Col)))
                cmbAction(1).Enabled = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Only the New Amount column of a loaded grid is editable. A non-empty hidden description
    ''' cancels the edit and is shown to the user as the reason.
    ''' </summary>
    Private Sub flxDetail_BeforeEdit1(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDetail.BeforeEdit
        With flxDetail
            If .Rows = 1 Then
                eventArgs.Cancel = True
            ElseIf eventArgs.Col <> colNewAmount_ Then
                eventArgs.Cancel = True
            ElseIf eventArgs.Col = colNewAmount_ And Trim(.TextMatrix(eventArgs.Row, colDescription_)) <> "" Then
                eventArgs.Cancel = True
                MsgBox(Trim(.TextMatrix(eventArgs.Row, colDescription_)))
            Else
                OldValue = Trim(.TextMatrix(eventArgs.Row, eventArgs.Col))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Tools.PrgKeyPress filters keys in numeric mode; a key it zeroes is marked handled so it is
    ''' not inserted.
    ''' </summary>
    Private Sub flxDetail_KeyPressEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxDetail.KeyPressEdit
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Hides the key and description columns, fills in the year, loads the warehouse list into the
    ''' combo, and copies the first warehouse code into txtObject(1).
    ''' </summary>
    Private Sub frmAmountUpdate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        flxDetail.ColHidden(colRd_Uid_) = True
        flxDetail.ColHidden(colDescription_) = True
        txtObject(0).Text = Pub1.objYear.Financyear

        rs1 = SQLLib.SelectX("SELECT DISTINCT InvCode , InvName FROM  Inventory ", Nothing, "", True, 0, 200, False, False, 3600)
        If rs1.Rows.Count > 0 Then
            cmbObject_0.DataSource = rs1
            cmbObject_0.SelectedValue = CStr(rs1.Rows(0)("InvCode"))
            txtObject(1).Text = rs1.Rows(0)("InvCode")
        Else
            MsgBox(" هيچ انبارى تعريف نشده است")
        End If
        ' Centres this form over the main form, found by name among the open forms.
        Dim frmMainForm As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        mduRS.SetFormToCenter(frmMainForm, Me, 0, 0)
    End Sub
    ''' <summary>
    ''' Loads the receipt types (RDType 1, when opnObject(0) is checked) or the delivery types
    ''' (RDType 2) into the same combo, replacing its list, and copies the first code into
    ''' txtObject(2). When no types exist, it unbinds the combo and clears the box.
    ''' </summary>
    Sub FillResTah()
        txtObject(2).Text = ""
        Rs2 = SQLLib.SelectX("SELECT  DISTINCT RecDlvType as InvCode, RecDlvTypeDsc as InvName FROM GoodRDType " & _
            "WHERE  RDType = " & IIf(opnObject(0).Checked, 1, 2), Nothing, "", True, 0, 200, False, False, 3600)
        If Rs2.Rows.Count > 0 Then
            cmbObject_0.DataSource = Rs2
            cmbObject_0.SelectedValue = CStr(Rs2.Rows(0)("InvCode"))
            txtObject(2).Text = Rs2.Rows(0)("InvCode")
        Else
            MsgBox(" هيچ نوع " & IIf(opnObject(0).Checked, "رسيد", "تحويل") & " تعريف نشده است ")
            cmbObject_0.DataSource = Nothing
            txtObject(2).Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control; all other keys pass through unchanged.
    ''' </summary>
    Private Sub mskDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mskDate.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An unreadable date resets the mask. A date before RDDate is rejected and replaced by the
    ''' later of RDDate and DocDate: for example, with RDDate 100 and DocDate 120, entering 90
    ''' resets the field to the date for 120.
    ''' </summary>
    Private Sub mskDate_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles mskDate.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If DateConvert.DtoN(mskDate.Text) = -1 Then
            mskDate.Text = "____/__/__"
        Else
            If DateConvert.DtoN(mskDate.Text) < RDDate Then
                MsgBox("تاريخ نميتواند كوچكتر از تاريخ رسيد / تحويل : " & Trim(DateConvert.NtoD(RDDate)) & " باشد")
                mskDate.Text = "____/__/__"
                If RDDate > DocDate Then
                    mskDate.Text = DateConvert.NtoD(RDDate)
                Else
                    mskDate.Text = DateConvert.NtoD(DocDate)
                End If
            End If
        End If

        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both for the button being unchecked and the one being checked, so only
    ''' the newly checked one clears the grid.
    ''' </summary>
    Private Sub opnObject_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opnObject.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = Me.opnObject.GetIndex(eventSender)
            Call ClearFlx()
        End If
    End Sub

    Private Sub opnObject_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles opnObject.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        Dim Index As Short = Me.opnObject.GetIndex(eventSender)
        If KeyAscii = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Any change to an input box clears the grid, so the loaded lines never belong to stale
    ''' inputs.
    ''' </summary>
    Private Sub txtObject_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtObject.TextChanged
        Dim Index As Short = Me.txtObject.GetIndex(eventSender)
        Call ClearFlx()
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control, and only digit keys are accepted in these boxes.
    ''' </summary>
    Private Sub txtObject_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtObject.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        Dim Index As Short = Me.txtObject.GetIndex(eventSender)
        If KeyAscii = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If mduRS.IsNumber(KeyAscii) = 0 Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' For the warehouse box, the typed code is pushed into the combo. If the combo then reports an
    ''' empty selection, the box is cleared.
    ''' </summary>
    Private Sub txtObject_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtObject.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = Me.txtObject.GetIndex(eventSender)

        Select Case Index
            Case 1
                cmbObject_0.SelectedValue = txtObject(Index).Text
                If cmbObject_0.SelectedValue = "" Then txtObject(Index).Text = ""
        End Select

        eventArgs.Cancel = Cancel
    End Sub

#End Region

#Region " Functions  "

    ''' <summary>
    ''' Resets the grid to the header row only, disables Save and zero-all, clears the labels, and
    ''' resets and locks the date. LoadData re-enables zero-all and the date; AfterEdit re-enables
    ''' Save.
    ''' </summary>
    Public Sub ClearFlx()
        With flxDetail
            .Rows = 1
            cmbAction(1).Enabled = False
            cmbAction(2).Enabled = False
            txtTafsil.Text = ""
            txtType.Text = ""
            mskDate.Text = "____/__/__"
            mskDate.Enabled = False
        End With
    End Sub

    Public Sub LoadData()
        Me.Cursor = Cursors.WaitCursor
        cmbAction(1).Enabled = False
        cmbAction(2).Enabled = False
        Dim Row As Short
        Dim rsTmp As DataTable
        With flxDetail
            ' Calls INA_SelectGRD with the year (quotes doubled), warehouse, type 1 or 2, and
            ' document number; Val turns non-numeric text into 0.
            rsTmp = SQLLib.SelectX("INA_SelectGRD '" & Replace(Trim(txtObject(0).Text), "'", "''") & "'," & Val(Trim(txtObject(1).Text)) & "," & IIf(opnObject(0).Checked, "1", "2") & "," & Val(Trim(txtObject(3).Text)), Nothing, "", True, 0, 200, False, False, 3600)
            If rsTmp.Rows.Count > 0 Then
                ' A DetailCode of 0 means the document has no detail account, so that label stays
                ' blank.
                If rsTmp.Rows(0)("DetailCode") <> 0 Then
                    txtTafsil.Text = rsTmp.Rows(0)("DetailCode") & " : " & Trim(IIf(IsDBNull(rsTmp.Rows(0)("DetailAccDesc")), "", rsTmp.Rows(0)("DetailAccDesc")))
                End If
                txtType.Text = rsTmp.Rows(0)("typeNo") & " : " & Trim((rsTmp.Rows(0)("RecDlvTypeDsc")))
                ' One grid row is created per result row plus the header; grid row r is filled
                ' from data row r-1.
                .Rows = rsTmp.Rows.Count + 1
                cmbAction(2).Enabled = True
                idRD = rsTmp.Rows(0)("idRD")
                For Row = 1 To .Rows - 1
                    .TextMatrix(Row, colRowNumber_) = CStr(Row)
                    .TextMatrix(Row, colGoodCode_) = rsTmp.Rows(Row - 1)("GoodCode")
                    .TextMatrix(Row, colGoodName_) = rsTmp.Rows(Row - 1)("GoodName")
                    .TextMatrix(Row, colAmount_) = rsTmp.Rows(Row - 1)("amount")
                    .TextMatrix(Row, colNewAmount_) = ""
                    .TextMatrix(Row, colRd_Uid_) = rsTmp.Rows(Row - 1)("RD_UID")
                    ' The Allow value goes into the hidden description column, which BeforeEdit
                    ' and zero-all check for being non-empty.
                    .TextMatrix(Row, colDescription_) = rsTmp.Rows(Row - 1)("Allow")
                Next

                ' Reads the document date together with the latest accounting document date among
                ' those with a non-zero AlDocNo, or 0 when there are none.
                rsTmp = SQLLib.SelectX("SELECT DISTINCT RDDate, isnull((SELECT MAX(DocDate) FROM A_AccDocuments where AlDocNo<>0 and AlDocNo is not null ),0) AS DocDate  FROM  dbo.GoodRecDlvV " & _
                " WHERE RDNo = " & Val(Trim(txtObject(3).Text)) & _
                " AND RDType = " & IIf(opnObject(0).Checked, "1", "2") & _
                " AND InvCode = " & Val(Trim(txtObject(1).Text)) & _
                " AND FinancYear = '" & Replace(Trim(Pub1.objYear.Financyear), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)

                If rsTmp.Rows.Count > 0 Then
                    RDDate = rsTmp.Rows(0)("RDDate")
                    ' DocDate is stored one past the latest accounting date, and the default date
                    ' is the later of the two. For example, RDDate 500 with a latest date of 520
                    ' gives DocDate 521 and a default of NtoD(521).
                    DocDate = rsTmp.Rows(0)("DocDate") + 1
                    If RDDate > DocDate Then
                        mskDate.Text = DateConvert.NtoD(RDDate)
                    Else
                        mskDate.Text = DateConvert.NtoD(DocDate)
                    End If
                Else
                    ' With no date row, the current date is shown, and RDDate and DocDate keep the
                    ' values from the previous load.
                    mskDate.Text = Pub1.curDate
                End If

                mskDate.Enabled = True
            Else
                MsgBox("هيچ قلم كالايى موجود نيست")
            End If
            rsTmp = Nothing
        End With
        Me.Cursor = Cursors.Default

    End Sub

#End Region


End Class
#End Region
