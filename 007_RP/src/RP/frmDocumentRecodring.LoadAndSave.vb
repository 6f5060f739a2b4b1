' Loads and saves a form for entering accounting documents. On load it sets the grid's column
' order, lock flags, hidden columns and cell editors, and it checks read access; without read
' access the form is flagged so that Activated closes it. The key handlers on the temporary
' document number choose which detail-code columns to show from the document's stored item rows,
' then call TempDocNo_Valid. save writes the header row inside the caller's transaction, retrying
' with a higher number for up to five seconds on one error code. It then records an auto-document
' id row, clears old item rows when editing, and saves the grid rows tagged with that id.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports RP.DevTools

Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Property"

    '===================================================

#Region "Hidden fields"

#End Region


#Region "Variable"

    Private Sub frmDocumentRecodring_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' colOrder maps each position to a column number, one above the index, except that entries
        ' 12 and 13 are swapped: colOrder(12) is 14 and colOrder(13) is 13.
        colOrder(0) = 1
        colOrder(1) = 2
        colOrder(2) = 3
        colOrder(3) = 4
        colOrder(4) = 5
        colOrder(5) = 6
        colOrder(6) = 7
        colOrder(7) = 8
        colOrder(8) = 9
        colOrder(9) = 10
        colOrder(10) = 11
        colOrder(11) = 12
        colOrder(12) = 14
        colOrder(13) = 13
        colOrder(14) = 15
        colOrder(15) = 16
        colOrder(16) = 17
        colOrder(17) = 18
        colOrder(18) = 19
        colOrder(19) = 20
        colOrder(20) = 21

        ' Every one of the 21 lock and show flags is reset first, so only columns 0 and 2 end up
        ' locked by the lines below.
        For i As Integer = 0 To 20
            collock(i) = False
            ColFlags(i) = True
        Next i
        collock(0) = True
        fgList.ColHidden(9) = True
        fgList.ColHidden(10) = True
        fgList.ColumnCollection(2).AllowEditing = False
        fgList.ColumnCollection(2).Width = 200
        fgList.ColumnCollection(6).Width = 400
        collock(2) = True
        fgList.ColHidden(11) = True
        fgList.ColHidden(12) = True
        fgList.ColHidden(15) = True
        fgList.ColHidden(16) = True
        fgList.ColHidden(17) = True
        fgList.ColHidden(4) = True
        fgList.ColHidden(5) = True
        fgList.ColHidden(18) = True
        fgList.ColHidden(19) = True
        fgList.ColHidden(20) = True
        fgList.ColHidden(21) = True
        fgList.ColHidden(22) = True
        FlagShow2 = False
        FlagShow3 = False
        eventFlag = False
        fgList.ExtendLastCol = True
        ' The search filter is cleared and then limited to documents of the current financial
        ' year, taken from objYear.
        Dsc_Srch.strMoveFilterRet = ""

        Dsc_Srch.strMoveFilterRet = " Select * from A_accDocuments where FinancYear = " & objYear.Financyear
        DocStatus = 0

        Dim objDs As DataTable

        CFP(Me)

        ExitForm = False
        ' Access is checked for this user at codes 20 and 4116. Without read rights, ExitForm is
        ' set and Load stops here, so none of the setup below runs, and Activated then closes the
        ' form.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), 20, 4116)
        If Not UserAcR.IsRead Then
            ExitForm = True
            Exit Sub
        End If

        ListAfterColEdit = False
        m_AstCode = ""
        m_DetailCode = ""

        WhenExit = False

        Cursor = System.Windows.Forms.Cursors.WaitCursor


        FinancYear.Text = objYear.Financyear

        Cstate = JMPUB.Pub1.enmFormState.Main

        TotAccLoad = False

        ' DocDate is kept as a number from DtoN, and save writes it both as that raw number and as
        ' the NtoD string.
        DocDate = DateConvert.DtoN(JMPUB.Pub1.curDate)
        DocModFlag = True
        A_AstDsc_Open = False
        A_DetailAccIdent_Open = False
        Cursor = Cursors.Default

        Remain.Text = 0
        m_ArticleDesc = ""

        Dsc_Srch.FirstLastRet = True

        SetState(Cstate)

        fgList.ColHidden(13) = True
        fgList.ColHidden(14) = True

        ' Column 1 uses the Astdropdown editor; DocDesc's Enter key later drops the user into this
        ' column.
        fgList.ColumnCollection(1).Editor = Astdropdown


        objDs = JMPUB.Pub1.ABranch.Copy
        ' Columns 3 and 4 get auto-complete editors, both keyed on the DetailCode field of their
        ' suggestion tables.
        Cmbcostcenter.AutoCompleteDataSource = CostCenterSuggestTable
        Cmbcostcenter.AutoCompleteValueMember = "DetailCode"
        fgList.ColumnCollection(3).Editor = Cmbcostcenter


        txtDetailCode1.AutoCompleteDataSource = DetailTextSuggestTable
        txtDetailCode1.AutoCompleteValueMember = "DetailCode"
        fgList.ColumnCollection(4).Editor = txtDetailCode1

        isTemp = False
        With fgList


            ' Manual drag and drop means the grid starts no drag or drop by itself.
            .DragMode = DragModeEnum.Manual
            .DropMode = DropModeEnum.Manual

        End With

    End Sub

    ''' <summary>
    ''' Closing is deferred to Activated because Load only sets ExitForm and returns early when
    ''' access is denied.
    ''' </summary>
    Private Sub frmDocumentRecodring_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If ExitForm Then

            Me.Close()
            Exit Sub

        End If

        If Not DocModFlag Then Exit Sub

    End Sub


    Private Sub SemiDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpLogin.Enter

        dtpLogin.SelectAll()

    End Sub

    Private Sub SemiDocDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpLogin.Leave
        SemiDocDate_Valid()
    End Sub

    Private Sub SemiDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles dtpLogin.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub DocDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DocDesc.Enter

        DocDesc.SelectAll()
    End Sub

    Private Sub DocDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DocDesc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter (key code 13) moves focus to the grid, enables it and places the cursor in column
        ' 1 instead of doing ordinary field navigation.
        If KeyCode = 13 Then
            fgList.Focus()

            fgList.Enabled = True


            fgList.Col = 1

        Else
            JMPUB.Tools.MoveHandle(KeyCode)
        End If
    End Sub



    Private Sub TempDocNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TempDocNo.Enter
        ' The ribbon hint announces F2, which KeyDown handles as key code 113.
        RearangeStatusRibbon("F2 : جستجوي شماره دائم")
        TempDocNo.SelectAll()


    End Sub

    Private Sub TempDocNo_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TempDocNo.DoubleClick
        Cursor = Cursors.WaitCursor
        TempDocNo_Valid()
        Cursor = Cursors.Default
    End Sub

    Private Sub TempDocNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TempDocNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim frm As frmsrchTmpAl
        Select Case KeyCode
            Case 13
                Cursor = Cursors.WaitCursor
                ' The column check is skipped when the box is blank or holds the literal marker
                ' text compared here; TempDocNo_Valid still runs below.
                If Trim(TempDocNo.Text) <> "جديد" And Trim(TempDocNo.Text) <> "" Then

                    ' Items of this document with DetailAccCode3 > 0 show both columns 4 and 5.
                    ' Failing that, items with DetailAccCode > 0 show column 4 only, and with
                    ' neither both columns are hidden.
                    RSDetailAccCode3 = New DataView(UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & Val(TempDocNo.Text) & " and DetailAccCode3 > 0", ""))
                    If RSDetailAccCode3.Count > 0 Then
                        fgList.ColumnCollection(4).Visible = True
                        fgList.ColumnCollection(5).Visible = True
                    Else
                        RSDetailAccCode = New DataView(UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & Val(TempDocNo.Text) & " and DetailAccCode > 0", ""))
                        If Not (RSDetailAccCode.Count = 0) Then
                            fgList.ColumnCollection(4).Visible = True
                            fgList.ColumnCollection(5).Visible = False
                        Else
                            fgList.ColumnCollection(4).Visible = False
                            fgList.ColumnCollection(5).Visible = False

                        End If
                    End If
                End If
                ' Both views are form-level fields and are disposed here whether or not this
                ' keypress filled them.
                If Not (RSDetailAccCode3 Is Nothing) Then RSDetailAccCode3.Dispose()
                If Not (RSDetailAccCode Is Nothing) Then RSDetailAccCode.Dispose()
                ' Validation runs only after the column visibility is decided, and focus then
                ' moves to the date picker when it is enabled.
                TempDocNo_Valid()
                Cursor = Cursors.Default

                If dtpLogin.Enabled Then dtpLogin.Focus()
            ' F2 opens frmsrchTmpAl without waiting, with this form as pf. The search is fixed to
            ' the opAl option, and opTmp is unchecked and disabled.
            Case 113
                frm = New frmsrchTmpAl
                frm.pf = Me
                frm.opAl.Checked = True
                frm.opTmp.Checked = False
                frm.opTmp.Enabled = False
                frm.Show()
            Case Else
                MoveHandleKey(KeyCode)
        End Select
    End Sub
    Public Sub ArticleHelp(ByRef OutDesc As TextBox)

        Dim ArticleDs As DataView

        ' If A_ArticleIdent has no rows, a message is shown and OutDesc is left unchanged.
        ArticleDs = New DataView(UseX("A_ArticleIdent", ""))
        If ArticleDs.Count = 0 Then
            JMPUB.Message.Msg("آرتيكل ثابتي  معرفي  نشده است", MsgBoxStyle.Information + MsgBoxStyle.SystemModal)
            Exit Sub
        End If

        ' The shared Rec_Pay.fvpArticleDesc is cleared before the modal dialog opens, so a value
        ' left from an earlier call cannot be copied. Only a non-empty result overwrites
        ' OutDesc.Text.
        Rec_Pay.fvpArticleDesc = ""
        Dim frm As New frmArticleHelp
        frm.ShowDialog()
        frm.Dispose()

        If Not Rec_Pay.fvpArticleDesc = "" Then OutDesc.Text = Rec_Pay.fvpArticleDesc

    End Sub


