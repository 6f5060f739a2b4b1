' Shows one line per account for a class code over a date range, fetched by the stored procedure
' A_TarazTafsilview, with debit and credit totals and the remaining balance. A caller uses
' outcall, which marks the form with a sentinel in Rand, fills the filters, runs the query when
' read access is granted and shows the form as a dialog. Load then either keeps those filters or,
' without the sentinel, fills default dates and enables the filter boxes. Pressing Enter in the
' grid opens frmAstTarazView for the selected account with the same dates.
Imports JMPUB
Friend Class frmDetTarazView
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Set to 4321 only by outcall; Load checks that value and resets the field to 0.
    ''' </summary>
    Dim Rand As Short
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Set True in Load when the user lacks read right 20, just before the form closes.
    ''' </summary>
    Dim ExitForm As Boolean
    Sub outcall(ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pClassCode As Integer, ByRef pClassDesc As String)
        Rand = 4321
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        txtclassCode.Text = pClassCode
        txtclassdesc.Text = pClassDesc
        ' Read right 20 is checked here, before ShowDialog, so the query runs only for permitted
        ' users; Load repeats the same check.
        Me.UserAcR = JMPUB.UserAccess.AccessRight(CShort(Pub1.MyUserCode), 20)
        If UserAcR.IsRead = True Then Call AstAccCode_Valid()
        ShowDialog()
    End Sub
    Private Sub AstAccCode_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        Dim Srchtxt As String

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the account-code search, which writes into txtclassCode.
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.SrchByAccCode, txtclassCode, Nothing, Pub1.CallTypeEnum.fText)
        ElseIf KeyCode = System.Windows.Forms.Keys.Return Then
            Call AstAccCode_Valid()
        End If
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub
    Private Sub dgBallance_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgBallance.Enter

        ' Puts a grid hint in frmMain's status bar; Leave and FormClosed restore the company name.
        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain("Enter : دفتر تفصيل")

    End Sub
    Private Sub dgBallance_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgBallance.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ObservIntDetail_Click(Me.ObservIntDetail, New System.EventArgs())
        End If
    End Sub
    Private Sub dgBallance_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgBallance.Leave

        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)

    End Sub
    Private Sub frmDetTarazView_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Moves the modifier-key bits of KeyData down into the low word.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub frmDetTarazView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ExitForm = False

        Me.UserAcR = JMPUB.UserAccess.AccessRight(CShort(Pub1.MyUserCode), 20)
        If UserAcR.IsRead = False Then
            ExitForm = True
            Me.Close()
            Exit Sub
        End If


        Tools.CFP(Me)
        If Rand <> 4321 Then
            SDocDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
            ' End date takes its first four characters from the year's start date and its last six
            ' from the current date.
            EDocDate.Text = Microsoft.VisualBasic.Left(DateConvert.NtoD(Pub1.objYear.StartDate), 4) & Microsoft.VisualBasic.Right(Pub1.curDate, 6)
            txtclassCode.Enabled = True
            SDocDate.Enabled = True
            EDocDate.Enabled = True
        End If

        Rand = 0
    End Sub
    Private Sub frmDetTarazView_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)
    End Sub

    Private Sub ObservIntDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ObservIntDetail.Click
        Pub1.state = 2
        ' Drill-down needs a current row; a suspended binding or an empty list returns without
        ' opening anything.
        If Me.adcAstSource.IsBindingSuspended Then Return
        If (Not Me.adcAstSource.Count > 0) Then Return
        Dim frm As New frmAstTarazView
        ' The drill-down form receives the same date range and the AccCode and AccDesc of the
        ' selected row.
        frm.outcall(Me.SDocDate.Text, Me.EDocDate.Text, Me.adcAstSource.Current("AccCode"), Me.adcAstSource.Current("AccDesc"))
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub ObservIntDetail_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ObservIntDetail.Enter

        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)

    End Sub
    Public Sub AstAccCode_Valid()
        Dim curSQLCmnd As String        'used to get table records in SQL query form
        Dim dr As System.Data.DataTableReader       'tempo var used to hold the records read

        ' An invalid code shows the InvalidCode message, and no query runs.
        If Not Tools.IsNormal(Me.txtclassCode.Text) Then JMPUB.Message.eMsg(JMPUB.Message.enmMssg.InvalidCode) : Exit Sub

        curSQLCmnd = "A_TarazTafsilview "
        ' Str gives positive numbers a leading space, so the command reads like "A_TarazTafsilview
        ' n1 , n2 , code".
        curSQLCmnd = curSQLCmnd & Str(DateConvert.DtoN(Me.SDocDate.Text)) & " , " & Str(DateConvert.DtoN(Me.EDocDate.Text))
        ' Val reads the leading digits, so "12a" becomes 12; CLng makes it a whole number.
        curSQLCmnd = curSQLCmnd & " , " & CStr(CLng(Val(Me.txtclassCode.Text)))
        Dim dtAst As DataTable = SQLLib.SelectX(curSQLCmnd)
        dr = New System.Data.DataTableReader(dtAst)
        ' With no rows, the empty reader is bound so the grid clears, a message shows and focus
        ' goes back to the code box.
        If Not dr.HasRows Then
            Me.adcAstSource.DataSource = dr
            Dim msgp As String = "گردش براي اين حساب موجود نيست"
            JMPUB.Message.Msg(msgp)
            txtclassCode.Focus()
            Exit Sub
        End If
        Me.SumDebtPrice.Text = 0
        Me.SumCredPrice.Text = 0
        With dr
            While .Read
                ' The text operand is converted to a number before adding, so "0" plus 150 stores
                ' 150 back as text.
                Me.SumDebtPrice.Text = Me.SumDebtPrice.Text + Val(dr.Item("DebtPrice"))
                Me.SumCredPrice.Text = Me.SumCredPrice.Text + Val(dr.Item("CredPrice"))
            End While
            Me.SumRemain.Text = CDbl(Me.SumDebtPrice.Text) - CDbl(Me.SumCredPrice.Text)
            ' A negative balance is shown as a positive number, and RS tells which side it falls
            ' on: debit 100 and credit 250 give -150, shown as 150 with the first label.
            If CDbl(Me.SumRemain.Text) < 0 Then
                Me.SumRemain.Text = CDbl(Me.SumRemain.Text) * -1
                Me.RS.Text = "بس"
            Else : Me.RS.Text = "بد"
            End If
            ' The table is bound: the reader has been read to the end by the totals.
            Me.adcAstSource.DataSource = dtAst
            Me.dgBallance.Focus()
        End With
    End Sub
    Private Sub txtFind_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.TextChanged
        Dim sFrag As String     'holds what is written to txtFind by user
        Dim curPos As Integer       'holds the position found in the list

        System.Windows.Forms.Application.DoEvents()
        ' Errors in the lookup below are skipped, and execution goes on to the next line.
        On Error Resume Next
        sFrag = "Like '" & Microsoft.VisualBasic.Trim(txtFind.Text) & "'"
        ' The list is sorted by AccCode before Find searches that column.
        Me.adcAstSource.Sort = "AccCode"
        curPos = Me.adcAstSource.Find("AccCode", sFrag)
        If curPos > -1 Then Me.dgBallance.Row = curPos

    End Sub
    Private Sub txtFind_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.Enter

        txtFind.SelectAll()

    End Sub
    Private Sub txtFind_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the search by account name, filling txtFind and lblDetFind.
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.SrchByAccName, txtFind, lblDetFind, Pub1.CallTypeEnum.fText)
        End If

    End Sub
End Class
