''' <summary>
''' Lists detail records from the a_vwdetailident view in grid fgList, filtered by detail class and
''' an ok flag. It lets users with write rights toggle the flag in column 6, saving each change in
''' its own transaction. Load checks read rights for code 4122 and closes the form if they are
''' refused; the rights record kept in UserAcR then gates editing in BeforeEdit. Load also passes
''' this form to the two helper forms held in fields, and the toolbar opens those forms with values
''' from the current grid row.
''' </summary>
Friend Class frmOkDetail
	Dim changdetail As New frmChangeDetailCodeForOK
	Dim search As New frmDescSearchForOK
	Dim UserAcR As JMPUB.Pub1.typAccess
	
	Private Sub AllDetail_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AllDetail.CheckStateChanged
		' CheckState 1 means checked, which disables the class picker; cmdOK_Click reads
		' DataCombo1.Enabled to decide whether to filter by class.
		If AllDetail.CheckState = 1 Then
			DataCombo1.Enabled = False
			Label1.Enabled = False
		Else
			DataCombo1.Enabled = True
			Label1.Enabled = True
		End If
	End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Me.Close()
	End Sub

	Private Sub Command1_Click()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdok.Click
        ' The filter combines two choices: the class filter applies only while the combo is
        ' enabled, OkFlag(0) adds okflag=1, OkFlag(1) adds okflag=0, and any other option adds no
        ' flag filter.
        If DataCombo1.Enabled = True Then
            If OkFlag(0).Checked = True Then

                JMPUB.Tools.ReportFGOLE( _
                                       "a_vwdetailident", _
                                       fgList, "detailclass=" & DataCombo1.SelectedValue & "and okflag=1", False, True, False, -1, 1, Nothing, "")

            ElseIf OkFlag(1).Checked = True Then

                JMPUB.Tools.ReportFGOLE( _
                                      "a_vwdetailident", _
                                      fgList, "detailclass=" & DataCombo1.SelectedValue & "and okflag=0", False, True, False, -1, 1, Nothing, "")


            Else

                JMPUB.Tools.ReportFGOLE( _
                                      "a_vwdetailident", _
                                     fgList, "detailclass=" & DataCombo1.SelectedValue, False, True, False, -1, 1, Nothing, "")


            End If
        Else

            ' Without a class, for example with OkFlag(0) checked, the filter is just " okflag=1";
            ' with neither of the first two options checked, it is empty.
            If OkFlag(0).Checked = True Then
                JMPUB.Tools.ReportFGOLE( _
                                      "a_vwdetailident", _
                                      fgList, " okflag=1", False, True, False, -1, 1, Nothing, "")


            ElseIf OkFlag(1).Checked = True Then

                JMPUB.Tools.ReportFGOLE( _
                                    "a_vwdetailident", _
                                    fgList, " okflag=0", False, True, False, -1, 1, Nothing, "")
            Else
                JMPUB.Tools.ReportFGOLE( _
                                     "a_vwdetailident", _
                                    fgList, "", False, True, False, -1, 1, Nothing, "")

            End If
        End If

    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        Dim s As String
        ' Only column 6, the flag cell, is written back to the table.
        If e.Col = 6 Then
            Err.Clear() : On Error GoTo Err_Renamed
            ' The transaction runs on the shared connection, so the handler above must be set
            ' first to roll it back on any error.
            Dim MyTr As SqlClient.SqlTransaction = JMPUB.Pub1.MyCn.BeginTransaction

            ' An unchecked cell (False) stores 0 and anything else stores 1; the row is matched by
            ' the code in column 1.
            s = "update a_detailaccident set okflag=" & IIf(fgList.get_TextMatrix(e.Row, 6) = False, 0, 1) & "where detailacccode=" & fgList.get_TextMatrix(e.Row, 1)
            JMPUB.SQLLib.ExecuteX( _
                                        s, False, 200, False _
                                        , True, 0, MyTr)
            MyTr.Commit()
            Exit Sub
' An error in the update or the commit lands here; the work is rolled back and Err.Description is
' shown after fixed text.
Err_Renamed:
            MyTr.Rollback()
            s = "خطا در ثبت تاييد" & Err.Description
            JMPUB.Message.Msg(s, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

	Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
		Dim Cancel As Boolean = eventArgs.Cancel
		' Columns 1 to 5 are always read-only; other columns also need IsWrite, or a message is
		' shown and the edit is cancelled.
		If eventArgs.Col = 1 Or eventArgs.Col = 2 Or eventArgs.Col = 3 Or eventArgs.Col = 4 Or eventArgs.Col = 5 Then
			Cancel = True
		Else
			If UserAcR.IsWrite = False Then
				JMPUB.Message.eMsg(JMPUB.Message.enmMssg.seccancelwrite, MsgBoxStyle.OkOnly)
				Cancel = True
			End If
		End If
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub frmOkDetail_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		' Rights are looked up for the current user and system under code 4122 and kept for
		' BeforeEdit.
		UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 4122)
		If UserAcR.IsRead = False Then
            MsgBox("كاربر به اين فرم دسترسي ندارد")
			Me.Close()
			Exit Sub
		End If

		' The helper forms are created once with this form, so each Show reuses the same instance,
		' which points back here.
		changdetail.okdetail = Me
		search.okdetail = Me
		JMPUB.Tools.CFP(Me)
		' Starts with no flag filter.
		OkFlag(2).Checked = True
		If 1 = 1 Then
            Me.DataCombo1.DataSource = JMPUB.SQLLib.UseX("a_detailclass", "", Nothing, "", 0, 200, False, 3600)
		End If
		DataCombo1.SelectedValue = 1
	End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _Toolbar1_Button4.Click, _Toolbar1_Button3.Click, _Toolbar1_Button2.Click, _Toolbar1_Button1.Click
        ' The key comes from which button raised the event; a button matching none of the four
        ' keeps its Name, which hits no case.
        Dim Button As ToolStripItem = eventSender
        Dim key As String = Button.Name
        If Button Is _Toolbar1_Button1 Then key = "exit"
        If Button Is _Toolbar1_Button2 Then key = "serch"
        If Button Is _Toolbar1_Button3 Then key = "edit"
        If Button Is _Toolbar1_Button4 Then key = "compsearch"
        Select Case key
            Case "edit"
                ' Edit passes the current row's column 1 code, and search passes its column 2
                ' description.
                changdetail.currentDetailCode.Text = fgList.get_TextMatrix(fgList.Row, 1)
                changdetail.Show()
            Case "serch"
                search.Description.Text = fgList.get_TextMatrix(fgList.Row, 2)
                search.Show()

            Case "exit"
                Me.Close()

            Case "compsearch"
                Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.LedgerGl, Nothing, Nothing, JMPUB.Pub1.CallTypeEnum.CallFromForm, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub
End Class
