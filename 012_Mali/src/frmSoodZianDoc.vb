' Runs a year-end closing step for the current financial year: the user picks an account code,
' checks the document date and saves. Saving calls the stored procedure A_spSoodZianDoc inside a
' transaction, and it returns the closing document number (closeDocNo). Load fills in the year and
' either a default date or the existing closing document, which cmdSave then replaces. A separate
' button writes a typed document number straight into A_FinancYearInf.CloseDocNo. Each handler
' depends on thisYear, which is set only in Load.
Option Strict Off
Option Explicit On

Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.DBHandler
Imports JMPUB.FMT1
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Imports JMPUB.Message
Imports System.Data
Imports System.Data.SqlClient

Friend Class frmSoodZianDoc
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Copied from objYear.Financyear in Load. Every year filter and the stored-procedure call use
    ''' it, so Load must run before any other handler.
    ''' </summary>
    Dim thisYear As Short


    ''' <summary>
    ''' Selecting the whole text on entry means the first keystroke replaces the old code.
    ''' </summary>
    Private Sub AstAccCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCode.Enter
        With AstAccCode
            .SelectAll()
        End With
    End Sub

    Private Sub AstAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        'If we press [Enter] key in Account Code control then
        'checks this code and initializes AstAccDesc
        'to be compatible with database.
        If KeyCode = System.Windows.Forms.Keys.Enter And Trim(AstAccCode.Text) <> "" Then
            Dim Tbl As DataTable
            ' Val reads the leading digits only, so "12a" looks up code 12 and "abc" looks up 0.
            ' If no row matches, both boxes are cleared so an unknown code is never left in place.
            Tbl = UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccCode.Text))
            If Tbl.Rows.Count = 0 Then
                AstAccCode.Text = ""
                AstAccDesc.Text = ""
            Else
                AstAccDesc.Text = CStr(Tbl.Rows(0).Item("AstAccDesc"))
            End If
        End If

        'checks if we opressed [F2] key then shows help form.

        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 is checked apart from the Enter branch, so it opens the search even when the box
            ' is empty.
            DscSrch(enmSearchCode.AstAcc, AstAccCode, AstAccDesc, CallTypeEnum.srch)
        End If
    End Sub

    Private Sub AstAccCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCode.Leave
        ' Leave repeats the Enter lookup so a code that is typed and then tabbed past is also
        ' checked. A blank box is skipped, and cmdSave rejects it later.
        If Trim(AstAccCode.Text) = "" Then Exit Sub

        ' Checks this accountant code and initializes the
        ' "AstAccDesc" to be compatible with the database.
        Dim Tbl As DataTable
        Tbl = UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccCode.Text))
        If Tbl.Rows.Count = 0 Then
            AstAccCode.Text = ""
            AstAccDesc.Text = ""
        Else
            AstAccDesc.Text = CStr(Tbl.Rows(0).Item("AstAccDesc"))
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' ErrCode is handed to the error helpers in RepErr to report where the failure happened.
        Dim ErrCode As Short = 1
        Dim TrMode As Boolean = False
        ' From here on, any runtime error jumps to RepErr.
        On Error GoTo RepErr
        Dim MyTr As SqlTransaction

        If Trim(AstAccCode.Text) = "" Then
            JMPUB.Message.Msg("كد معين را وارد كنيد")
            AstAccCode.Focus()
            Exit Sub
        End If

        ' DtoN turns the date text into a number, which is compared against the numeric startDate
        ' and endDate of this year's row. A date outside that range stops the save.
        Dim FinancTbl As DataTable = UseX("A_FinancYearInf", "financYear = " & thisYear)
        If DtoN(EDocDate.Text) > FinancTbl.Rows(0).Item("endDate") Or _
           DtoN(EDocDate.Text) < FinancTbl.Rows(0).Item("startDate") Then
            JMPUB.Message.Msg("تاريخ سند نادرست است")
            EDocDate.Focus()
            Exit Sub
        End If

        ' A filled EDocNo means a closing document already exists, so a different confirmation
        ' text is shown than for a first save.
        If (Trim(EDocNo.Text) <> "") Then
            If JMPUB.Message.Msg("در صورت ادامه عمليات سند سود و زيان قبلي حذف خواهند شد. آيا مايل به ادامه كار هستيد", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            Else
                ' DoEvents lets the message box close and the form repaint before the long
                ' database call.
                System.Windows.Forms.Application.DoEvents()
            End If
        Else
            If JMPUB.Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If

        'Change the cursor to the state of File system is occupied
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdSave.Enabled = False

        'Begins Transaction
        MyTr = MyCn.BeginTransaction
        ' TrMode marks an open transaction so RepErr rolls back only when one was begun.
        TrMode = True
        Dim s As String
        ' The year is sent quoted and the others as numbers. A blank EDocNo gives Val = 0, and a
        ' filled one passes the current document number.
        s = "A_spSoodZianDoc '" & thisYear & "' , " & Val(AstAccCode.Text) & " , " & DtoN(EDocDate.Text) & " , " & _
            MyUserCode & " , " & Val(EDocNo.Text)
        Dim Tbl As DataTable = SelectX(s, MyTr, "", True, 10)
        ' A closeDocNo of zero or less counts as failure. The code jumps to RepErr, which rolls
        ' back. A positive value is committed and shown.
        If Tbl.Rows(0).Item("closeDocNo") <= 0 Then
            GoTo RepErr
        Else
            MyTr.Commit()
            JMPUB.Message.Msg("اتمام عمليات")
            EYear.Text = CStr(thisYear)
            EDocNo.Text = CStr(Tbl.Rows(0).Item("closeDocNo"))
            cmdSave.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

' Reached on a runtime error or on a non-positive closeDocNo. The ADO check runs first, then the
' VB check, and PushErr records any error that neither recognizes.
RepErr:
        cmdSave.Enabled = True
        With Err()
            If Not CheckAdoErr(Err, ErrCode) Then
                If Not CheckVBErr(ErrCode) Then
                    PushErr("CmdSave: Unknown Error! ", ErrCode)
                End If
            End If
        End With
        If TrMode Then
            MyTr.Rollback()
            TrMode = False
        End If
        QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdSaveDocNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveDocNo.Click
        ' The next year's row must exist before this year's CloseDocNo can be set.
        Dim NextYearTbl As DataTable = UseX("A_FinancYearInf", "financYear = " & thisYear + 1)
        Dim s As String
        If NextYearTbl.Rows.Count = 0 Then
            JMPUB.Message.Msg("ابتدا بايد سال مالي " & thisYear + 1 & " را تعريف كنيد")
        ElseIf Not IsNumeric(EDocNo.Text) Then
            JMPUB.Message.Msg("شماره سند را وارد كنيد.")
            EDocNo.Focus()
        Else
            If JMPUB.Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim Tr As SqlTransaction
            On Error GoTo RepErr
            Tr = MyCn.BeginTransaction
            ' InvariantCulture keeps culture-specific separators out of the SQL number. CLng
            ' rounds, so "12.6" passes IsNumeric and is stored as 13.
            s = "Update A_FinancYearInf set CloseDocNo = " & CLng(EDocNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where FinancYear = " & thisYear
            ' A negative return from ExecuteX counts as failure and is rolled back.
            If ExecuteX(s, False, , , , , Tr) < 0 Then
                GoTo RepErr
            Else
                Tr.Commit()
                JMPUB.Message.Msg(".ثبت انجام شد")
                Exit Sub
            End If
' The label sits inside the Else branch, after On Error and BeginTransaction, so it can only be
' reached once a transaction exists.
RepErr:
            Tr.Rollback()
            JMPUB.Message.Msg(".خطا در ثبت")
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
        With EDocDate
            .SelectAll()
        End With
    End Sub

    Private Sub EDocNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocNo.Enter
        With EDocNo
            .SelectAll()
        End With
    End Sub

    Private Sub EDocNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocNo.Leave
        If Trim(EDocNo.Text) = "" Then Exit Sub
        ' The lookup uses the year shown in EYear, not thisYear, and the typed temporary document
        ' number.
        Dim Tbl As DataTable = UseX("A_AccDocuments", "FinancYear = " & EYear.Text & " and TempDocNo = " & Val(EDocNo.Text))
        If Tbl.Rows.Count > 0 Then
            EDocDate.Text = CStr(Tbl.Rows(0).Item("strDocDate"))
        Else
            ' When no document is found, the date goes back to the blank mask pattern.
            EDocDate.Text = "____/__/__"
        End If
    End Sub

    Private Sub frmSoodZianDoc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' CFP runs first, then the year fields are filled.
    ''' </summary>
    Private Sub frmSoodZianDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        Dim Tbl As DataTable
        txtFinancYear.Text = objYear.Financyear
        thisYear = CShort(objYear.Financyear)
        Me.Text = "بستن حسابهاي سود و زياني سال " & thisYear
        EYear.Text = CStr(thisYear)
        Tbl = UseX("A_FinancYearInf", "FinancYear = " & thisYear)
        ' Without a row for this year there are no date bounds, so saving is disabled.
        If Tbl.Rows.Count = 0 Then
            cmdSave.Enabled = False
        Else
            ' A closeDocNo of 0 means no closing document yet, and the year's endDate becomes the
            ' default date. Otherwise the existing document number and its date are shown, with a
            ' message if that document is not in A_AccDocuments.
            If Tbl.Rows(0).Item("closeDocNo") = 0 Then
                EDocDate.Text = NtoD(Tbl.Rows(0).Item("endDate"))
            Else
                EYear.Text = CStr(thisYear)
                EDocNo.Text = CStr(Tbl.Rows(0).Item("closeDocNo"))
                Dim tblDoc As DataTable = UseX("A_AccDocuments", "FinancYear = " & thisYear & " and TempDocNo = " & CStr(Tbl.Rows(0).Item("closeDocNo")))
                If tblDoc.Rows.Count = 0 Then
                    JMPUB.Message.Msg("شماره سند سود و زيان در جدول A_FinancYearInf نامعتبر است")
                Else
                    EDocDate.Text = CStr(tblDoc.Rows(0).Item("strDocDate"))
                End If
            End If
            ' The inner join makes sure the default code from z_config exists in A_AstAccIdent.
            ' The first row supplies both the code and its description.
            Tbl = SelectX("select CloseAst,AstAccDesc from z_config c inner join A_AstAccIdent a on c.closeAst = a.AstAccCode")
            If Tbl.Rows.Count > 0 Then
                AstAccCode.Text = CStr(Tbl.Rows(0).Item("CloseAst"))
                AstAccDesc.Text = CStr(Tbl.Rows(0).Item("AstAccDesc"))
            End If
        End If
    End Sub
End Class
