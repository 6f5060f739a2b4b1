' Lets the user pick which report file is used to print one invoice type, and shares that choice
' through Dsc_Srch.glbintChapFile. outcall loads the layouts for the type and either stores a
' default file and closes, or opens the form modally. The Load handler reads the table that
' outcall filled, so outcall must run first. Later checkbox edits and row changes overwrite the
' shared file name, and Cancel clears it.
Option Strict Off
Option Explicit On

Imports JMPUB

Friend Class frmCHAPFact
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Filled only by outcall and read again in the Load handler.
	''' </summary>
	Private adoPrimaryRS As DataTable
	''' <summary>
	''' Supplies the type number, invoice number and total price to FactOrderChap2.
	''' </summary>
	Public pf As frmFact
	Dim factnum As Short
	
    Public Sub outcall(ByRef typeNo As Short)
        Dim str_Renamed As String
        factnum = typeNo
        ' For example, typeNo 3 gives "WHERE factTypeNo = 3".
        str_Renamed = "WHERE factTypeNo = " & typeNo
        Me.adoPrimaryRS = SQLLib.SelectX("SELECT * FROM FactTypeChap " & str_Renamed, Nothing, "", True, 0, 200, False, False, 3600)

        ' With no layouts for this type, the default file goes into the shared value without the
        ' dialog being shown.
        If adoPrimaryRS.Rows.Count = 0 Then
            VSFlexGrid1.TextMatrix(1, 2) = "كليه اطلاعات"
            VSFlexGrid1.TextMatrix(1, 3) = "GRDB.RPT"
            Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(1, 3))
            Me.Close()
        Else
            Me.ShowDialog()
        End If

    End Sub
	
    Private Sub frmCHAPFact_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        If adoPrimaryRS.Rows.Count = 0 Then
            VSFlexGrid1.TextMatrix(1, 2) = "كليه اطلاعات"
            VSFlexGrid1.TextMatrix(1, 3) = "GRDB.RPT"
        Else
            ' Row 0 is the header, so DataRow k lands in grid row k+1.
            VSFlexGrid1.Rows = adoPrimaryRS.Rows.Count + 1
            Dim row As DataRow
            
            
            Dim j As Short
            Dim strTemp As String
            Dim i As Short = 1

            For Each row In adoPrimaryRS.Rows
                ' Each data column from 2 onward is filled from the DataRow column named by the
                ' grid column's key. Null values leave the cell untouched.
                For j = 2 To VSFlexGrid1.Cols - 1
                    If Not IsDBNull(row(Trim(VSFlexGrid1.ColKey(j)))) Then
                        strTemp = row(Trim(VSFlexGrid1.ColKey(j)))
                        VSFlexGrid1.TextMatrix(i, j) = strTemp
                    End If
                Next j

                i = i + 1
            Next row
            
        End If

        CFP(Me)
        ' Checks the first row so that a file name is set even if the user changes nothing.
        VSFlexGrid1.TextMatrix(1, 1) = True
        Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(1, 3))
        VSFlexGrid1.ColHidden(3) = True

        ' With zero or one layout, btnOK_Click runs at once and no choice is asked of the user.
        If adoPrimaryRS.Rows.Count = 0 Then
            btnOK_Click(btnOK, New System.EventArgs())
        Else
            If adoPrimaryRS.Rows.Count = 1 Then
                Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(1, 3))
                btnOK_Click(btnOK, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub VSFlexGrid1_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSFlexGrid1.AfterEdit
        On Error GoTo ErrHnd
        If eventArgs.Col = 1 Then
            ' Clears every checkbox and then checks only the edited row, so one layout stays
            ' selected at a time.
            VSFlexGrid1.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, 1, VSFlexGrid1.Rows - 1, 1) = 0
            VSFlexGrid1.TextMatrix(eventArgs.Row, 1) = True
            Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(eventArgs.Row, 3))
        End If
ExitHnd:
        Exit Sub
ErrHnd:
        MsgBox("Error in function VSFlexGrid1_AfterEdit error is " & Err.Description, MsgBoxStyle.OkOnly, "خطا")
        Resume ExitHnd
    End Sub
    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        On Error GoTo ErrHnd
        ' Leaves the shared file name empty so no layout remains selected.
        Dsc_Srch.glbintChapFile = ""
        Me.Close()
ExitHnd:
        Exit Sub
ErrHnd:
        MsgBox("Error in function btnCancel_Click error is " & Err.Description, MsgBoxStyle.OkOnly, "خطا")
        Resume ExitHnd
    End Sub
    Private Sub VSFlexGrid1_AfterRowColChange(ByVal sender As System.Object, ByVal EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles VSFlexGrid1.AfterRowColChange
        ' Keeps one row selected: moving to row 3 zeroes column 1 in every row, marks row 3, and
        ' takes the file name from its hidden column 3.
        VSFlexGrid1.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, 1, 1, VSFlexGrid1.Rows - 1, 1) = 0
        VSFlexGrid1.TextMatrix(EventArgs.NewRange.r1, 1) = 1
        Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(EventArgs.NewRange.r1, 3))
    End Sub

    Private Sub VSFlexGrid1_MouseUp(ByVal sender As System.Object, ByVal EventArgs As System.Windows.Forms.MouseEventArgs) Handles VSFlexGrid1.MouseUp

    End Sub

    Private Sub FactOrderChap2()
        Dim stTmp As String = "گزارش صورتحساب  ..."
        stbMsg(stTmp)
        ' The formatted total is stripped, parsed with Val (non-numeric text gives 0) and passed
        ' through NTOA into a quoted formula value.
        Report1.Formulas(2) = "SumPriceC = '" & NTOA(CDbl(Val(PriceUnFormat(pf.FactPrice.Text)))) & "' "

        ' Limits report records to this invoice's type, the current financial year, its number,
        ' and lines with a positive Fee.
        cond = " {UR03_V1.TypeNo} = " & Str(pf.typeNo) & " And "
        cond = cond & " {UR03_V1.FinancYear} = '" & objYear.Financyear & "' And "
        cond = cond & " {UR03_V1.FactNo} = " & pf.FactNo.Text
        cond = cond & " AND {UR03_V1.Fee} > 0 "

        Report1.Formulas(0) = "SumPriceC= '" & NTOA(CDbl(Val(PriceUnFormat(pf.FactPrice.Text)))) & "' "
        Report1.SelectionFormula = cond
        Report1.Connect = objConnect.RepCon
        Report1.Formulas(10) = "UserName ='" & MyUserName & "'"
        ' Setting Action to 1 runs the report, and the status message is cleared afterwards.
        Report1.Action = 1
        stTmp = ""
        stbMsg(stTmp)
    End Sub
End Class
