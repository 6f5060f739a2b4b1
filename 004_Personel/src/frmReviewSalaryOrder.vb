''' <summary>
''' Shows a read-only review of salary orders in two grids. On load, the upper grid fgListH gets one
''' row per employee from P_vuReviewSalaryOrderH. Choosing a row there, by click or by moving to
''' another row, reloads the lower grid Fglist with that employee's orders from
''' P_vuReviewSalaryOrder, matched on Pcode. Both grids cancel every edit. The two sets of column
''' constants index the two grids, with clRow as column 0 of each, so they must match the grids'
''' column layouts.
''' </summary>
Friend Class frmReviewSalaryOrder
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Columns of fgListH; clPcode holds the code that links an employee to their rows in Fglist.
	''' </summary>
	Const clRow As Short = 0
	Const clPcode As Short = 1
	Const clLname As Short = 2
	Const clFname As Short = 3
	Const clEmployDateStr As Short = 4
	Const clemptypedesc As Short = 5
	Const clMariageDesc As Short = 6
	Const clInsurdesc As Short = 7
	Const clEducation As Short = 8
	Const clBdate As Short = 9
	Const clIsAdvanceDesc As Short = 10

	''' <summary>
	''' Columns of Fglist; numbering restarts at 1, so these values overlap the fgListH constants
	''' and only clRow is shared.
	''' </summary>
	Const clOrderNo As Short = 1
	Const clOrderDateStr As Short = 2
	Const clActDateStr As Short = 3
	Const clDepdesc As Short = 4
	Const clJobCode As Short = 5
	Const clCostCode As Short = 6
	Const clSalConst As Short = 7
	Const clSalMazaya As Short = 8
	Const clTotal As Short = 9
	Const clsalaryTypeDesc As Short = 10
	Const clGroup As Short = 11
	Const clbase As Short = 12
	Const clEmpLevel As Short = 13
	Const clMonthStr As Short = 14
	Const clOrderId As Short = 15


	Private Sub Fglist_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles Fglist.BeforeEdit
        e.Cancel = True
	End Sub


	Private Sub fgListH_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgListH.AfterRowColChange
        ' Only a row change counts, so moving between columns of the same employee does not query
        ' again.
        If e.OldRange.r1 <> e.NewRange.r1 Then
            ' The Pcode cell must hold digits, since CInt on the empty text written for a null
            ' Pcode would raise.
            Call Fill_fgList(CInt(fgListH.get_TextMatrix(fgListH.Row, clPcode)))
        End If
	End Sub

	Private Sub fgListH_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgListH.BeforeEdit
        e.Cancel = True
	End Sub

	Private Sub fgListH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgListH.Click
        ' Row is below FixedRows when nothing or only the header is selected, and such clicks are
        ' ignored.
        If fgListH.Row < fgListH.FixedRows Or fgListH.Row >= fgListH.Rows Then Exit Sub
        Call Fill_fgList(CInt(fgListH.get_TextMatrix(fgListH.Row, clPcode)))
	End Sub

	Private Sub frmReviewSalaryOrder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call JMPUB.Tools.CFP(Me)
        Call Fill_FGlistH()
        ' Columns 7, 8 and 9 are clSalConst, clSalMazaya and clTotal, so 1500000 shows as
        ' 1,500,000.
        Fglist.ColFormat(7) = "#,###"
        Fglist.ColFormat(8) = "#,###"
        Fglist.ColFormat(9) = "#,###"
	End Sub
	Sub Fill_FGlistH()
		Dim DT As DataTable
		Dim i As Short

		DT = JMPUB.SQLLib.UseX("P_vuReviewSalaryOrderH", "")
		With fgListH
			If DT.Rows.Count > 0 Then
				i = 1
				' Painting is held off while cells are written and turned back on once the loop
				' ends.
				.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
				' Record i-1 of the table fills grid row i, below the single header row.
				Do While i < DT.Rows.Count + 1
					.set_TextMatrix(i, clRow, CStr(i))
					.set_TextMatrix(i, clPcode, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("Pcode")), "", DT.Rows(i - 1).Item("Pcode"))))
					.set_TextMatrix(i, clLname, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("Lname")), "", Trim(CStr(DT.Rows(i - 1).Item("Lname"))))))

					.set_TextMatrix(i, clFname, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("Fname")), "", Trim(CStr(DT.Rows(i - 1).Item("Fname"))))))

					.set_TextMatrix(i, clEmployDateStr, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("EmployDateStr")), "", Trim(CStr(DT.Rows(i - 1).Item("EmployDateStr"))))))

					.set_TextMatrix(i, clemptypedesc, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("emptypedesc")), "", Trim(CStr(DT.Rows(i - 1).Item("emptypedesc"))))))

					.set_TextMatrix(i, clMariageDesc, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("MariageDesc")), "", Trim(CStr(DT.Rows(i - 1).Item("MariageDesc"))))))

					.set_TextMatrix(i, clInsurdesc, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("Insurdesc")), "", Trim(CStr(DT.Rows(i - 1).Item("Insurdesc"))))))

					.set_TextMatrix(i, clEducation, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("Education")), "", Trim(CStr(DT.Rows(i - 1).Item("Education"))))))

					.set_TextMatrix(i, clBdate, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("Bdate")), "", DT.Rows(i - 1).Item("Bdate"))))
					.set_TextMatrix(i, clIsAdvanceDesc, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("IsAdvanceDesc")), "", Trim(CStr(DT.Rows(i - 1).Item("IsAdvanceDesc"))))))
					i = i + 1
					' Each pass grows the grid one row past the row just written, so the loop ends
					' with one spare blank row, which the Rows - 1 after AutoSize removes.
					.Rows = .Rows + 1
				Loop 
				.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
				.AutoSize(1, .Cols - 1)
				.Rows = .Rows - 1
			Else
				' With no records only the header row remains.
				.Rows = 1
			End If
		End With
		
	End Sub

	Private Sub Fill_fgList(ByRef Code_ As Integer)
		Dim DT As DataTable
		Dim i As Short
		' Code_ is an Integer, so the text joined into the filter is a plain number.
		DT = JMPUB.SQLLib.SelectX("select * from P_vuReviewSalaryOrder where Pcode = " & Code_)

		With Fglist
			' Resetting to the header plus one row keeps an earlier employee's orders from
			' lingering. Each pass then adds a row before writing, so for 3 orders Rows goes 2, 3,
			' 4, 5, and the trim leaves the header plus 3.
			.Rows = 2
			If DT.Rows.Count > 0 Then
				i = 1
				.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
				Do While i < DT.Rows.Count + 1
					.Rows = .Rows + 1
					.set_TextMatrix(i, clRow, CStr(i))
					.set_TextMatrix(i, clOrderNo, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("OrderNo")), "", DT.Rows(i - 1).Item("OrderNo"))))
					.set_TextMatrix(i, clOrderDateStr, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("OrderDateStr")), "", Trim(CStr(DT.Rows(i - 1).Item("OrderDateStr"))))))
					.set_TextMatrix(i, clActDateStr, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("ActDateStr")), "", Trim(CStr(DT.Rows(i-1).Item("ActDateStr"))))))
					.set_TextMatrix(i, clDepdesc, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("DepDesc")), "", Trim(CStr(DT.Rows(i - 1).Item("DepDesc"))))))
					.set_TextMatrix(i, clJobCode, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("BaseDesc_JobCode")), "", DT.Rows(i-1).Item("BaseDesc_JobCode"))))
					.set_TextMatrix(i, clCostCode, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("CostCode")), "", DT.Rows(i-1).Item("CostCode"))))
					' A null amount is written as 0 rather than blank so that the total still adds
					' up.
					.set_TextMatrix(i, clSalConst, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("SalConst")), 0, DT.Rows(i - 1).Item("SalConst"))))
					.set_TextMatrix(i, clSalMazaya, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("SalMazaya")), 0, DT.Rows(i - 1).Item("SalMazaya"))))
					' The total is read back from the two cells just written, for example 1200000
					' + 300000 gives 1500000, and Val turns any non-numeric text into 0.
					.set_TextMatrix(i, clTotal, CStr(Val(.get_TextMatrix(i, clSalConst)) + Val(.get_TextMatrix(i, clSalMazaya))))
					.set_TextMatrix(i, clsalaryTypeDesc, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("salaryTypeDesc")), "", Trim(CStr(DT.Rows(i - 1).Item("salaryTypeDesc"))))))
					.set_TextMatrix(i, clGroup, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("Group")), "", DT.Rows(i-1).Item("Group"))))

					.set_TextMatrix(i, clbase, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("Base")), "", DT.Rows(i-1).Item("Base"))))
					.set_TextMatrix(i, clEmpLevel, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("EmpLevel")), "", DT.Rows(i-1).Item("EmpLevel"))))
					.set_TextMatrix(i, clMonthStr, CStr(IIf(IsDBNull(DT.Rows(i - 1).Item("MonthStr")), "", Trim(CStr(DT.Rows(i - 1).Item("MonthStr"))))))
					
					.set_TextMatrix(i, clOrderId, CStr(IIf(IsDBNull(DT.Rows(i-1).Item("OrderId")), "", DT.Rows(i-1).Item("OrderId"))))
					i = i + 1
				Loop 
				.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
				.AutoSize(1, .Cols - 1)
				.Rows = .Rows - 1
			Else
				' An employee without orders leaves only the header row.
				.Rows = 1
			End If
		End With
	End Sub

End Class
