' Backs an accounting-document form: it opens a document chosen by financial year and number,
' checks the account codes typed into grid rows against lookup tables, switches which controls are
' usable for each form state, clears or deletes the document, and totals the debit and credit
' columns. A document reaches the form through viewerCall, then outcall, which fills FinancYear
' and TempDocNo and hands off to TempDocNo_Valid. In the grid fgList, column 1 holds the detail
' account code, column 2 the astant account code, columns 4 and 5 the debit and credit amounts,
' and column 9 the account description. ShowAstant ends by calling calcSum, so the totals follow
' each account edit.
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB.Tools
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports C1.Win.C1FlexGrid

Partial Friend Class frmAccDocuments
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents txtWaitMsg As System.Windows.Forms.TextBox
    Public WithEvents crsDocAnalyz As AxCrystal.AxCrystalReport
    Public WithEvents txtTemp As System.Windows.Forms.TextBox
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Credit total minus debit total, written by calcSum.
    ''' </summary>
    Public WithEvents Remain As System.Windows.Forms.TextBox
    Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents AccDesc As System.Windows.Forms.Label

    ''' <summary>
    ''' Scans the column names of the first row of RS for FinancYear and TempDocNo and opens the
    ''' document only if both were found; -1 and the empty string mark a field that was not present.
    ''' </summary>
    Public Sub viewerCall(ByRef RS As DataView)
        Dim i As Short
        Dim RecFinancyear As String
        Dim RecDocNo As Short

        RecFinancyear = ""
        RecDocNo = -1

        ' Any error here, such as RS having no rows or a TempDocNo above the Short range of 32767,
        ' jumps to L1 and the method ends without doing anything.
        On Error GoTo L1
        For i = 0 To RS.Table.Columns.Count - 1
            Select Case RS.Table.Columns(i).ColumnName
                Case "FinancYear"
                    RecFinancyear = CStr(RS(0)(i))
                Case "TempDocNo"
                    RecDocNo = CShort(RS(0)(i))
            End Select
        Next


        If RecFinancyear <> "" And RecDocNo <> -1 Then
            Dim FinancYearMsg, MsgDialog As String
            Dim MsgStyle As MsgBoxStyle
            ' The years are compared as numbers, so "1402" and " 1402" match; a record from
            ' another year shows a message and is not opened.
            If Val(RecFinancyear) <> Val(objYear.Financyear) Then
                FinancYearMsg = "ركورد انتخاب شده مربوط به سال جاري نمي باشد."
                MsgDialog = FinancYearMsg
                MsgStyle = vbOKOnly
                Call Msg(MsgDialog, MsgStyle)
                Exit Sub
            End If

            ' DocType 1 tells outcall that RecDocNo is already a TempDocNo, so no lookup is
            ' needed.
            outcall(RecFinancyear, RecDocNo, 1)
        End If
L1:
    End Sub

    ''' <summary>
    ''' DocType 0 means pDocNo is an AlDocNo, which is turned into its TempDocNo by reading
    ''' A_AccDocuments; any other value uses pDocNo as the TempDocNo directly.
    ''' </summary>
    Public Sub outcall(ByRef pFinancYear As String, ByRef pDocNo As Short, ByRef DocType As Short)
        Dim tmpA_AccDocuments As DataView
        If DocType = 0 Then

            tmpA_AccDocuments = New DataView(UseX("A_AccDocuments", " FinancYear = " & Val(pFinancYear) & " AND  AlDocNo = " & pDocNo, Nothing, "", 0, 200, False, 3600))
            ' When no document has that AlDocNo, the form closes instead of showing an empty
            ' document.
            If tmpA_AccDocuments.Count = 0 Then
                Call Msg("Error In Find AlDocNo " & pDocNo, vbOKOnly)
                Me.Close()

                Exit Sub
            End If

            TempDocNo.Text = tmpA_AccDocuments(0)("TempDocNo")
            tmpA_AccDocuments.Dispose()
        Else
            TempDocNo.Text = pDocNo
        End If
        ' Both FinancYear and TempDocNo must be set before TempDocNo_Valid runs, because it reads
        ' the pair from these boxes.
        FinancYear.Text = pFinancYear
        TempDocNo_Valid()
    End Sub

    ''' <summary>
    ''' Checks the detail code in column 1 of the current row, writes its description into column 9
    ''' and appends it to AccDesc, which ShowAstant has already filled.
    ''' </summary>
    Private Sub ShowDetail()
        Dim msgText As String

        If HelpFlag Then
            Exit Sub
        End If

        If Not IsNumeric(fgList.TextMatrix(fgList.Row, 1)) Then
            fgList.TextMatrix(fgList.Row, 1) = ""
            Exit Sub
        End If

        ' The full A_DetailAccIdent table is loaded once; the flag keeps later calls from querying
        ' it again.
        If Not A_DetailAccIdent_Open Then
            A_DetailAccIdent.DataSource = UseX("A_DetailAccIdent", "", Nothing, "", 0, 200, False, 3600)
            A_DetailAccIdent_Open = True
        End If
        If A_DetailAccIdent.Count > 0 Then
            A_DetailAccIdent.MoveFirst()
        End If

        A_DetailAccIdent.ResetCurrentItem()
        ' An empty cell is searched as code "0", so it fails the check like any unknown code.
        Dim idx As Integer = A_DetailAccIdent.Find("DetailAccCode", IIf(fgList.TextMatrix(fgList.Row, 1) = "", "0", fgList.TextMatrix(fgList.Row, 1)))

        If idx < 0 Then

            msgText = "حساب تفصيل معتبر نيست"
            Call Msg(msgText, vbOKOnly)
            fgList.Focus()
            fgList.TextMatrix(fgList.Row, 1) = ""
            fgList.TextMatrix(fgList.Row, 9) = ""
            Exit Sub
        End If

        fgList.TextMatrix(fgList.Row, 9) = A_DetailAccIdent(idx)("DetailAccDesc")

        ' Loads the items already posted to this astant and detail pair; when there are none, the
        ' wait message is shown and the user hears two beeps.
        A_AccDocItems.DataSource = SelectX("select * from a_accdocitems where AstAccCode = " & Val(fgList.TextMatrix(fgList.Row, 2)) & " AND DetailAccCode = " & fgList.TextMatrix(fgList.Row, 1), Nothing, "", True, 0, 200, False, False, 3600)
        If A_AccDocItems.Count = 0 Then
            txtWaitMsg.Visible = True

            Beep()
            Beep()
        End If
        AccDesc.Text = AccDesc.Text & " - " & A_DetailAccIdent(idx)("DetailAccDesc")



    End Sub

    ''' <summary>
    ''' Checks the astant code in column 2, fills AccDesc from the matching A_AstDsc row, and
    ''' refreshes the totals.
    ''' </summary>
    Private Sub ShowAstant()
        Dim msgText As String


        If HelpFlag Then
            Exit Sub
        End If

        If Not IsNumeric(fgList.TextMatrix(fgList.Row, 2)) Then
            fgList.TextMatrix(fgList.Row, 2) = ""
            Exit Sub
        End If

        If Not A_AstDsc_Open Then
            A_AstDsc = New DataView(UseX("A_AstDsc", "", Nothing, "", 0, 200, False, 3600))
            A_AstDsc_Open = True
        End If
        A_AstDsc = New DataView(UseX("A_AstDsc", " AstAccCode = " & fgList.TextMatrix(fgList.Row, 2), Nothing, "", 0, 200, False, 3600))

        ' With no row for the code, columns 2 and 9 are cleared and focus returns to the grid.
        If A_AstDsc.Count = 0 Then
            msgText = " حساب معين  معتبر نيست"
            Call Msg(msgText, MsgBoxStyle.SystemModal + MsgBoxStyle.Information)
            fgList.Focus()
            fgList.TextMatrix(fgList.Row, 2) = ""
            fgList.TextMatrix(fgList.Row, 9) = ""
            Exit Sub
        End If
        AccDesc.Text = A_AstDsc(0)("TotalAccDesc") + " - " + A_AstDsc(0)("AstAccdesc")

        ' When AccCondition is nonzero, a detail code in column 1 is removed, and column 11 gets
        ' the row's amount: debit if it is nonzero, else credit; for example debit 0 and credit
        ' 2500 puts 2500 in column 11, and column 13 is set to 1.
        If A_AstDsc(0)("AccCondition") <> 0 Then
            If Not fgList.TextMatrix(fgList.Row, 1) = "" Then
                fgList.TextMatrix(fgList.Row, 1) = ""
                fgList.TextMatrix(fgList.Row, 12) = "ريال"
                fgList.TextMatrix(fgList.Row, 13) = 1

                If fgList.ValueMatrix(fgList.Row, 4) <> 0 Then
                    fgList.TextMatrix(fgList.Row, 11) = fgList.ValueMatrix(fgList.Row, 4)
                Else
                    fgList.TextMatrix(fgList.Row, 11) = fgList.ValueMatrix(fgList.Row, 5)
                End If
            End If
        End If

        calcSum()

    End Sub

    ''' <summary>
    ''' Both arguments are ByRef, so a zero passed in comes back replaced by the default system code
    ''' 20 or by MyUserCode.
    ''' </summary>
    Private Sub UnitName(ByRef Scode As Short, ByRef UCode As Short)
        Dim Systems, Users As DataView

        If Scode = 0 Then Scode = 20 'Get System Condition
        If UCode = 0 Then UCode = MyUserCode

        Systems = New DataView(UseX("Z_Systems", "", Nothing, "", 0, 200, False, 3600))
        If Systems.Count = 0 Then
            MsgBox("error open Z_Systems")
            Exit Sub
        End If
        Users = New DataView(UseX("Z_Users", "", Nothing, "", 0, 200, False, 3600))
        If Users.Count = 0 Then
            MsgBox("error open Z_Users")
            Exit Sub
        End If

        ' The filters must each match a row; if none matches, reading row 0 raises an exception
        ' because this method has no handler.
        Systems.RowFilter = " SysCode = " & Str(Scode)
        txtSysDesc.Text = Systems(0)("SysDesc")
        Users.RowFilter = " UserCode = " & Str(UCode)
        txtUserName.Text = Users(0)("UserName")
        Systems.Dispose()
        Users.Dispose()
    End Sub

    Public Sub initFGList()
        ' Setting Rows to 1 keeps only the header row and drops every data row; setting it to 2
        ' then adds one blank row.
        fgList.Rows = 1
        fgList.Rows = 2
        collock(1) = True

    End Sub

    ''' <summary>
    ''' AllowState can change the requested state from the owner OldUser, the current user and the
    ''' rights UserAcR; NState is ByRef, so the caller sees the state that was actually used.
    ''' </summary>
    Private Sub SetState(ByRef NState As enmFormState)
        Dim jcol As Short

        NState = AllowState(NState, OldUser, CShort(MyUserCode), UserAcR, False)

        If NState = enmFormState.None Then
            Exit Sub
        End If
        ' The status combo is hidden first and shown again only in Add or View, for a document
        ' whose AlDocNo is zero or less.
        cmbDocStatus.Visible = False
        lblDocStatus.Visible = False

        Select Case NState
            Case enmFormState.Find
                TempDocNo.Enabled = True
                SemiDocDate.Enabled = False
                DocDesc.ReadOnly = True
                fgList.Enabled = False
                initFGList()
                cmdSave.Enabled = False
                cmdNew.Enabled = False
                For jcol = 1 To fgList.Cols - 1
                    ColFlags(jcol) = True
                Next
                Toolbar1.Items("Load").Enabled = True
                Toolbar1.Items("PreSave").Enabled = False
                Toolbar1.Items("SaveAs").Enabled = False
                Toolbar1.Items("Issu").Enabled = False
                Toolbar1.Items("MyIssu").Enabled = False
                Toolbar1.Items("Del").Enabled = False
            Case enmFormState.Edit
                TempDocNo.Enabled = False
                SemiDocDate.Enabled = True
                DocDesc.ReadOnly = False

                For jcol = 1 To fgList.Cols - 1
                    ColFlags(jcol) = True
                Next
                ' A blank row is added only when the last row already has an astant code, so
                ' entering Edit more than once does not pile up empty rows.
                If Val(fgList.TextMatrix(fgList.Rows - 1, 2)) <> 0 Then
                    fgList.Rows = fgList.Rows + 1
                    fgList.TextMatrix(fgList.Rows - 1, 0) = CShort(fgList.Rows - 1)

                End If
                fgList.Enabled = True
                fgList.Editable = EditableSettings.flexEDKbdMouse
                cmdSave.Enabled = True
                cmdNew.Enabled = True

                Toolbar1.Items("Load").Enabled = True
                Toolbar1.Items("PreSave").Enabled = True
                Toolbar1.Items("SaveAs").Enabled = False
                Toolbar1.Items("Issu").Enabled = False
                Toolbar1.Items("MyIssu").Enabled = False
                Toolbar1.Items("Del").Enabled = False

            Case enmFormState.Add
                TempDocNo.Enabled = False
                SemiDocDate.Enabled = True
                DocDesc.ReadOnly = False
                fgList.Enabled = True
                fgList.Editable = EditableSettings.flexEDKbdMouse
                fgList.Rows = fgList.Rows + 1
                insertRowNumberOLE(fgList)
                cmdSave.Enabled = True
                cmdNew.Enabled = True

                For jcol = 1 To fgList.Cols - 1
                    ColFlags(jcol) = True
                Next
                Toolbar1.Items("Load").Enabled = False
                Toolbar1.Items("PreSave").Enabled = True
                Toolbar1.Items("SaveAs").Enabled = True
                Toolbar1.Items("Issu").Enabled = True
                Toolbar1.Items("MyIssu").Enabled = True
                Toolbar1.Items("Del").Enabled = True

                If Val(AlDocNo.Text) <= 0 Then
                    cmbDocStatus.Visible = True
                    lblDocStatus.Visible = True
                End If


            Case enmFormState.View
                TempDocNo.Enabled = False
                SemiDocDate.Enabled = False
                DocDesc.ReadOnly = True
                fgList.Enabled = True
                fgList.Editable = EditableSettings.flexEDNone
                cmdSave.Enabled = False
                cmdNew.Enabled = True

                insertRowNumberOLE(fgList)
                For jcol = 1 To fgList.Cols - 1
                    ColFlags(jcol) = True
                Next

                Toolbar1.Items("Load").Enabled = False
                Toolbar1.Items("PreSave").Enabled = True
                Toolbar1.Items("SaveAs").Enabled = True
                Toolbar1.Items("Issu").Enabled = True
                Toolbar1.Items("MyIssu").Enabled = True
                Toolbar1.Items("Del").Enabled = False
                If Val(AlDocNo.Text) <= 0 Then
                    cmbDocStatus.Visible = True
                    lblDocStatus.Visible = True
                End If


            ' For an unknown state a message is shown, and Cstate is still set to NState below.
            Case Else
                MsgBox(" Error In SetState to " & Str(NState))

        End Select

        Cstate = NState

    End Sub

    ''' <summary>
    ''' Resets the form for a new document; passing zeros to UnitName makes it show the default
    ''' system and the current user.
    ''' </summary>
    Private Sub clrForm()
        SumCredPrice.Text = ""
        SumDebtPrice.Text = ""
        Remain.Text = ""

        SemiDocDate.Text = "____/__/__"
        DocDate = 0
        DocDesc.Text = ""

        Dim sysc, uc As Short

        sysc = 0
        uc = 0
        UnitName(sysc, uc)
        AlDocNo.Text = 0
        TotalDocNo.Text = 0
        Remain.Text = 0

        AccDesc.Text = ""
        DocModFlag = True
        m_ArticleDesc = ""

    End Sub

    ''' <summary>
    ''' Deletes only a document whose AlDocNo is 0; items go first, then the header, and the result
    ''' is True only when the header delete does not return a negative value.
    ''' </summary>
    Private Function DeleteProc() As Boolean
        Err.Clear()
        DeleteProc = False


        ' Single quotes in the year are doubled so that the text stays inside its SQL string
        ' literal.
        cond = " FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & Val(TempDocNo.Text)
        If Val(AlDocNo.Text) = 0 Then


            If ExecuteX(" Delete From A_AccDocItems Where " & cond, False, 200, False, True, 0, Nothing) > 0 Then
            End If

            If ExecuteX(" Delete From A_AccDocuments Where " & cond, False, 200, False, True, 0, Nothing) < 0 Then
                Exit Function
            End If

            DeleteProc = True

        End If




    End Function

    ''' <summary>
    ''' Adds column 4 of every data row into the debit total and column 5 into the credit total, for
    ''' example debits 100 and 50 with a credit of 300 give 150, 300 and a Remain of 150.
    ''' </summary>
    Public Sub calcSum()

        Dim iRow As Short
        Dim sv1, sv2 As Double
        For iRow = 1 To fgList.Rows - 1
            sv1 = sv1 + fgList.ValueMatrix(iRow, 4)
            sv2 = sv2 + fgList.ValueMatrix(iRow, 5)
        Next

        SumCredPrice.Text = PriceFormat(Str(sv2))
        SumDebtPrice.Text = PriceFormat(Str(sv1))
        Remain.Text = PriceFormat(Str(sv2 - sv1))

    End Sub


End Class