#End Region

#End Region


#Region "Funkitions"


#Region "End funkition"


    ''' <summary>
    ''' Returns True only when the header, the auto-document id row, the deletion of old items in
    ''' edit mode and the grid save all succeed. The caller supplies and owns Trans. Errors jump to
    ''' Err_Handler, which shows the message and returns False.
    ''' </summary>
    Private Function save(ByVal Trans As IDbTransaction) As Boolean

        Dim FeildName As String
        Dim Strsql As String
        Dim RSId As DataView
        Dim HeaderRows As Long
        Err.Clear()
        On Error GoTo Err_Handler
        A_AccDocuments = New DataView(UseX("A_AccDocuments", "FinancYear = " & NumericText(FinancYear.Text) & " AND TempDocNo = " & NumericText(TempDocNo.Text), Trans))

        save = False
        Dim SaveDocBolDoc As Boolean = False
        ' Timer counts seconds, so the loop ends on success or once five seconds have passed since
        ' entry.
        Dim TimerCounter As Double = DateAndTime.Timer

        Do Until SaveDocBolDoc Or DateAndTime.Timer - TimerCounter >= 5
            With A_AccDocuments
                ' Add state inserts a new header and any other state updates the existing one.
                ' AlDocNo and TotalDocNo are written as 0 and SystemCode as 20. OKUserCode gets
                ' the current user only when cmbDocStatus has index 2, otherwise NULL.
                If Cstate = Pub1.enmFormState.Add Then
                    FeildName = "Insert Into A_AccDocuments ( FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AlDocNo,TotalDocNo,AutoFlag,SystemCode,UserCode,OKUserCode) "
                    FeildName &= " Values ('" & NumericText(FinancYear.Text) & "'," & NumericText(TempDocNo.Text) & ",'" & Replace(DocDesc.Text, "'", "''") & "',"
                    FeildName &= CStr(DocDate) & ",'" & DateConvert.NtoD(DocDate) & "',0"
                    FeildName &= ",0," & AutoFlag & "," & 20 & ""
                    FeildName &= "," & Trim(MyUserCode) & "," & IIf(cmbDocStatus.SelectedIndex = 2, Trim(MyUserCode), "NULL") & ")"
                Else
                    FeildName = "UPDATE A_AccDocuments SET "

                    FeildName &= "DocDesc = '" & Replace(DocDesc.Text, "'", "''") & "',"
                    FeildName &= "DocDate = " & DocDate & ",strDocDate = '" & DateConvert.NtoD(DocDate) & "',"

                    FeildName &= "AlDocNo = 0,TotalDocNo = 0,"

                    FeildName &= "AutoFlag = " & AutoFlag & ",SystemCode = " & 20 & ","

                    FeildName &= "UserCode = " & Trim(MyUserCode) & ",OKUserCode = " & IIf(cmbDocStatus.SelectedIndex = 2, Trim(MyUserCode), "NULL")

                    FeildName &= " WHERE FinancYear = '" & NumericText(FinancYear.Text) & "' AND TempDocNo = " & NumericText(TempDocNo.Text) & ""

                End If
                ' Resume Next keeps a failing ExecuteX from jumping away, so Err can be checked
                ' below. HeaderRows is reset so that a call that succeeds but affects no rows
                ' still counts as a failure.
                On Error Resume Next
                HeaderRows = 0
                HeaderRows = ExecuteX(FeildName, , , False, , , Trans)
                If Err.Number = 0 And HeaderRows <= 0 Then GoTo Err_Handler
            End With

            If Err.Number = 0 Then
                SaveDocBolDoc = True
                ' After the header succeeds, a row with operation code 1000 goes into
                ' A_AccAutoDocId. The highest idAutoDoc for this year and number is then read back
                ' into IdAutoDoc_, or 0 if none is found.
                FeildName = "Insert Into A_AccAutoDocId ( DocDate, UserCode, DocOpCode, SysCode, FinancYear, TempDocNo) "
                FeildName &= " Values (" & DocDate & "," & MyUserCode & "," & 1000 & "," & _
                    objConnect.SystemCode & ",'" & NumericText(FinancYear.Text) & "'," & NumericText(TempDocNo.Text) & ")"
                If ExecuteX(FeildName, , , False, , 1, Trans) <= 0 Then GoTo Err_Handler
                Strsql = "SELECT idAutoDoc" _
               & " FROM    A_AccAutoDocId" _
               & " WHERE  FinancYear = '" & NumericText(FinancYear.Text) & "' AND TempDocNo = " & NumericText(TempDocNo.Text) & "" _
               & " ORDER BY idAutoDoc DESC"
                RSId = New DataView(SelectX(Strsql, Trans, "", True, 0, 200, False, False, 3600))
                If RSId.Count > 0 Then
                    IdAutoDoc_ = CDbl(RSId.Item(0).Item("idAutoDoc"))
                Else
                    IdAutoDoc_ = 0
                End If
                RSId.Dispose()
            Else
                ' On this error code the number is raised by one (57 becomes 58), a wait message
                ' appears in the main form's status bar, and Err is cleared so the loop retries.
                ' Any other error aborts.
                If (Err.Number = -2147217873) Then

                    TempDocNo.Text = CDbl(TempDocNo.Text) + 1

                    Dim frmMainObj As frmMain = CType(Application.OpenForms.Item("frmMain"), frmMain)
                    frmMainObj.SetsbMain("...چند ثانيه صبر كنيد")
                    Err.Clear()

                Else
                    GoTo Err_Handler
                End If
            End If
        Loop
        ' Restores jumping to the handler, since the loop left Resume Next in effect.
        On Error GoTo Err_Handler

        ' When five seconds pass without success, save returns False without any message.
        If Not SaveDocBolDoc Then Exit Function

        ' In edit mode all existing item rows of the document are deleted so the grid can write
        ' them again. If the delete affects no rows, save returns False.
        If Cstate = Pub1.enmFormState.Edit Then
            JMPUB.Pub1.cond = " FinancYear = '" & NumericText(FinancYear.Text) & "' And TempDocNo = " & NumericText(TempDocNo.Text)
            Strsql = " Delete From A_AccDocItems Where " & JMPUB.Pub1.cond


            If ExecuteX(Strsql, , , , , , Trans) <= 0 Then Exit Function

        End If


        Dim CountRow As Integer = 0

        ' Each saved grid row gets these three key fields. For year 5, number 57 and id 310,
        ' RecValue is "5 , 57 , 310".
        Dim KeyValue As String = "FinancYear,TempDocNo,idAutoDoc"

        Dim RecValue As String = NumericText(FinancYear.Text) & " , " & NumericText(TempDocNo.Text) & " , " & IdAutoDoc_

        Strsql = "A_AccDocItems"

        ' The listed field names and the transaction go to SaveFG; a False return makes save
        ' return False.
        If Not JMPUB.SQLLib.SaveFG(Strsql, fgList, KeyValue, RecValue,
                                   "AstAccCode", "DetailAccCode", _
                                    "ArticleDesc", "DebtPrice", "CredPrice", _
                                   "Amount", "DetailAccCode2", "DetailAccCode3", "", "", "",
                                   "", "", "", "",
                                    1, "", "", "",
                                   True, False, "", "", 0, "", "", "", "", "", "", Trans) Then Exit Function
        ' An error still pending in Err after the grid save also counts as failure.
        If Err.Number > 0 Then Exit Function

        save = True
        Exit Function
' Reached from the explicit GoTo lines and from errors while the handler is active; save keeps its
' False value.
Err_Handler:

        MsgBox(Err.Description)

    End Function

    ''' <summary>
    ''' Trims the text, converts it with CDec and formats it with the invariant culture, so any
    ''' decimal point in the SQL is a dot. " 57 " becomes "57". Text that is not numeric throws,
    ''' which save's error handler catches.
    ''' </summary>
    Private Function NumericText(ByVal Value As String) As String
        Return CDec(Trim(Value)).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

#End Region

End Class

End Namespace
