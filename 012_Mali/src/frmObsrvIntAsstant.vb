' Shows the movements of one account over a date range, financial year, document type and
' cost-centre range, with running debit and credit totals and the balance as of each row. outcall
' fills the filter fields, runs Command1_Click and then opens the form modally. Command1_Click
' fills the grid and the Remain array with one cumulative balance per row. S_Remain reads Remain
' at the BindingSource position, so both must come from the same query result. The form can only
' be closed through cmdExit, which sets ExitForm.
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmObsrvIntAsstant
  Inherits DevExpress.XtraEditors.XtraForm


  Dim SqlSt As String
  Dim Cstate As Short

  ''' <summary>
  ''' Running balance for each grid row, indexed by row position; Command1_Click grows it as rows
  ''' arrive.
  ''' </summary>
  Dim Remain(10) As Decimal
  Public DocType As Short
  Dim ExitForm As Boolean

  ''' <summary>
  ''' DocType is tested for the title suffix and then set to -1 before the query runs, so the query
  ''' through this entry point passes -1. Because of that, the same test in Load, which runs inside
  ''' ShowDialog, no longer adds the suffix.
  ''' </summary>
  Sub outcall(ByRef pFinancYear As String, ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pAccCode As Integer, ByRef pAccDesc As String, ByRef pTempDoc As Integer, ByVal FromCost As String, ByVal ToCost As String)
    FinancYear.Text = pFinancYear
    SDocDate.Text = pSDocDate
    EDocDate.Text = pEDocDate

    AsstantCode.Text = CStr(pAccCode)
    AsstantDesc.Text = pAccDesc

    txtFcost.Text = FromCost
    txtTcost.Text = ToCost
    If DocType = 1 Then
      Me.Text = Me.Text & " - اسناد ثبت شده در دفاتر"
    End If
    DocType = -1
    Command1_Click(Command1, New System.EventArgs())
    Me.ShowDialog()
  End Sub

  ''' <summary>
  ''' Resets the grid binding and clears the totals, the balance boxes and the account code. It
  ''' returns True only on the path that clears them.
  ''' </summary>
  Function clrForm() As Boolean
    Err.Clear()
    On Error Resume Next
    clrForm = False
    If Err.Number > 0 Then
      MsgBox(" Error In " & SqlSt)
    Else
      BindingSource1.ResetBindings(False)
      RemainCred.Text = ""
      RemainDebt.Text = ""
      SumCred.Text = ""
      SumDebt.Text = ""
      AsstantCode.Text = ""
      SSFrame3.Text = "مانده"
      clrForm = True
    End If
  End Function

  ''' <summary>
  ''' Loads the A_AstAccIdent table, sorts it by AstAccCode and looks up the typed code. If the code
  ''' is not found, both boxes are cleared. If it is found, the code is zero-padded (12 becomes
  ''' "0012") and its description is shown.
  ''' </summary>
  Sub AsstantCode_valid()
    Dim SQLst As String = "A_AstAccIdent"
    Dim condition As String = ""
    Dim dv As DataView
    Dim Ctl As Integer
    ' An empty table is treated as a load failure and stops before the lookup.
    dv = New DataView(SQLLib.UseX(SQLst, condition, Nothing, "", 0, 200, False, 3600))

    If dv.Count = 0 Then
      MsgBox("error open A_AstAccIdent")
      Exit Sub
    End If

    Pub1.cond = AsstantCode.Text
    dv.Sort = "AstAccCode"
    Ctl = dv.Find(Pub1.cond)
    If Ctl = -1 Then
      Message.Msg("كد حساب معين غيرمجاز است", 5)
      AsstantCode.Text = ""
      AsstantDesc.Text = ""
      Exit Sub
    End If

    AsstantCode.Text = VB6.Format(AsstantCode.Text, "0000")
    AsstantDesc.Text = dv.Item(Ctl).Item("AstAccDesc")
    dv.Dispose()
  End Sub

  Private Sub BindingSource1_CurrentItemChanged(sender As Object, e As EventArgs) Handles BindingSource1.CurrentItemChanged
    S_Remain()
  End Sub

  ''' <summary>
  ''' A negative balance is shown as a debit and a non-negative one as a credit, with the other box
  ''' set to 0. For example, a balance of -300 shows 300 under debit.
  ''' </summary>
  Private Sub S_Remain()
    With BindingSource1
      If .Count <> 0 Then
        If Remain(.Position) < 0 Then
          RemainCred.Text = 0
          RemainDebt.Text = FormatNumber(CStr(-Remain(.Position)), 0)
        Else
          RemainCred.Text = FormatNumber(CStr(Remain(.Position)), 0)
          RemainDebt.Text = 0
        End If
      End If
    End With
  End Sub
  Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

    Dim Slct As String
    Dim ARep As New frmReportGenerator

    Slct = " @@FinancYear = " & FinancYear.Text
    Slct = Slct & " and @@AstCode1 = " & AsstantCode.Text & " and @@AstCode2 = " & AsstantCode.Text
    Slct = Slct & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
    ' Uses the global report document type, not this form's DocType.
    Slct = Slct & " and @@DocType = " & Pub1.SendReportGenerator_DocType
    Slct = Slct & " and @@num1 = 0 and @@num2 = 999999"
    Slct = Slct & " and @@FCostCenter =  " & txtFcost.Text & " and @@ToCostCenter =  " & txtTcost.Text

    ARep.outcall(520013, True, "گزارش دفتر معین", Me, Slct, False, "", False)

    ARep.RunRep()
  End Sub

  ''' <summary>
  ''' Does nothing while binding is suspended, when the grid is empty, or when the current row's
  ''' DocNo is missing or not positive.
  ''' </summary>
  Private Sub cmdShowDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Click
    If BindingSource1.IsBindingSuspended = True Then Exit Sub
    If BindingSource1.Count <= 0 Then Exit Sub
    If Tools.NullCheck(BindingSource1.Current("DocNo"), 0) <= 0 Then Exit Sub
    With BindingSource1
      If .Current("DocNo") = 0 Then Exit Sub
      Dim a As New frmDocumentRecodring
      a.outcall(FinancYear.Text, BindingSource1.Current("DocNo"), DocType, "", Me, 0)
    End With
  End Sub
  ''' <summary>
  ''' Checks the inputs in order: the code is present and valid, both dates are entered, both
  ''' convert, and the start is not after the end. The first failure shows a message and stops.
  ''' Nothing is replaced until the query returns rows.
  ''' </summary>
  Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
    Dim Fdate As Integer
    Dim Tdate As Integer
    Dim cond As String
    Dim rs As DataTable
    Dim i As Long
    Dim R_R As Decimal

    Err.Clear()

    If Len(AsstantCode.Text) = 0 Then
      Message.Msg("كدحساب معين را واردكنيد", MsgBoxStyle.Information)
      AsstantDesc.Text = ""
      Exit Sub
    ElseIf Not Tools.IsNormal(AsstantCode.Text) Then
      Message.Msg("حساب معين بايد عدد صحيح بزرگترازصفرباشد", 5)
      AsstantCode.Text = ""
      AsstantDesc.Text = ""
      Exit Sub
    End If
    ' This underscore pattern is the date mask with nothing typed in it.
    If SDocDate.Text = "____/__/__" Then
      Message.Msg("تاريخ ابتدا را واردكنيد", 5)
      SDocDate.Focus()
      Exit Sub
    End If
    If EDocDate.Text = "____/__/__" Then
      Message.Msg("تاريخ انتها را وارد كنيد", 5)
      EDocDate.Focus()
      Exit Sub
    End If
    Fdate = DateConvert.DtoN(SDocDate.Text)
    Tdate = DateConvert.DtoN(EDocDate.Text)
    ' DateConvert.DtoN returns a negative value for a date it cannot convert.
    If Fdate < 0 Then
      Message.Msg("تاريخ ابتداصحيح نيست", 6)
      SDocDate.Focus()
      Exit Sub
    End If
    If Tdate < 0 Then
      Message.Msg("تاريخ انتهاصحيح نيست", 6)
      EDocDate.Focus()
      Exit Sub
    End If
    If Fdate > Tdate Then
      Message.Msg("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", MsgBoxStyle.OkOnly)
      EDocDate.Focus()
      Exit Sub
    End If
    ' Builds the A_BalAst call with positional arguments: code, year, from date, to date, DocType,
    ' from cost centre and to cost centre. Single quotes in the year are doubled so it stays
    ' inside its quoted literal.
    cond = "A_BalAst " & AsstantCode.Text & " , '"
    cond = cond & Replace(FinancYear.Text, "'", "''") & "' , "
    cond = cond & Str(Fdate) & " , " & Str(Tdate) & " , "
    cond = cond & Str(DocType) & " , " & Str(txtFcost.Text) & " , " & Str(txtTcost.Text)
    rs = SQLLib.SelectX(cond, Nothing, "", True, 0, 200, False, False, 3600)
    ' With no rows, the previous grid and Remain contents stay as they were.
    If rs.Rows.Count = 0 Then
      Message.Msg("گردش براي اين حساب موجود نيست", MsgBoxStyle.OkOnly)
      Exit Sub
    End If
    i = 0
    R_R = 0
    SumDebt.Text = 0
    SumCred.Text = 0
    ' Each row's debit and credit are added to the totals as they are held in the text boxes,
    ' re-read with CDbl, so every step works on the formatted value. For example, debit 500 and
    ' then credit 200 give balances of -500 and then -300.
    For Each R As DataRow In rs.Rows
      SumDebt.Text = FormatNumber(CStr(CDbl(SumDebt.Text) + Val(R("DebtPrice"))), 0)
      SumCred.Text = FormatNumber(CStr(CDbl(SumCred.Text) + Val(R("CredPrice"))), 0)
      R_R = CDbl(SumCred.Text) - CDbl(SumDebt.Text)
      ' Remain starts with indices 0 to 10. At row index 10 it grows to 0 to 100 before the write,
      ' and it grows again at each later threshold.
      If i = 10 Then
        ReDim Preserve Remain(100)
      ElseIf i = 100 Then
        ReDim Preserve Remain(1000)
      ElseIf i = 1000 Then
        ReDim Preserve Remain(4000)
      ElseIf i = 4000 Then
        ReDim Preserve Remain(6000)
      ElseIf i = 6000 Then
        ReDim Preserve Remain(8000)
      ElseIf i = 8000 Then
        ReDim Preserve Remain(100000)
      End If
      Remain(i) = R_R
      i = i + 1
    Next
    ' Binding the result fires CurrentItemChanged. S_Remain is also called directly so that the
    ' balance boxes match the first row.
    BindingSource1.DataSource = rs
    DataGrid1.DataSource = BindingSource1

    S_Remain()
  End Sub

  ''' <summary>
  ''' Any close not started by cmdExit is cancelled, including the window's close button.
  ''' </summary>
  Private Sub frmObsrvIntAsstant_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If Not ExitForm Then
      e.Cancel = True
    End If
  End Sub

  Private Sub frmObsrvIntAsstant_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
  End Sub

  Private Sub frmObsrvIntAsstant_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Tools.CFP(Me)
    ExitForm = False
    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
    ' An empty year falls back to the current financial year, and empty dates fall back to that
    ' year's start and end. Values supplied by outcall are kept.
    FinancYear.Text = IIf(Trim(FinancYear.Text) <> "", Trim(FinancYear.Text), Trim(Pub1.objYear.Financyear))
    If Trim(SDocDate.Text) = "" Then
      SDocDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
      EDocDate.Text = DateConvert.NtoD(Pub1.objYear.EndDate)
    End If
    Cstate = 1
    If DocType = 1 Then Me.Text = Me.Text & " - اسناد ثبت شده در دفاتر"
    DocType = -1
    Me.Cursor = System.Windows.Forms.Cursors.Default
  End Sub
  Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
    cmdHelp.Visible = False
    FinancYear.SelectAll()
  End Sub

  Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    cmdHelp.Visible = False
    SDocDate.SelectAll()
  End Sub

  Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    cmdHelp.Visible = False
    EDocDate.SelectAll()
  End Sub

  Private Sub AsstantCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AsstantCode.Enter
    cmdHelp.Visible = True
    AsstantCode.SelectAll()
  End Sub

  ''' <summary>
  ''' Enter validates the code against the account table, and F2 opens the search. Errors in either
  ''' path are ignored under On Error Resume Next.
  ''' </summary>
  Private Sub AsstantCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AsstantCode.KeyDown
    Dim KeyCode As Short = eventArgs.KeyCode
    Dim Shift As Short = eventArgs.KeyData \ &H10000

    Err.Clear()
    On Error Resume Next

    Select Case KeyCode
      Case System.Windows.Forms.Keys.Enter 'Return Key
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        AsstantCode_valid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
      Case System.Windows.Forms.Keys.F2 'Help Key
        cmdhelp_Click(cmdHelp, New System.EventArgs())
    End Select
  End Sub


  Private Sub AsstantGrid_GotFocus()
    cmdHelp.Visible = False
  End Sub

  Private Sub AsstantGrid_DblClick()
    cmdShowDoc_Click(cmdShowDoc, New System.EventArgs())
  End Sub

  ''' <summary>
  ''' Enter on the grid opens the current document, the same as a double-click.
  ''' </summary>
  Private Sub AsstantGrid_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
    If KeyCode = System.Windows.Forms.Keys.Enter Then cmdShowDoc_Click(cmdShowDoc, New System.EventArgs())
  End Sub

  Private Sub cmdNew_GotFocus()
    cmdHelp.Visible = False
  End Sub

  Private Sub cmdNew_Click()
    If Not clrForm() Then Exit Sub
    AsstantCode.Focus()
  End Sub
  Private Sub cmdExit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Enter
    cmdHelp.Visible = False
  End Sub

  Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
    ExitForm = True
    Me.Close()
  End Sub

  ''' <summary>
  ''' Focuses the code box and passes both the code box and the description box to the account-code
  ''' search.
  ''' </summary>
  Private Sub cmdhelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
    AsstantCode.Focus()
    Dsc_Srch.DscSrch(Pub1.enmSearchCode.AstCode, AsstantCode, AsstantDesc, Pub1.CallTypeEnum.Code, "", 0, 0, 0, DevTools.DataLoadType.Common)
  End Sub

  ''' <summary>
  ''' Each total and balance box passes its own text through Tools.LPriceFormat whenever it changes,
  ''' including the changes made while Command1_Click is summing.
  ''' </summary>
  Private Sub SumDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumDebt.TextChanged
    SumDebt.Text = Tools.LPriceFormat(SumDebt.Text)
  End Sub
  Private Sub SumCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumCred.TextChanged
    SumCred.Text = Tools.LPriceFormat(SumCred.Text)
  End Sub
  Private Sub RemainDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemainDebt.TextChanged
    RemainDebt.Text = Tools.LPriceFormat(RemainDebt.Text)
  End Sub
  Private Sub RemainCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemainCred.TextChanged
    RemainCred.Text = Tools.LPriceFormat(RemainCred.Text)
  End Sub
End Class
