' Loads a product costing list for a financial year and date range into a grid, then posts costing
' for each listed batch inside one database transaction. LoadData fills flxDocumentList and flags
' rows whose price is zero or below; PostData writes a calculation history row, reads its id back,
' and calls the costing procedure once per pending row with that id. Row back colours and RowData
' values carry each row's state from the load to the post, so a load must come before posting,
' which LoadData enables.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

Friend Class frmproductpricing
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Grid column indexes read by LoadData and PostData; columns 11 to 13 are hidden when the form
	''' loads.
	''' </summary>
	Const ClTempDocNo As Short = 0
	Const clGoodCode As Short = 1
	Const clGoodName As Short = 2
	Const clBatchNo As Short = 3
	Const clBatchYear As Short = 4
	Const clAmount As Short = 5
	Const clPrice As Short = 6
    Const clMatPrice As Short = 7
	Const clOverPrice As Short = 8
	Const clWagePrice As Short = 9
    Const clCountUnit As Short = 10
    Const cloldMatPrice As Short = 11
    Const cloldWagePrice As Short = 12
    Const cloldOverPrice As Short = 13
	Dim strFilter_ As String
	
	Dim ControlPress_ As Boolean
	Dim tmpArticle As String
	Dim OldData As String
	
	''' <summary>
	''' Row state marks, each written both as a row back colour and into RowData; PostData reads
	''' RowData to decide which rows to send.
	''' </summary>
	Private Const clrFullOK As Integer = &HC0FFC0
	Private Const clrHalfOK As Integer = &HC0C0FF
	Private Const clrWarning As Integer = &H80FFFF
	Private Const clrReset As Integer = &H80000005
	Private Const clrRunTime As Integer = &HC000&
	
	
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' Index 0 opens the filter, 1 loads the list, 2 posts costing and 3 closes the form.
        Select Case cmdAction.GetIndex(eventSender)
            Case 0
                LoadFilter()
            Case 1
                LoadData()
            Case 2
                PostData()
            Case 3
                Me.Close()
        End Select
    End Sub

    Sub LoadFilter()
        Dsc_Srch.fvpDesc = strFilter_
        With New frmReportGenerator
            .outcall(306, True, " انتخاب محدوده اسناد حسابداري انبار ", Nothing, "", True, "", False)
        End With
    End Sub

    Sub LoadData()
        On Error GoTo err
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim intI As Integer
        Dim intErrLocate As Short
        intErrLocate = 1
        Dim strSQL As String

        ' Single quotes in the financial year are doubled before embedding, and the two date boxes
        ' bound the range passed to Ina_fnProductCostingList.
        strSQL = "( Select * from Ina_fnProductCostingList('" & Replace(Trim(Me.txtFinance.Text), "'", "''") & "'," & JMPUB.DateConvert.DtoN((Trim(Me.mskForm(0).Text))) & _
                  "," & JMPUB.DateConvert.DtoN((Trim(Me.mskForm(1).Text))) & ",'%') ) T   Order By GoodCode"

        With flxDocumentList
            ' Setting Rows to 1 drops earlier results but keeps the header row; redraw stays off
            ' while the grid fills and comes back after the columns are autosized.
            .Rows = 1
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            If JMPUB.Tools.ReportFGOLE(Trim(strSQL), flxDocumentList, "", False, True, False, -1, intErrLocate + 1, Nothing, "") = False Then GoTo ShowErr

            .AutoSize(0, .Cols - 1)
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        End With

        With flxDocumentList
            For intI = 1 To .Rows - 1
                ' A row with price 0 or below is coloured and tagged clrWarning in RowData, so
                ' PostData never sends it.
                If .TextMatrix(intI, clPrice) <= 0 Then
                    .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, intI, ClTempDocNo, intI, .Cols - 1) = clrWarning
                    .RowData(intI) = clrWarning
                End If
            Next intI

        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Posting is enabled only when the load reaches this point without error.
        Me.cmdAction(2).Enabled = True

        Exit Sub
