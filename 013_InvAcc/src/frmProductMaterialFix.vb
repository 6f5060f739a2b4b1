' Lists products with a stored and a computed material share and their difference, lets the user
' tick the rows whose difference exceeds a tolerance, and runs C_FixMatShares. Load creates the
' session temp table #inaStandardGoods. Refresh fills it through C_FixMatsharesInit and binds
' FlxProduct to it. Ticking writes the Checked column back to the table, Calc runs the procedure
' in a transaction and then refreshes, and closing the form drops the table. TickedNumber_ gates
' the Calc button, and Tolerence is the threshold shared by the tick rules and the row colours.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic

Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.Pub1
Imports JMPUB.DateConvert
Imports JMPUB.mduRS
Imports System.Data.SqlClient
Friend Class frmProductMaterialFix
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Column indices of FlxProduct, matching the column order of #inaStandardGoods. Some code uses
    ''' the literals 1 and 6 for cl_Checked and cl_Diff.
    ''' </summary>
    Private Const cl_Checked As Short = 1
    Private Const cl_ProdCode As Short = 2
    Private Const cl_MatShare As Short = 4
    Private Const cl_MatShareCompute As Short = 5
    Private Const cl_Diff As Short = 6
    Private Const cl_PerMatDiff As Short = 7
    Private Const cl_ProdName As Short = 3
    Private Const cl_RowId As Short = 0
    ''' <summary>
    ''' Count of ticked rows; cmdCalc is enabled only while it is above zero.
    ''' </summary>
    Dim TickedNumber_ As Double
    ''' <summary>
    ''' Read from txtTolerence on load and refresh, defaulting to 0.1. Rows with Abs(Diff) at or
    ''' below it cannot be ticked and are shown in black.
    ''' </summary>
    Dim Tolerence As Double
    Private Sub chkCheckedAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCheckedAll.CheckStateChanged
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        With FlxProduct
            Dim Row As Short
            .Redraw = RedrawSettings.flexRDNone
            If chkCheckedAll.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' The table and the grid are updated separately, using the same Abs(Diff) >
                ' Tolerence test so that both agree.
                If ExecuteX(" Update #inaStandardGoods set Checked = 1 Where Abs(Diff) > " & Str(Tolerence), , , , , 2) < 0 Then QueryErrors()
                TickedNumber_ = 0
                For Row = 1 To .Rows - 1
                    If Math.Abs(.get_ValueMatrix(Row, 6)) > Tolerence Then
                        ' "-1" is the grid's checked value, the same value AfterEdit tests for.
                        .set_TextMatrix(Row, 1, "-1")
                        TickedNumber_ = TickedNumber_ + 1
                    End If
                Next
                cmdCalc.Enabled = TickedNumber_ > 0
            ElseIf chkCheckedAll.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                ' Every row in the table is cleared, but only rows above the tolerance are cleared
                ' in the grid, since no other row can be ticked.
                If ExecuteX(" Update #inaStandardGoods set Checked = 0 ", , , , , 2) < 0 Then QueryErrors()
                For Row = 1 To .Rows - 1
                    If Math.Abs(.get_ValueMatrix(Row, 6)) > Tolerence Then
                        .set_TextMatrix(Row, 1, "0")
                    End If
                Next
                TickedNumber_ = 0
                cmdCalc.Enabled = False

            End If
            .Redraw = RedrawSettings.flexRDDirect
        End With
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
        If MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim C1 As Short
        C1 = 1 'code1
        Dim Transaction As SqlTransaction
        Dim TransActive As Boolean
        Dim SqlStr As String
        ' On failure the procedure's work is rolled back, the error is reported and the form
        ' closes.
        Transaction = MyCn.BeginTransaction()
        TransActive = True
        ' An empty tolerance box passes the keyword default, so the procedure's own default
        ' applies; otherwise Val is used, e.g. "0.5" gives 0.5. The year comes from objYear, not
        ' from txtFinancYear.
        SqlStr = " C_FixMatShares @FinancYear = " & objYear.Financyear & " , @Tolerence  =  " & IIf(txtTolerence.Text = "", " default", Val(txtTolerence.Text)) & " , @EstDate = " & DtoN(mseEstDate.Text) & "  , @userCode = " & MyUserCode
        If ExecuteX(SqlStr, , , , , C1 + 1, Transaction) < 0 Then
            GoTo QueryErr
        End If

        FlxProduct.Refresh()

        Transaction.Commit()
        TransActive = False
        ' Refreshing rebuilds the table and the grid, which clears all ticks and disables Calc
        ' again.
        cmdRefresh_Click(cmdRefresh, New System.EventArgs())
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
QueryErr:
        If TransActive Then
            Transaction.Rollback()
            TransActive = False
        End If
        QueryErrors()
        Me.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefresh.Click
        Dim C1 As Short
        'code section
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' The IIf result is a string that is converted to Double on assignment under Option Strict
        ' Off; an empty box gives 0.1.
        Tolerence = IIf(Trim(txtTolerence.Text) = "", "0.1", txtTolerence.Text)
        Dim SqlStr As String

        ' Single quotes in the year text are doubled so the quoted literal stays intact.
        SqlStr = " C_FixMatsharesInit '" & Replace(Trim(txtFinancYear.Text), "'", "''") & "',0"
        If ExecuteX(SqlStr, , , , , C1 + 1) < 0 Then
            GoTo QueryErr
        End If
        ' The grid is bound directly to the table rows, so the Create statement in Load fixes the
        ' column indices.
        FlxProduct.DataSource = SelectX("select * from  #inaStandardGoods ", , , , C1 + 1)

        ' Lists goods in category 31 whose category type is 1 and that never appear as a ProdCode
        ' in BOM. The left join with the Null test keeps only the unmatched goods.
        SqlStr = " (Select G.GoodCode , G.GoodName , B.ProdCode  " & _
                   "From Good   G  " & _
                   "      Left Join ( Select Distinct ProdCode From BOM ) B  " & _
                   "      ON G.GoodCode = B.ProdCode  " & _
                   "      Left Join GoodCategory GC  " & _
                   "      ON G.CatCode = GC.CatCode " & _
                   " Where ProdCode Is Null " & _
                   " And G.CatCode   = 31 " & _
                   " And     GC.CatType  = 1) T"

        If ReportFGOLE(SqlStr, FlexBOM) = False Then GoTo QueryErr
        ' Must run after binding, because it overwrites the headers and resets every tick to 0.
        Rearrange()
        cmdCalc.Enabled = False 'change 12-Feb-2003
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
QueryErr:
        QueryErrors()
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub FlxProduct_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxProduct.AfterEdit
        On Error GoTo ErrorHandler

        Dim C1 As Short
        C1 = 1 'code1
        Dim SqlStr As String

        ' A grid value of -1 is stored as bit 1 and any other value as 0. The matching table row
        ' is found by ProdCode.
        SqlStr = " " & _
                " Update #inaStandardGoods set Checked= " & IIf(CDbl(Trim(FlxProduct.ValueMatrix(EventArgs.Row, cl_Checked))) = -1, "1", "0") & _
                " Where ProdCode = '" & Replace(Trim(FlxProduct.TextMatrix(EventArgs.Row, cl_ProdCode)), "'", "''") & "'"
        If ExecuteX(SqlStr, , , , , C1 + 1) < 0 Then
            GoTo QueryErr
        End If
        If CDbl(FlxProduct.ValueMatrix(EventArgs.Row, EventArgs.Col)) = -1 Then
            TickedNumber_ = TickedNumber_ + 1
        Else
            If TickedNumber_ > 0 Then
                TickedNumber_ = TickedNumber_ - 1
            End If
            ' If the select-all box was checked, this fires its handler, which clears all ticks
            ' and sets TickedNumber_ to 0.
            chkCheckedAll.CheckState = Windows.Forms.CheckState.Unchecked
        End If

        If TickedNumber_ > 0 Then
            cmdCalc.Enabled = True
        Else
            cmdCalc.Enabled = False
        End If

        Exit Sub
' After logging, control falls through into QueryErr, so the error is reported and the form
' closes.
ErrorHandler:
        If CheckAdoErr(Err, C1) = False Then
            If CheckVBErr(C1) = False Then
                PushErr("CmdSave: Unknown Error! ", C1)
            End If
        End If
QueryErr:
        QueryErrors()
        Me.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    Private Sub FlxProduct_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxProduct.BeforeEdit
        ' Only the Checked column is editable, and only on rows whose Abs(Diff) exceeds Tolerence.
        ' With 0.1, a Diff of -0.05 stays locked and a Diff of 0.3 is editable.
        If EventArgs.Col <> cl_Checked Or Math.Abs(FlxProduct.ValueMatrix(EventArgs.Row, cl_Diff)) <= Tolerence Then EventArgs.Cancel = True
    End Sub

    Private Sub frmProductMaterialFix_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error GoTo ErrorHandler
        Dim C1 As Short
        C1 = 1

        Dim SqlStr As String
        SqlStr = "Drop table #inaStandardGoods  "

        ' The temp table lives only in its database session, so it is dropped when the form
        ' closes.
        If ExecuteX(SqlStr, , , , , C1 + 1) < -1 Then
            GoTo QueryErr
        End If
        Exit Sub
ErrorHandler:
        If CheckAdoErr(Err, C1) = False Then
            If CheckVBErr(C1) = False Then
                PushErr("CmdSave: Unknown Error! ", C1)
            End If
        End If
QueryErr:
        QueryErrors()
        Me.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub frmProductMaterialFix_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        Dim C1 As Short
        C1 = 1 'code1
        Dim SqlStr As String
        Dim FrmJoz As frmMain
        Tolerence = IIf(Trim(txtTolerence.Text) = "", "0.1", txtTolerence.Text)
        FrmJoz = Application.OpenForms.Item("frmMain")
        SetFormToCenter(FrmJoz, Me)
        txtFinancYear.Text = objYear.Financyear
        ' Any leftover #inaStandardGoods is dropped first, so that the Create does not fail on an
        ' existing name when the form is reopened.
        SqlStr = " If exists (select * from dbo.sysobjects where id = object_id(N'[#inaStandardGoods]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  Drop Table [#inaStandardGoods] "
        SqlStr = SqlStr & _
                        " Create table #inaStandardGoods  ( Checked  bit  , ProdCode varchar(20)  null , ProdName varchar(200) null , MatShare float null , MatShareCompute  float null, Diff  float null , PerMatDiff float  null  ,  FinancYear varchar(5) null ,  StandardFee float null" & _
                        ", WageShare float null ,OverShare float null, CatCode  smallint   null  , CatName nvarchar(50) ) "
        If ExecuteX(SqlStr, , , , , C1 + 1) < -1 Then
            GoTo QueryErr
        End If
        ' sdate is the default estimate date passed to C_FixMatShares.
        mseEstDate.Text = sdate
        ' No row is ticked until the grid is filled by a refresh.
        TickedNumber_ = 0 ' initialing 
        cmdCalc.Enabled = False

        Exit Sub
ErrorHandler:
        If CheckAdoErr(Err, C1) = False Then
            If CheckVBErr(C1) = False Then
                PushErr("CmdSave: Unknown Error! ", C1)
            End If
        End If
QueryErr:
        QueryErrors()
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Sets the headers, hides columns 8 onward, numbers the rows, resets the ticks, and colours
    ''' the Diff column through the last column red for rows above the tolerance.
    ''' </summary>
    Public Sub Rearrange()
        Dim ctr As Short
        With FlxProduct
            .set_Cell(CellPropertySettings.flexcpAlignment, 0, 0, (.Rows - 1), (.Cols - 1), 4)
            .set_TextMatrix(0, cl_RowId, "رديف")
            .set_TextMatrix(0, cl_Checked, "انتخاب")
            .set_TextMatrix(0, cl_ProdCode, "كد محصول")
            .set_TextMatrix(0, cl_ProdName, "نام محصول")
            .set_TextMatrix(0, cl_MatShare, "سهم مواد")
            .set_TextMatrix(0, cl_MatShareCompute, "سهم مواد محاسبه شده")
            .set_TextMatrix(0, cl_Diff, "اختلاف")
            .set_TextMatrix(0, cl_PerMatDiff, "درصد اختلاف")

            For ctr = 8 To .Cols - 1
                .set_ColHidden(ctr, True)
            Next ctr
            For ctr = 1 To .Rows - 1
                .set_TextMatrix(ctr, 1, "0")
                .set_TextMatrix(ctr, 0, CStr(ctr))
                ' An empty Diff is treated as 0, so that row is drawn in black.
                If Math.Abs(IIf(.get_TextMatrix(ctr, 6) = "", 0, .get_ValueMatrix(ctr, 6))) <= Tolerence Then
                    .set_Cell(CellPropertySettings.flexcpForeColor, ctr, 6, ctr, (.Cols - 1), System.Drawing.Color.Black)
                Else
                    .set_Cell(CellPropertySettings.flexcpForeColor, ctr, 6, ctr, (.Cols - 1), System.Drawing.Color.Red)
                End If
            Next ctr
            ' Sizes every column to fit the new headers and values.
            FlxProduct.AutoSize(0, FlxProduct.Cols - 1)
        End With
    End Sub
End Class
