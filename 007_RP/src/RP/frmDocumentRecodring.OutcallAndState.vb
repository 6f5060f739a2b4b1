' Opens an accounting document in the record form, resolves the codes typed into the fgList grid
' into descriptions, switches the form between states, deletes a document and totals its amounts.
' outcall shows the form and turns the caller's number into a temporary document number. It
' chooses which detail columns of the grid to show, then hands control to TempDocNo_Valid.
' ShowAstant replaces the AccDesc text, while ShowDetail, ShowDetail2 and ShowDetail3 append to
' it, so the label reads in the order they are called. SetState passes every state change through
' AllowState and records the applied state in Cstate, which the grid's menu and key handlers read.
Imports AcountExplorer.Tools

Imports JMPUB

Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Set by outcall and by the toggle handler. A value of 0 makes outcall read pDocNo as a final
    ''' (AlDocNo) number.
    ''' </summary>
    Dim _DocType As Short
    ''' <summary>
    ''' Passed to AllowState together with the current user code to decide whether a requested state
    ''' is allowed.
    ''' </summary>
    Dim OldUser As Integer
    ''' <summary>
    ''' Access rights passed to AllowState in SetState.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' clrForm sets this to True. cmdExit_Click asks before closing only while it is True and save
    ''' is enabled.
    ''' </summary>
    Dim DocModFlag As Boolean ''//////////// Check Current Doc. And Sum Cost <> Total Cost
    ''' <summary>
    ''' Changes only when SetState reaches its end with a recognized state. None and unknown states
    ''' leave it unchanged.
    ''' </summary>
    Dim Cstate As JMPUB.Pub1.enmFormState
    Dim DocDate As Integer
    ''' <summary>
    ''' Set once the unfiltered A_AstDsc load in ShowAstant has run.
    ''' </summary>
    Dim A_AstDsc_Open As Boolean
    ''' <summary>
    ''' Keeps ShowDetail to a single load of the whole A_DetailAccIdent table. Later calls only
    ''' filter the cached view.
    ''' </summary>
    Dim A_DetailAccIdent_Open As Boolean
    ''' <summary>
    ''' Queried by outcall only when no item of the document has a DetailAccCode3.
    ''' </summary>
    Dim RSDetailAccCode As DataView
    Dim m_ArticleDesc As String
    ''' <summary>
    ''' While True, ShowAstant and ShowDetail return at once without touching the grid.
    ''' </summary>
    Dim HelpFlag As Boolean
    Dim _srchArticle As String
    Dim _IdRow As Decimal

    Public WithEvents cmbDocStatus As System.Windows.Forms.ComboBox
    Public WithEvents txtUserName As System.Windows.Forms.TextBox
    Public WithEvents TotalDocNo As System.Windows.Forms.TextBox
    Public WithEvents AlDocNo As System.Windows.Forms.TextBox
    Public WithEvents TempDocNo As System.Windows.Forms.TextBox
    Public WithEvents DocDesc As System.Windows.Forms.TextBox
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents dtpLogin As System.Windows.Forms.MaskedTextBox
    Public WithEvents txtSysDesc As System.Windows.Forms.TextBox
    Public WithEvents lblDocStatus As System.Windows.Forms.Label
    Public WithEvents Issu As System.Windows.Forms.ToolStripButton
    Public WithEvents TLoad As System.Windows.Forms.ToolStripButton
    Public WithEvents Del As System.Windows.Forms.ToolStripButton
    Public WithEvents PreSave As System.Windows.Forms.ToolStripButton
    Public WithEvents SaveAs As System.Windows.Forms.ToolStripButton
    Public WithEvents MyIssu As System.Windows.Forms.ToolStripButton
    Public WithEvents dsd As System.Windows.Forms.ToolStripButton
    Public WithEvents Remain As System.Windows.Forms.TextBox
    Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents AccDesc As System.Windows.Forms.Label

    ''' <summary>
    ''' The form is shown before any lookup, so a failed lookup closes a form that is already
    ''' visible. SRCHArticle and IdRow are only stored here.
    ''' </summary>
    Public Sub outcall(ByVal pFinancYear As String, ByVal pDocNo As Integer, ByVal DocType As Integer, ByVal SRCHArticle As String, ByVal OwnerForm As Form, Optional ByVal IdRow As Decimal = 0)
        If OwnerForm Is Nothing Then
            Me.Show()
        Else
            Me.Show(OwnerForm)
        End If

        Dim RS As DataView

        _DocType = DocType
        ' For type 0 the number is an AlDocNo inside the given year. The matching row's TempDocNo
        ' is used from then on. Any other type takes pDocNo as the TempDocNo directly.
        If DocType = 0 Then ''//////////// Accounting Document
            RS = New DataView(JMPUB.SQLLib.UseX("A_AccDocuments", " FinancYear = " & Val(pFinancYear) & " AND  AlDocNo = " & pDocNo, Nothing, "", 0, 200, False, 3600))
            If RS.Count = 0 Then
                JMPUB.Message.Msg("Error In Find AlDocNo " & pDocNo, vbOKOnly)
                Close()
                Exit Sub
            Else
                TempDocNo.Text = RS(0).Item("TempDocNo")
                RS.Dispose()
            End If
        Else
            TempDocNo.Text = pDocNo
        End If
        _srchArticle = SRCHArticle
        _IdRow = IdRow

        FinancYear.Text = pFinancYear
        ' Skips the column setup when TempDocNo is blank or holds the text compared here.
        If Trim(TempDocNo.Text) <> "جديد" And Trim(TempDocNo.Text) <> "" Then
            RSDetailAccCode3 = New DataView(JMPUB.SQLLib.UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & TempDocNo.Text & " and DetailAccCode3 > 0", "", Nothing, "", 0, 200, False, 3600))
            ' Any item with DetailAccCode3 > 0 shows columns 3, 4 and 5. Otherwise, an item with
            ' DetailAccCode > 0 shows 4 and hides 5, and if there is neither, both are hidden.
            ' Column 3 is changed only in the first branch.
            If RSDetailAccCode3.Count <> 0 Then
                fgList.ColHidden(3) = False
                fgList.ColHidden(4) = False
                fgList.ColHidden(5) = False
            Else
                RSDetailAccCode = New DataView(JMPUB.SQLLib.UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & TempDocNo.Text & " and DetailAccCode > 0", "", Nothing, "", 0, 200, False, 3600))
                If RSDetailAccCode.Count <> 0 Then
                    fgList.ColHidden(4) = False
                    fgList.ColHidden(5) = True
                Else
                    fgList.ColHidden(4) = True
                    fgList.ColHidden(5) = True
                End If
            End If
        End If
        ' Runs on every path that does not exit early, including the one where TempDocNo was
        ' blank.
        Me.TempDocNo_Valid()
    End Sub

    Private Sub ShowDetail()
        If HelpFlag Then Exit Sub
        ' Non-numeric text, blank included, is cleared from column 4 before any lookup.
        If Not IsNumeric(fgList.TextMatrix(fgList.Row, 4)) Then
            fgList.TextMatrix(fgList.Row, 4) = ""
            Exit Sub
        End If

        If Not A_DetailAccIdent_Open Then
            A_DetailAccIdent = New DataView(JMPUB.SQLLib.UseX("A_DetailAccIdent", "", Nothing, "", 0, 200, False, 3600))
            A_DetailAccIdent_Open = True
        End If

        A_DetailAccIdent.Sort = "DetailAccCode"
        ' Narrows the cached view to the detail code in column 4. A count of 0 means the code is
        ' unknown.
        A_DetailAccIdent.RowFilter = "DetailAccCode = " & IIf(fgList.TextMatrix(fgList.Row, 4) = "", "0", fgList.TextMatrix(fgList.Row, 4))

        ' An unknown code clears the detail code (column 4) and its description (column 11), and
        ' returns focus to the grid.
        If A_DetailAccIdent.Count = 0 Then
            fgList.Focus()
            fgList.TextMatrix(fgList.Row, 4) = ""
            fgList.TextMatrix(fgList.Row, 11) = ""
        Else
            fgList.TextMatrix(fgList.Row, 11) = A_DetailAccIdent(0).Item("DetailAccDesc")
            ' Checks whether any saved item already pairs this account (column 1) with this detail
            ' code. If none does, the wait message is shown with two beeps, and Timer1_Tick hides
            ' it again.
            A_AccDocItems = New DataView(JMPUB.SQLLib.SelectX("select * from a_accdocitems where AstAccCode = " & Val(fgList.TextMatrix(fgList.Row, 1)) & " AND DetailAccCode = " & fgList.TextMatrix(fgList.Row, 4), Nothing, "", True, 0, 200, False, False, 3600))
            If A_AccDocItems.Count = 0 Then
                txtWaitMsg.Visible = True
                Beep()
                Beep()
            End If

            AccDesc.Text = AccDesc.Text & " - " + A_DetailAccIdent(0).Item("DetailAccDesc")
            LblDet.Value = A_DetailAccIdent(0).Item("DetailAccDesc")
        End If
    End Sub

    ''' <summary>
    ''' Appends the text to AccDesc and puts it in LblCost. No lookup is done.
    ''' </summary>
    Private Sub ShowDetail2(ByVal Str As String)
        AccDesc.Text = AccDesc.Text + " - " & Str
        LblCost.Value = Str
    End Sub

    ''' <summary>
    ''' Same as ShowDetail2, but fills lblDetailCode3.
    ''' </summary>
    Private Sub ShowDetail3(ByVal Str As String)
        AccDesc.Text = AccDesc.Text + " - " & Str
        lblDetailCode3.Value = Str
    End Sub

    ''' <summary>
    ''' Validates the account in column 1 of the current row, fills the descriptive labels and
    ''' recomputes the totals.
    ''' </summary>
    Private Sub ShowAstant()
        If HelpFlag Then Exit Sub

        If Not IsNumeric(fgList.TextMatrix(fgList.Row, 1)) Then
            fgList.TextMatrix(fgList.Row, 1) = ""
            Exit Sub
        End If

        If Not A_AstDsc_Open Then
            A_AstDsc = New DataView(JMPUB.SQLLib.UseX("A_AstDsc", "", Nothing, "", 0, 200, False, 3600))
            A_AstDsc_Open = True
        End If
        ' Queries A_AstDsc for the current row's account only, on every call, regardless of the
        ' flag.
        A_AstDsc = New DataView(JMPUB.SQLLib.UseX("A_AstDsc", " AstAccCode = " & fgList.TextMatrix(fgList.Row, 1), Nothing, "", 0, 200, False, 3600))

        ' An unknown account shows a message and clears the account (column 1) and its description
        ' (column 11).
        If A_AstDsc.Count = 0 Then
            JMPUB.Message.Msg(" حساب معين  معتبر نيست", vbOKOnly + vbInformation + vbSystemModal)
            fgList.TextMatrix(fgList.Row, 1) = ""
            fgList.TextMatrix(fgList.Row, 11) = ""
        Else
            ''//////////// 17/08/1398 $$$
            AccDesc.Text = A_AstDsc(0).Item("TotalAccDesc") + " - " + A_AstDsc(0).Item("AstAccDesc")
            ''//////////// 17/08/1398 $$$
            LblKol.Value = A_AstDsc(0).Item("TotalAccDesc")
            ' The lines below apply only when AccCondition2 is non-zero and column 3 of the row is
            ' filled.
            LblAst.Value = A_AstDsc(0).Item("AstAccDesc")
            ''//////////// 17/08/1398 $$$ Add Next Line
            If A_AstDsc(0).Item("AccCondition2") <> 0 Then
                ' Clears column 3, writes the unit text into 14 and rate 1 into 15, then copies
                ' the debit (column 7) into 13, or the credit (column 8) if the debit is 0.
                ' Example: debit 0 and credit 2500 put 2500 in column 13.
                If fgList.TextMatrix(fgList.Row, 3) <> "" Then
                    fgList.TextMatrix(fgList.Row, 3) = ""
                    fgList.TextMatrix(fgList.Row, 14) = "ريال"
                    fgList.TextMatrix(fgList.Row, 15) = 1
                    If fgList.ValueMatrix(fgList.Row, 7) <> 0 Then
                        fgList.TextMatrix(fgList.Row, 13) = fgList.ValueMatrix(fgList.Row, 7)
                    Else
                        fgList.TextMatrix(fgList.Row, 13) = fgList.ValueMatrix(fgList.Row, 8)
                    End If
                End If
            End If
            ''//////////// 17/08/1398 $$$
            calcSum()
        End If
    End Sub

    ''' <summary>
    ''' Scode and UCode are ByRef, so callers that pass variables get the defaults back: system 20
    ''' and the current user. Each failed lookup shows a message and stops, leaving the later text
    ''' boxes unchanged.
    ''' </summary>
    Private Sub UnitName(ByRef Scode As Short, ByRef UCode As Integer, ByVal DocOpCode As Integer)
        Dim RS As DataTable

        If Scode = 0 Then
            Scode = 20
        End If
        If UCode = 0 Then
            UCode = CShort(JMPUB.Pub1.MyUserCode)
        End If

        ' UCode is numeric, so the filter is plain concatenation.
        RS = JMPUB.SQLLib.UseX("Z_Users", " UserCode =" & UCode, Nothing, "", 0, 200, False, 3600)
        If RS.Rows.Count = 0 Then
            MsgBox("error open Z_Users")
            Exit Sub
        End If
        txtUserName.Text = RS.Rows(0).Item("UserName")

        RS = JMPUB.SQLLib.UseX("Z_Systems", "SysCode = " & Scode.ToString(), Nothing, "", 0, 200, False, 3600)
        If RS.Rows.Count = 0 Then
            MsgBox("error open Z_Systems")
            Exit Sub
        End If
        txtSysDesc.Text = RS.Rows(0).Item("SysDesc")

        ' A missing BaseDoc row clears the box. Example: OpCode 5 with a matching row gives "5 : "
        ' followed by its DocDesc.
        RS = JMPUB.SQLLib.UseX("BaseDoc", "OpCode = " & DocOpCode, Nothing, "", 0, 200, False, 3600)
        If RS.Rows.Count = 0 Then
            txtDocOpCode.Text = ""
        Else
            txtDocOpCode.Text = DocOpCode & " : " & RS.Rows(0).Item("DocDesc")
        End If

        RS.Dispose()
    End Sub

    ''' <summary>
    ''' Setting Rows to 1 and then 2 drops every data row, leaving a single blank row under the
    ''' header.
    ''' </summary>
    Sub initFGList()
        fgList.Rows = 1
        fgList.Rows = 2
        collock(3) = True
    End Sub

    Private Sub SetState(ByRef NState As JMPUB.Pub1.enmFormState)
        ' AllowState may replace the requested state. Because NState is ByRef, the caller sees the
        ' state actually applied, and None aborts with nothing changed.
        NState = JMPUB.Tools.AllowState(NState, OldUser, CShort(JMPUB.Pub1.MyUserCode), UserAcR, False)
        If NState = JMPUB.Pub1.enmFormState.None Then Exit Sub
        ' The status controls are hidden first. Only dataIntering and dsplyOnly show them again,
        ' and only while AlDocNo <= 0.
        cmbDocStatus.Visible = False
        lblDocStatus.Visible = False
        Select Case NState
            Case JMPUB.Pub1.enmFormState.Browsing
                TempDocNo.Enabled = True
                dtpLogin.Enabled = False
                DocDesc.ReadOnly = True
                fgList.Enabled = False
                initFGList()
                cmdSave.Enabled = False
                cmdNew.Enabled = False
                For i As Integer = 1 To fgList.Cols - 1
                    ColFlags(i) = True
                Next
                Toolbar1.Items("TLoad").Enabled = True
                Toolbar1.Items("PreSave").Enabled = False
                Toolbar1.Items("SaveAs").Enabled = False
                Toolbar1.Items("MultiSaveAs").Enabled = False
                Toolbar1.Items("Issu").Enabled = False
                Toolbar1.Items("MyIssu").Enabled = False
                Toolbar1.Items("Del").Enabled = False
                Toolbar1.Items("dsd").Enabled = False
            Case JMPUB.Pub1.enmFormState.Adding
                TempDocNo.Enabled = False
                dtpLogin.Enabled = True
                DocDesc.ReadOnly = False
                For i As Integer = 1 To fgList.Cols - 1
                    ColFlags(i) = True
                Next
                ' Appends a numbered row only when the last row already holds an account, so one
                ' open row stays at the bottom. Example: with 3 rows and an account in row 2, Rows
                ' becomes 4 and row 3 is numbered 3.
                If Val(fgList.TextMatrix(fgList.Rows - 1, 1)) <> 0 Then
                    fgList.Rows = fgList.Rows + 1
                    fgList.TextMatrix(fgList.Rows - 1, 0) = fgList.Rows - 1
                End If
                fgList.Enabled = True
                fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                cmdSave.Enabled = True
                cmdNew.Enabled = True
                Toolbar1.Items("TLoad").Enabled = True
                Toolbar1.Items("PreSave").Enabled = True
                Toolbar1.Items("SaveAs").Enabled = False
                Toolbar1.Items("MultiSaveAs").Enabled = False
                Toolbar1.Items("Issu").Enabled = False
                Toolbar1.Items("MyIssu").Enabled = False
                Toolbar1.Items("Del").Enabled = False
                Toolbar1.Items("dsd").Enabled = False
            Case JMPUB.Pub1.enmFormState.dataIntering
                TempDocNo.Enabled = False
                dtpLogin.Enabled = True
                DocDesc.ReadOnly = False
                fgList.Enabled = True
                fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                ' Unlike Adding, this always appends a row and then renumbers the whole grid.
                fgList.Rows = fgList.Rows + 1
                JMPUB.Tools.insertRowNumberOLE(fgList)
                cmdSave.Enabled = True
                cmdNew.Enabled = True
                For i As Integer = 1 To fgList.Cols - 1
                    ColFlags(i) = True
                Next
                Toolbar1.Items("TLoad").Enabled = False
                Toolbar1.Items("PreSave").Enabled = True
                Toolbar1.Items("SaveAs").Enabled = True
                Toolbar1.Items("MultiSaveAs").Enabled = True
                Toolbar1.Items("Issu").Enabled = True
                Toolbar1.Items("MyIssu").Enabled = True
                Toolbar1.Items("Del").Enabled = True
                Toolbar1.Items("dsd").Enabled = True
                If Val(AlDocNo.Text) <= 0 Then
                    cmbDocStatus.Visible = True
                    lblDocStatus.Visible = True
                End If
            Case JMPUB.Pub1.enmFormState.dsplyOnly
                TempDocNo.Enabled = False
                dtpLogin.Enabled = False
                DocDesc.ReadOnly = True
                fgList.Enabled = True
                fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
                cmdSave.Enabled = False
                cmdNew.Enabled = True
                JMPUB.Tools.insertRowNumberOLE(fgList)
                For i As Integer = 1 To fgList.Cols - 1
                    ColFlags(i) = True
                Next
                Toolbar1.Items("TLoad").Enabled = False
                Toolbar1.Items("PreSave").Enabled = True
                Toolbar1.Items("SaveAs").Enabled = True
                Toolbar1.Items("MultiSaveAs").Enabled = True
                Toolbar1.Items("Issu").Enabled = True
                Toolbar1.Items("MyIssu").Enabled = True
                Toolbar1.Items("Del").Enabled = False
                Toolbar1.Items("dsd").Enabled = False
                If Val(AlDocNo.Text) <= 0 Then
                    cmbDocStatus.Visible = True
                    lblDocStatus.Visible = True
                End If
            ' An unrecognized state shows an error and leaves Cstate as it was.
            Case Else
                MsgBox(" Error In SetState to " & Str(NState))
                Exit Sub
        End Select
        Cstate = NState
    End Sub

    ''' <summary>
    ''' Deletes the document's items first, then its header, both in OwnTrans. Returns True only
    ''' when the items delete does not report a negative count and the header delete affects at
    ''' least one row. A document with no items can still be deleted.
    ''' </summary>
    Private Function DeleteProc(Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean
        Err.Clear()

        DeleteProc = False
        ' Both deletes read the shared JMPUB.Pub1.cond, so they target the same year and temporary
        ' number.
        JMPUB.Pub1.cond = " FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And " & "TempDocNo = " & Val(TempDocNo.Text)
        If JMPUB.SQLLib.ExecuteX(" Delete From A_AccDocItems Where " & JMPUB.Pub1.cond, False, 200, False, True, 0, OwnTrans) < 0 Then
        Else
            If JMPUB.SQLLib.ExecuteX(" Delete From A_AccDocuments Where " & JMPUB.Pub1.cond, False, 200, False, True, 0, OwnTrans) <= 0 Then Exit Function

            DeleteProc = True

            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Resets the totals, the document numbers and the account labels. UnitName(0, 0, 0) refreshes
    ''' the user and system boxes to the current user and system 20.
    ''' </summary>
    Private Sub clrForm()
        SumCredPrice.Text = ""
        SumDebtPrice.Text = ""
        Remain.Text = ""
        DocDate = 0
        DocDesc.Text = ""
        Call UnitName(0, 0, 0)
        AlDocNo.Text = 0
        TotalDocNo.Text = 0
        Remain.Text = 0
        AccDesc.Text = ""
        LblKol.Value = ""
        LblAst.Value = ""
        LblDet.Value = ""
        LblCost.Value = ""
        lblDetailCode3.Value = ""
        DocModFlag = 1
        m_ArticleDesc = ""
    End Sub

    ''' <summary>
    ''' Sums debit (column 7) and credit (column 8) over every data row. Remain is debit minus
    ''' credit: debits of 1000 and credits of 400 give 600.
    ''' </summary>
    Sub calcSum()
        Dim i As Integer
        Dim SumDebit As Double
        Dim SumCredit As Double
        For i = 1 To fgList.Rows - 1
            SumDebit = SumDebit + fgList.ValueMatrix(i, 7)
            SumCredit = SumCredit + fgList.ValueMatrix(i, 8)
        Next
        SumCredPrice.Text = JMPUB.Tools.LPriceFormat(Str(SumCredit))
        SumDebtPrice.Text = JMPUB.Tools.LPriceFormat(Str(SumDebit))
        Remain.Text = JMPUB.Tools.LPriceFormat(Str(SumDebit - SumCredit))
    End Sub
End Class
End Namespace