err:
        ' An ADO error is checked first, then a VB error, else a generic message is queued;
        ' control then falls into ShowErr, which shows the queued errors and restores the grid.
        If Not JMPUB.SQLLib.CheckAdoErr(Err, intErrLocate, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(intErrLocate) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", intErrLocate)
            End If
        End If

ShowErr:
        DevTools.QueryErrors(False)
        flxDocumentList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Sub PostData()
        Dim intErrLocate As Short
        On Error GoTo err
        Dim rssp As DataTable
        Dim strSQL As String
        Dim intRetVal As Integer
        Dim Trx As SqlClient.SqlTransaction
        Dim intI As Integer

		' Buttons stay hidden and the grid disabled during the loop because DoEvents lets other UI
		' events run meanwhile.
		For intI = 0 To 3
			cmdAction(intI).Visible = False
		Next intI
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' The history insert, its readback and every costing call share this transaction,
		' committed at the end or rolled back in the error path.
		Trx = JMPUB.Pub1.MyCn.BeginTransaction()
		
		strSQL = ""
		strSQL = "Declare @MaxNo BigInt "
		' The next number is the highest CalculateNumber for CatCode 31 plus one: with numbers 1
		' to 4 stored it is 5, and with none Isnull turns the missing max into 0, giving 1.
		strSQL = strSQL & "Select @MaxNo=Isnull(Max(CalculateNumber),0)+1 From INA_CalculateHistory Where CatCode= 31  If @MaxNo Is Null Set @MaxNo = 1   "
		strSQL = strSQL & "Insert Into INA_CalculateHistory( CalculateDate , CalculateNumber, strCalculateDate , UserCode , SysCode, CatCode, FinancYear ) "
		strSQL = strSQL & "Select " & JMPUB.DateConvert.DtoN((Trim(Me.mskForm(1).Text))) & ", @MaxNo ,'" & Trim(Me.mskForm(1).Text) & "'," & CType(JMPUB.Pub1.MyUserCode, String) & "," & CType(JMPUB.Pub1.objConnect.SystemCode, String) & ", 31 ,'" & Replace(Trim(Me.txtFinance.Text), "'", "''") & "'"
		If JMPUB.SQLLib.ExecuteX(strSQL, False, 200, False, True, 16, Trx) < 0 Then
			JMPUB.SQLLib.PushErr("اشكال در ايجادشاخص", 0)
			GoTo ShowErr
		End If
		
		strSQL = ""
		' Relies on the row just inserted having the largest IdCalculate for this user and system;
		' CatCode 31 here must match the insert above.
		strSQL = "Select max(IdCalculate) as IdCalculate From Ina_CalculateHistory Where CatCode = 31 And UserCode = " & CType(JMPUB.Pub1.MyUserCode, String) & " And SysCode = " & CType(JMPUB.Pub1.objConnect.SystemCode, String)
		rssp = JMPUB.SQLLib.SelectX(strSQL, Trx, "", True, 0, 200, False, False, 3600)
		If rssp.Rows.Count = 0 Then
			JMPUB.SQLLib.PushErr("اشكال در بازخواني شاخص", 0)
			GoTo ShowErr
		End If
		
		With flxDocumentList
			.Enabled = False
			prgCalculate.Minimum = 0
			prgCalculate.Maximum = .Rows - 1
			prgCalculate.Visible = True
			strSQL = ""
			For intI = 1 To .Rows - 1
				System.Windows.Forms.Application.DoEvents()
				prgCalculate.Value = intI
				' Only rows with no mark or the reset mark are sent, so warning rows and rows
				' already posted in an earlier run are skipped.
				If .RowData(intI) = "" Or .RowData(intI) = clrReset Then
					If .RowData(intI) <> clrWarning Then
						.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, intI, ClTempDocNo, intI, .Cols - 1) = clrRunTime
						.RowData(intI) = clrRunTime
						If .RowIsVisible(intI) = False Then .TopRow = intI
                        strSQL = "Ina_spProductCosting "
                        ' SqlNumber throws on text that is not a number, which jumps to err and
                        ' rolls back all work in this transaction.
                        strSQL = strSQL & JMPUB.DateConvert.DtoN((Trim(Me.mskForm(0).Text))) & "," & JMPUB.DateConvert.DtoN((Trim(Me.mskForm(1).Text))) & ",'" & Replace(Trim(.TextMatrix(intI, clGoodCode)), "'", "''") & "'," & SqlNumber(.TextMatrix(intI, clBatchNo))
                        strSQL = strSQL & ",'" & Replace(Trim(.TextMatrix(intI, clBatchYear)), "'", "''") & "'," & SqlNumber(.TextMatrix(intI, clMatPrice)) & "," & SqlNumber(.TextMatrix(intI, clWagePrice))
                        strSQL = strSQL & "," & SqlNumber(.TextMatrix(intI, clOverPrice)) & "," & JMPUB.DateConvert.DtoN(JMPUB.Pub1.curDate)
                        strSQL = strSQL & "," & CType(JMPUB.Pub1.objConnect.SystemCode, String) & "," & CType(JMPUB.Pub1.MyUserCode, String) & "," & CType(rssp.Rows.Item(0)("IdCalculate"), String)

                        intRetVal = JMPUB.SQLLib.ExecuteX(strSQL, False, 200, False, True, intErrLocate + 1, Trx)
						' Return values of -1 and above count as success; the first lower value
						' stops the loop, leaving later rows unsent.
						If intRetVal < - 1 Then
							.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, intI, ClTempDocNo, intI, .Cols - 1) = clrHalfOK
							Exit For
						Else
							.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, intI, ClTempDocNo, intI, .Cols - 1) = clrFullOK
							.RowData(intI) = clrFullOK
						End If
					End If
				End If
			Next intI
			.Enabled = True
		
			For intI = 0 To 3
				cmdAction(intI).Visible = True
			Next intI
			prgCalculate.Visible = False
			If intRetVal < - 1 Then DevTools.QueryErrors(False) Else MsgBox(" محاسبه انجام شد ")
		End With
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		rssp = Nothing
		' The commit comes after the loop and the message to the user.
		Trx.Commit()
		
		Exit Sub
