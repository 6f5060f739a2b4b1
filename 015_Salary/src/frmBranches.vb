' Shows the rows of one of two branch tables in a grid bound through DtcBranchSource:
' P_InsurBranch when PP_Public.BranchType is 1, and P_TaxBranch otherwise. The form also offers
' report, insert, modify and delete actions on those rows. OutCall reloads the chosen table and
' rebinds the grid; it runs at load and after each insert, modify or successful delete. Access
' rights are read once, on first activation, into UserAcR, which gates insert and delete. Insert
' and modify set Pub1.state to 2 or 3 and pass the current row's fields to frmBranchInfo.outcall.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmBranches
	Inherits DevExpress.XtraEditors.XtraForm
	Dim FirstFloaded As Boolean
	Dim UserAcR As JMPUB.Pub1.typAccess

    Private Sub cmdRep_Click(sender As Object, e As EventArgs) Handles cmdRep.Click
        Report1.Connect = objConnect.RepCon
        If PP_Public.BranchType = 1 Then
            Report1.ReportFileName = PubRepPath & "\InsurBranch.rpt"
            Report1.SQLQuery = "SELECT * FROM P_InsurBranch "
        Else
            Report1.ReportFileName = PubRepPath & "\TaxBranch.rpt"
            Report1.SQLQuery = "SELECT * FROM P_TaxBranch "
        End If
        ' Action = 1 runs the report with the file and query chosen above, which follow the same
        ' BranchType test as OutCall.
        Report1.Action = 1
    End Sub

	Private Sub frmBranches_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If PP_Public.BranchType = 1 Then
		Else
		End If

		CntFrm(Me)
        ' Lets Activated do its one-time setup only on the first activation after load.
        FirstFloaded = True
        ' OutCall fills DtcBranchSource here, before the first Activated event sorts it and reads
        ' its Count.
        OutCall()
        dtcDetailAccIdentSource.DataSource = SQLLib.UseX("A_DetailAccIdent")

    End Sub

    Private Sub frmBranches_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        If FirstFloaded = True Then
            Dim Bt1 As String = "شعب بيمه"
            Dim Bt2 As String = "شعب ماليات"
            Text = IIf(PP_Public.BranchType = 1, Bt1, Bt2)
            If PP_Public.BranchType = 1 Then
                ' The rights lookup is picked by branch type, and the result stays in UserAcR for
                ' the insert and delete handlers.
                UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 832)
            Else
                UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 833)
            End If

            ' Without brackets: Mono's BindingSource takes the sort column's plain name only.
            DtcBranchSource.Sort = "BranchCode"
            ' With rows, RecCount gets the count and the current row is reset to the first. With
            ' none, delete and modify start disabled.
            If DtcBranchSource.Count > 0 Then
                DtcBranchSource.MoveLast()
                RecCount.Text = DtcBranchSource.Count
                DtcBranchSource.MoveFirst()
            Else
                cmdDel.Enabled = False
                cmdMod.Enabled = False
            End If
            FirstFloaded = False
        End If
        ' Runs on every activation, not only the first.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub


	Private Sub BranchGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BranchGrid.Click
		BranchGrid.Refresh()
	End Sub

	Private Sub BranchGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BranchGrid.DoubleClick
		' Double-click and Enter both go to the modify handler.
		Call cmdMod_Click(cmdMod, New System.EventArgs())
	End Sub

	Private Sub BranchGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BranchGrid.KeyDown
		Select Case e.KeyCode
			' The keys reuse the button handlers, so each keeps its button's checks.
			Case System.Windows.Forms.Keys.Insert 'Insert
				Call cmdIns_Click(cmdIns, New System.EventArgs())
			Case System.Windows.Forms.Keys.Delete 'Delete
				Call cmdDel_Click(cmdDel, New System.EventArgs())
			Case System.Windows.Forms.Keys.Enter 'Enter
				Call cmdMod_Click(cmdMod, New System.EventArgs())
		End Select
	End Sub

	Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
		If UserAcR.IsWrite = False Then
			Message.eMsg(Message.enmMssg.AccessDenied, MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		Pub1.state = 2
		Dim BranchInfoForm As New frmBranchInfo()
        ' An empty table gives the form zeros and empty strings. Otherwise the current row's
        ' fields are converted with CType and passed. The tax branch reads no Work fields and
        ' passes empty strings in their place.
        If DtcBranchSource.Count = 0 Then
            BranchInfoForm.outcall(IIf(PP_Public.BranchType = 1, 1, 2), 0, "", 0, 0, 0, "", "", "")
        ElseIf PP_Public.BranchType = 1 Then
            BranchInfoForm.outcall(1, CType(DtcBranchSource.Current("BranchCode"), Integer),
                     CType(DtcBranchSource.Current("BranchDesc"), String), CType(DtcBranchSource.Current("InsurType"), Integer),
                     CType(DtcBranchSource.Current("astacccode"), Integer), CType(DtcBranchSource.Current("detailacccode"), Integer),
                     CType(DtcBranchSource.Current("WorkCode"), String), CType(DtcBranchSource.Current("WorkDesc"), String), CType(DtcBranchSource.Current("WorkAdr"), String))
        Else
            BranchInfoForm.outcall(2, CType(DtcBranchSource.Current("BranchCode"), Integer),
                      CType(DtcBranchSource.Current("BranchDesc"), String), CType(DtcBranchSource.Current("TaxType"), Integer),
                      CType(DtcBranchSource.Current("astacccode"), Integer), CType(DtcBranchSource.Current("detailacccode"), Integer), "", "", "")
        End If
        ' Rows may now exist, so delete and modify are re-enabled before the grid is reloaded.
        cmdDel.Enabled = True
        cmdMod.Enabled = True
        OutCall()
    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim MySQL As String
        Dim Ret As Long
        If UserAcR.IsDel = False Then
            Message.eMsg(Message.enmMssg.DeleteDenied, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DtcBranchSource.Count = 0 Then Exit Sub
        If Message.Msg("آيا مي خواهيد حذف شود؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        On Error GoTo Err_Renamed
        If PP_Public.BranchType = 1 Then
            ' The key comes from column 2 of the grid's current row, not from
            ' DtcBranchSource.Current. It is joined into the SQL as an integer.
            MySQL = " DELETE FROM P_InsurBranch WHERE BranchCode =" & CInt(BranchGrid.Item(BranchGrid.Row, 2))
        Else
            MySQL = " DELETE FROM P_TaxBranch WHERE BranchCode =" & CInt(BranchGrid.Item(BranchGrid.Row, 2))
        End If

        Ret = SQLLib.ExecuteX(MySQL)
        ' A non-negative result reloads the grid and exits. A negative one falls through into the
        ' handler below with no error raised.
        If (Ret < 0) Then
        Else
            Call OutCall()
            Exit Sub
        End If

Err_Renamed:
        ' This one error number gets a fixed message. Any other number is shown followed by its
        ' description.
        If Err.Number = &H80040E2F Then
            MsgBox("به علت استفاده از اطلاعات، امكان حذف نيست", MsgBoxStyle.OkOnly, "خطا")
        Else
            MsgBox(CStr(Err.Number) & Err.Description)
        End If
    End Sub

	Private Sub cmdMod_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMod.Click
		' The only precondition here is a non-empty table.
		If DtcBranchSource.Count = 0 Then
			Exit Sub
		End If
		Pub1.state = 3
        If PP_Public.BranchType = 1 Then
            Dim BranchInfoForm As New frmBranchInfo()
            ' Values are passed untyped, unlike the CType conversions in cmdIns. With Option
            ' Strict Off, any conversion to outcall's parameter types happens at the call.
            BranchInfoForm.outcall(1, DtcBranchSource.Current("BranchCode"),
           DtcBranchSource.Current("BranchDesc"), DtcBranchSource.Current("InsurType"),
           DtcBranchSource.Current("AstAccCode"), DtcBranchSource.Current("DetailAccCode"), DtcBranchSource.Current("WorkCode"),
           DtcBranchSource.Current("WorkDesc"), DtcBranchSource.Current("WorkAdr"))
        Else
            Dim BranchInfoForm As New frmBranchInfo()
            BranchInfoForm.outcall(2, DtcBranchSource.Current("BranchCode"),
           DtcBranchSource.Current("BranchDesc"), DtcBranchSource.Current("TaxType"),
           DtcBranchSource.Current("AstAccCode"), DtcBranchSource.Current("DetailAccCode"), "", "", "")
        End If

        ' Reloads the table once outcall returns, replacing the grid's data.
        Call OutCall()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

    Sub OutCall()
        ' Each call runs a fresh query, replaces the BindingSource's data and rebinds the grid to
        ' it.
        DtcBranchSource.DataSource = SQLLib.SelectX(IIf(PP_Public.BranchType = 1, "SELECT * FROM P_InsurBranch", "SELECT * FROM P_TaxBranch"))
        BranchGrid.DataSource = DtcBranchSource
        BranchGrid.Refresh()
    End Sub
End Class
