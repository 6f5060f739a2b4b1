' Builds the accounting voucher for the advance payments of the year and month chosen on the form.
' Saving first checks write access and that P_Advance holds rows for that period. It then reads
' PF54_V1, either refusing a period whose voucher is already permanent or offering to replace a
' temporary one. Make_Doc refills the staging data outside any transaction. The save handler then
' opens a transaction, deletes any earlier temporary voucher, and calls Ins_Doc, which inserts the
' new voucher and reads its number into TD; the user confirms before commit, otherwise everything
' is rolled back.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Salary.Checks
Imports System.Data
Imports JMPUB
Friend Class frmMakeDocAdvance
    Inherits DevExpress.XtraEditors.XtraForm
    Dim rsDoc As DataTable
    Dim Qr, Wr As DataTable
    ''' <summary>
    ''' Voucher number read back from P_Advance by Ins_Doc and shown in the confirmation prompt.
    ''' </summary>
    Dim TD As Integer
    ''' <summary>
    ''' Access rights for entry 816, loaded when the form opens and checked for write permission
    ''' before saving.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    Dim res_ As Short
    ''' <summary>
    ''' Financial year of an earlier temporary voucher found while saving; an empty string means
    ''' there is no old voucher to delete.
    ''' </summary>
    Dim FinancYear_ As String
    ''' <summary>
    ''' Temporary voucher number paired with FinancYear_ to select the old voucher rows for
    ''' deletion.
    ''' </summary>
    Dim TempDocNo_ As Short
    Private Sub Command1_Click()
    End Sub
    Private Sub frmMakeDocAdvance_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmMakeDocAdvance_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        Tools.CntFrm(Me) 'centr the form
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
        Yeeaar.Text = Pub1.CurYear
        ' The month comes from characters six and seven of the current date string, so "07" there
        ' gives Val 7 and selects index 6; the next line falls back to the first month when the
        ' result is out of range.
        Moonth.SelectedIndex = Val(Mid(Pub1.curDate, 6, 2)) - 1
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then Moonth.SelectedIndex = 0
        Tools.CntFrm(Me) 'centr the form
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 816)
        If UserAcR.IsRead <> True Then
            Exit Sub
        End If
    End Sub
    '
    Private Sub m_exit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    Private Sub m_Save_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_Save.Click
        Dim myTrans As SqlTransaction
        Dim DT, tbl As DataTable
        Dim ans As MsgBoxResult
        Dim str1 As String
        If UserAcR.IsWrite <> True Then
            Call Message.eMsg(Message.enmMssg.inputDenied, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Database months are 1-based, hence SelectedIndex + 1 in every filter on this form.
        DT = SQLLib.UseX("P_Advance", " Yeeaar = " & Yeeaar.Text & " and  moonth  = " &
                      Str(Moonth.SelectedIndex + 1), Nothing, "", 0, 200, False, 3600)
        If DT.Rows.Count = 0 Then
            PP_Public.MsgPer(6, "مساعده  اين ماه محاسبه نشده است")
            Exit Sub
        End If
        FinancYear_ = ""
        tbl = SQLLib.UseX("PF54_V1", " Yeeaar = " & Yeeaar.Text & " and  moonth  = " &
                      Str(Moonth.SelectedIndex + 1), Nothing, "", 0, 200, False, 3600)
        If tbl.Rows.Count > 0 Then
            ' A nonzero alDocNo marks a permanent voucher, which blocks saving; zero means only a
            ' temporary voucher exists, which the user may choose to replace.
            If tbl.Rows(0).Item("alDocNo") <> 0 Then
                str1 = "براي اين ماه سند حسابداري ثبت دائم شده است.تا حذف آن امكان ثبت مجدد وجود ندارد ؟"
                ans = Message.Msg(str1, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                str1 = "براي اين ماه سند حسابداري موقت ثبت  شده است.آيا ادامه ميدهيد ؟"
                ans = Message.Msg(str1, MsgBoxStyle.YesNo)
                If ans <> vbYes Then Exit Sub
                FinancYear_ = tbl.Rows(0).Item("FinancYear")
                TempDocNo_ = tbl.Rows(0).Item("TempDocNo")
            End If
        End If
        ' Disabling the button keeps it from being clicked again while the voucher is built.
        m_Save.Enabled = False
        m_exit.Focus()
        ' Make_Doc runs before the transaction is opened, so its staging changes stay in place
        ' even if the later steps are rolled back.
        If Make_Doc() = True Then
            myTrans = Pub1.MyCn.BeginTransaction
            ' The old voucher's link rows, items and header are deleted inside the new
            ' transaction, so a rollback also restores them.
            If FinancYear_ <> "" Then
                str1 = " Update P_Advance Set DocYear = Null , DocNo = Null Where " &
                    " Yeeaar = " & Yeeaar.Text & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
                SQLLib.ExecuteX(str1, False, 200, False, True, 0, myTrans)
                str1 = " Delete from A_AccAutoDocId Where Financyear = " & FinancYear_ & " And tempDocNo = " & CStr(TempDocNo_)
                SQLLib.ExecuteX(str1, False, 200, False, True, 0, myTrans)
                str1 = " Delete from A_AccDocItems Where Financyear = " & FinancYear_ & " And tempDocNo = " & CStr(TempDocNo_)
                SQLLib.ExecuteX(str1, False, 200, False, True, 0, myTrans)
                str1 = " Delete from A_AccDocuments Where Financyear = " & FinancYear_ & " And tempDocNo = " & CStr(TempDocNo_)
                SQLLib.ExecuteX(str1, False, 200, False, True, 0, myTrans)
            End If
            If Ins_Doc(myTrans) = True Then
                ans = PP_Public.MsgPer(4, "سند شماره " & Str(TD) & "توليد شد.آيا ثبت شود ؟")
                If ans <> vbYes Then
                    myTrans.Rollback()
                    PP_Public.MsgPer(6, "عدم ثبت سند حسابداري ")
                Else
                    myTrans.Commit()
                    PP_Public.MsgPer(6, "سند حسابداري ثبت شد")
                End If
            Else
                myTrans.Rollback()
                PP_Public.MsgPer(6, "عدم ثبت سند حسابداري ")
            End If
        Else
            PP_Public.MsgPer(6, "عدم ثبت سند حسابداري ")
        End If
        m_Save.Enabled = False
        m_exit.Focus()
    End Sub

    ''' <summary>
    ''' Empties P_DDocItemp and then runs P_Doc_Advance_Create for the chosen year and month. It
    ''' returns True only when neither call reports a negative SqlError; on an error it shows a
    ''' message box and returns False.
    ''' </summary>
    Public Function Make_Doc() As Boolean
        Dim sSQL As String
        Dim Message As String
        Make_Doc = False
        Err.Clear() : On Error GoTo ErrorHandler
        sSQL = " Delete from P_DDocItemp "
        SQLLib.ExecuteX(sSQL, False, 200, False, True, 0, Nothing)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, Description:=" Sql Error ")

        sSQL = " P_Doc_Advance_Create " & Yeeaar.Text & " , " & Str(Moonth.SelectedIndex + 1)
        SQLLib.ExecuteX(sSQL, False, 200, False, True, 0, Nothing)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, Description:=" Sql Error ")
        Make_Doc = True
        Exit Function
ErrorHandler:
        Message = "Error # " & Str(Err.Number) & " was generated. " & Chr(13) & Err.Description
        MsgBox(Message, MsgBoxStyle.OkOnly, "خطادرانجام محاسبات سند")
        Exit Function
    End Function
    '
    Public Function Ins_Doc(ByVal OwnTrans As IDbTransaction) As Boolean
        Dim sSQL As String
        Dim Message As String
        Dim DT As DataTable
        Dim MonthCond As String
        Ins_Doc = False
        On Error GoTo ErrorHandler
        ' Every statement below runs on the caller's transaction, leaving commit or rollback to
        ' m_Save_Click.
        MonthCond = " Yeeaar = " & Yeeaar.Text & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
        ' P_Advance voucher links are cleared before P_Doc_Insert runs within the caller's
        ' transaction.
        sSQL = " Update P_Advance set DocYear = Null , DocNo = Null Where " & MonthCond
        SQLLib.ExecuteX(sSQL, False, 200, False, True, 0, OwnTrans)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, Description:=" Sql Error in update DocNo to Null  ")

        sSQL = " P_Doc_Insert 602 , " & Yeeaar.Text & " , " & Str(Moonth.SelectedIndex + 1)
        SQLLib.ExecuteX(sSQL, False, 200, False, True, 0, OwnTrans)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, Description:=" Sql Error ")
        DT = SQLLib.UseX("P_Advance", " Yeeaar = " & Yeeaar.Text & " and  moonth  = " &
                         Str(Moonth.SelectedIndex + 1), OwnTrans, "", 0, 200, False, 3600)
        ' When P_Advance has no row after the insert, Z_AutoDocErrorHandle is run, TD keeps its
        ' previous value, and the function still returns True.
        If DT.Rows.Count = 0 Then
            sSQL = " Z_AutoDocErrorHandle 602 "
            SQLLib.ExecuteX(sSQL, False, 200, False, True, 0, OwnTrans)
        Else
            ' Only the first row's DocNo is read.
            TD = DT.Rows(0).Item("DocNo")
        End If

        Ins_Doc = True
        Exit Function
' Any raised error ends here with the return value still False, which makes the caller roll back.
ErrorHandler:
        Message = "Error # " & Str(Err.Number) & " was generated. " & Chr(13) & Err.Description
        MsgBox(Message, MsgBoxStyle.OkOnly, "خطادرانجام محاسبات")
        Exit Function
    End Function
    '
End Class
