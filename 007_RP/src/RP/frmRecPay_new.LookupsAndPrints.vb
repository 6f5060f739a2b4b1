' Event handlers and helpers for a receive/pay entry form: lookup controls that keep code and
' description fields in step, a nested search dialog, layout shifting, grid import and report or
' cheque printing. NestedBaseSearchCustom sets up a search dialog, shows it modally and then reads
' the results from the fields fvpBaseNo, fvpBaseYear and fvpInvCode. The RPDsc handlers copy the
' chosen ID into txtRPID and pass it through RPTypeChange. CmdLoadExcel_Click fills fgList through
' an import form and then totals its rows. The print handlers build a report query or collect
' cheque fields for FrmCheqPrint.
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports C1.Win.C1Input
Imports System.Resources
Imports System.Data.SqlClient
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Turns off the active filter, clears both filter strings and Tag, and rebuilds the caption
    ''' from the device type.
    ''' </summary>
    Private Sub CmdRmvFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRmvFilter.Click


        activefilter = False

        strMoveFilterRet = ""
        condRet = ""
        ' An RPCode of 1 in the first row of rsCurDevice picks the first prefix; any other value
        ' picks the second. DeviceType's text follows the prefix.
        Me.Text = IIf(rsCurDevice.Rows(0)("RPCode") = 1, "دريافت ", "پرداخت ") & DeviceType.Text

        Me.Tag = Nothing

    End Sub

    ''' <summary>
    ''' Shows the search dialog modally. The result comes back through the fields read after
    ''' ShowDialog, not through a return value.
    ''' </summary>
    Private Sub NestedBaseSearchCustom(ByRef pSrch_Type As JMPUB.Pub1.enuSRCH_Type, ByRef pBaseType As Short, ByRef pBaseDesc As String, Optional ByRef pOutYear As System.Windows.Forms.TextBox = Nothing, Optional ByRef pOutList As Object = Nothing, Optional ByRef pDetailCode1 As Integer = -1, Optional ByRef pDetailCode2 As Integer = -1, Optional ByVal pInvCode As System.Windows.Forms.TextBox = Nothing, Optional ByRef pGoodCodeLock As Boolean = False, Optional ByRef pParent As Short = 1, Optional ByRef pLockPassedDetails As Boolean = False, Optional ByRef pAllowDifferentDet1 As Boolean = True, Optional ByRef pAllowDifferentDet2 As Boolean = True)
        Dim f As frmCustomBaseSearchNested
        ' Clears the inventory result first, so a code from an earlier search is not written into
        ' pInvCode.
        fvpInvCode = 0
        f = New frmCustomBaseSearchNested()
        With f
            .allowDifferentDet1 = pAllowDifferentDet1
            .allowDifferentDet2 = pAllowDifferentDet2
            .Srch_Type = pSrch_Type
            .BaseType = pBaseType
            .ParentForm_Renamed = pParent
            .Text = "جستجو روي " & pBaseDesc
            ' The inventory list loads only when an inventory textbox is passed. If that box has
            ' text, its code is preselected and both the combo and its check box are locked.
            If (pInvCode Is Nothing) = False Then
                .dcmInvCode.DataSource = SQLLib.UseX("Inventory", "", Nothing, "", 0, 200, False, 3600)
                If pInvCode.Text <> "" Then
                    .dcmInvCode.SelectedValue = CInt(pInvCode.Text)
                    .dcmInvCode.Enabled = False
                    .chkInvCode.CheckState = CheckState.Checked
                    .chkInvCode.Enabled = False
                End If
            End If
            .OutList = pOutList
            ' A value of -1 (the default) means nothing was passed. A passed 0 is shown but never
            ' locked, even when pLockPassedDetails is set.
            If pDetailCode1 > -1 Then
                .DetailCode1.Text = CStr(pDetailCode1)
                If pLockPassedDetails And pDetailCode1 <> 0 Then
                    .DetailCode1.ReadOnly = True
                End If
            End If
            If pDetailCode2 > -1 Then
                .DetailCode2.Text = CStr(pDetailCode2)
                If pLockPassedDetails And pDetailCode2 <> 0 Then
                    .DetailCode2.ReadOnly = True
                End If
            End If
            ' pGoodCodeLock decides which one of the two Command1 buttons is visible. False shows
            ' item 1, true shows item 0.
            If pGoodCodeLock = False Then
                .Command1.Item(1).Visible = True
                .Command1.Item(0).Visible = False
            Else
                .Command1.Item(1).Visible = False
                .Command1.Item(0).Visible = True
            End If
            .ShowDialog()
        End With
        f.Dispose()
        f = Nothing
        ' A nonzero fvpBaseNo means a base was picked, and its year and number go into pOutYear
        ' and pOutList, so callers expecting a pick must pass both. Either way, a nonzero
        ' fvpInvCode is copied into pInvCode.
        If fvpBaseNo <> 0 Then
            pOutYear.Text = fvpBaseYear
            pOutList.Text = fvpBaseNo
            If fvpInvCode <> 0 Then
                pInvCode.Text = fvpInvCode
            End If
        Else
            If fvpInvCode <> 0 Then
                pInvCode.Text = fvpInvCode
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the drop-down tree form to the RPDesc account level before it lists its items.
    ''' </summary>
    Private Sub RPDsc_DropDownOpened(ByVal sender As Object, ByVal e As EventArgs) Handles RPDsc.DropDownOpened
        Dim f As frmAccTreeview
        f = RPDsc.DropDownForm
        f._Type = JMPUB.Pub1.EnmAccLevel.RPDesc
    End Sub

    Private Sub RPDsc_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles RPDsc.Formatting
        Dim searchIndex As Integer
        ' Errors from the lookup are ignored, so an unmatched value leaves e.Text unchanged.
        ' Otherwise the RPID is found, the source moves to that row and its RPDsc text is shown.
        On Error Resume Next
        searchIndex = adcRPTypeSource.Find("RPID", e.Value)
        adcRPTypeSource.Position = searchIndex
        e.Text = adcRPTypeSource.Current("RPDsc")
    End Sub

    Private Sub RPDsc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RPDsc.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                RPDsc.OpenDropDown()
        End Select

    End Sub

    ''' <summary>
    ''' Runs only when RPDescLostTest is set and text is present. The ID is saved before
    ''' RPTypeChange and written back after, so the field keeps the chosen ID.
    ''' </summary>
    Private Sub RPDsc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPDsc.Leave
        Dim rpIdtemp As Integer
        If RPDescLostTest And RPDsc.Text <> "" Then
            rpIdtemp = RPDsc.Value
            Call RPTypeChange(rpIdtemp)
            RPDsc.Value = rpIdtemp
        End If
    End Sub


    ''' <summary>
    ''' Mirrors the selected ID into txtRPID. NullCheck turns a null value into 0 before
    ''' RPTypeChange runs, and the ID is then restored.
    ''' </summary>
    Private Sub RPDsc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPDsc.TextChanged
        Dim RPDscTMP As Integer

        If RPDsc.Text <> "" Then
            txtRPID.Text = RPDsc.Value.ToString()

            RPDscTMP = NullCheck(RPDsc.Value, 0)
            Call RPTypeChange((RPDscTMP))
            RPDsc.Value = RPDscTMP

        Else
            txtRPID.Text = ""
        End If


    End Sub

    Private Sub DetailDesc2_Enter(sender As Object, e As EventArgs) Handles DetailDesc2.Enter
        DetailDesc2.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Copies the chosen key into DetailCode2, or clears it when nothing is selected.
    ''' </summary>
    Private Sub DetailDesc2_Leave(sender As Object, e As EventArgs) Handles DetailDesc2.Leave
        If DetailDesc2.SelectedValue Is Nothing Then
            DetailCode2.Text = ""
        Else
            DetailCode2.Text = DetailDesc2.SelectedValue.ToString
        End If

    End Sub

    Private Sub BankName_Enter(sender As Object, e As EventArgs) Handles BankName.Enter
        BankName.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Enter in Branch moves focus on to txtRPID.
    ''' </summary>
    Private Sub Branch_KeyDown(sender As Object, e As KeyEventArgs) Handles Branch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRPID.Focus()
        End If
    End Sub

    Private Sub StrCheqDate_Leave(sender As Object, e As EventArgs) Handles StrCheqDate.Leave
        ' Setting Rows to 1 drops every data row and keeps only the header. Setting it to 2 then
        ' adds one blank row, which becomes the current row.
        fgList.Rows = 1
        fgList.Rows = 2

        fgList.Row = 1
        CreditDays.Text = ""
    End Sub

    ''' <summary>
    ''' Shifts the visible children of the frame named frameName upward when their top, in twips, is
    ''' below limit. For example, a top of 1500 twips with limit 1000 and displacement 300 moves to
    ''' 1200. Errors are ignored.
    ''' </summary>
    Private Sub moveControls(ByRef frameName As String, ByRef limit As Short, ByRef displacement As Short)
        On Error Resume Next
        Dim control As Control
        For Each control In Me.Controls
            If (control.Name = frameName) Then
                For Each controlChild As Control In control.Controls
                    If (VB6.PixelsToTwipsY(controlChild.Top) > limit And controlChild.Visible = True) Then
                        controlChild.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(controlChild.Top) - displacement)
                        If controlChild.Name = "StrCheqDate" Then
                            Msg("Find", MsgBoxStyle.OkOnly)
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves children down by displacement twips when Val of their Tag is above ExeptTag. A Tag
    ''' that Val reads as 0 moves only if ExeptTag is negative. Visibility is not checked here.
    ''' </summary>
    Private Sub moveControlsDown(ByRef frameName As String, ByRef limit As Short, ByRef displacement As Short, ByRef ExeptTag As Short)

        Dim control As Control
        For Each control In Me.Controls
            If (control.Name = frameName) Then
                For Each controlChild As Control In control.Controls
                    If Val(controlChild.Tag) > ExeptTag Then
                        controlChild.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(controlChild.Top) + displacement)
                        If controlChild.Name = "StrCheqDate" Then
                            Msg("Find", MsgBoxStyle.OkOnly)
                        End If
                    End If
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Depth-first walk that adds each control whose exact type is ctrlType; subclasses do not
    ''' match. It returns the same list it was given, and a Nothing parent returns the list
    ''' unchanged.
    ''' </summary>
    Public Shared Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        If parent Is Nothing Then Return list

        If parent.[GetType]() Is ctrlType Then list.Add(parent)

        For Each Child As Control In parent.Controls
            FindControlRecursive(list, Child, ctrlType)
        Next

        Return list
    End Function
    ''' <summary>
    ''' Passes this form and the trimmed DetailCode1 text to frmCompany.Outcall. The wait cursor is
    ''' reset after the call returns.
    ''' </summary>
    Private Sub CmdPrev_Click()
        Cursor = Cursors.WaitCursor

        Dim DetailCodeTemp As String
        Dim f As frmCompany
        f = New frmCompany
        DetailCodeTemp = DetailCode1.Text.Trim

        f.Outcall(Me, DetailCodeTemp)

        Cursor = Cursors.Default
    End Sub

    Private Sub CmbCheqGrp_DropDownOpened(sender As Object, e As EventArgs) Handles CmbCheqGrp.DropDownOpened

    End Sub

    Private Sub CmbCheqGrp_Formatting(sender As Object, e As C1.Win.C1Input.FormatEventArgs) Handles CmbCheqGrp.Formatting
        ' The value packs three parts separated by ●: cheque number, detail code and detail
        ' description. For example, "123●45●Name" sets CheqNo to 123, DetailCode2 to 45 and
        ' DetailDesc2 to Name.
        If e.Value <> "" Then
            e.Text = e.Value

            CheqNo.Text = (e.Value).ToString.Split("●"c)(0)
            DetailCode2.Text = (e.Value).ToString.Split("●"c)(1)

            DetailDesc2.Text = (e.Value).ToString.Split("●"c)(2)

        Else
            CheqNo.Text = ""
        End If

    End Sub

    Private Sub CmbCheqGrp_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbCheqGrp.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ' F2 opens the list only while the combo is empty.
                If CmbCheqGrp.Text = "" Then
                    CmbCheqGrp.OpenDropDown()
                End If


        End Select
    End Sub

    Private Sub CmbCheqGrp_ModalButtonClick(sender As Object, e As EventArgs) Handles CmbCheqGrp.ModalButtonClick
        CmbCheqGrp.OpenDropDown()

    End Sub

    Private Sub BranchItem_Enter(sender As Object, e As EventArgs) Handles BranchItem.Enter
        BranchItem.SelectAll()

    End Sub

    Private Sub chkLBLBranchItem_CheckedChanged(sender As Object, e As EventArgs) Handles chkLBLBranchItem.CheckedChanged
        ' The branch item box and its label are enabled only while the check box is checked.
        BranchItem.Enabled = IIf(chkLBLBranchItem.CheckState = CheckState.Checked, True, False)
        LBLBranchItem.Enabled = IIf(chkLBLBranchItem.CheckState = CheckState.Checked, True, False)
    End Sub
    Private Sub BranchItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BranchItem.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        ' 113 is the value of Keys.F2. The search writes into BranchItem, and focus goes back to
        ' it.
        If KeyCode = 113 Then
            ' Search Custom
            DscSrch(enmSearchCode.DscSrchBranchItem1, BranchItem, BranchItem, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            BranchItem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs on TextChanged. A blank code or "0" clears the description; any other code is passed
    ''' with the description box's text to RetDetailAcc.
    ''' </summary>
    Private Sub BranchItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BranchItem.TextChanged
        If Trim(BranchItem.Text) = "" Or Trim(BranchItem.Text) = "0" Then
            BranchItemDesc.Text = ""
            Exit Sub
        End If

        RetDetailAcc(BranchItem.Text, BranchItemDesc.Text)
    End Sub
    Private Sub TlbChapDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbChapDoc.Click
        On Error GoTo ErrHand
        ' Starts initialization of rsConfig when it reports itself as not initialized.
        If pub1.rsConfig.IsInitialized = False Then

            pub1.rsConfig.BeginInit()
        End If
        Cursor = Cursors.WaitCursor
        ' Without a temporary document number there is nothing to print, so the handler restores
        ' the cursor and returns.
        If TempDocNo.Text = "" Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        DocReport.ReportFileName = objConnect.RepPath & "\..\indiv\Pub\AutoDocChap.rpt"
        DocReport.Connect = pub1.objConnect.RepCon
        ' Single quotes in the year are doubled. TempDocNo goes through Val and CLng, so
        ' non-numeric text becomes 0.
        DocReport.SQLQuery = "SELECT * FROM A_AccDocChap WHERE FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And TempDocNo = " & CLng(Val(TempDocNo.Text))
        DocReport.Formulas(0) = "totalpage=" & Str(Report1.ReportLatestPage)
        DocReport.Formulas(10) = "UserName ='" & pub1.MyUserName & "'"
        DocReport.WindowShowPrintSetupBtn = True
        ' Setting Action to 1 runs the report with the path, connection, query and formulas set
        ' above.
        DocReport.Action = 1
        Cursor = Cursors.Default
        Exit Sub
ErrHand:
        Cursor = Cursors.Default
        Dim ErrNo As Integer
        ' The error is checked as an ADO error first, then as a VB error. Only if neither check
        ' handles it is a generic message pushed.
        If Not SQLLib.CheckAdoErr(Err, ErrNo, False) Then
            If Not SQLLib.CheckVBErr(ErrNo) Then
                SQLLib.PushErr("CmdSave: Unknown Error! " & Err.Description, ErrNo)
            End If
        End If

    End Sub

    Private Sub CmdAquire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAquire.Click
        Dim frm As frmScanMain = New frmScanMain()

        ' The scan form gets the current idRP and opens modeless, owned by this form.
        frm._idRP = idRP
        frm.Show(Me)
    End Sub

    Private Sub CmdLoadExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLoadExcel.Click
        Dim frmI As FrmImportRecPayItems
        frmI = New FrmImportRecPayItems()
        Dim strsql As String = ""

        ' Query template with placeholders {0}, {1} and {2} for the year, the temporary document
        ' number and AstAccCode. RecOrPay limits the rows to RecPayType entries with the matching
        ' RPCode.
        strsql = "SELECT A.FinancYear AS BaseYear ," & "RPID,AI.AstAccCode AS AstCode,MaliatAstCode, BaseType,BaseTypeNo,0 AS BaseNo,AI.DetailAccCode AS DetailCode1,Amount AS RowPrice,0 AS RowTax,ArticleDesc AS RowDesc,0 AS Creditdays," & "D1.DetailAccDesc,RPDsc,'' AS BaseTypeDsc,AST.AccCondition,DetailAccCode3 As BranchItem" & "  FROM " & "dbo.A_AccDocuments A INNER JOIN dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo INNER JOIN dbo.RecPayType RPT ON AI.AstAccCode = RPT.AstCode LEFT OUTER JOIN dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode LEFT OUTER JOIN dbo.A_AstAccIdent ASTTAX ON RPT.MaliatAstCode=ASTTAX.AstAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON D1.DetailAccCode= AI.DetailAccCode  " & " WHERE RPT.RPCode = " & RecOrPay & " AND   A.FinancYear = {0} AND A.TempDocNo = {1} AND AI.AstAccCode = {2} "

        frmI.OutCall(Me, fgList, 1, strsql)

        ' Raises the grid's row and column change logic by hand for the current cell, since the
        ' import does not go through user navigation.
        fgList_AfterRowColChange(Me.fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(-1, -1), fgList.GetCellRange(fgList.Row, fgList.Col)))
        Me.txtTotal.Text = "0"
        Me.txtdiffTotalcreditdays.Text = "0"
        ' Sums column 5 into txtTotal and column 5 times column 7 into txtdiffTotalcreditdays,
        ' skipping rows whose column 5 is not positive. For example, rows (1000, 10) and (500, 4)
        ' give 1500 and 12000.
        For i As Integer = 1 To Me.fgList.Rows - 1
            If Val(Me.fgList.ValueMatrix(i, 5)) > 0 Then
                Me.txtTotal.Text = PriceFormat(Val(Me.txtTotal.Text) + Me.fgList.ValueMatrix(i, 5))
                Me.txtdiffTotalcreditdays.Text = Val(Me.txtdiffTotalcreditdays.Text) + Me.fgList.ValueMatrix(i, 5) * Me.fgList.ValueMatrix(i, 7)

            End If

        Next

    End Sub

    Private Sub CmbRPPerson_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRPPerson.SelectedIndexChanged
        ' Copies the selected value into RPPerson when either the selected text or the value is
        ' present.
        If CmbRPPerson.SelectedText.Trim <> "" Or CmbRPPerson.SelectedValue IsNot Nothing Then
            RPPerson.Text = CmbRPPerson.SelectedValue
        End If
    End Sub


    Public Sub ChangeDev()
        If rsCurDevice.Rows(0)("IsChange") = True Then
        End If
    End Sub

    Private Sub TlbChapCheq_Click(sender As Object, e As EventArgs) Handles TlbChapCheq.Click
        Dim Spec15 As String
        ' The company code comes from Val of DetailCode1, so blank text queries code 0.
        Dim dtDetail As DataTable = SQLLib.SelectX("select Spec15  from CompanyPersonIdent C  where CompanyCode =" & CLng(Val(DetailCode1.Text)), Nothing, "", True, 0, 200, False, False, 3600)
        Spec15 = ""
        ' Spec15 stays empty when no row is found or the stored value is null or blank.
        If dtDetail.Rows.Count > 0 Then
            If NullCheck(dtDetail.Rows(0)("Spec15"), "").trim <> "" Then

                Spec15 = dtDetail.Rows(0)("Spec15")
            End If
        End If
        Dim frm As FrmCheqPrint = New FrmCheqPrint()
        ' Sends the cheque date, amount, payee description, note, cheque number, account and
        ' Spec15 to the cheque print form.
        frm.OutCall(Me, StrCheqDate.Text, ntxtPrice.Text, DetailDesc1.Text, Description.Text, CheqNo.Text, Account.Text, Spec15)

    End Sub
End Class
End Namespace
