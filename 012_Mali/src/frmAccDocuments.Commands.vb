' Handles the command actions of an accounting document form: deleting, starting a new document,
' saving and reloading a draft, copying the current document as a new one, and closing. One
' toolbar handler sends each click to these routines by the clicked item's name. The routines
' share form state such as AutoFlag, DocModFlag, the document number boxes and the grid fgList.
' Most of them finish by calling SetState to put the form into Ready, Edit or Add mode. Deletion
' runs while a transaction is open on the shared connection and commits only when DeleteProc
' returns True.
Imports System.Data.SqlClient
Partial Friend Class frmAccDocuments
	Inherits DevExpress.XtraEditors.XtraForm
    Public WithEvents cmdExit As System.Windows.Forms.Button


    Private Sub cmdDelete_Click()

        Dim msg As String

        Dim vartrn As SqlTransaction

        ' Deletion is refused when AutoFlag is set, AlDocNo is nonzero, or DocModFlag is False,
        ' and all three cases show the same resource message.
        If AutoFlag <> 0 Or Val(AlDocNo.Text) <> 0 Or DocModFlag = False Then
            msg = JMPUB.Resource.var_result_item(16)
            Call JMPUB.Message.Msg(msg, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If UserAcR.IsDel = False Then
            msg = JMPUB.Resource.var_result_item(16) 'عدم دسترسي
            Call JMPUB.Message.Msg(msg, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' When the loaded document's first row belongs to another user, deleting also requires
        ' IsWriteAll rights.
        If A_AccDocuments.Item(0)("UserCode") <> JMPUB.Pub1.MyUserCode Then
            If UserAcR.IsDel = False Or UserAcR.IsWriteAll = False Then
                msg = JMPUB.Resource.var_result_item(16) 'عدم دسترسي
                Call JMPUB.Message.Msg(msg, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
        End If

        msg = "آيا مي  خواهيد حذف شود؟"
        If vbYes <> JMPUB.Message.Msg(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.SystemModal) Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The transaction opens before DeleteProc runs, so a True result commits and a False
        ' result rolls back.
        vartrn = JMPUB.Pub1.MyCn.BeginTransaction
        If DeleteProc() = True Then
            vartrn.Commit()
            msg = " سند شماره " + FinancYear.Text + "/" + TempDocNo.Text + " حذف شد"
            Call JMPUB.Message.Msg(msg, MsgBoxStyle.SystemModal Or MsgBoxStyle.Information)
            ' Unless FirstLast is set, the bound list's current item is reset after deletion
            ' before the form is cleared.
            If Not FirstLast Then
                adcdoc.ResetCurrentItem()
            End If

            clrForm()
            Call SetState(JMPUB.Pub1.enmFormState.Ready)
            TempDocNo.Focus()
        Else
            vartrn.Rollback()
            msg = " عدم حذف سند"
            Call JMPUB.Message.Msg(msg, MsgBoxStyle.SystemModal Or MsgBoxStyle.Information)
        End If
        Me.Cursor = Cursors.Default
    End Sub

	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim msg As String
		
		' When WhenExit is True, the user must answer Yes before the form is cleared, or the click
		' does nothing.
		If WhenExit = True Then
			msg = JMPUB.Resource.var_result_item(12)
			If vbYes <> JMPUB.Message.Msg(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal) Then Exit Sub
		End If

		clrForm()
		Call SetState(JMPUB.Pub1.enmFormState.Ready)


        TempDocNo.Text = JMPUB.Resource.var_result_item(15)    'جديد
		TempDocNo.Focus()
		
	End Sub

	Private Sub cmdTempSave_Click()
        Dim msg As String
		
		' The document counts as empty with fewer than two grid rows, or with exactly two rows
		' where column 2 of row 1 evaluates to zero through Val, for example blank text.
		If (fgList.Rows < 2) Or (fgList.Rows = 2 And (Val(fgList.get_TextMatrix(1, 2)) = 0)) Then
			msg = "سند خالي  است"
			Call JMPUB.Message.Msg(msg, MsgBoxStyle.SystemModal Or MsgBoxStyle.Information)
			Exit Sub
		End If

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		If TempSave() = True Then
			msg = " تْبت پيش نويس انجام شد"
			Call JMPUB.Message.Msg(msg, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)

            DirectCast(fgList, Control).Focus()

		Else
			msg = " عدم تْبت پيش نويس"
			Call JMPUB.Message.Msg(msg, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)
		End If
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub

	Private Sub cmdTempRet_Click()

        Dim msg As String

        ' Loading a draft replaces the form's contents, so the same Yes confirmation is required
        ' first.
        If WhenExit = True Then
            msg = JMPUB.Resource.var_result_item(12)
            If vbYes <> JMPUB.Message.Msg(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal) Then Exit Sub
        End If

        ' The form switches to Edit mode only when retrieval returns True.
        If TempRetreiv() = True Then
            Call SetState(JMPUB.Pub1.enmFormState.Edit)
            SemiDocDate.Focus()
        End If

    End Sub

    Private Sub cmdLikeDoc_Click()
        Dim TempDocNumarator As Short
        Dim msg As String

        If (fgList.Rows < 2) Or (fgList.Rows = 2 And (Val(fgList.get_TextMatrix(1, 2)) = 0)) Then
            msg = "سند خالي  است"
            Call JMPUB.Message.Msg(msg, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)
            Exit Sub
        End If


        ' Any nonzero Remain value blocks copying.
        If Val((Remain.Text)) <> 0 Then
            msg = "سند بالانس نيست"
            Call JMPUB.Message.Msg(msg, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)
            Exit Sub
        End If


        ' The copy's temporary number is the year's MaxTempDocNo plus one, so a maximum of 41
        ' gives 42. A year with no row starts at 1.
        A_AccDocMaxNo = New DataView(JMPUB.SQLLib.UseX("A_AccDocMaxNo", "FinancYear = " & JMPUB.Pub1.objYear.Financyear))
        If A_AccDocMaxNo.Count = 0 Then
            TempDocNumarator = 1
        Else
            TempDocNumarator = A_AccDocMaxNo.Item(0)("MaxTempDocNo") + 1
        End If
        TempDocNo.Text = TempDocNumarator

        ' Zeroing the final and total numbers and AutoFlag and setting DocModFlag turns the copy
        ' into a new editable document. The grid rows stay in place.
        AlDocNo.Text = 0
        TotalDocNo.Text = 0

        AutoFlag = 0

        DocModFlag = True


        Call SetState(JMPUB.Pub1.enmFormState.Add)

        SemiDocDate.Focus()

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim msg As String

        ' An enabled Save button is taken as a sign of pending changes, which need a Yes before
        ' the form closes.
        If cmdSave.Enabled = True Then
            msg = JMPUB.Resource.var_result_item(12)
            If vbYes <> JMPUB.Message.Msg(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal) Then Exit Sub
        End If

        Me.Close()

    End Sub

    Private Sub TempDocNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TempDocNo.Leave
        Dim msg As String = ""
        ' Clears the status bar message when focus leaves the document number box.
        Call DevTools.stbMsg(msg)

    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Hides the wait message on each tick, but the timer is not stopped here.
        txtWaitMsg.Visible = False
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Toolbar1_Button1.Click, _Toolbar1_Button2.Click, _Toolbar1_Button3.Click, _Toolbar1_Button4.Click, _Toolbar1_Button5.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click, _Toolbar1_Button8.Click, _Toolbar1_Button9.Click, _Toolbar1_Button10.Click, _Toolbar1_Button11.Click
        ' Dispatch depends on the ToolStripItem Name, so any name not listed here does nothing.
        Select Case CType(eventSender, System.Windows.Forms.ToolStripItem).Name
            Case "Exit" : cmdExit_Click(cmdExit, New System.EventArgs())
            Case "Issu" : cmdDetailExp_Click()
            Case "MyIssu" : cmdDetailMyExp_Click()
            Case "Del" : cmdDelete_Click()
            Case "Load" : cmdTempRet_Click()
            Case "PreSave" : cmdTempSave_Click()
            Case "SaveAs" : cmdLikeDoc_Click()
        End Select
    End Sub

    ''' <summary>
    ''' Colours every cell of the row except column 0 by moving the grid's current Row and Col, so
    ''' the grid's position ends on the last column of that row.
    ''' </summary>
    Sub PaintC(ByRef flx_ As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByRef Row_ As Short, ByRef color_ As System.Drawing.Color)
        Dim j As Short
        flx_.Row = Row_
        For j = 1 To flx_.Cols - 1
            flx_.Col = j
            flx_.CellBackColor = color_
        Next

    End Sub

End Class
