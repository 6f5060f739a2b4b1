' A form for entering a good's standard fee for one financial year, split into wage, overhead and
' material shares that are summed into the total. A good code, typed in or supplied by a parent
' form through outcall, is looked up by txtGoodCode_Valid, which fills the shares for the current
' year and loads the shared Good table. Leaving a share box recomputes the total and enables Save
' only when a share differs from what Good holds. cmdSave_Click inserts or updates INA_StandardFee
' inside a transaction, then either clears the form or returns control to the parent.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmStandardFee
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' The calling form; it stays disabled while this form is open and is re-enabled in FormClosed.
    ''' It is Nothing when the form is opened standalone.
    ''' </summary>
    Dim pf As frmUpdateStandardFee
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' True when the stored row is flagged for automatic material update. The material box is then
    ''' read-only, and the UPDATE statement leaves MatShare unchanged.
    ''' </summary>
    Dim matAutoUpdate As Boolean
    ''' <summary>
    ''' Holds the rows for the current good. The lookup fills it from INA_StandardFeeName and the
    ''' save refills it from INA_StandardFee. checkEnableSave and the insert-or-update choice both
    ''' read it.
    ''' </summary>
    Dim Good As DataTable, tmpValue As Double
    Public Sub outcall(Optional ByRef ParentForm_Renamed As frmUpdateStandardFee = Nothing, Optional ByVal pFinYear As Short = -1, Optional ByVal pGoodCode As String = "")
        If ParentForm_Renamed Is Nothing Then
            pf = Nothing
            Me.Show()
        Else
            pf = ParentForm_Renamed
            pf.Enabled = False
            ' Lets the parent repaint as disabled before this form loads.
            Windows.Forms.Application.DoEvents()
            ' Shown first: Load (run by Show) empties the fields.
            Me.Show()
            txtFinancYear.Text = pFinYear
            txtGoodCode.Text = pGoodCode
            ' Runs the same lookup as pressing Enter, and only after the year is set, because the
            ' lookup filters on txtFinancYear.
            txtGoodCode_Valid()
            txtGoodCode.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Val reads the leading number of each box and gives 0 for empty or non-numeric text. For
    ''' example, "12.5", "3" and "" sum to 15.5.
    ''' </summary>
    Public Function sharesSum() As Double
        sharesSum = Val(txtMatFee.Text) + Val(txtOverFee.Text) + Val(txtShareFee.Text)

    End Function
    ''' <summary>
    ''' Looks up the good in INA_StandardFeeName, which can hold one row per financial year. It
    ''' takes the good name from the first row and the shares from the row for the year shown. An
    ''' unknown code clears the code and name and leaves the share boxes as they were.
    ''' </summary>
    Sub txtGoodCode_Valid() 
        Dim Z() As DataRow
        If Len(txtGoodCode.Text) = 0 Then Exit Sub
        Pub1.cond = " GoodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "'"
        Good = SQLLib.UseX("INA_StandardFeeName", Pub1.cond, Nothing, "", 0, 200, False, 3600)
        With Good
            If .Rows.Count > 0 Then
                txtMatFee.Enabled = True
                txtShareFee.Enabled = True
                txtOverFee.Enabled = True
                txtStandardFee.Enabled = True
                txtPreStandardFee.Enabled = True
                ' Replaces the typed code with the stored one.
                txtGoodCode.Text = .Rows(0).Item("GoodCode")
                txtGoodName.Enabled = True
                txtGoodName.Text = .Rows(0).Item("GoodName")
                txtGoodName.Enabled = False
                ' The year is compared as text. If no row matches, the Else branch zeroes the
                ' shares and hides the previous-fee box.
                Z = .Select(" FinancYear = '" & txtFinancYear.Text & "' ")
                If Z.Length > 0 Then
                    ' A null share keeps whatever the box already held, usually the "0" set by
                    ' Load or Enter.
                    If Not IsDBNull(Z(0).Item("matShare")) Then txtMatFee.Text = Z(0).Item("matShare")
                    If Not IsDBNull(Z(0).Item("overShare")) Then txtOverFee.Text = Z(0).Item("overShare")
                    If Not IsDBNull(Z(0).Item("WageShare")) Then txtShareFee.Text = Z(0).Item("WageShare")
                    txtStandardFee.Text = sharesSum()
                    matAutoUpdate = Tools.NullCheck(Z(0).Item("autoUpdate"), False)
                    txtMatFee.ReadOnly = matAutoUpdate
                    ' UpdateControl decides whether the stored StandardFee is shown as the
                    ' previous fee. It is read without a null check.
                    If Z(0).Item("UpdateControl") Then
                        txtPreStandardFee.Visible = True
                        SkinlblLabels(6).Visible = True
                        txtPreStandardFee.Text = Tools.NullCheck(Z(0).Item("StandardFee"), 0)
                    Else
                        txtPreStandardFee.Visible = False
                        SkinlblLabels(6).Visible = False
                        txtPreStandardFee.Text = CStr(0)
                    End If
                    ' If any of the four stored values is present, the row is treated as an
                    ' existing record and the save button takes the other caption. The caption is
                    ' reset only by Enter or after a standalone save.
                    If Not IsDBNull(Z(0).Item("StandardFee")) Or _
                            Not IsDBNull(Z(0).Item("matShare")) Or _
                            Not IsDBNull(Z(0).Item("overShare")) Or _
                            Not IsDBNull(Z(0).Item("WageShare")) _
                      Then cmdSave.Text = "اصلاح"
                Else
                    txtMatFee.Text = "0"
                    txtOverFee.Text = "0"
                    txtShareFee.Text = "0"
                    matAutoUpdate = False
                    txtMatFee.ReadOnly = False
                    txtPreStandardFee.Visible = False
                    SkinlblLabels(6).Visible = False
                    txtPreStandardFee.Text = CStr(0)
                End If
            Else
                txtGoodCode.Text = ""
                txtGoodName.Enabled = True
                txtGoodName.Text = ""
                txtGoodName.Enabled = False
            End If
        End With
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub frmStandardFee_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier-key bits of KeyData are shifted down into Shift. Only KeyCode is passed on.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call MoveHandle(KeyCode)
    End Sub

    Private Sub frmStandardFee_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Call CFP(Me)
        ' Starts on the current financial year. outcall overwrites this after Show when a parent
        ' supplies a year.
        txtFinancYear.Text = Pub1.objYear.Financyear
        ' Access rights are read once on load. cmdSave_Click checks IsWrite on every save.
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 110)
        txtGoodCode.Text = ""
        txtGoodName.Enabled = True
        txtGoodName.Text = ""
        txtGoodName.Enabled = False
        txtMatFee.Text = "0"
        txtShareFee.Text = "0"
        txtOverFee.Text = "0"
        txtStandardFee.Text = "0"
        txtPreStandardFee.Visible = False
        SkinlblLabels(6).Visible = False
        txtPreStandardFee.Text = CStr(0)

        mskDate.Text = curDate
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim updateprice As Boolean
        Dim Str As String, SqlStr As String
        Dim Rst, GoodIn As DataTable
        Dim Str1 As String
        Dim TrE As SqlClient.SqlTransaction
        Const errlocate As Short = 1

        On Error GoTo ErrHnd
        If Not UserAcR.IsWrite Then
            Message.Msg("اجازه ثبت نداريد.", vbOKOnly)
            Exit Sub
        End If
        If Len(Trim(txtGoodCode.Text)) = 0 Then
            Message.Msg(".كد كالا را واردكنيد", vbOKOnly)
            txtGoodCode.Focus()
            Exit Sub
        End If

        ' Refuses the change if any receipt or delivery for this good and year already has a price
        ' row. The standard fee is locked once the year has transactions.
        SqlStr = "SELECT RD.FinancYear, RD.GoodCode " & " FROM  GoodRDPrice GP INNER JOIN  " & " GoodRecDlv RD ON GP.RD_UID = RD.RD_UID" & " where Financyear = '" & Trim(txtFinancYear.Text) & "' " & "And GoodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "'"
        Rst = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
        If Rst.Rows.Count <> 0 Then
            Message.Msg("نرخ استاندارد در طي سال قابل تغيير نيست ", vbOKOnly)
            Exit Sub
        End If

        If Message.Msg("آيا براي ثبت مطمن هستيد؟", vbYesNo) = MsgBoxResult.Yes Then
            ' Reloads Good from INA_StandardFee for exactly this good and year. Its row count then
            ' decides between INSERT and UPDATE.
            Pub1.cond = "goodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "' and FinancYear = " & txtFinancYear.Text
            Good = SQLLib.UseX("INA_StandardFee", Pub1.cond, Nothing, "", 0, 200, False, 3600)

            Str1 = "select H.RDType , H.RDNo ,  H.invCode  from  GoodRecDlvH H inner join GoodRecDlv I on H.idRD = I.idRD " & _
                    " where H.financYear = " & txtFinancYear.Text & " and GoodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "' and H.idEstDoc is not null "
            GoodIn = SQLLib.SelectX(Str1, Nothing, "", True, errlocate + 1, 200, False, False, 3600)
            ' The share checks run only after the user confirms. An empty box cancels the save
            ' before any transaction starts.
            If Len(Trim(txtShareFee.Text)) = 0 Then
                Message.Msg(".سهم دستمزد را وارد كنيد", vbOKOnly)
                txtShareFee.Focus()

                Exit Sub
            End If
            If Len(Trim(txtOverFee.Text)) = 0 Then
                Message.Msg(".سهم سربار را وارد كنيد", vbOKOnly)
                txtOverFee.Focus()

                Exit Sub
            End If
            If Len(Trim(txtMatFee.Text)) = 0 Then
                Message.Msg(".سهم مواد را وارد كنيد", vbOKOnly)
                txtMatFee.Focus()
                Exit Sub
            End If

            ' DtoN returns 0 for a date it cannot convert, which is treated as missing.
            If DateConvert.DtoN(mskDate.Text) = 0 Then
                Message.Msg(".تاريخ مواد را وارد كنيد", vbOKOnly)
                mskDate.Focus()
                Exit Sub
            End If
            ' updateprice marks an open transaction, so ErrHnd rolls back only when one was
            ' started. It is cleared after the commit.
            TrE = MyCn.BeginTransaction
            updateprice = True
            With Good
                If .Rows.Count = 0 Then
                    Str = "INSERT INTO INA_StandardFee (FinancYear, GoodCode " & _
                        ",  WageShare,OverShare ,MatShare ,actDate " & _
                        ", userCode ) " & "VALUES ('" & txtFinancYear.Text & "', " & "'" & Replace(txtGoodCode.Text, "'", "''") & "', " & Val(txtShareFee.Text) & ", " & Val(txtOverFee.Text) & ", " & Val(txtMatFee.Text) & "," & DateConvert.DtoN(mskDate.Text) & "," & MyUserCode & ")"
                    ' ExecuteX returning a negative value is treated as failure and sent to the
                    ' rollback path.
                    If SQLLib.ExecuteX(Str, False, 200, False, True, errlocate + 1, TrE) < 0 Then GoTo ErrHnd
                End If
                If .Rows.Count > 0 Then
                    ' When matAutoUpdate is True, the IIf drops the MatShare assignment, so the
                    ' stored material share is kept. Wage, overhead, date and user are always
                    ' rewritten.
                    Str = "Update INA_StandardFee Set WageShare =" & Val(txtShareFee.Text) & _
                    ", actDate =" & DateConvert.DtoN(mskDate.Text) & ", userCode =" & MyUserCode & ", OverShare = " & Val(txtOverFee.Text) & IIf(matAutoUpdate = False, ", MatShare =" & Val(txtMatFee.Text), "") & _
                    " Where FinancYear = " & txtFinancYear.Text & " And GoodCode =" & "'" & Replace(txtGoodCode.Text, "'", "''") & "'"
                    If SQLLib.ExecuteX(Str, False, 200, False, True, errlocate + 1, TrE) < 0 Then GoTo ErrHnd
                End If
            End With
            TrE.Commit()
            updateprice = False
            ' Standalone use resets the form for the next good. When opened from a parent, the
            ' form notifies the parent and closes, and FormClosed then re-enables the parent.
            If pf Is Nothing Then
                txtGoodCode.Text = ""
                txtGoodName.Enabled = True
                txtGoodName.Text = ""
                txtGoodName.Enabled = False
                txtMatFee.Text = "0"
                txtShareFee.Text = "0"
                txtOverFee.Text = "0"
                txtStandardFee.Text = "0"
                cmdSave.Text = "ثبت"
                txtPreStandardFee.Visible = False
                SkinlblLabels(6).Visible = False
                txtPreStandardFee.Text = CStr(0)

                txtGoodCode.Focus()
            Else
                pf.backCallFromStandardFee()
                Me.Close()
            End If
            Exit Sub
        End If
        Exit Sub
