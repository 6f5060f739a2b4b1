' Builds a gift accounting document for a chosen year and month. Load fills the month list and
' defaults the year, date and month. Save checks write access, that gift was calculated for the
' period, the date and any existing document: a permanent one blocks the run, and a temporary one
' can be replaced after confirmation. Make_Doc fills the staging data outside any transaction.
' Save then opens a transaction on MyCn, deletes the old temporary document and calls Ins_Doc,
' which inserts the new document and reads its number into TD. The user's answer decides between
' commit and rollback.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Pub1
Partial Friend Class frmMakeDoc_gift
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Access rights loaded in Load; m_Save refuses to run unless IsWrite is set.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess
    Dim RSCD1 As System.Data.DataTable
    Dim RSDef10 As System.Data.DataTable
    Dim RSDef12 As System.Data.DataTable
    Dim rsDoc As System.Data.DataTable, Qr As System.Data.DataTable
    Dim Wr As System.Data.DataTable
    Dim res_ As Short
    ''' <summary>
    ''' FinancYear_ and TempDocNo_ identify a temporary document to replace; "" and -1 mean there is
    ''' none.
    ''' </summary>
    Dim FinancYear_ As String
    Dim TempDocNo_ As Short
    ''' <summary>
    ''' Number of the document Ins_Doc read back, shown when asking the user to confirm.
    ''' </summary>
    Private TD As Integer
    Private Sub frmMakeDoc_gift_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Tools.CntFrm(Me) : UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 832)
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
        Yeeaar.Text = CurYear
        DocDate.Text = DateConvert.sdate
        Dim ST As System.Data.DataTable
        ST = SQLLib.UseX("P_Constant")
        If ST.Rows.Count > 0 Then
            ' LastMonth is 1-based, so a stored 7 selects index 6, the seventh month.
            Moonth.SelectedIndex = ST.Rows(0)("LastMonth") - 1
        Else
            ' Characters 6–7 of CurDate are taken as the month; "05" gives Val 5 and index 4.
            Moonth.SelectedIndex = Val((Mid(CurDate, 6, 2))) - 1
        End If
        ' A LastMonth of 0 gives index -1, so out-of-range values fall back to the first month.
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then
            Moonth.SelectedIndex = 0
        End If
        Tools.CntFrm(Me)
    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click
        Dim mTrans As SqlClient.SqlTransaction, m2Trans As Boolean, ErrLevel As Short = 1
        On Error GoTo Err_Renamed
        Dim res_ As Short
        Dim mSql As String


        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(14, MsgBoxStyle.OkOnly) : Exit Sub
        End If
        ' Reset on every click, so values left by an earlier save cannot cause an old document to
        ' be deleted.
        FinancYear_ = "" : TempDocNo_ = -1
        Dim S As System.Data.DataTable
        ' Month goes to SQL as SelectedIndex+1; Str adds a leading space, e.g. " 6".
        S = SQLLib.UseX("P_PGift", " Yeeaar = " & Val(Yeeaar.Text) & " and  moonth  = " & Str(Moonth.SelectedIndex + 1))
        If S.Rows.Count = 0 Then
            JMPUB.Message.Msg("عيدي در اين ماه محاسبه نشده است", MsgBoxStyle.OkOnly) : Exit Sub
        End If
        If DateConvert.DtoN(DocDate.Text) <= 0 Then
            MsgBox("تاريخ  اشتباه است.") : Exit Sub
        End If
        S = SQLLib.UseX("P_GiftDoc", " Yeeaar = " & Val(Yeeaar.Text) & " and  moonth  = " & Str(Moonth.SelectedIndex + 1))
        If S.Rows.Count > 0 Then
            ' A nonzero alDocNo marks a permanent document and stops the save. Otherwise the
            ' temporary document's keys are kept for deletion.
            If S.Rows(0)("alDocNo") <> 0 Then
                res_ = JMPUB.Message.Msg("براي اين ماه سند حسابداري ثبت دائم شده است.تا حذف آن امكان ثبت مجدد وجود ندارد ؟", MsgBoxStyle.OkOnly) : Exit Sub
            Else
                res_ = JMPUB.Message.Msg("براي اين ماه سند حسابداري موقت ثبت  شده است.آيا ادامه ميدهيد ؟", MsgBoxStyle.YesNo)
                If res_ <> MsgBoxResult.Yes Then Exit Sub
                FinancYear_ = S.Rows(0)("FinancYear")
                TempDocNo_ = S.Rows(0)("TempDocNo")
            End If
        End If
        ' The button is re-enabled on every refusal or failure path but stays disabled after a
        ' successful commit.
        m_Save.Enabled = False : m_exit.Focus()
        ' Make_Doc runs without the transaction, so its staging rows remain even if the later work
        ' is rolled back.
        If Make_Doc() Then
            mTrans = MyCn.BeginTransaction() : m2Trans = True

            ' The gift rows are unlinked and the old document is removed dependents first:
            ' auto-doc id, then items, then the header.
            If FinancYear_ <> "" Then
                mSql = " Update P_pGift Set DocYear = Null , DocNo = Null Where Yeeaar = " & Val(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
                SQLLib.ExecuteX(mSql, False, 200, False, True, 0, mTrans)
                If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")
                mSql = " Delete from A_AccAutoDocId Where Financyear = " & Val(FinancYear_) & " And tempDocNo = " & TempDocNo_
                SQLLib.ExecuteX(mSql, False, 200, False, True, 0, mTrans)
                If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")
                mSql = " Delete from A_AccDocItems Where Financyear = " & Val(FinancYear_) & " And tempDocNo = " & TempDocNo_
                SQLLib.ExecuteX(mSql, False, 200, False, True, 0, mTrans)
                If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")
                mSql = " Delete from A_AccDocuments Where Financyear = " & Val(FinancYear_) & " And tempDocNo = " & TempDocNo_
                SQLLib.ExecuteX(mSql, False, 200, False, True, 0, mTrans)
                If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")
            End If
            If Ins_Doc(ErrLevel + 1, mTrans) Then
                ' The transaction is still open while the user answers, so nothing is committed
                ' unless they choose Yes.
                res_ = JMPUB.Message.Msg("سند شماره " & Str(TD) & "توليد شد.آيا ثبت شود ؟", MsgBoxStyle.YesNo)
                If res_ <> MsgBoxResult.Yes Then
                    mTrans.Rollback() : m2Trans = False : JMPUB.Message.Msg("عدم ثبت سند حسابداري ", MsgBoxStyle.OkOnly) : m_Save.Enabled = True : Exit Sub
                End If
                mTrans.Commit() : m2Trans = False : JMPUB.Message.Msg("سند حسابداري ثبت شد", MsgBoxStyle.OkOnly)

            Else
                ' The jump skips error classification but still reports the generic failure and
                ' re-enables the button.
                mTrans.Rollback() : m2Trans = False : JMPUB.Message.Msg("عدم ثبت سند حسابداري ", MsgBoxStyle.OkOnly) : GoTo Err_Done
            End If
        Else
            JMPUB.Message.Msg("عدم ثبت سند حسابداري ", MsgBoxStyle.OkOnly)
            Dim F As frmDocProblem = New frmDocProblem
            F.outcall(CShort(Yeeaar.Text), Moonth.SelectedIndex + 1)
            m_Save.Enabled = True
            Exit Sub
        End If

        Exit Sub
Err_Renamed:
        ' The error is tried as an ADO error, then a VB error; if neither claims it, a generic
        ' entry is pushed.
        If Not SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                mSql = "CmdSave: Unknown Error! " : SQLLib.PushErr(mSql, ErrLevel)
            End If
        End If
Err_Done:
        ' m2Trans is true only while the transaction is open, which prevents a second rollback.
        If m2Trans Then mTrans.Rollback() : m2Trans = False
        mSql = "CmdSAve: Can't Complete The Operations!" : SQLLib.PushErr(mSql, ErrLevel) : DevTools.QueryErrors(False)
        m_Save.Enabled = True
    End Sub

 
    ''' <summary>
    ''' Clears all of P_DDocItemp without a filter, then runs P_Doc_Gift_Create for the period.
    ''' Returns True only when both steps succeed. Errors appear in a message box rather than on the
    ''' SQLLib stack, and a False result makes the caller open frmDocProblem.
    ''' </summary>
    Public Function Make_Doc() As Boolean
        Make_Doc = False
        Err.Clear()
        On Error GoTo Err_Renamed
        Dim mSql As String
 
        SQLLib.ExecuteX(" Delete from P_DDocItemp ", False, 200, False, True, 0, Nothing)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")

        ' For SelectedIndex 5 the call ends in ",  6" because of the space Str adds.
        mSql = " P_Doc_Gift_Create " & Val(Yeeaar.Text) & " , " & Str(Moonth.SelectedIndex + 1)
        SQLLib.ExecuteX(mSql, False, 200, False, True, 0, Nothing)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")

        Make_Doc = True
        Exit Function
