' Builds the year-end closing document for the current financial year and the opening document for
' the next one. Load reads the year from Pub1.objYear into thisYear, which every handler then uses
' with thisYear + 1. Load also fills the closing (E) and opening (S) number and date fields from
' A_FinancYearInf and A_AccDocuments. cmdSave checks the dates and account natures, then runs
' A_spCloseAcc inside a transaction on Pub1.MyCn. cmdSaveDocNo instead stores hand-entered
' document numbers in A_FinancYearInf. Load must run before the other handlers, because they all
' rely on thisYear.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmAccCloseDoc
	
	''' <summary>
	''' Set once in Load; a value of 0 would make every query here target year 0 and year 1.
	''' </summary>
	Dim thisYear As Short
	
	
    Private Sub AstAccCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCode.Enter

        AstAccCode.SelectAll()
    End Sub
	
    ''' <summary>
    ''' Pressing Enter (key code 13) on a non-empty code looks it up in A_AstAccIdent. Val keeps
    ''' only the leading number, so "12a" queries AstAccCode = 12.
    ''' </summary>
    Private Sub AstAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim dv As DataView
        If KeyCode = 13 And Trim(AstAccCode.Text) <> "" Then
            dv = New DataView(SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccCode.Text), Nothing, "", 0, 200, False, 3600))
            ' An unknown code clears both boxes, so no stale description stays beside a wrong
            ' code.
            If dv.Count = 0 Then
                AstAccCode.Text = ""
                AstAccDesc.Text = ""
            Else
                AstAccDesc.Text = dv(0)("AstAccDesc")
            End If
        End If
    End Sub
	
    ''' <summary>
    ''' Repeats the Enter lookup, so a code that is typed and then tabbed past is resolved the same
    ''' way.
    ''' </summary>
    Private Sub AstAccCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCode.Leave

        If Trim(AstAccCode.Text) = "" Then Exit Sub
        Dim dv As DataView


        dv = New DataView(SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccCode.Text), Nothing, "", 0, 200, False, 3600))
        If dv.Count = 0 Then
            AstAccCode.Text = ""
            AstAccDesc.Text = ""
        Else
            AstAccDesc.Text = dv(0)("AstAccDesc")
        End If

    End Sub
	
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        
        Dim dvYear As DataView
        Dim ModuleCode As Short = 1

        On Error GoTo l_ErrHnd
        Dim didTran As Boolean

        ' The next year must already be defined, because its row supplies the range that the
        ' opening-document date must fall in.
        dvYear = New DataView(SQLLib.UseX("A_FinancYearInf", "financYear = " & thisYear + 1, Nothing, "", 0, 200, False, 3600))
        If dvYear.Count = 0 Then
            Message.Msg("ابتدا بايد سال مالي " & thisYear + 1 & " را تعريف كنيد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' DtoN turns the date text into a number that is compared with the stored bounds; a date
        ' equal to startDate or endDate passes.
        If DateConvert.DtoN(SDocDate.Text) > dvYear(0)("endDate") Or
            DateConvert.DtoN(SDocDate.Text) < dvYear(0)("startDate") Then
            Message.Msg("تاريخ سند افتتاحيه نادرست است", MsgBoxStyle.OkOnly)
            SDocDate.Focus()
            Exit Sub
        End If

        ' Reloads the current year's row, whose range bounds the closing-document date.
        dvYear = New DataView(SQLLib.UseX("A_FinancYearInf", "financYear = " & thisYear, Nothing, "", 0, 200, False, 3600))

        If DateConvert.DtoN(EDocDate.Text) > dvYear(0)("endDate") Or
        DateConvert.DtoN(EDocDate.Text) < dvYear(0)("startDate") Then
            Message.Msg("تاريخ سند اختتاميه نادرست است", MsgBoxStyle.OkOnly)
            EDocDate.Focus()
            Exit Sub
        End If

        Dim dvChecks As DataView
        Const Sp As String = "A_spAccNatureChange"


        ' A_spAccNatureChange is called with the year values from Pub1.objYear, not with thisYear.
        ' Any row it returns stops the save with a message about ledger accounts.
        dvChecks = New DataView(SQLLib.SelectX(Sp & " " & JMPUB.Pub1.objYear.Financyear & "," & JMPUB.Pub1.objYear.StartDate & "," & JMPUB.Pub1.objYear.EndDate, Nothing, "", True, 0, 200, False, False, 3600))

        If dvChecks.Count <> 0 Then
            Message.Msg(" بعضي از حسابهاي كل از ماهيت خود خارج شده اند", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A filled number field means earlier documents exist, so the user is warned they will be
        ' deleted; otherwise a plain confirmation is asked.
        If Trim(EDocNo.Text) <> "" Or Trim(Me.SDocNo.Text) <> "" Then
            If Message.Msg("در صورت ادامه عمليات سندهاي افتتاحيه و اختتاميه قبلي حذف خواهند شد. آيا مايل به ادامه كار هستيد", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            Else
                System.Windows.Forms.Application.DoEvents()
            End If
        Else
            If Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If


        ' The wait cursor and the disabled button stop a second click while the procedure runs;
        ' every exit path below restores both.
        Me.Cursor = Cursors.WaitCursor

        cmdSave.Enabled = False

        Dim myTran As System.Data.SqlClient.SqlTransaction
        ' didTran records that the error handler must roll this transaction back.
        myTran = Pub1.MyCn.BeginTransaction

        didTran = True

        Dim dv As DataView

        ' Arguments in order are: thisYear, closing date number, opening date number, system code,
        ' user code, the existing closing and opening numbers, and 150000. Val gives 0 for an
        ' empty number box.
        dv = New DataView(SQLLib.SelectX("A_spCloseAcc " & thisYear & " , " & DateConvert.DtoN(EDocDate.Text) & " , " & DateConvert.DtoN(SDocDate.Text) & " , " & Pub1.objConnect.SystemCode & "," & Pub1.MyUserCode & " , " & Val(EDocNo.Text) & " , " & Val(SDocNo.Text) & " , 150000 ", myTran, "", True, 10, 200, False, False, 3600))

        ' A StartDocNo of 0 or less in the first result row counts as failure: the work is rolled
        ' back and the number fields keep their old values.
        If dv(0)("StartDocNo") <= 0 Then
            myTran.Rollback()

            Message.Msg("خطا در عمليات", MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
        Else
            ' didTran is cleared before Commit, so if Commit raises, the handler will not try to
            ' roll back a finished transaction.
            didTran = False
            myTran.Commit()
            MsgBox("اسناد اختتاميه و افتتاحيه صادر شدند. ")
            ' Showing the returned numbers means a later run sees filled fields and asks the
            ' delete warning.
            EYear.Text = thisYear.ToString
            SYear.Text = (thisYear + 1).ToString
            EDocNo.Text = dv(0)("EndDocNo").ToString
            SDocNo.Text = dv(0)("StartDocNo").ToString

            cmdSave.Enabled = True
        End If


        Me.Cursor = Cursors.Default

        Exit Sub

l_ErrHnd:
        ' Errors that neither CheckAdoErr nor CheckVBErr accepts are pushed as a generic CmdSave
        ' message.
        If Not SQLLib.CheckAdoErr(Err, ModuleCode, False) Then
            Dim msg As String

            If SQLLib.CheckVBErr(ModuleCode) = False Then
                msg = "CmdSave: Unknown Error! "

                SQLLib.PushErr(msg, ModuleCode)
            End If
        End If


        ' Rolls back only while the transaction is still open.
        If didTran Then
            myTran.Rollback()
            didTran = False

        End If


        DevTools.QueryErrors(False)

        cmdSave.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
	
	
    ''' <summary>
    ''' Saves typed document numbers without running the closing procedure. Both fields must be
    ''' numeric, and the next year must exist.
    ''' </summary>
    Private Sub cmdSaveDocNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveDocNo.Click

        Dim dvYear As DataView

        Dim Sql As String
        Dim myTran As System.Data.SqlClient.SqlTransaction

        dvYear = New DataView(SQLLib.UseX("A_FinancYearInf", "financYear = " & thisYear + 1, Nothing, "", 0, 200, False, 3600))
        If dvYear.Count = 0 Then
            Message.Msg("ابتدا بايد سال مالي " & thisYear + 1 & " را تعريف كنيد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Not IsNumeric(EDocNo.Text) Then
            Message.Msg("شماره سند اختتاميه را وارد كنيد.", MsgBoxStyle.OkOnly)
            EDocNo.Focus()
            Exit Sub
        End If

        If Not IsNumeric(Me.SDocNo.Text) Then
            Message.Msg("شماره سند افتتاحيه را وارد كنيد.", MsgBoxStyle.OkOnly)
            SDocNo.Focus()
            Exit Sub
        End If

        If Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' The handler covers only the transaction work; errors during validation and prompts are
        ' not caught here.
        On Error GoTo l_ErrHnd


        myTran = Pub1.MyCn.BeginTransaction

        ' Both updates share one transaction, so the closing and opening numbers change together.
        ' An ExecuteX result below 0 jumps to the rollback.
        Sql = "Update A_FinancYearInf set EndDocNo = " & EDocNo.Text & " where FinancYear = " & thisYear
        If SQLLib.ExecuteX(Sql, False, 200, False, True, 0, myTran) < 0 Then GoTo l_ErrHnd
        Sql = "Update A_FinancYearInf set StartDocNo = " & SDocNo.Text & " where FinancYear = " & (thisYear + 1)
        If SQLLib.ExecuteX(Sql, False, 200, False, True, 0, myTran) < 0 Then GoTo l_ErrHnd
        Call myTran.Commit()
        Message.Msg(".ثبت انجام شد", MsgBoxStyle.OkOnly)
        Exit Sub

l_ErrHnd:
        myTran.Rollback()
        Message.Msg(".خطا در ثبت", MsgBoxStyle.OkOnly)

    End Sub
	
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Me.Close()
    End Sub
	
    Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter

        EDocDate.SelectAll()
    End Sub
	
	
    Private Sub EDocNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocNo.Enter

        EDocNo.SelectAll()
    End Sub
	
    ''' <summary>
    ''' Looks the number up in the closing year (EYear.Text) by TempDocNo and copies that document's
    ''' date. If nothing matches, the date is left unchanged.
    ''' </summary>
    Private Sub EDocNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocNo.Leave

        If Trim(EDocNo.Text) = "" Then Exit Sub
        Dim dv As DataView


        dv = New DataView(SQLLib.UseX("A_AccDocuments", "FinancYear = " & EYear.Text & " and TempDocNo = " & Val(EDocNo.Text), Nothing, "", 0, 200, False, 3600))

        If dv.Count > 0 Then
            EDocDate.Text = dv(0)("strDocDate")
        End If

    End Sub
	
	
    ''' <summary>
    ''' Forwards every key code on the form to Tools.MoveHandle.
    ''' </summary>
    Private Sub frmAccCloseDoc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Tools.MoveHandle(KeyCode)

    End Sub

    ''' <summary>
    ''' Load sets thisYear and the captions. It then fills each side from A_FinancYearInf: a stored
    ''' number of 0 means no document exists yet, so the year's end or start date is proposed
    ''' instead.
    ''' </summary>
    Private Sub frmAccCloseDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim dvDocs, dvYear As DataView
        Tools.CFP(Me)

        thisYear = CShort(Pub1.objYear.Financyear)
        Me.Text = "سند اختتاميه سال " & thisYear & " و سند افتتاحيه سال " & thisYear + 1
        EYear.Text = thisYear
        SYear.Text = thisYear + 1

        dvDocs = New DataView(SQLLib.UseX("A_FinancYearInf", "FinancYear = " & thisYear, Nothing, "", 0, 200, False, 3600))

        ' Without a row for the current year, only cmdSave is disabled and the next year is not
        ' examined.
        If dvDocs.Count = 0 Then
            cmdSave.Enabled = False
            Exit Sub
        End If

        If dvDocs(0)("EndDocNo") = 0 Then
            EDocDate.Text = DateConvert.NtoD(dvDocs(0)("endDate"))
        Else
            EYear.Text = thisYear.ToString
            EDocNo.Text = dvDocs(0)("EndDocNo").ToString

            ' A stored closing number is matched to its document to show that document's date; no
            ' match gives a warning and leaves the date empty.
            dvYear = New DataView(SQLLib.UseX("A_AccDocuments", "FinancYear = " & thisYear.ToString & " and TempDocNo = " & dvDocs(0)("EndDocNo").ToString, Nothing, "", 0, 200, False, 3600))
            If dvYear.Count = 0 Then

                Message.Msg("شماره سند اختتاميه در جدول A_FinancYearInf نامعتبر است", MsgBoxStyle.OkOnly)
            Else
                EDocDate.Text = dvYear(0)("strDocDate").ToString

            End If

        End If
        dvDocs = New DataView(SQLLib.UseX("A_FinancYearInf", "FinancYear = " & (thisYear + 1).ToString, Nothing, "", 0, 200, False, 3600))
        ' A missing next year disables both save buttons, since each one writes data for it.
        If dvDocs.Count = 0 Then
            Message.Msg("ابتدا بايد سال مالي " & (thisYear + 1).ToString & " را تعريف كنيد", MsgBoxStyle.OkOnly)
            cmdSave.Enabled = False
            cmdSaveDocNo.Enabled = False
            Exit Sub
        Else

            ' Same steps as the closing side, but using StartDocNo and startDate of the next year.
            If dvDocs(0)("StartDocNo") = 0 Then
                SDocDate.Text = DateConvert.NtoD(dvDocs(0)("startDate"))
            Else
                SYear.Text = thisYear + 1
                SDocNo.Text = dvDocs(0)("StartDocNo").ToString

                dvYear = New DataView(SQLLib.UseX("A_AccDocuments", "FinancYear = " & (thisYear + 1).ToString & " and TempDocNo = " & dvDocs(0)("StartDocNo").ToString, Nothing, "", 0, 200, False, 3600))
                If dvYear.Count = 0 Then

                    Message.Msg("شماره سند اختتاميه در جدول A_FinancYearInf نامعتبر است", MsgBoxStyle.OkOnly)
                Else
                    SDocDate.Text = dvYear(0)("strDocDate").ToString

                End If

            End If
        End If

    End Sub

    Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter

        SDocDate.SelectAll()
    End Sub

    Private Sub SDocNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocNo.Enter

        SDocNo.SelectAll()
    End Sub
    ''' <summary>
    ''' Unlike EDocNo_Leave, a number with no matching document in the next year resets the date to
    ''' the empty mask.
    ''' </summary>
    Private Sub SDocNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocNo.Leave

        If Trim(SDocNo.Text) = "" Then Exit Sub
        Dim dv As DataView

        dv = New DataView(SQLLib.UseX("A_AccDocuments", "FinancYear = " & SYear.Text & " and TempDocNo = " & Val(SDocNo.Text), Nothing, "", 0, 200, False, 3600))
        If dv.Count <> 0 Then
            SDocDate.Text = dv(0)("strDocDate")
        Else
            SDocDate.Text = "____/__/__"

        End If

    End Sub
End Class