ErrHnd:
        ' ADO errors are checked first, then VB errors. Only when neither is recognised is an
        ' unknown error pushed. The final message is pushed in every case before QueryErrors shows
        ' them.
        If SQLLib.CheckAdoErr(Err, errlocate, False) = False Then
            If SQLLib.CheckVBErr(errlocate) = False Then SQLLib.PushErr("CmdSave: Unknown Error! ", errlocate)
        End If
        If updateprice = True Then
            TrE.Rollback()
            updateprice = False
        End If
        SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", errlocate)
        DevTools.QueryErrors(False)
        Exit Sub
    End Sub
    Private Sub frmStandardFee_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        If Not pf Is Nothing Then pf.Enabled = True
    End Sub
    ''' <summary>
    ''' Every time the code box gets focus, the form is cleared to its empty state. This includes
    ''' the save caption, so a new lookup starts from zeros.
    ''' </summary>
    Private Sub txtGoodCode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtGoodCode.Enter
        txtGoodCode.Text = ""
        txtGoodName.Enabled = True
        txtGoodName.Text = ""
        txtGoodName.Enabled = False
        txtMatFee.Text = "0"
        txtShareFee.Text = "0"
        txtOverFee.Text = "0"
        txtStandardFee.Text = "0"
        cmdSave.Text = "ثبت"
        txtPreStandardFee.Visible = False
        SkinlblLabels(6).Visible = False
        txtPreStandardFee.Text = CStr(0)
    End Sub
    Private Sub txtGoodCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            txtGoodCode_Valid()
        End If
    End Sub
    ''' <summary>
    ''' Checks the boxes in the order wage, overhead, material and focuses the first empty one. The
    ''' total and the Save state are recomputed only when all three are filled.
    ''' </summary>
    Private Sub txtMatFee_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtMatFee.Leave
        If Len(Trim(txtShareFee.Text)) = 0 Then
            Message.Msg(".سهم دستمزد را وارد كنيد", vbOKOnly)
            txtShareFee.Focus()
        Else
            If Len(Trim(txtOverFee.Text)) = 0 Then
                Message.Msg(".سهم سربار را وارد كنيد", vbOKOnly)
                txtOverFee.Focus()
            Else
                If Len(Trim(txtMatFee.Text)) = 0 Then
                    Message.Msg(".سهم مواد را وارد كنيد", vbOKOnly)
                    txtMatFee.Focus()
                Else
                    txtStandardFee.Text = sharesSum()
                    checkEnableSave()
                End If
            End If
        End If

    End Sub

    Private Sub txtShareFee_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtShareFee.Leave
        txtStandardFee.Text = sharesSum()
        checkEnableSave()
    End Sub
    ''' <summary>
    ''' Compares the typed shares with the stored row for the shown year, where missing rows or
    ''' nulls count as 0. Save is enabled only if at least one share differs. For example, stored
    ''' 10/5/3 with typed 10/5/3 disables it, and typed 10/6/3 enables it.
    ''' </summary>
    Private Sub checkEnableSave()
        Dim matValue, wageValue, overValue As Double
        ' Good must already be loaded by a lookup or a save before any share box loses focus.
        Dim Z() As DataRow = Good.Select(" FinancYear = '" & txtFinancYear.Text & "' ")
        If Z.Length = 0 Then
            matValue = 0
            wageValue = 0
            overValue = 0
        Else
            wageValue = Tools.NullCheck(Z(0).Item("WageShare"), 0)
            overValue = Tools.NullCheck(Z(0).Item("overShare"), 0)
            matValue = Tools.NullCheck(Z(0).Item("matShare"), 0)
        End If
        If Val(txtShareFee.Text) <> wageValue Or Val(txtOverFee.Text) <> overValue Or Val(txtMatFee.Text) <> matValue Then
            cmdSave.Enabled = True
        Else
            cmdSave.Enabled = False
        End If

    End Sub

    Private Sub txtOverFee_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtOverFee.Leave
        txtStandardFee.Text = sharesSum()
        checkEnableSave()
    End Sub
End Class