Err_Renamed:
        mSql = "Error # " & Str(Err.Number) & " was generated. " & Chr(13) & Err.Description
        MsgBox(mSql, , "خطادرانجام محاسبات سند")
    End Function
   
  
    ''' <summary>
    ''' Works entirely inside OwnTrans, so the caller's rollback undoes everything here. Returns
    ''' True only when P_GiftDoc yields a row after the insert, and that row's DocNo goes into TD.
    ''' </summary>
    Public Function Ins_Doc(ByRef ErrLevel As Short, ByVal OwnTrans As System.Data.IDbTransaction) As Boolean
        On Error GoTo Err_Renamed
        Ins_Doc = False
        Dim mSql As String
        Dim RSDoc_ As System.Data.DataTable

        mSql = " Yeeaar = " & Val(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
        ' Gift rows are unlinked here too, including when no earlier document existed.
        SQLLib.ExecuteX(" Update P_PGIft set DocYear = Null , DocNo = Null Where " & mSql, False, 200, False, True, 0, OwnTrans)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error in update DocNo to Null  ")

        Debug.Print(" P_Doc_Insert 604 , " & (Yeeaar.Text) & " , " & Str(Moonth.SelectedIndex + 1) & " , default , default ," & DateConvert.DtoN(DocDate.Text))
        ' P_Doc_Insert takes the fixed code 604, the year and month, two defaults and the document
        ' date as a number from DtoN.
        mSql = " P_Doc_Insert 604 , " & Val(Yeeaar.Text) & " , " & Str(Moonth.SelectedIndex + 1) & " , default , default ," & DateConvert.DtoN(DocDate.Text)
        SQLLib.ExecuteX(mSql, False, 200, False, True, 0, OwnTrans)
        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")

        ' Reading through OwnTrans lets this query see the insert before it is committed.
        RSDoc_ = SQLLib.UseX("P_GiftDoc", " Yeeaar = " & Val(Yeeaar.Text) & " and  moonth  = " & Str(Moonth.SelectedIndex + 1), OwnTrans)
        If RSDoc_.Rows.Count = 0 Then
            ' No document row means the insert produced nothing; Z_AutoDocErrorHandle runs and the
            ' function returns False.
            SQLLib.ExecuteX(" Z_AutoDocErrorHandle 600 ", False, 200, False, True, 0, OwnTrans)
            Exit Function
        Else
            TD = RSDoc_.Rows(0)("DocNo")
        End If

        Ins_Doc = True
        Exit Function
Err_Renamed:
        ' Errors are logged on the SQLLib stack at the caller's level plus one, and the result
        ' stays False.
        If Not SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                mSql = "CmdSave: Unknown Error! " : SQLLib.PushErr(mSql, ErrLevel)
            End If
        End If
    End Function
End Class
