' Handles the command buttons of an accounting-document entry form whose grid fgList holds the
' document's rows. The handlers save after checking permissions, dates, rows and balance; delete;
' start a new document; save and retrieve drafts; copy the document as a new one, optionally
' keeping only the selected rows; open a draft manager; and print through Crystal report controls.
' They share form state: Cstate, AutoFlag, DocModFlag, AlDocNo, isTemp, WhenExit and the
' connection MyCn. Grid row 0 is the header and the last row is a blank entry row, so data rows
' run from 1 to Rows - 2.
Imports System.Data.SqlClient
Imports AxCrystal
Imports C1.Win.C1FlexGrid
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB

Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm



#Region " Code created by application "

    ''' <summary>
    ''' Validation runs in a fixed order and stops at the first failure. Every validation exit
    ''' re-enables the button that was disabled on entry. If all checks pass, the rows are saved in
    ''' one transaction on MyCn.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim myTrans As SqlTransaction
        Dim i As Short
        i = 1
        Me.cmdSave.Enabled = False
        'Pass AutoFlag state, when it is set from frmDocSearch
        If AutoFlag <> 0 Then
            Me.cmdSave.Enabled = True
            Exit Sub
        End If
        ' An editable (new) document needs IsWrite and a modified one needs IsMod. The numeric
        ' messages are codes passed to Message.Msg.
        If Cstate = enmFormState.frmStateEditable And Not UserAcR.IsWrite Then
            Dim MsgStr As String
            Dim mystyle As MsgBoxStyle
            MsgStr = CStr(14)
            mystyle = MsgBoxStyle.OkOnly
            Message.Msg(MsgStr, mystyle)
            Me.cmdSave.Enabled = True
            Exit Sub
        End If
        If Cstate = enmFormState.frmStateModify And Not UserAcR.IsMod Then
            Dim MsgStr As String
            Dim mystyle As MsgBoxStyle
            MsgStr = CStr(15)
            mystyle = MsgBoxStyle.OkOnly
            Message.Msg(MsgStr, mystyle)
            Me.cmdSave.Enabled = True
            Exit Sub
        End If
        If Cstate = enmFormState.frmStateModify Then
            ' In modify state A_AccDocuments(0) must hold the loaded document header. Changing
            ' another user's document needs both IsMod and IsWriteAll.
            If A_AccDocuments(0).Item("UserCode") <> MyUserCode Then
                If Not (UserAcR.IsMod And UserAcR.IsWriteAll) Then
                    Dim MsgStr As String
                    Dim mystyle As MsgBoxStyle
                    MsgStr = CStr(15)
                    mystyle = MsgBoxStyle.OkOnly
                    Message.Msg(MsgStr, mystyle)
                    Me.cmdSave.Enabled = True
                    Exit Sub
                End If
            End If
        End If

        ' A nonzero AlDocNo, or DocModFlag being False, ends the save silently, with no message.
        If Val(AlDocNo.Text) <> 0 Then
            cmdSave.Enabled = True
            Exit Sub
        End If
        If DocModFlag = False Then
            cmdSave.Enabled = True
            Exit Sub
        End If


        'Check Docdate
        If FinancYear.Text <> Val(objYear.Financyear) Then
            ' Reached when the year shown on the form differs from objYear.Financyear, so records
            ' of another financial year cannot be saved.
            Dim msgstr As String
            Dim MsgStyle As MsgBoxStyle
            msgstr = "ركورد انتخاب شده مربوط به سال جاري نمي باشد."
            MsgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msgstr, MsgStyle)
            Me.cmdSave.Enabled = True
            Exit Sub
        End If

        ' A negative DateCorrect result rejects the login date and focus returns to the date
        ' picker.
        If objYear.DateCorrect(dtpLogin.Text, True) < 0 Then
            dtpLogin.Focus()
            Me.cmdSave.Enabled = True
            Exit Sub
        End If

        If DocDate <= 0 Then
            Dim msgstr As String
            Dim MsgStyle As MsgBoxStyle

            msgstr = " تاريخ صحيح سند را وارد كنيد"
            MsgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msgstr, MsgStyle)
            dtpLogin.Focus()
            Me.cmdSave.Enabled = True
            Exit Sub
        End If
        ' Check DocDesc
        If Len(Trim(DocDesc.Text)) = 0 Then
            ' A blank description is stored as a single space rather than an empty string.
            DocDesc.Text = " "
        End If
        ' With the header and the entry row counted, Rows <= 2 means no data rows. For example,
        ' Rows = 3 leaves one data row, at index 1.
        If fgList.Rows <= 2 Then
            Dim MsgStr As String
            Dim mystyle As MsgBoxStyle
            MsgStr = "سند خالي  است"
            mystyle = MsgBoxStyle.OkOnly
            Message.Msg(MsgStr, mystyle)
            fgList.Focus()
            Me.cmdSave.Enabled = True
            Exit Sub
        End If

        ' Column 7 holds the debit and column 8 the credit, as the totals below show. Each row
        ' needs a nonzero amount in at least one of them.
        For i = 1 To fgList.Rows - 2
            If Val(fgList.TextMatrix(i, 7)) = 0 And Val(fgList.TextMatrix(i, 8)) = 0 Then
                Dim MsgStr As String
                Dim mystyle As MsgBoxStyle
                MsgStr = "مبلغ را وارد كنيد "
                mystyle = MsgBoxStyle.OkOnly
                Message.Msg(MsgStr, mystyle)
                fgList.Focus()
                fgList.Col = 7
                fgList.Row = i
                fgList.ShowCell(i, 6)
                Me.cmdSave.Enabled = True
                Exit Sub

            End If
        Next
        ' Column 3 must be present and nonzero on every row.
        For i = 1 To fgList.Rows - 2
            ' 1392/02/02
            If CStr(Trim(fgList.TextMatrix(i, 3))) = "" Or Val(fgList.TextMatrix(i, 3)) = 0 Then
                Dim MsgStr As String
                Dim mystyle As MsgBoxStyle
                MsgStr = "کد مرکز فعالیت را وارد كنيد "
                mystyle = MsgBoxStyle.OkOnly
                Message.Msg(MsgStr, mystyle)
                fgList.Focus()
                fgList.Col = 3
                fgList.Row = i
                fgList.ShowCell(i, 3)
                Me.cmdSave.Enabled = True
                Exit Sub

            End If
        Next
        ' Column 6, the row description, must not be blank.
        For i = 1 To fgList.Rows - 2
            ' 1392/02/02
            If CStr(Trim(fgList.TextMatrix(i, 6))) = "" Then
                Dim MsgStr As String
                Dim mystyle As MsgBoxStyle
                MsgStr = "شرح آرتيكل را وارد كنيد "
                mystyle = MsgBoxStyle.OkOnly
                Message.Msg(MsgStr, mystyle)
                fgList.Focus()
                fgList.Col = 6
                fgList.Row = i
                fgList.ShowCell(i, 6)
                Me.cmdSave.Enabled = True
                Exit Sub

            End If
        Next
        'Check The Value is zero or Not
        Dim DebtPrice As Double
        ' The loop below adds up debit and credit and re-checks each row's detail codes against
        ' fallback columns.
        Dim CreditPrice As Double
        DebtPrice = 0
        CreditPrice = 0
        'The equolity of DebtPrice and CreditPrice will be checked to satisfy minimum accountability
        For i = 1 To fgList.Rows - 2
            DebtPrice = DebtPrice + fgList.ValueMatrix(i, 7)
            CreditPrice = CreditPrice + fgList.ValueMatrix(i, 8)

            'Retrieve row i is checked
            'Although I think these things are checked before, I am surprised that Why I check them again
            'There is conflict between this codes and, codes before

            If Val(fgList.TextMatrix(i, 19)) = 0 And Val(fgList.TextMatrix(i, 3)) = 0 Then
                ' Fails only when both column 19 and column 3 read as zero.
                Dim MsgStr As String
                Dim mystyle As MsgBoxStyle
                MsgStr = "  مرکز فعالیت حساب معين تفصيل دار وارد نشده است "
                mystyle = MsgBoxStyle.OkOnly
                Message.Msg(MsgStr, mystyle)
                fgList.Focus()
                fgList.Row = i
                fgList.Col = 3
                fgList.ShowCell(i, 3)
                Me.cmdSave.Enabled = True
                Exit Sub
            End If

            ' Column 9 is used when filled, otherwise column 18, and column 4 must also be zero to
            ' fail. For example, column 9 blank, column 18 "0" and column 4 "0" stops the save,
            ' while column 9 "5" passes.
            If (IIf(Trim(fgList.TextMatrix(i, 9)) = "", Val(fgList.TextMatrix(i, 18)), Val(fgList.TextMatrix(i, 9))) = 0) And (Val(fgList.TextMatrix(i, 4)) = 0) Then
                Dim MsgStr As String
                Dim mystyle As MsgBoxStyle
                MsgStr = "  تفصيل حساب معين تفصيل دار وارد نشده است "
                mystyle = MsgBoxStyle.OkOnly
                Message.Msg(MsgStr, mystyle)
                fgList.Focus()
                fgList.Row = i
                fgList.Col = 4
                fgList.ShowCell(i, 4)
                Me.cmdSave.Enabled = True
                Exit Sub
            End If

            ' When column 20 is blank, Detail3Flag decides: True gives 1 and passes, False gives
            ' 0, so column 5 must then be nonzero.
            If (IIf(Trim(fgList.TextMatrix(i, 20)) = "", IIf(Detail3Flag, 1, 0), Val(fgList.TextMatrix(i, 20))) = 0) And (Val(fgList.TextMatrix(i, 5)) = 0) Then
                Dim MsgStr As String
                Dim mystyle As MsgBoxStyle
                MsgStr = "  تفصيل 3  حساب معين تفصيل دار وارد نشده است "
                mystyle = MsgBoxStyle.OkOnly
                Message.Msg(MsgStr, mystyle)
                fgList.Focus()
                fgList.Row = i
                fgList.Col = 5
                fgList.ShowCell(i, 5)
                Me.cmdSave.Enabled = True
                Exit Sub
            End If
        Next

        ' calcSum refreshes Remain before it is compared below.
        calcSum()

        ' Both the unformatted Remain and the local totals must agree. Debits of 1000 against
        ' credits of 900 stop the save.
        If Val(LPriceUnFormat(Remain.Text)) <> 0 Or DebtPrice <> CreditPrice Then
            Dim MsgStr As String
            Dim mystyle As MsgBoxStyle
            MsgStr = " سند بالانس نيست"
            mystyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(MsgStr, mystyle)
            Me.cmdSave.Enabled = True
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The entry row is dropped so save sees only data rows. ErrorHandler adds it back on
        ' failure.
        fgList.Rows = fgList.Rows - 1

        myTrans = MyCn.BeginTransaction()
        Dim all_ok As Boolean
        all_ok = True
        ' The maximum temporary number for the year is read inside the same transaction, with
        ' quotes in the year text doubled.
        A_AccDocMaxNo = New DataView(UseX("A_AccDocMaxNo", "FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "'", myTrans, "", 0, 200, False, 3600))
        ' Numbering: a year with no documents starts at 1. Otherwise a zero or out-of-range number
        ' becomes max + 1. For example, with a max of 41, "جديد" (Val 0) or "50" becomes 42, while
        ' "30" is kept.
        If Cstate = (enmFormState.frmStateModify) Or Cstate = enmFormState.frmStateEditable Then
            If A_AccDocMaxNo.Count = 0 Then
                TempDocNo.Text = CStr(1)
                'Add valid from view
            Else
                If Val(TempDocNo.Text) = 0 Or Val(TempDocNo.Text) > A_AccDocMaxNo(0).Item("MaxTempDocNo") + 1 Then
                    TempDocNo.Text = CStr(A_AccDocMaxNo(0).Item("MaxTempDocNo") + 1)
                End If
            End If
        End If
        ' The transaction is committed only when save returns True. False jumps to ErrorHandler,
        ' which rolls it back.
        If save(myTrans) Then
            myTrans.Commit()
            Dim MsgStr As String
            Dim mystyle As MsgBoxStyle
            MsgStr = CStr(1)
            mystyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(MsgStr, mystyle)

            ' Bindings are refreshed unless Dsc_Srch.FirstLastRet is set. Clearing WhenExit stops
            ' cmdNew and cmdTempRet from asking prompt 12.
            If Not Dsc_Srch.FirstLastRet Then adcdoc.ResetBindings(True)
            SetState(enmFormState.frmStateModify)
            WhenExit = False
        Else
            GoTo ErrorHandler ' The Error

        End If

        ' isTemp is set by cmdTempRet. The user's draft rows are deleted in a second transaction
        ' after the main commit. If that fails, only the draft deletion is rolled back and isTemp
        ' stays True.
        If isTemp Then
            Dim MsgStr As String
            Dim mystyle As MsgBoxStyle
            MsgStr = "سند پیش نویس پاک شود ؟"
            mystyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question
            If Message.Msg(MsgStr, mystyle) = MsgBoxResult.Yes Then
                Dim i2 As Integer

                Dim MyTrans2 As SqlTransaction
                Try
                    MyTrans2 = MyCn.BeginTransaction
                    i2 = ExecuteX("Delete from A_preAccDocItems where preUserCode = " & MyUserCode, False, 200, False, True, 0, MyTrans2)
                    MyTrans2.Commit()
                    isTemp = False
                Catch ex As Exception
                    MyTrans2.Rollback()
                End Try
            End If
        End If

        Me.Cursor = Cursors.Default


        Exit Sub

ErrorHandler:
        ' all_ok makes the rollback run once. The entry row, the button and the cursor are then
        ' restored.
        If all_ok Then
            myTrans.Rollback()
            all_ok = False
        End If
        DevTools.QueryErrors(False)
        fgList.Rows = fgList.Rows + 1
        Me.cmdSave.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
#End Region

    ''' <summary>
    ''' Reads the report settings for DocOpCode from baseDocPatternV, builds the report path and a
    ''' query for this year and TempDocNo, then runs the report. Any error is shown in a MsgBox.
    ''' </summary>
    Private Sub cmdDetailExp_Click()

        '============ printing reports
        On Error GoTo errhand


        Dim reportView As DataView
        Dim mPath1 As String
        Dim p1 As String


        'only one row is in DataView

        reportView = New DataView(UseX("baseDocPatternV", "opCode = " & DocOpCode, Nothing, "", 0, 200, False, 3600))
        ' No pattern row means the report cannot be located, so the view is disposed and the
        ' handler stops.
        If reportView.Count = 0 Then
            reportView.Dispose()
            MsgBox("به درستي انجام نگرفته است.BaseDocPatternتنظيمات مربوط به جدول")
            Exit Sub
        End If

        crsDocAnalyz.ReportFileName = objConnect.RepPath & reportView(0).Item("reportPath") & reportView(0).Item("ReportFileName")
        crsDocAnalyz.Connect = objConnect.RepCon

        crsDocAnalyz.SQLQuery = "select * FROM " & reportView(0).Item("viewName") & " where FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & Val(TempDocNo.Text)

        crsDocAnalyz.RetrieveDataFiles()
        mPath1 = crsDocAnalyz.DataFiles(0)
        ' InStr returns a position, so any dot counts as True. The text before the first dot is
        ' replaced with DatabaseName: "X.dbo.V" becomes DatabaseName & ".dbo.V".
        If InStr(1, mPath1, ".") Then
            p1 = Trim(objConnect.DatabaseName) & Mid(mPath1, InStr(1, mPath1, "."))
            crsDocAnalyz.DataFiles(0) = p1
        End If

        ' Action = 1 starts the report once the formulas are set.
        crsDocAnalyz.Formulas(10) = "UserName ='" & MyUserName & "'"
        crsDocAnalyz.Action = 1

        Exit Sub

errhand:
        MsgBox(Err.Description)
    End Sub
    Private Sub cmdDetailMyExp_Click()

        On Error GoTo errhand

        Me.Cursor = Cursors.WaitCursor

        Report1.ReportFileName = objConnect.RepPath & "\..\Indiv\Pub\chapDoc.rpt"
        Report1.Connect = objConnect.RepCon

        ' Uses a fixed report file relative to RepPath, filtered to this year and TempDocNo.
        Report1.SQLQuery = " SELECT *" & _
            " FROM A_AccDocChap" & _
            " WHERE  FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & Val(TempDocNo.Text)

        ' ReportLatestPage is read before Action runs. SumStr holds the NtoS.NTOA text of the
        ' debit total.
        Report1.Formulas(0) = "totalpage=" & Str(Report1.ReportLatestPage)
        Report1.Formulas(1) = "SumStr = '" & NtoS.NTOA(SumDebtPrice.Text) & " ريال '"

        Report1.Formulas(10) = "UserName ='" & MyUserName & "'"
        Report1.Action = 1
        Me.Cursor = Cursors.Default

        Exit Sub
errhand:
        Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click()

        'add transaction handling
        Dim myTrans As SqlTransaction
        Dim MsgStr As String
        Dim mystyle As MsgBoxStyle
        ' Documents with AutoFlag, a nonzero AlDocNo or a False DocModFlag are refused with
        ' message 16, as is a user without IsDel.
        If AutoFlag <> 0 Or Val(AlDocNo.Text) <> 0 Or DocModFlag = False Then
            MsgStr = CStr(16)
            mystyle = MsgBoxStyle.OkOnly
            Message.Msg(MsgStr, mystyle)
            Exit Sub
        End If
        If UserAcR.IsDel = False Then
            MsgStr = CStr(16)
            mystyle = MsgBoxStyle.OkOnly
            Message.Msg(MsgStr, mystyle)
            Exit Sub
        End If

        ' Deleting another user's document needs both IsDel and IsWriteAll. This check is skipped
        ' when no header row is loaded.
        If A_AccDocuments.Count > 0 Then
            If A_AccDocuments(0).Item("UserCode") <> MyUserCode Then
                If Not (UserAcR.IsDel And UserAcR.IsWriteAll) Then
                    MsgStr = CStr(16)
                    mystyle = MsgBoxStyle.OkOnly
                    Message.Msg(MsgStr, mystyle)
                    Exit Sub
                End If
            End If
        End If

        MsgStr = "آيا مي  خواهيد حذف شود؟"
        mystyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.SystemModal
        If Not Message.Msg(MsgStr, mystyle) = MsgBoxResult.Yes Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        myTrans = MyCn.BeginTransaction()
        ' DeleteProc works inside the transaction. On success the form is cleared and returned to
        ' save state for a new number.
        If DeleteProc(myTrans) Then
            myTrans.Commit()
            MsgStr = " سند شماره " & FinancYear.Text & "/" & TempDocNo.Text & " حذف شد"
            mystyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(MsgStr, mystyle)
            If Not Dsc_Srch.FirstLastRet Then adcdoc.ResetBindings(True)
            clrForm()
            SetState(enmFormState.frmStateSave)
            TempDocNo.Focus()
        Else
            myTrans.Rollback()
            MsgStr = " عدم حذف سند"
            mystyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(MsgStr, mystyle)
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        Dim msgstr As String
        Dim MsgStyle As MsgBoxStyle
        msgstr = CStr(21)
        MsgStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.SystemModal
        If Message.Msg(msgstr, MsgStyle) <> MsgBoxResult.Yes Then Exit Sub
        ' Columns 4 and 5 are hidden and their show flags reset after the first confirmation.
        fgList.ColHidden(4) = True
        fgList.ColHidden(5) = True
        FlagShow2 = False
        FlagShow3 = False
        ' A second confirmation is needed while WhenExit marks unsaved work.
        If WhenExit Then
            msgstr = CStr(12)
            MsgStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.SystemModal
            If Message.Msg(msgstr, MsgStyle) <> MsgBoxResult.Yes Then Exit Sub
        End If
        Call clrForm()
        SetState(enmFormState.frmStateSave)
        ' Val of this text is 0, so the next save assigns max + 1.
        TempDocNo.Text = "جديد"
        TempDocNo.Focus()
        TempDocNo.SelectAll()
        isTemp = False
    End Sub
    Private Sub cmdTempSave_Click()

        Dim msgstr As String
        Dim MsgStyle As MsgBoxStyle

        ' And binds tighter than Or. With Rows = 2, the check looks at column 1 of row 1: "15"
        ' lets a draft save proceed where cmdSave would refuse it.
        If fgList.Rows < 2 Or fgList.Rows = 2 And Val(fgList.TextMatrix(1, 1)) = 0 Then
            msgstr = "سند خالي  است"
            MsgStyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(msgstr, MsgStyle)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' TempSave reports success as a Boolean, and each outcome shows its own message.
        If TempSave() Then
            msgstr = " ثبت پيش نويس انجام شد"
            MsgStyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(msgstr, MsgStyle)
            fgList.Focus()
        Else
            msgstr = " عدم ثبت پيش نويس"
            MsgStyle = MsgBoxStyle.Critical + MsgBoxStyle.SystemModal
            Message.Msg(msgstr, MsgStyle)
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdTempRet_Click()
        If WhenExit Then
            Dim msgstr As String
            Dim MsgStyle As MsgBoxStyle
            msgstr = CStr(12)
            MsgStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.SystemModal
            If Message.Msg(msgstr, MsgStyle) <> MsgBoxResult.Yes Then Exit Sub
        End If

        ' After a successful retrieve the form becomes editable, and isTemp makes the next save
        ' offer to delete the draft.
        If TempRetreiv() Then
            SetState(enmFormState.frmStateEditable)
            isTemp = True
            dtpLogin.Focus()
        End If
    End Sub

    Private Sub cmdLikeDoc_Click()

        Dim msgstr As String
        Dim MsgStyle As MsgBoxStyle
        ' Rows of 2 or fewer means only the header and entry row.
        If fgList.Rows < 2 Or fgList.Rows = 2 Then
            msgstr = "سند خالي  است"
            MsgStyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(msgstr, MsgStyle)
            Exit Sub
        End If
        If Val(Remain.Text) <> 0 Then
            msgstr = "سند بالانس نيست"
            MsgStyle = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            Message.Msg(msgstr, MsgStyle)

            Exit Sub
        End If

        ' The copy is marked as new. AlDocNo, AutoFlag and DocModFlag are reset so that the early
        ' exits in cmdSave_Click do not block it, and the editable state makes the save assign a
        ' fresh TempDocNo.
        TempDocNo.Text = "جديد"
        AlDocNo.Text = "0"


        AutoFlag = 0

        DocModFlag = True
        SetState(enmFormState.frmStateEditable)
        dtpLogin.Focus()

    End Sub

    Private Sub cmdPreDocMan_Click()

        ' Only user-editable states can reach the manager. TempDocNo_Valid runs first, then the
        ' grid allows editing and manual drag and drop.
        If Cstate = enmFormState.frmStateModify Or Cstate = enmFormState.frmStateSave Or Cstate = enmFormState.frmStateEditable Then
            TempDocNo_Valid()
            fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            Dim frmDM As frmPreDocsManager
            With fgList
                .DragMode = C1.Win.C1FlexGrid.DragModeEnum.Manual
                .DropMode = C1.Win.C1FlexGrid.DropModeEnum.Manual
            End With

            ' Opened non-modally with this form as owner.
            frmDM = New frmPreDocsManager
            frmDM.Show(Me)
        Else
            MsgBox("مدیریت پیش نویس فقط در مورد اسناد قابل اصلاح قابل دستیابی است نه اسناد سیستمی", , "توجه")
        End If
    End Sub

    Private Sub cmdLikeDocMultiSelect_Click()
        ' Rows outside the selection are removed first, so the copy keeps only the selected rows.
        DeleteUnSelectedRow(GetUnSelectedRow())
        Call cmdLikeDoc_Click()
        fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
    End Sub

    '1392/08/19
    Public Function DeleteUnSelectedRow(ByVal unSelectedRow As List(Of Integer))
        Dim i As Integer
        Dim List As New List(Of Integer)
        List = unSelectedRow
        ' Removing from the highest index down keeps the remaining indices valid. For [2,5], row 5
        ' goes first; forward order would remove 2 and then the row that was originally 6.
        For i = List.Count - 1 To 0 Step -1
            fgList.RemoveItem(List(i))

        Next
    End Function
    Public Function GetUnSelectedRow() As List(Of Integer)
        Dim i As Integer
        Dim SltRow As New List(Of Integer)
        Dim unSltRow As New List(Of Integer)
        ' The selection is taken as the contiguous range from TopRow to BottomRow.
        For i = fgList.Selection.TopRow To fgList.Selection.BottomRow
            SltRow.Add(i)
        Next
        ' Runs to Rows - 2, so the trailing entry row is kept even when it is outside the
        ' selection.
        For i = 1 To fgList.Rows - 2
            ' For example, with Rows = 6 and rows 2 to 3 selected, the result is [1, 4].
            If Not SltRow.Contains(i) Then
                unSltRow.Add(i)
            End If
        Next
        Return unSltRow
    End Function
End Class
End Namespace
