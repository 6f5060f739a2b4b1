' Edits one P_NCPayDefUsual record, a recurring grant or deduction for one staff member tied to a
' calculation year and month. A calling form opens it through outcall, passing the type, the
' definition code, the staff code, the record id (-1 for a new record) and its own grid. outcall
' fills the combos, and GetData loads the record and sets Cstate to 3 for edit or 2 for new.
' Saving checks rights and inputs, then inserts or updates inside a transaction, writes the result
' into the caller's grid and closes the form.
Imports JMPUB
Imports System.Math
Friend Class frmP_NCPDUsualNewMod
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' pid holds the last staff-code lookup; GetData and m_Save_Click declare locals named Nc and
    ''' rsFish, so these fields are not filled by them.
    ''' </summary>
    Dim pid, Nc, rsFish As DataTable
    ''' <summary>
    ''' Filter text built by pcode_valid; m_Save_Click uses its own local Cond instead.
    ''' </summary>
    Dim Cond As String
    ''' <summary>
    ''' Rights for access item 861, read once in outcall; only IsMod is checked, at save time.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    Dim idNC As Integer
    ''' <summary>
    ''' 2 means a new record (save inserts), 3 means an existing one (save updates by idNC); set
    ''' only through SetState, and 0 until GetData has run.
    ''' </summary>
    Dim Cstate As Short
    ''' <summary>
    ''' The caller's grid; save reads its current row and writes into it, so the caller must pass it
    ''' to outcall.
    ''' </summary>
    Dim vsfList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    ''' <summary>
    ''' Set by the caller before outcall; a value of 1 disables the total amount box and changes its
    ''' caption.
    ''' </summary>
    Public PayType As Short
    ''' <summary>
    ''' Column indexes in the caller's grid that save writes into.
    ''' </summary>
    Const clPCode As Short = 1
    Const clFullName As Short = 2
    Const clInAmount As Short = 3
    Const clPDType As Short = 4
    Const clPDCode As Short = 5
    Const clchanged As Short = 6
    Const clNewFlag As Short = 7
    Const clTotAmount As Short = 8
    Const clTotPay As Short = 9
    Const clActiveFlag As Short = 10
    Const clIDNC As Short = 11

    Private Sub frmP_NCPDUsualNewMod_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Call JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub frmP_NCPDUsualNewMod_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Looks up the typed staff code and shows the last and first name, or clears both boxes when
    ''' the code is blank or unknown.
    ''' </summary>
    Private Sub pcode_valid()
        If Len(Trim(pcode.Text)) = 0 Then
            FLname.Text = ""
            Exit Sub
        End If
        cond = " Pcode = " & Val(pcode.Text)
        ' In new-record mode only staff rows with a null idLeaveCause qualify; when outcall calls
        ' this during the first open, Cstate is still 0, so the unrestricted lookup runs.
        If Cstate <> 2 Then
            pid = UseX("P_personel", cond, Nothing, "", 0, 200, False, 3600)
        Else
            pid = UseX("P_personel", " idLeaveCause is null And " & cond, Nothing, "", 0, 200, False, 3600)
        End If
        If pid.Rows.Count = 0 Then
            pcode.Text = ""
            FLname.Text = ""
        Else
            FLname.Text = pid.Rows(0).Item("Lname") + " " + pid.Rows(0).Item("Fname")
        End If
    End Sub

    ''' <summary>
    ''' Entry point called by the parent form instead of relying on Load, which is empty; the order
    ''' of steps matters, because the radio check reloads the definition list before the code is
    ''' selected and GetData needs idNC set.
    ''' </summary>
    Sub outcall(ByRef pPDType As Short, ByVal pPDCode As String, Optional ByRef pPCode As String = "", Optional ByRef pidNC As Integer = -1, Optional ByRef pVSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = Nothing)
        'pPDType : By this variable We find the type of Grant or deduction
        'pPDCode : By this Variable We find the code Grant or deduction
        ' (by value: frmP_NCPDUsual passes its cboNoe.SelectedValue, which a by-reference copy-back would set to the text "3", losing the selection)
        'PPCode  : By This Variable We find the Personel Code 

        'Fil Month Combo
        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("خرداد")
        Moonth.Items.Add("تير")
        Moonth.Items.Add("مرداد")
        Moonth.Items.Add("شهريور")
        Moonth.Items.Add("مهر")
        Moonth.Items.Add("آبان")
        Moonth.Items.Add("آذر")
        Moonth.Items.Add("دي")
        Moonth.Items.Add("بهمن")
        Moonth.Items.Add("اسفند")
        'Put Current year on Year Text box ((For once))
        txtYear.Text = Pub1.CurYear
        ' Index 0 is the first month; save stores SelectedIndex + 1 as CalcMonth, and GetData maps
        ' it back.
        Moonth.SelectedIndex = 0
        If PayType = 1 Then
            totPrice.Enabled = False
            Label8.Text = ":مبلغ"
        End If


        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 861)

        ' Unfiltered definition list; replaced by a filtered one when checking the radio below
        ' raises pdtype_CheckedChanged.
        DtcNcISource.DataSource = UseX("P_NCPayDefId", "", Nothing, "", 0, 200, False, 3600)
        PayDef.DataSource = DtcNcISource

        If pPDType = 1 Then
            txtEmpAmount.Visible = True
            lblEmpAmount.Visible = True
        End If
        vsfList = pVSList
        ' If this radio was already checked, no change event fires and the unfiltered list loaded
        ' just above stays bound.
        pdtype(pPDType).Checked = True

        ' In the column's own type (int): Mono's ComboBox matches SelectedValue with Equals, without converting the text.
        PayDef.SelectedValue = CInt(Val(pPDCode))
        ' Runs after the list is bound, so the code is looked up in the current definition list.
        pcode.Text = pPCode
        Call pcode_valid()

        idNC = pidNC


        ' GetData's query uses the field idNC rather than its parameter, so the field has to be
        ' assigned first.
        GetData(idNC)
    End Sub

    ''' <summary>
    ''' With -1 it prepares a new record (Cstate 2, today's date); otherwise it fills every box from
    ''' the stored row and locks the period (Cstate 3).
    ''' </summary>
    Public Sub GetData(ByRef pidNC As Integer)
        If pidNC <> -1 Then
            Dim Nc As DataTable = UseX("P_NCPayDefUsual", "idNC = " & idNC, Nothing, "", 0, 200, False, 3600)
            Desc1.Text = IIf(IsDBNull(Nc.Rows(0).Item("Desc1")), "", Nc.Rows(0).Item("Desc1"))
            Desc2.Text = IIf(IsDBNull(Nc.Rows(0).Item("Desc2")), "", Nc.Rows(0).Item("Desc2"))
            ' Keeps the date already in the box unless the stored date converts to a positive
            ' number.
            Date_Renamed.Text = IIf(JMPUB.DateConvert.DtoN(Nc.Rows(0).Item("strPayDate")) > 0, Nc.Rows(0).Item("strPayDate"), Date_Renamed.Text)
            totPrice.Text = Nc.Rows(0).Item("totAmount")
            totPayed.Text = Nc.Rows(0).Item("totPay")
            Price.Text = Nc.Rows(0).Item("inAmount")
            txtEmpAmount.Text = Nc.Rows(0).Item("BossAmount")
            chkActive.CheckState = IIf(Nc.Rows(0).Item("ActiveFlag"), 1, 0)
            txtYear.Text = IIf(IsDBNull(Nc.Rows(0).Item("CalcYear")), "", Nc.Rows(0).Item("CalcYear"))
            ' Stored months run 1 to 12 and map to indexes 0 to 11, e.g. 7 gives index 6; a null
            ' gives -1, which save then rejects until a month is picked.
            Moonth.SelectedIndex = If(IsDBNull(Nc.Rows(0).Item("CalcMonth")), -1, CInt(Nc.Rows(0).Item("CalcMonth")) - 1)
            ' Year, month and Frame1 are locked, so an update writes back the same period it
            ' loaded.
            Call SetState(5)

        Else
            Call SetState(2)

            Date_Renamed.Text = pub1.curDate

        End If
    End Sub

    ''' <summary>
    ''' Only 5 (edit, Cstate 3) and 2 (new, Cstate 2) are handled; any other value leaves the state
    ''' unchanged.
    ''' </summary>
    Public Sub SetState(ByRef NState As Short)
        Select Case NState
            Case 5
                Frame1.Enabled = False
                txtYear.Enabled = False
                Moonth.Enabled = False

                Cstate = 3

            Case 2
                Cstate = 2

        End Select
    End Sub

    ''' <summary>
    ''' Checks rights, staff code, year and month in that order, stopping at the first failure;
    ''' insert and update share the transaction and grid write-back below.
    ''' </summary>
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        Dim SqlTr As SqlClient.SqlTransaction
        Dim sqlTx, kList, Cond As String
        Dim iResult As Short
        Dim rsNc, rsFish, Nc As DataTable
        Dim j As Integer
        Dim Col As Integer
        'Check For Access

        If Not UserAcR.IsMod Then
            Call JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NoPermision, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If Len(Trim(pcode.Text)) = 0 Then
            JMPUB.Message.Msg("كد پرسنلي را وارد كنيد", MsgBoxStyle.OkOnly)
            pcode.Text = ""
            pcode.Focus()
            Exit Sub
        End If
        If Trim(txtYear.Text) = "" Then
            MsgBox("سال محاسبه را وارد كنيد")
            txtYear.Focus()
            Exit Sub
        End If
        If Moonth.SelectedIndex < 0 Then
            MsgBox("ماه محاسبه را وارد كنيد")
            Moonth.Focus()
            Exit Sub
        End If

        ' Only a new record is refused when a P_Fish row already exists for that staff code, year
        ' and month, or when P_CheckState reports res = 1.
        If Cstate = 2 Then

            rsFish = UseX("P_Fish", "pcode = " & Val(pcode.Text) & " And Yeeaar = " & Val(txtYear.Text) & " AND Moonth = " & Moonth.SelectedIndex + 1, Nothing, "", 0, 200, False, 3600)
            If rsFish.Rows.Count > 0 Then
                MsgBox("براي اين پرسنل در ماه مورد نظر حقوق محاسبه شده است. امكان ثبت وجود ندارد.")
                Exit Sub
            End If


            'Check That Must for AllMoonth after this Month
            cond = "P_CheckState " & Val(txtYear.Text) & " , " & Str(Moonth.SelectedIndex + 1) & " , 3 "
            ' Passes the year, the 1-based month and the constant 3; only the first row's res
            ' column is read.
            Nc = JMPUB.SQLLib.SelectPX(cond, False, 200, 0)
            If Nc.Rows(0).Item("res") = 1 Then
                MsgBox("مطالبات و ديون اين ماه بسته شده است. امكان ثبت وجود ندارد")
                Exit Sub
            End If

            kList = "PDType , PDCode , PCode , InAmount , totAmount , totPay , payDate , strPayDate , Desc1 , Desc2 , activeFlag , BossAmount , CalcYear , CalcMonth"
            ' PDType is 0 when the first radio is checked and 1 otherwise; amounts pass through
            ' NumericLiteral and quotes in the descriptions are doubled.
            sqlTx = "Insert into P_NCPayDefUsual ( " & kList & " ) Values (" _
                    & IIf(pdtype(0).Checked, 0, 1) & " , " _
                    & PayDef.SelectedValue & " , " _
                    & Val(pcode.Text) & " , " _
                    & NumericLiteral(Price.Text) & " , " _
                    & NumericLiteral(totPrice.Text) & " , " _
                    & NumericLiteral(totPayed.Text) & " , " _
                    & JMPUB.DateConvert.DtoN(Date_Renamed.Text) & " , " _
                    & "'" & Date_Renamed.Text & "' , " _
                    & "'" & Replace(Desc1.Text, "'", "''") & "' , " _
                    & "'" & Replace(Desc2.Text, "'", "''") & "' , " _
                    & chkActive.CheckState & " , " _
                    & Val(txtEmpAmount.Text) & " , " _
                    & IIf(txtYear.Text = "", "''", Val(Trim(txtYear.Text))) & " , " _
                    & Str(Moonth.SelectedIndex + 1) _
                     & ")"       'Insert 
        Else
            ' PDType, PDCode and PCode are left untouched, so an edit changes only the amounts,
            ' the descriptions, the date, the flags and the period.
            sqlTx = "Update P_NCPayDefUsual set inAmount = " & NumericLiteral(Price.Text) _
                    & ",totAmount = " & NumericLiteral(totPrice.Text) _
                    & ",totPay = " & NumericLiteral(totPayed.Text) _
                    & ",Desc1 = '" & Replace(Desc1.Text, "'", "''") & "'" _
                    & ",Desc2 = '" & Replace(Desc2.Text, "'", "''") & "'" _
                    & ",strPayDate = '" & Date_Renamed.Text & "'" _
                    & ",PayDate = " & JMPUB.DateConvert.DtoN(Date_Renamed.Text) _
                    & ",ActiveFlag = " & chkActive.CheckState _
                    & ",BossAmount = " & Val(txtEmpAmount.Text) _
                    & ",CalcMonth = " & Str(Moonth.SelectedIndex + 1) _
                    & ",CalcYear = " & IIf(txtYear.Text = "", "''", "'" & Replace(Trim(txtYear.Text), "'", "''") & "'") _
                    & " Where idNC = " & idNC


        End If
        Debug.Print(sqlTx)


        ' A negative result is rolled back and the form stays open so the user can retry.
        SqlTr = Pub1.MyCn.BeginTransaction
        iResult = ExecuteX(sqlTx, False, 200, False, True, 0, SqlTr)
        If iResult < 0 Then
            JMPUB.Message.Msg(".خطا در ثبت", MsgBoxStyle.OkOnly)
            SqlTr.Rollback()
            Exit Sub
        Else
            SqlTr.Commit()

            ' The new id is read after the commit and used only when a grid row is added.
            rsNc = SelectX("select @@identity as idNC", Nothing, "", True, 0, 200, False, False, 3600)
            ' Uses the grid's current row, or row 1 when Row is 0 or -1.
            j = IIf(vsfList.Row < 1, 1, vsfList.Row)
            Col = vsfList.Col

            ' Edit mode assumes the current grid row is the record being edited and refreshes only
            ' its four amount and flag cells.
            If Cstate = 3 Then
                vsfList.TextMatrix(j, clTotAmount) = totPrice.Text
                vsfList.TextMatrix(j, clInAmount) = Price.Text
                vsfList.TextMatrix(j, clTotPay) = totPayed.Text
                vsfList.TextMatrix(j, clActiveFlag) = CStr(chkActive.CheckState)
            Else

                If j <= 0 Then
                    j = 1
                End If
                ' Inserts a blank row at j, pushing the current row down, then marks it as new and
                ' stores its idNC so the grid can find the record later.
                vsfList.AddItem("", j)
                vsfList.TextMatrix(j, clPCode) = pcode.Text
                vsfList.TextMatrix(j, clFullName) = FLname.Text
                vsfList.TextMatrix(j, clInAmount) = Price.Text
                vsfList.TextMatrix(j, clPDType) = IIf(pdtype(0).Checked, 0, 1)
                vsfList.TextMatrix(j, clPDCode) = PayDef.SelectedValue
                vsfList.TextMatrix(j, clNewFlag) = 1
                vsfList.TextMatrix(j, clTotAmount) = totPrice.Text
                vsfList.TextMatrix(j, clTotPay) = totPayed.Text
                vsfList.TextMatrix(j, clActiveFlag) = CStr(chkActive.CheckState)

                vsfList.TextMatrix(j, clPCode) = pcode.Text
                vsfList.TextMatrix(j, clIDNC) = rsNc.Rows(0).Item("idNC")

            End If
            Me.Close()

            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Val reads up to the first character it cannot parse, so "2500.5" gives 2500.5 and "" gives
    ''' 0; the invariant culture always writes "." as the decimal point in the SQL text.
    ''' </summary>
    Private Function NumericLiteral(ByVal s As String) As String
        Return Val(s).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows each description box, captioned from the definition's Desc1Lable or Desc2Lable, only
    ''' when that label is not null; with no selection or no matching definition the boxes stay as
    ''' they were.
    ''' </summary>
    Private Sub PayDef_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PayDef.TextChanged
        Dim PD As DataTable

        If PayDef.SelectedIndex = -1 Then Exit Sub
        PD = UseX("P_NCPayDefID", " PDType = " & IIf(pdtype(0).Checked, 0, 1) & " AND PDCode = " & PayDef.SelectedValue, Nothing, "", 0, 200, False, 3600)
        If PD.Rows.Count = 0 Then Exit Sub
        If IsDBNull(PD.Rows(0).Item("Desc1Lable")) Then
            Label9.Visible = False
            Desc1.Visible = False
        Else
            Label9.Visible = True
            Desc1.Visible = True
            Label9.Text = PD.Rows(0).Item("Desc1Lable")
        End If

        If IsDBNull(PD.Rows(0).Item("Desc2Lable")) Then
            Label5.Visible = False
            Desc2.Visible = False
        Else
            Label5.Visible = True
            Desc2.Visible = True
            Label5.Text = PD.Rows(0).Item("Desc2Lable")
        End If
    End Sub

    Private Sub Pcode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles pcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Then
            Call pcode_valid()
        End If
    End Sub

    ''' <summary>
    ''' Both the unchecked and the checked radio raise this event; only the checked one reloads the
    ''' list, filtered to its PDtype with PayType 0 or 1.
    ''' </summary>
    Private Sub pdtype_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pdtype.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = pdtype.GetIndex(eventSender)

            If Index = 0 Then
                DtcNcISource.DataSource = UseX("P_NCPayDefId", " PDtype = 0 And (PayType = 0 or PayType = 1) ", Nothing, "", 0, 200, False, 3600)
            Else
                DtcNcISource.DataSource = UseX("P_NCPayDefId", " PDtype = 1 And (PayType = 0 or PayType = 1)  ", Nothing, "", 0, 200, False, 3600)
            End If
        End If
    End Sub

    Private Sub Price_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Price.Leave
        ' A blank or non-numeric amount becomes "0" when focus leaves, as do the three amount
        ' handlers below.
        If Not IsNumeric(Price.Text) Then
            Price.Text = "0"
        End If

    End Sub

    Private Sub totPayed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles totPayed.Leave
        If Not IsNumeric(totPayed.Text) Then
            totPayed.Text = "0"
        End If
    End Sub

    Private Sub totPrice_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles totPrice.Leave
        If Not IsNumeric(totPrice.Text) Then
            totPrice.Text = "0"
        End If
    End Sub

    Private Sub txtEmpAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmpAmount.Leave
        If Not IsNumeric(txtEmpAmount.Text) Then
            txtEmpAmount.Text = "0"
        End If
    End Sub

    Private Sub txtYear_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYear.Leave

    End Sub

End Class
