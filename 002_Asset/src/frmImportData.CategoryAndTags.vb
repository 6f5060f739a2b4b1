' Fills depreciation settings on the import form and assigns plate numbers to imported grid rows.
' Picking a category loads its stored defaults, and those set the values in CMBZJFF, TxtJczl and
' TxtNx. The CMBZJFF index decides which of the two text boxes can be edited. Plate creation gets
' a starting number from Create_Bh for each selected row's sybm and writes it into the row's bh
' column.
Imports DevExpress.DataAccess.Sql

Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    Private Sub cmbZclb_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbZclb.EditValueChanged

        Dim dsReturn As DataSet
        dsReturn = oper.GetDataSetBaseZclb(Me.cmbZclb.Text)

        ' With no row for the category, the fields are reset instead. Setting index 0 also raises
        ' cmbZjff_SelectedIndexChanged when the index actually changes.
        If dsReturn.Tables(0).Rows.Count > 0 Then

            ' A firstID of "-1" or "0" leaves the current field values untouched.
            If dsReturn.Tables(0).Rows(0).Item("firstID").ToString <> "-1" AndAlso dsReturn.Tables(0).Rows(0).Item("firstID").ToString <> "0" Then


                ' An empty result becomes "0". IIf evaluates both branches, so NullCheck runs
                ' twice per field.
                Me.CMBZJFF.EditValue = IIf(JMPUB.Tools.NullCheck(dsReturn.Tables(0).Rows(0).Item("Zjff").ToString, "0") = "", "0", JMPUB.Tools.NullCheck(dsReturn.Tables(0).Rows(0).Item("zjff").ToString, "0"))
                Me.TxtJczl.Text = IIf(JMPUB.Tools.NullCheck(dsReturn.Tables(0).Rows(0).Item("jczl").ToString, "0") = "", "0", JMPUB.Tools.NullCheck(dsReturn.Tables(0).Rows(0).Item("jczl").ToString, "0"))
                Me.TxtNx.Text = IIf(JMPUB.Tools.NullCheck(dsReturn.Tables(0).Rows(0).Item("nx").ToString, "0") = "", "0", JMPUB.Tools.NullCheck(dsReturn.Tables(0).Rows(0).Item("nx").ToString, "0"))

            End If
        Else
            Me.TxtJczl.Text = "0"
            Me.TxtNx.Text = "0"
            Me.CMBZJFF.SelectedIndex = 0

        End If



    End Sub

    Private Sub cmbZjff_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CMBZJFF.SelectedIndexChanged

        ' An index of -1 or 0 disables both boxes and zeroes them. Index 1 keeps only TxtNx
        ' editable and index 2 keeps only TxtJczl editable, zeroing the disabled one.
        If Me.CMBZJFF.SelectedIndex = -1 Then

            Me.TxtNx.Enabled = False
            Me.TxtJczl.Enabled = False
            Me.TxtNx.Text = "0"
            Me.TxtJczl.Text = "0"

        ElseIf Me.CMBZJFF.SelectedIndex = 0 Then 'بدون استهلاک

            Me.TxtNx.Enabled = False
            Me.TxtJczl.Enabled = False
            Me.TxtNx.Text = "0"
            Me.TxtJczl.Text = "0"


        ElseIf Me.CMBZJFF.SelectedIndex = 1 Then

            Me.TxtNx.Enabled = True
            Me.TxtJczl.Enabled = False

            Me.TxtJczl.Text = "0"


        ElseIf Me.CMBZJFF.SelectedIndex = 2 Then

            Me.TxtNx.Enabled = False
            Me.TxtNx.Text = "0"
            Me.TxtJczl.Enabled = True

        End If
    End Sub
    Private Sub btnSelectAll_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectAll.ItemClick

        Dim cnt1 As Integer

        Me.EqGrid.SelectCells(0, Me.EqGrid.Columns("Selected"), Me.EqGrid.RowCount - 1, Me.EqGrid.Columns("Selected"))

        ' The loop writes True to row handles counting up from 0, as many as are currently
        ' selected, and then calls LoadData.
        For cnt1 = 0 To Me.EqGrid.SelectedRowsCount - 1
            Me.EqGrid.SetRowCellValue(cnt1, "Selected", True)
        Next
        LoadData()
    End Sub
    Private Sub BtnBhCreate_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnBhCreate.ItemClick

        Dim Ret As Integer
        Dim fNotReCreateBh As Boolean

        fNotReCreateBh = False

        ' DefaultButton2 makes No the default answer, so pressing Enter cancels.
        If MsgBox(" کاربر محترم آیا مایل به پلاک گذاری جدید می باشید ؟", MsgBoxStyle.YesNo + MsgBoxStyle.ApplicationModal + MsgBoxStyle.DefaultButton2, "توجه") = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo errHandle
        Me.Cursor = Cursors.WaitCursor

        Dim CNT As Integer
        Dim Index As Integer
        Dim sybm As String
        Dim newbh As String
        Dim msgstr As String
        Dim givenbh As New List(Of String)
        For CNT = 0 To Me.EqGrid.SelectedRowsCount - 1

            Index = Me.EqGrid.GetSelectedRows()(CNT)

            sybm = Convert.ToString(Me.EqGrid.GetRowCellValue(Index, Me.EqGrid.Columns("sybm")))

            ' Any row without a cost center stops the pass. Rows before it keep the numbers
            ' already written.
            If sybm = "" Then
                msgstr = "مرکز هزینه  برخی از کالاها تعریف نشده است"
                JMPUB.Message.Msg(msgstr, MsgBoxStyle.OkOnly)
                Me.Cursor = Cursors.Default

                Exit Sub
            End If

            newbh = Create_Bh(sybm)
            ' Plates given to earlier rows of this pass are not stored yet, so Create_Bh returns them again.
            While givenbh.Contains(newbh)
                ' If Create_Bh gives "1005" for two rows, the second row gets "1006". CLng raises
                ' an error on a non-numeric value, which sends control to errHandle.
                newbh = CStr(CLng(newbh) + 1)
            End While
            givenbh.Add(newbh)

            Me.EqGrid.SetRowCellValue(Index, Me.EqGrid.Columns("bh"), newbh)
        Next
        Me.Cursor = Cursors.Default

        Exit Sub
errHandle:

        ' The ADO check runs first, then the VB check. Only when neither recognises the error is a
        ' generic message pushed.
        If Not JMPUB.SQLLib.CheckAdoErr(Err, Ret, False) Then

            If Not JMPUB.SQLLib.CheckVBErr(Ret) Then

                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", Ret)

            End If

        End If

        If fNotReCreateBh = True Then
            fNotReCreateBh = False
        End If

        Call DevTools.QueryErrors(False)

        Me.Cursor = Cursors.Default

    End Sub

    Private Function Create_Bh(ByVal sybm As String) As String
        Dim dsReturn As DataSet

        Create_Bh = ""

        ' When no maximum row exists for sybm, the default first number is used. If that query
        ' also returns nothing, the result stays empty.
        dsReturn = oper.GetDataSetZCMax(sybm)

        If dsReturn.Tables(0).Rows.Count = 0 Then

            dsReturn = oper.GetDataSetBaseDefaultNO()
            If dsReturn.Tables(0).Rows.Count > 0 Then Create_Bh = dsReturn.Tables(0).Rows(0).Item("firstNO").ToString

        Else

            Create_Bh = dsReturn.Tables(0).Rows(0).Item("maxbh").ToString
            Exit Function

        End If

    End Function


End Class