' Rolling back here discards the history row together with every costing call made so far.
err: 
		If Not JMPUB.SQLLib.CheckAdoErr(Err, intErrLocate, False) Then
			If Not JMPUB.SQLLib.CheckVBErr(intErrLocate) Then
				JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", intErrLocate)
			End If
		End If
		
ShowErr:
		DevTools.QueryErrors(False)
		rssp = Nothing
		flxDocumentList.Enabled = True
		prgCalculate.Visible = False
		For intI = 0 To 3
			cmdAction(intI).Visible = True
		Next intI
		Trx.Rollback()
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Parses with the invariant culture and Float style, so "12.50" gives "12.50", while "1,200"
	''' throws because thousands separators are not allowed.
	''' </summary>
	Private Function SqlNumber(ByVal strValue As String) As String
		Return Decimal.Parse(Trim(strValue), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
	End Function
	
	Private Sub frmproductpricing_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
	End Sub
	
	Private Sub frmproductpricing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        JMPUB.Tools.CFP(Me)

		Me.txtFinance.Text = JMPUB.Pub1.objYear.Financyear
		' Defaults: the current financial year, a range from that year's start date to the current
		' date, and an empty grid holding only its header row.
		Me.mskForm(0).Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
		Me.mskForm(1).Text = JMPUB.Pub1.curDate
		
		With flxDocumentList
			.ColHidden(cloldMatPrice) = True
			.ColHidden(cloldWagePrice) = True
			.ColHidden(cloldOverPrice) = True
			
			.Rows = 1
		End With
		
	End Sub
End Class
