' Saves batch records of a good, per financial year, into G_GoodBatch, and handles the keyboard
' and focus behaviour of the batch form. On save, the click handler checks modify rights and the
' batch number. It then works out whether the chosen expire or production date is usable and may
' prepare a statement that closes open rows of the same batch in other financial years. Last, it
' builds an insert or an update, depending on whether the good, year and batch row already exists.
' Leaving the good code field validates it and proposes the next batch number through maxBatchNo,
' which save also uses after clearing the form. Text values are placed in SQL literals through
' SqlStr.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports JMPUB

Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        '----------------------------------------------------------
        'Pourpose: Save/Update Data
        '----------------------------------------------------------
        'Chek User's Access
        Dim ErrNum As Integer

        ' Refuses the save when the user's access row lacks modify right; those rights are loaded
        ' once in frmBatch_Load.
        If UserAcR.IsMod = False Then
            Call JMPUB.Message.Msg("اجازه اصلاح نداريد", MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
            Return
        End If

        ' The batch number is part of the row's key together with good code and financial year, so
        ' an empty one stops the save.
        If BatchNo.Text = "" Then
            MsgBox("شماره سري را وارد كنيد")
            BatchNo.Focus()
            Exit Sub
        End If

        ' expInvBatch stays False when neither date option is checked; otherwise it is True only
        ' when the selected date, converted to Farsi form, gives a non-negative number from DtoN.
        Dim expInvBatch As Boolean

        Dim UpdateSQL As String
        Dim tbl As DataTable
        Dim tmpstr As String
        Dim Mstr As String
        If opnDate(0).Checked = True And DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseExpireDate.Text))) < 0 Then
            expInvBatch = False
        ElseIf opnDate(0).Checked = True Then
            expInvBatch = True
        End If
        ' When both options are checked, this production date test runs last and decides the
        ' value.
        If opnDate(1).Checked = True And DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mskProductDate.Text))) < 0 Then
            expInvBatch = False
        ElseIf opnDate(1).Checked = True Then
            expInvBatch = True
        End If
        '================================ Check CLOSE ===========================================
        If Me.chkClosed.CheckState = CheckState.Unchecked Then
            ' Looks for open rows of this good and batch in other financial years. If any of them
            ' has positive stock in GoodStock, the user is shown the year of the first open row
            ' and the stock, and nothing is closed; otherwise UpdateSQL is prepared to close them.
            ' The save goes on in both cases.
            tbl = JMPUB.SQLLib.UseX(" G_GoodBatch ", " GoodCode = '" & SqlStr(GoodCode.Text) & "' and batchNo = '" & SqlStr(BatchNo.Text) & "' and closed = 0 and financYear <> '" & SqlStr(Me.financYear.Text) & "'", Nothing, "", 0, 200, False, 3600)
            If tbl.Rows.Count > 0 Then
                If JMPUB.SQLLib.UseX("GoodStock", " GoodCode = '" & SqlStr(GoodCode.Text) & "' and BatchNo = '" & SqlStr(BatchNo.Text) & "' and BatchYear <> '" & SqlStr(Me.financYear.Text) & "'  and  Stock > 0", Nothing, "", 0, 200, False, 3600).Rows.Count > 0 Then
                    Mstr = "اين شماره سري در سال مالي " & tbl.Rows(0)("financYear") & " بسته نشده است و داراي موجودي : " & JMPUB.SQLLib.UseX("GoodStock", " GoodCode = '" & SqlStr(GoodCode.Text) & "' and BatchNo = '" & SqlStr(BatchNo.Text) & "' and BatchYear <> '" & SqlStr(Me.financYear.Text) & "'  and  Stock > 0", Nothing, "", 0, 200, False, 3600).Rows(0)("stock") & " ميباشد."
                    Call JMPUB.Message.Msg(Mstr, MsgBoxStyle.OkOnly)
                Else
                    ' Kept until the main insert or update has succeeded, so other years are
                    ' closed only after this year's row was written.
                    UpdateSQL = " Update G_GoodBatch Set  Closed = 1 where  GoodCode = '" & SqlStr(GoodCode.Text) & "' and batchNo = '" & SqlStr(BatchNo.Text) & "' and closed = 0 and financYear <> '" & SqlStr(Me.financYear.Text) & "'"
                End If
            End If
        End If

        '================================ Check Existing Record =================================

        tbl = JMPUB.SQLLib.UseX("G_GoodBatch", "GoodCode = '" & SqlStr(GoodCode.Text) & "' and FinancYear = '" & SqlStr(financYear.Text) & "' and BatchNo = '" & SqlStr(BatchNo.Text) & "'", Nothing, "", 0, 200, False, 3600)


        ' No row for this good, year and batch means an insert; otherwise the existing row is
        ' updated in place.
        If tbl.Rows.Count = 0 Then

            ' BCount becomes SQL NULL when blank; ExpireType is 1 for the expire date option and 0
            ' for the production date option.
            tmpstr = "insert into G_GoodBatch (FinancYear , GoodCode , BatchNo , BatchDsc , UID, IRC ,GTIN , " &
                      "Country , Company,BCount , InvPlace , StrCompExp , Description , closed , ExpireType , ExpireDate , " &
                      "strExpireDate , TestDate , TestDateStr , UK_strExpireDate , ConstractDate ) " &
                      " values ('" & SqlStr(Trim(financYear.Text)) & "' , '" & SqlStr(Trim(GoodCode.Text)) & "' , '" &
                        SqlStr(Trim(BatchNo.Text)) & "' , '" & SqlStr(Trim(BatchDsc.Text)) & "' , '" & SqlStr(Trim(UID.Text)) &
                         "' , '" & SqlStr(Trim(IRC.Text)) & "' , '" & SqlStr(Trim(GTIN.Text)) &
                         "' , '" & SqlStr(Trim(Country.Text)) & "' , '" & SqlStr(Trim(Company.Text)) & "' , " &
                                            IIf(Trim(BCount.Text) = "", "NULL", "'" & SqlStr(Trim(BCount.Text)) & "'") & " , '" & SqlStr(Trim(InvPlace.Text)) &
                                            "' , '" & SqlStr(Trim(CompExp.Text)) & "' , '" & SqlStr(Trim(Description.Text)) &
                        "' , " & IIf(chkClosed.CheckState = CheckState.Checked, "1", "0") & " , " &
                         IIf(opnDate(0).Checked = True, 1, 0) & " , "
            ' ExpireDate gets the numeric DtoN value and strExpireDate the Farsi date text of
            ' whichever option is checked, or both get Null when expInvBatch is False.
            If opnDate(0).Checked = True Then
                Dim noEndOfDay As String = ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseExpireDate.Text.ToString))
                tmpstr = tmpstr & IIf(expInvBatch, DateConvert.DtoN(noEndOfDay), " Null ") & " , " &
                    IIf(expInvBatch, "'" & SqlStr(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseExpireDate.Text))) & "'", " Null ")
            Else
                Dim noEndOfDay As String = ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mskProductDate.Text))
                tmpstr = tmpstr & IIf(expInvBatch, DateConvert.DtoN(noEndOfDay), " Null ") & " , " &
                    IIf(expInvBatch, "'" & SqlStr(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mskProductDate.Text))) & "'", " Null ")
            End If

            ' TestDate and ConstractDate are written as Null when DtoN gives a negative number,
            ' while TestDateStr always receives the converted text. UK_strExpireDate is built from
            ' mseExpireDate even when the production option is selected.
            tmpstr = tmpstr & " , " &
                                IIf(DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(TestDatestr.Text))) < 0, "Null", DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(TestDatestr.Text)))) & " , '" &
                                SqlStr(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(TestDatestr.Text))) & "' , " &
                                IIf(expInvBatch, "'" & SqlStr(ConvertDateToEnglish(Trim(lblLanguage.Text), DateConvert.DtoN(mseExpireDate.Text))) & "'", " Null") & " , " &
                                IIf(DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseConstractDate.Text))) < 0, "Null", DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseConstractDate.Text)))) & ")"

        Else

            ' Unlike the insert, the update tests each date field's DtoN value directly instead of
            ' using expInvBatch, and GoodCode, financYear and BatchNo appear only in the WHERE
            ' clause.
            tmpstr = "update G_GoodBatch set BatchDsc = '" & SqlStr(Trim(Me.BatchDsc.Text)) & "',UID = '" & SqlStr(Trim(Me.UID.Text)) & "',IRC = '" & SqlStr(Trim(Me.IRC.Text)) & "',GTIN = '" & SqlStr(Trim(Me.GTIN.Text)) & "' , Country = '" & SqlStr(Trim(Me.Country.Text)) &
                "' , Company = '" & SqlStr(Trim(Me.Company.Text)) &
                "' , BCount = " & IIf(Trim(BCount.Text) = "", "NULL", "'" & SqlStr(Trim(Me.BCount.Text)) & "'") & " , " &
                "InvPlace = '" & SqlStr(Trim(Me.InvPlace.Text)) & "'" & " , " &
                "StrCompExp = '" & SqlStr(Trim(Me.CompExp.Text)) & "'" & " , " &
                "Description = '" & SqlStr(Trim(Me.Description.Text)) & "'" & " , " &
                "closed = " & IIf(Me.chkClosed.CheckState = CheckState.Checked, "1", "0") & " , " &
                "ExpireType = " & IIf(opnDate(0).Checked = True, 1, 0) & " , " &
                "ExpireDate = " & IIf(DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(IIf(opnDate(0).Checked = True, mseExpireDate.Text, mskProductDate.Text)))) < 0, "Null", DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(IIf(opnDate(0).Checked = True, mseExpireDate.Text, mskProductDate.Text))))) & " , " &
                "strExpireDate = " & IIf(DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(IIf(opnDate(0).Checked = True, mseExpireDate.Text, mskProductDate.Text)))) < 0, "Null", "'" & SqlStr(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(IIf(opnDate(0).Checked = True, mseExpireDate.Text, mskProductDate.Text)))) & "'") & " , " &
                "TestDate = " & IIf(DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), TestDatestr.Text)) < 0, "Null", DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), TestDatestr.Text))) & " , " &
                "TestDatestr = '" & SqlStr(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(TestDatestr.Text))) & "' " & " , " &
                "UK_strExpireDate = " & IIf(DateConvert.DtoN(mseExpireDate.Text) < 0, "Null", "'" & SqlStr(ConvertDateToEnglish(Trim(lblLanguage.Text), DateConvert.DtoN(mseExpireDate.Text))) & "'") &
                " , ConstractDate = " & IIf(DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseConstractDate.Text))) < 0, "Null", DateConvert.DtoN(ConvertDateToFarsi(Trim(lblLanguage.Text), Trim(mseConstractDate.Text)))) &
                " where GoodCode = '" & SqlStr(Trim(GoodCode.Text)) & "' and financYear = '" & SqlStr(Trim(financYear.Text)) & "' and BatchNo = '" & SqlStr(Trim(BatchNo.Text)) & "'"

        End If


        'update
        If MsgBox("ذخیره شود؟", MsgBoxStyle.YesNo, "توجه") = vbYes Then
            ' A negative result from ExecuteX counts as failure and jumps to the error block, so
            ' the closing of other years is skipped.
            If JMPUB.SQLLib.ExecuteX(tmpstr, False, 200, False, True, 0, Nothing) < 0 Then
                GoTo DbErr
            End If
            ' UpdateSQL is Nothing when no closing was prepared, and in Visual Basic Nothing
            ' compares equal to an empty string, so this branch is then skipped.
            If UpdateSQL <> "" Then
                If JMPUB.SQLLib.ExecuteX(UpdateSQL, False, 200, False, True, 0, Nothing) < 0 Then
                    GoTo DbErr
                End If
            End If
        End If

        'clean object
        ClrForm()
        'automatic call max batchNo
        BatchNo.Focus()
        ' Reached whatever the confirm answer was; after the form is cleared, maxBatchNo proposes
        ' a number from the current field values.
        BatchNo.Text = maxBatchNo()
        Return

