' Lets a user price the lines of one existing goods receipt or transfer document and then post the
' result. outcall is the entry point: it loads the document header by id, sets which grid columns
' are locked and hidden, fills fgList from a priced or an unpriced view, and leaves the form in
' edit state 3 or saved state 4. Grid edit events keep each row's total price, unit fee and
' material, wage and overhead columns consistent, and calcSum re-totals the price column whenever
' a cell changes outside loading. cmdSave_Click opens a transaction on the shared connection and
' passes it to save, which stages the changed rows in a session temp table and runs stored
' procedures that produce a document id and queue it; the transaction is then committed or rolled
' back as a whole.
Imports System.Data.SqlClient
Imports JMPUB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports DevExpress.XtraEditors.XtraForm
Imports JMPUB.Pub1
Imports DevExpress.XtraEditors
Imports JMPUB.Message
Imports JMPUB.DateConvert
Imports JMPUB.UserAccess
Imports InvAcc.DevTools

Friend Class frmGRDEst
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Filled from the current GoodRDType row in FormShow.
    ''' </summary>
    Public RecDlvType As Short
    ''' <summary>
    ''' Set by outcall from pRDType; a value of 1 labels the document as a receipt, and any other
    ''' value labels it as a transfer.
    ''' </summary>
    Public GoodRecOrDlv As Byte

    ''' <summary>
    ''' Chooses the fee source in cmdPricing_Click: 1 uses the Good table's AvgFee, any other value
    ''' uses INA_NewStdFee.
    ''' </summary>
    Public PricingType As Byte

    ''' <summary>
    ''' Saved (read-only) state for Cstate; 3 is the editable state set by outcall and cmdMod.
    ''' </summary>
    Const Real_State As Short = 4

    Const clGoodCode As Short = 1
    Const clGoodName As Short = 2
    Const clSecondAmount As Short = 3
    Const clSecondUnit As Short = 4
    Const clAmount As Short = 5
    Const clCountUnit As Short = 6
    ''' <summary>
    ''' Unit fee, kept equal to clPrice divided by clAmount by fgList_AfterEdit.
    ''' </summary>
    Const clFee As Short = 10
    Const clPrice As Short = 11
    Const clRD_UID As Short = 12
    Const clEstType As Short = 13

    ''' <summary>
    ''' Columns 7 to 9 hold the cost parts; their sum becomes clPrice.
    ''' </summary>
    Const clMatPrice As Short = 7
    Const clWagePrice As Short = 8
    Const clOverPrice As Short = 9

    ''' <summary>
    ''' Columns 14 to 21 hold bookkeeping values and are hidden by outcall; save compares clPrice
    ''' with cloldPrice to find the changed rows.
    ''' </summary>
    Const cloldMatPrice As Short = 14
    Const cloldWagePrice As Short = 15
    Const cloldOverPrice As Short = 16


    Const clgp_uid As Short = 17
    Const clold_gp_uid As Short = 18
    Const clOldFee As Short = 19
    Const cloldPrice As Short = 20
    Const clStandardFee As Short = 21
    ''' <summary>
    ''' One flag per grid column index (0 to 25); a True entry makes BeforeEdit and StartEdit cancel
    ''' editing in that column.
    ''' </summary>
    Dim collock(25) As Boolean

    ''' <summary>
    ''' True while ReportFGOLE fills the grid, so that CellChanged and calcSum do not re-total on
    ''' every filled cell.
    ''' </summary>
    Dim loading As Boolean

    Dim GoodRecDlv As DataTable
    Dim Good As DataView

    ''' <summary>
    ''' Makes GoodCode_Valid load the Good table only once and then reuse the view.
    ''' </summary>
    Dim Good_Open As Boolean
    Dim GoodCode As String
    Dim EndDate As Integer
    ''' <summary>
    ''' Holds 3 (editable) or 4 (saved); SetState uses it together with the requested state to
    ''' choose a transition.
    ''' </summary>
    Dim Cstate As Byte 'Record Stat
    Dim UserAcR As typAccess
    Dim FirstLoad As Boolean
    Dim varEstType As Short

    ''' <summary>
    ''' Pricing type already stored for the document; outcall uses it to choose the grid source, and
    ''' cmdRealDel passes it to the delete procedure.
    ''' </summary>
    Dim curEstType As Short

    Dim idRD As Integer
    Dim idEstDoc As Integer

   
    ''' <summary>
    ''' Lays out the header for the current GoodRDType row. When ssfBase is hidden, the form grows
    ''' by its height and the grid and bottom panels move below it; the sums are done in twips, with
    ''' a 120-twip gap above the grid. All base and detail controls are shown first and then hidden
    ''' again according to BaseFlag and DetailFlag. If both flags are false, the method exits early
    ''' and every control stays visible.
    ''' </summary>
    Public Sub FormShow()
        Label4.Text = CStr(IIf(GoodRecOrDlv = 1, ": نوع رسيد", ": نوع تحويل"))
        If Not ssfBase.Visible Then
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(ssfBase.Height))
            ssfBase.Visible = True
            fgList.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ssfBase.Top) + VB6.PixelsToTwipsY(ssfBase.Height) + 120)
            ssfCB.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) + VB6.PixelsToTwipsY(fgList.Height))
            ssfTot.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) + VB6.PixelsToTwipsY(fgList.Height))
        End If
        If Not BaseName.Visible Or Not DetailCode.Visible Then
            DetailCode.Visible = True
            DetailDesc.Visible = True
            DetailName.Visible = True
            BaseName.Visible = True
            BaseNo.Visible = True
            ssfBase.Visible = True
        End If
        With adcRecDlvTypeSource
            RecDlvTypeDesc.Text = .Current("RecDlvTypeDsc")
            PricingType = .Current("PricingType")
            RecDlvType = .Current("RecDlvType")

            If Not .Current("BaseFlag") And Not .Current("DetailFlag") Then Exit Sub

            If .Current("BaseFlag") Then
                BaseName.Text = .Current("BaseName")
            Else
                BaseName.Visible = False
                BaseNo.Visible = False
            End If

            If .Current("DetailFlag") Then
                DetailName.Text = .Current("DetailName")
            Else
                DetailCode.Visible = False
                DetailDesc.Visible = False
                DetailName.Visible = False
            End If
        End With

    End Sub
    ''' <summary>
    ''' Adds clPrice over every data row (row 0 is the header); for example, rows priced 175 and 25
    ''' give 200. The total is only written while loading is False.
    ''' </summary>
    Public Sub calcSum()
        Dim n As Integer
        Dim x As Double
        If Not loading Then
            For n = 1 To fgList.Rows - 1
                x = x + fgList.ValueMatrix(n, clPrice)
            Next
            SumOfPrice.Text = LPriceFormat(CStr(x))
        End If

    End Sub
    ''' <summary>
    ''' Checks the good code in the current row: an empty code returns False silently; a duplicate
    ''' found by FindRow clears the cell; a code that matches Good fills the name (column 2) and
    ''' count unit (column 6) and sets the fee in column 10 to 0. Only a found code returns True.
    ''' </summary>
    Private Function GoodCode_Valid() As Boolean

        Dim tmp As Integer
        Dim NavRecPos As Integer
        Dim tmp_GoodCode As String

        GoodCode_Valid = False
        cond = "GoodCode = '" & fgList.get_TextMatrix(fgList.Row, 1) & "'"

        tmp_GoodCode = fgList.get_TextMatrix(fgList.Row, 1)
        If Trim(tmp_GoodCode) = "" Then
        Else
            ' Single quotes are doubled so that a code containing an apostrophe stays a valid
            ' filter literal.
            cond = "GoodCode = '" & Replace(tmp_GoodCode, "'", "''") & "'"

            tmp = fgList.FindRow(tmp_GoodCode, fgList.FixedRows, 1, False)

            If tmp = NavRecPos And NavRecPos < fgList.Rows - 1 Then
                tmp = fgList.FindRow(tmp_GoodCode, fgList.Row + 1, 1, False)
            End If


            If tmp > 0 And Not tmp = NavRecPos Then
                Msg("اين كالا تكراري است", MsgBoxStyle.OkOnly)
                fgList.set_TextMatrix(fgList.Row, 1, "")
                fgList.Focus()

            Else

                If Not Good_Open Then
                    Good = New DataView(UseX("Good", "", Nothing, "", 0, 200, False, 3600))

                    Good_Open = True
                End If


                Good.RowFilter = cond
                If Good.Count > 0 Then


                    fgList.set_TextMatrix(fgList.Row, 2, Trim(CStr(Good(0)("GoodName"))))
                    fgList.set_TextMatrix(fgList.Row, 6, CStr(Good(0)("CountUnit")))
                    fgList.set_TextMatrix(fgList.Row, 10, CStr(0))

                    fgList.Col = clGoodCode
                Else
                    Msg("كد كالا پيدا نشد", MsgBoxStyle.OkOnly)
                    fgList.Focus()
                    Exit Function

                End If

                GoodCode_Valid = True
            End If
        End If

    End Function

    ''' <summary>
    ''' The transition code is the old state times 10 plus the new one; for example, going from
    ''' saved 4 to edit 3 gives 43. A request for the current state does nothing, and any code
    ''' without a case only shows an error message, although Cstate is still set afterwards.
    ''' </summary>
    Private Sub SetState(ByRef n_state As Short)
        Dim state As Short
        Dim a As Integer

        If Cstate = n_state Then
            Exit Sub
        End If

        state = Cstate * 10 + n_state
        Select Case state
            ' From saved to edit: Save is enabled, Modify and Delete are disabled, and the grid
            ' becomes keyboard-editable. The document number stays locked when varEstType is 2.
            Case 43
                cmdSave.Enabled = True
                cmdMod.Enabled = False
                cmdRealDel.Enabled = False

                fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbd
                If varEstType = 2 Then
                Else
                    txtEstDocNo.ReadOnly = False
                End If

                collock(clMatPrice) = False
                collock(clWagePrice) = False
                collock(cloldOverPrice) = False

            ' From edit to saved: the grid becomes non-editable and the fee and price columns are
            ' locked.
            Case 34
                fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
                cmdSave.Enabled = False
                cmdMod.Enabled = True
                cmdRealDel.Enabled = True
                txtEstDocNo.ReadOnly = True

                collock(clFee) = True
                collock(clPrice) = True


            Case Else

                Msg(" Error in SetState = " & CStr(state), MsgBoxStyle.OkOnly)

        End Select
        Cstate = n_state


    End Sub
    Private Sub clr_form()

        RDNo.Text = ""

        SerialNo.Text = ""
        StrDate.Text = "____/__/__"
        DetailCode.Text = ""
        DetailDesc.Text = ""
        DetailDesc.Text = ""
        Description.Text = ""
        BaseNo.Text = ""
        SumOfPrice.Text = ""

        ' Setting Rows to 1 keeps only the header row.
        fgList.Rows = 1

    End Sub
    ''' <summary>
    ''' Fills only the rows whose price is still 0, so prices entered by hand are kept. The fee is
    ''' looked up by the row's good code, and price = fee × amount (column 5); for example, a fee of
    ''' 12.5 for 4 units gives 50.
    ''' </summary>
    Private Sub cmdPricing_Click()
        Dim i As Short
        Dim GoodTbl As DataTable
        With fgList
            For i = 1 To fgList.Rows - 1
                If Val(.get_TextMatrix(i, clPrice)) = 0 Then
                    If PricingType = 1 Then
                        GoodTbl = UseX("Good", "GoodCode = '" & Replace(.get_TextMatrix(i, 1), "'", "''") & "'", Nothing, "", 0, 200, False, 3600)
                        If GoodTbl.Rows.Count > 0 Then
                            .set_TextMatrix(i, clFee, CStr(GoodTbl.Rows(0)("AvgFee")))
                            .set_TextMatrix(i, clPrice, CStr(GoodTbl.Rows(0)("AvgFee") * CDbl(.get_TextMatrix(i, 5))))
                        End If
                    Else
                        GoodTbl = UseX("INA_NewStdFee", "ProdCode = '" & Replace(.get_TextMatrix(i, 1), "'", "''") & "'", Nothing, "", 0, 200, False, 3600)
                        If GoodTbl.Rows.Count > 0 Then
                            .set_TextMatrix(i, clFee, CStr(GoodTbl.Rows(0)("NewStdFee")))
                            .set_TextMatrix(i, clPrice, CStr(GoodTbl.Rows(0)("NewStdFee") * CDbl(.get_TextMatrix(i, 5))))
                        End If
                    End If
                End If
            Next
        End With
    End Sub
    Private Sub cmdDelete_Click()

    End Sub
    Private Sub Command1_Click()

    End Sub
    Private Sub cmdEstDelete_Click()
        Dim myCom As String
        Dim r As Integer
        ' The procedure gets the document kind, the financial year, the selected inventory and the
        ' document number as positional arguments.
        myCom = "INA_spDelRDPrice " & CStr(GoodRecOrDlv) & "," & Pub1.objYear.Financyear & "," & Inv.SelectedValue & "," & RDNo.Text
        r = ExecuteX(myCom, False, 200, False, True, 0, Nothing)
        If r < 0 Then Exit Sub

    End Sub
    Private Sub cmdMod_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdMod.Click
        SetState(3)
    End Sub


    Private Sub cmdRealDel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRealDel.Click
        Dim r As Integer
        Dim myCom As String

        ' Deletes the pricing for this document id and stored pricing type; the form closes only
        ' when ExecuteX does not return a negative result.
        myCom = " inaGoodRecDlvDeletePrcing " & idRD & " , " & CStr(curEstType)
        r = ExecuteX(myCom, False, 200, False, True, 0, Nothing)
        If r < 0 Then
            Exit Sub
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps each row consistent after an edit. Editing the price recomputes fee = price/amount.
    ''' Editing the fee recomputes price = fee × amount, rounded to whole units. Editing a cost part
    ''' sets price to the rounded sum of the three parts and, when amount is not 0, sets fee to that
    ''' sum divided by amount, rounded to 3 places. Example: 100 + 50 + 25 for 4 units gives a price
    ''' of 175 and a fee of 43.75.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        With fgList
            Select Case eventArgs.Col
                Case clPrice
                    .set_TextMatrix(eventArgs.Row, clFee, Str(.ValueMatrix(eventArgs.Row, clPrice) / .ValueMatrix(eventArgs.Row, clAmount)))
                Case clFee
                    .set_TextMatrix(eventArgs.Row, clPrice, Math.Round(Val(Str(.ValueMatrix(eventArgs.Row, clFee) * .ValueMatrix(eventArgs.Row, clAmount))), 0))
                Case clMatPrice, clWagePrice, clOverPrice
                    .set_TextMatrix(eventArgs.Row, clPrice, Math.Round(Val(Str(.ValueMatrix(eventArgs.Row, clMatPrice) + .ValueMatrix(eventArgs.Row, clWagePrice) + .ValueMatrix(eventArgs.Row, clOverPrice))), 0))
                    If Not .ValueMatrix(eventArgs.Row, clAmount) = 0 Then .set_TextMatrix(eventArgs.Row, clFee, Math.Round(Val(Str((.ValueMatrix(eventArgs.Row, clMatPrice) + .ValueMatrix(eventArgs.Row, clWagePrice) + .ValueMatrix(eventArgs.Row, clOverPrice)) / .ValueMatrix(eventArgs.Row, clAmount))), 3))
            End Select
        End With

        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Together with StartEdit, this enforces the collock flags, so locked columns cannot be typed
    ''' into even when the grid itself is editable.
    ''' </summary>
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        With fgList
            If collock(eventArgs.Col) Then
                eventArgs.Cancel = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Both branches re-total the price column; during loading, no sums are made.
    ''' </summary>
    Private Sub fgList_CellChanged(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.CellChanged

        If loading Then Exit Sub
        With fgList
            If eventArgs.Col = clPrice Then
                calcSum()
                System.Windows.Forms.Application.DoEvents()
            Else
                calcSum()
                System.Windows.Forms.Application.DoEvents()
            End If
        End With

    End Sub

    Private Sub fgList_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit
        With fgList
            If collock(eventArgs.Col) Then
                eventArgs.Cancel = True
            End If

        End With
    End Sub
    Private Sub optEstType_Click(ByRef Index As Short)


        If Index = 2 Then
        Else
        End If

    End Sub
    Private Sub optEstType_Validate(ByRef Index As Short, ByRef Cancel As Boolean)

    End Sub


    Private Sub SerialNo_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SerialNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Moves the modifier bits of KeyData down into a small Shift value, as VB6 key handlers
        ' expected.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With eventArgs
            ' When the base panel is hidden, Enter moves the focus on into the grid's amount
            ' column.
            If Not ssfBase.Visible And KeyCode = 13 Then
                System.Windows.Forms.SendKeys.Send("{DOWN}")

                fgList.Col = 5
            End If
        End With
    End Sub
    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        With fgList

            ' Delete removes a row only when the grid is editable, the good-code column is
            ' selected and more than one data row remains (Rows > 2 counts the header row).
            If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And (.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse Or .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbd) And .Rows > 2 And .Col = clGoodCode Then

                If MsgBox("اين سطر حذف شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    fgList.Focus()
                    Exit Sub
                End If
                .RemoveItem(.Row)
                calcSum()
                fgList.Focus()
                .Col = clAmount

            End If

            ' Enter on the fee or price column first resets a negative fee and its price to 0,
            ' then moves down one row (but not past the last row) and keeps the same column, so a
            ' column can be filled straight down.
            If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Then
                If .Col = clFee Or .Col = clPrice Then

                    If Val(.get_TextMatrix(.Row, clFee)) < 0 Then
                        .set_TextMatrix(.Row, clFee, 0)
                        .set_TextMatrix(.Row, clPrice, 0)
                    End If

                    If .Col = clPrice Then
                        If .Row <> .Rows - 1 Then .Row = .Row + 1
                        System.Windows.Forms.Application.DoEvents()
                        .Col = clPrice

                    Else
                        If .Row <> .Rows - 1 Then .Row = .Row + 1
                        System.Windows.Forms.Application.DoEvents()
                        .Col = clFee

                    End If

                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Form-level keys are passed to MoveHandle; fgList_Enter turns off KeyPreview, so keys typed
    ''' in the grid do not reach this handler.
    ''' </summary>
    Private Sub frmGRDEst_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With eventArgs
            MoveHandle(KeyCode)
        End With
    End Sub

    Private Sub frmGRDEst_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RearangeStatusRibbon(Pub1.Buyer_Company)
    End Sub

    Private Sub RDNo_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles RDNo.Enter

        RDNo.SelectAll()
    End Sub
    Public Sub RDNo_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles RDNo.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

    End Sub
    Private Sub StrDate_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles StrDate.Leave
        ' A date that DtoN rejects (a negative result) is reset to the empty mask.
        If DtoN(StrDate.Text) < 0 Then
            StrDate.Text = "____/__/__"
        Else
        End If
    End Sub


    Private Sub fgList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.Enter
        Me.KeyPreview = False
    End Sub

#Region "savCod"
    ''' <summary>
    ''' Runs entirely inside the caller's transaction; False makes cmdSave_Click roll back.
    ''' #TMP_RD_UID is a session temp table and is not created here, so it has to exist on the
    ''' connection before this runs. Any runtime error jumps to error_, shows its text and returns
    ''' False.
    ''' </summary>
    Private Function save(ByVal OwnTrans As System.Data.IDbTransaction) As Boolean
        On Error GoTo error_
        Dim Myexec As String
        Dim i As Integer
        save = False

        Dim s As String


        Myexec = "Delete from #TMP_RD_UID"
        ExecuteX(Myexec, False, 200, False, True, 0, OwnTrans)

        ' Only rows whose price differs from the loaded cloldPrice are staged; unchanged rows are
        ' left out of the temp table.
        For i = 1 To fgList.Rows - 1
            If Not fgList.ValueMatrix(i, clPrice) = fgList.ValueMatrix(i, cloldPrice) Then

                s = "Insert into #TMP_RD_UID (RD_UID , matPrice , wageprice , overprice ) " & _
                 " values ( " & fgList.ValueMatrix(i, clRD_UID) & " , " & fgList.ValueMatrix(i, clMatPrice) & " , " & fgList.ValueMatrix(i, clWagePrice) & " , " & fgList.ValueMatrix(i, clOverPrice) & " ) "

                ' A negative result from any insert stops the save with an error.
                If ExecuteX(s, False, 200, False, True, 16, OwnTrans) < 0 Then

                    PushErr(" Error in " & s, 0)
                    QueryErrors(False)
                    Exit Function
                End If
            End If
        Next

        ' The document date is sent as the number returned by DtoN.
        s = "I_GRDPINSERT_NewFees " & " @ActDate = " & DtoN(StrDate.Text)
        Debug.Print(s)
        System.Windows.Forms.Application.DoEvents()

        ' Here, and for the document batch below, only a result below -1 is treated as failure.
        If ExecuteX(s, False, 100, False, True, 0, OwnTrans) < -1 Then Exit Function

        Dim SQLS As String

        SQLS = ""
        ' The generation procedure returns the new document id through @idAutoDoc, and the same
        ' batch passes it on to C_spInvDocQueue, so both calls must run as one batch.
        SQLS = SQLS & " Declare  @idAutoDoc Bigint   "
        SQLS = SQLS & "  exec INA_spNewFeeDocGen '" & Trim(Pub1.objYear.Financyear) & "' , " & DtoN(Pub1.curDate) & "," & idRD & "," & Pub1.objConnect.SystemCode & "," & Pub1.MyUserCode & " , @idAutoDoc Output "

        SQLS = SQLS & "  exec  C_spInvDocQueue @IdAutoDoc "

        Debug.Print(SQLS)

        If ExecuteX(SQLS, False, 200, False, True, 16, OwnTrans) < -1 Then
            PushErr("اشكال در سند زني", 0)
            QueryErrors(False)
            Exit Function
        End If

        save = True
        Exit Function
error_:
        Msg(Err.Description, MsgBoxStyle.OkOnly)
        Exit Function
    End Function
#End Region

    ''' <summary>
    ''' Only runs when a linked document id exists; it shows the temporary number and the year from
    ''' the first matching item row, or a message when there is none.
    ''' </summary>
    Public Sub fillDocNo()
        Dim tmpTbl As DataTable

        If idEstDoc > 0 Then
            tmpTbl = UseX("A_AccDocItems", "idAutoDoc = " & idEstDoc, Nothing, "", 0, 200, False, 3600)
            If tmpTbl.Rows.Count = 0 Then
                Msg("Error in finding related TempDonNo", MsgBoxStyle.OkOnly)
            Else
                txtEstDocNo.Text = tmpTbl.Rows(0)("tempDocNo")
                txtEstDocYear.Text = tmpTbl.Rows(0)("FinancYear")
            End If

        End If


    End Sub
    ''' <summary>
    ''' Needs write access. The transaction is opened on the shared Pub1.MyCn connection and closed
    ''' here with Commit or Rollback, depending on what save returns.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim pattern As Short
        Dim Mytrans As System.Data.SqlClient.SqlTransaction
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Debug.Print(curEstType)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Mytrans = Pub1.MyCn.BeginTransaction()


        If save(Mytrans) Then
            ' The stored type is only updated after a successful save, so cmdRealDel then deletes
            ' using the type that was just saved.
            curEstType = varEstType
            Mytrans.Commit()

            Msg(1, MsgBoxStyle.OkOnly)
            pattern = Real_State
            ' From edit, this is transition 34, which makes the grid read-only again.
            SetState(pattern)

        Else
            Mytrans.Rollback()

            Msg(2, MsgBoxStyle.OkOnly)
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdNew_Click()
        ' Asks for confirmation before clearing only when the state is 2 and a total has been
        ' computed.
        If Cstate = 2 And Len(SumOfPrice.Text) > 0 Then
            If Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        End If
        clr_form()
    End Sub


    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        If Cstate = 2 Then

            If Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.Close()

    End Sub
    ''' <summary>
    ''' Sets up the form for document id pidGRD. pEstType becomes varEstType and pCurEstType becomes
    ''' curEstType. Any non-zero bit in pMask shows the three cost columns; a mask of 0 hides them,
    ''' and the default of 7 shows them. A document id that is not found stops with a message before
    ''' the grid is filled.
    ''' </summary>
    Public Sub outcall(ByRef pRDType As Byte, ByRef pidGRD As Integer, ByRef pEstType As Short, ByRef pCurEstType As Short, Optional ByRef pMask As Byte = &H7)
        Dim tmpCond As String
        Dim myTmpTbl As DataTable

        ' The form starts in edit state 3, so the later SetState(Real_State) is the valid
        ' transition 34.
        Cstate = 3

        idRD = pidGRD
        varEstType = pEstType
        curEstType = pCurEstType
        System.Windows.Forms.Application.DoEvents()

        CFP(Me)

        With Me
            UserAcR = AccessRight(0, 0, 1)
            If Not UserAcR.IsRead Then

                fgList.AllowEditing = False

            End If

            Dim i As Short
            ' Every column is locked first; only the three cost parts are then unlocked, so the
            ' price and the fee change only through fgList_AfterEdit.
            For i = 0 To fgList.Cols - 1 Step 1
                collock(i) = True
            Next

            collock(clMatPrice) = False
            collock(clWagePrice) = False
            collock(clOverPrice) = False


            fgList.set_ColHidden(clMatPrice, IIf((pMask And -1) <> 0, False, True))
            fgList.set_ColHidden(clWagePrice, IIf((pMask And -1) <> 0, False, True))
            fgList.set_ColHidden(clOverPrice, IIf((pMask And -1) <> 0, False, True))

            fgList.set_ColHidden(clRD_UID, True)
            fgList.set_ColHidden(clold_gp_uid, True)
            fgList.set_ColHidden(clOldFee, True)

            fgList.set_ColHidden(cloldMatPrice, True)
            fgList.set_ColHidden(cloldOverPrice, True)
            fgList.set_ColHidden(cloldWagePrice, True)
            fgList.set_ColHidden(cloldPrice, True)
            fgList.set_ColHidden(clgp_uid, True)
            fgList.set_ColHidden(clold_gp_uid, True)


            fgList.set_ColHidden(clEstType, True)
            fgList.set_ColHidden(clStandardFee, True)

            GoodRecOrDlv = pRDType

            cond = " idRD = " & CStr(pidGRD)

            GoodRecDlv = UseX("GoodRecDlvV", cond, Nothing, "", 0, 200, False, 3600)

            If GoodRecDlv.Rows.Count = 0 Then
                Msg("اين شماره پيدا نشد", MsgBoxStyle.OkOnly)
                RDNo.Focus()
                Exit Sub
            End If


            ' The type row is chosen by the document kind together with the document's own typeNo;
            ' FormShow reads its Current row.
            adcRecDlvTypeSource.DataSource = UseX("GoodRDType", "RDType = " & pRDType & " and RecDlvType = " & GoodRecDlv.Rows(0)("typeNo"), Nothing, "", 0, 200, False, 3600)


            FormShow()


            With GoodRecDlv
                Inv.SelectedValue = .Rows(0)("InvCode")

                StrDate.Text = .Rows(0)("StrDate")

                ' Null header values are replaced with an empty string, a single space or 0, so
                ' that the text boxes never receive DBNull.
                Description.Text = IIf(IsDBNull(.Rows(0)("Description")), "", .Rows(0)("Description"))
                SerialNo.Text = IIf(IsDBNull(.Rows(0)("SerialNo")), " ", .Rows(0)("SerialNo"))
                BaseNo.Text = IIf(IsDBNull(.Rows(0)("BaseNo")), 0, .Rows(0)("BaseNo"))


                If DetailCode.Visible Then
                    DetailCode.Text = .Rows(0)("DetailCode")
                    RetDetailAcc(DetailCode.Text, DetailDesc.Text)
                End If


                RDNo.Text = .Rows(0)("RDNo")

                idEstDoc = IIf(IsDBNull(.Rows(0)("idEstDoc")), 0, .Rows(0)("idEstDoc"))


                fillDocNo()

            End With

            cond = " idRD = " & CStr(pidGRD)


            If varEstType = 2 Then
                txtEstDocNo.ReadOnly = True
            End If

            ' A stored pricing type means the document has been priced already, so the priced view
            ' is loaded and the form switches to read-only; otherwise the unpriced lines are
            ' loaded and the form stays editable.
            If curEstType <> 0 Then

                ' loading suppresses the per-cell re-totals during the fill, and the single
                ' calcSum after it sets the total.
                loading = True
                ReportFGOLE("INA_vwGoodRecDlvPriceNew", fgList, Pub1.cond, False, True, False, -1, 1, Nothing, "")
                loading = False
                calcSum()
                SetState(Real_State)
            Else

                loading = True
                ReportFGOLE("I_GRDRep", fgList, Pub1.cond, False, True, False, -1, 1, Nothing, "")
                loading = False
                calcSum()
            End If

            fgList.Col = clGoodCode
            System.Windows.Forms.Application.DoEvents()

            On Error Resume Next
            GoodRecDlv.Dispose()

        End With


    End Sub
End Class