' Error path: reports the database error through the shared error stack, re-enables the button and
' restores the cursor, leaving the form contents in place for another try.
DbErr:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNum) Then
                Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        Call DevTools.QueryErrors(False)
        cmdSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Description_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Description.Enter
        Description.SelectAll()
    End Sub

    ''' <summary>
    ''' Passes the key to the form's shared DownKey handler.
    ''' </summary>
    Private Sub Description_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '---------------------------------------------------
        'Purpose: Activate current control key_down sub.
        '---------------------------------------------------
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' Passes the key to the form's shared UpKey handler.
    ''' </summary>
    Private Sub Description_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        '----------------------------------------------------
        'Purpose: Activate current control key_up event.
        '----------------------------------------------------
        UpKey(KeyCode)
    End Sub

    Private Sub financYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles financYear.Enter
        financYear.SelectAll()
    End Sub

    Private Sub financYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles financYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '-------------------------------------------------
        'Purpose: Activate current control key_down sub.
        '---------------------------------------------------
        DownKey(KeyCode)
    End Sub

    Private Sub financYear_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles financYear.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        '-------------------------------------------------------
        'Purpose: Check Valid Characters
        '-------------------------------------------------------
        If KeyAscii = 13 Then
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        ' A key code of zero marks the press as handled, so the character is dropped.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub financYear_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles financYear.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        '-------------------------------------------------
        'Purpose: Activate current control key_up event.
        '-------------------------------------------------
        UpKey(KeyCode)
    End Sub

    Private Sub frmBatch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter moves focus to the next field through Tools.MoveHandle, except when the innermost
        ' focused control is an auto-complete box, which keeps Enter for itself.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = 13 Then
            If TypeOf FindFocusedControl(eventSender) IsNot Telerik.WinControls.UI.RadAutoCompleteBox Then
                Tools.MoveHandle(KeyCode)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Follows ActiveControl down through nested containers until it reaches a control that is not
    ''' a container, and returns that innermost control. It returns the argument itself when that is
    ''' not a container, and Nothing when a container has no active control.
    ''' </summary>
    Public Shared Function FindFocusedControl(ByVal control As Control) As Control
        Dim container As Object = TryCast(control, IContainerControl)

        While container IsNot Nothing
            control = container.ActiveControl
            container = TryCast(control, IContainerControl)

        End While

        Return control
    End Function

    Private Sub frmBatch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Loads the user's access rights, which cmdSave_Click checks later, and starts the form on
        ' the current financial year.
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 106)
        financYear.Text = Pub1.objYear.Financyear
        Call fillProviders()
        GoodCode.AutoCompleteDataSource = DevTools.GoodTextSuggestTable
        GoodCode.AutoCompleteValueMember = "GoodCode"

        Cstate = 1
        DevTools.RearangeStatusRibbon("تغيير زبان : Control+D")
        Application.DoEvents()
        ' Sends Control (17) and then D (68) through DownKey, the same shortcut shown in the
        ' status ribbon text just set.
        DownKey(17) : DownKey(68)

        originalFormwidth = Me.Width
        ' Width of the form with the left panel taken away, plus 20; a 900-wide form with a
        ' 300-wide panel gives 620.
        originalFormCollapsed = Me.Width - Me.SplitMain.Panel1.Width + 20
        ChkBarcode.Checked = False

        Call Tools.CFP(Me)
    End Sub

    ''' <summary>
    ''' Clears the status ribbon hint that frmBatch_Load set.
    ''' </summary>
    Private Sub frmBatch_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '----------------------------------------------------------
        'Purpose: Remove Dynamic Menu Items and Toolbar Buttons
        '----------------------------------------------------------
        DevTools.RearangeStatusRibbon("")
    End Sub

    Private Sub GoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Enter
        GoodCode.SelectAll()
    End Sub

    Private Sub GoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 opens the good-code lookup, which fills GoodCode and GoodName; Enter moves focus and
        ' still passes through DownKey.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.SerachByGoodCode, GoodCode, GoodName, Pub1.CallTypeEnum.LookUp, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
        Else
            If KeyCode = 13 Then
                Tools.MoveHandle(KeyCode)
            End If
            DownKey(KeyCode)
        End If
    End Sub

    Private Sub GoodCode_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodCode.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        UpKey(KeyCode)
    End Sub

    Private Sub GoodCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Leave
        ' Auto-complete entries may carry extra text after a bar; only the part before it is kept,
        ' so '1001 | Widget' becomes '1001'.
        If Me.GoodCode.Text.Contains("|") Then
            GoodCode.Text = Me.GoodCode.Text.Split("|")(0).Trim()
        End If
        ' An invalid code is wiped and the batch fields are not prepared.
        If Not GoodCode_Valid() Then
            GoodCode.Text = ""
            Exit Sub
        End If
        ' With a valid code, switches the form state and proposes the next batch number for this
        ' good and year.
        Call SetState(2)
        BatchNo.Focus()
        BatchNo.Text = maxBatchNo()
    End Sub
    ' مقدار ماکسیمم شماره سریال را =====================================================
    Private Function maxBatchNo() As Integer

        Dim tbl As DataTable
        ' Asks for the highest batch number plus one among this good's batches in the current
        ' financial year; with batches 1, 2 and 5 it returns 6.
        tbl = JMPUB.SQLLib.SelectX("select max(isnull(batchNo ,0) + 1 ) from G_GoodBatch " &
                                   "where FinancYear = '" & SqlStr(Me.financYear.Text) & "' and " &
                                    "GoodCode = '" & SqlStr(Me.GoodCode.Text) & "'", Nothing, "", True, 0, 200, False, False, 3600)
        ' MAX over no matching rows still returns one NULL row, so the fallback argument 1 to
        ' NullCheck makes a good's first batch number 1; an empty result table is handled the same
        ' way.
        If tbl.Rows.Count = 0 Then
            maxBatchNo = 1
        Else
            maxBatchNo = Tools.NullCheck(tbl.Rows(0)(0), 1)
        End If
        tbl.Dispose()

    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, so a'b becomes
    ''' a''b; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlStr(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
