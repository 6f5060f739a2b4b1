' Saves the document grid of this form as a draft in A_preAccDocItems, loads that draft back into
' the grid, and checks the document number and date typed into the form. Both the save and the
' load filter draft rows by the current user code, so drafts are kept per user. The header values
' written with a draft come from the form controls and from the first row of A_AccDocuments, which
' TempDocNo_Valid fills, so a document must be looked up before TempSave can run. Each save runs
' inside a transaction on the shared connection and is committed only when SaveFG reports success.
Imports System.Data.SqlClient

Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Cleared by TempDocNo_Valid once a document number has been looked up and the form state set;
    ''' the early exits in that method leave it unchanged.
    ''' </summary>
    Dim WhenExit As Boolean
    ''' <summary>
    ''' Written into the DAutoFlag column of every draft save and reset to 0 when a draft is loaded
    ''' back.
    ''' </summary>
    Dim AutoFlag As Byte


#Region "فرم طراحي آدرس ثبت و واکشي"

#Region "ثبت"

    ''' <summary>
    ''' Turns user text into a whole number safe to splice into SQL, falling back to emptyValue for
    ''' blank or non-numeric text. For example, " 0042 " gives "42", "-5" gives "-5", and "12a"
    ''' gives the fallback.
    ''' </summary>
    Private Shared Function SqlWholeNumber(ByVal text As String, ByVal emptyValue As String) As String
        Dim n As Long
        If Trim(text) = "" Then Return emptyValue
        ' Parsing with the invariant culture and writing the parsed Long back out means only
        ' digits and an optional sign ever reach the SQL text.
        If Long.TryParse(Trim(text), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, n) Then
            Return n.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return emptyValue
    End Function

    ''' <summary>
    ''' Returns True only after a commit. The answer to the prompt picks one of three paths: replace
    ''' the existing draft, merge into it, or, when no draft exists, write a fresh one.
    ''' </summary>
    Private Function TempSave() As Boolean
        Err.Clear()
        Dim r As Integer
        Dim myRow As DataRow
        Dim myTr As System.Data.SqlClient.SqlTransaction
        Dim rowDeleted As Boolean
        Dim SamSerial As Boolean
        Dim SQL, Fields, Temp, where As String
        Dim Row As Integer
        Dim mrChoice As MsgBoxResult
        Dim myData As DataTable
        Dim flagsave As Boolean
        Dim TempFlag As Boolean

        TempSave = False
        ' 29/05/2005  =>> begin

        JMPUB.Pub1.cond = "preUserCode = " & JMPUB.Pub1.MyUserCode
        ' Any existing draft rows for this user decide whether the user is asked to replace or
        ' merge.
        myData = JMPUB.SQLLib.UseX("A_vwpreAccDocItems", JMPUB.Pub1.cond, Nothing, "", 0, 200, False, 3600)
        If myData.Rows.Count <> 0 Then
            mrChoice = JMPUB.Message.Msg("آیا مایل به جایگزینی پیش نویس موجود در سیستم هستید ؟" & vbCrLf & ". در غیر این صورت ادغام با پیش نویس موجود انجام خواهد شد ", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel)
            ' Cancel abandons the save. Yes replaces the draft, and every other answer falls to
            ' the merge branch.
            If mrChoice = MsgBoxResult.Cancel Then Return False

            If mrChoice = MsgBoxResult.Yes Then
                Dim rt As Integer
                myData.Dispose()
                'ـــــــــــــــــــــــــــــــــــــــــــــ
                If Val(fgList.TextMatrix(fgList.Rows - 1, 1)) = 0 Then
                    fgList.Rows = fgList.Rows - 1
                    TempFlag = True
                Else
                    TempFlag = False
                End If

                myTr = JMPUB.Pub1.MyCn.BeginTransaction
                ' Deleting the old draft inside the same transaction means a failed save rolls the
                ' deletion back too, so the old draft survives.
                SQL = "Delete from A_preAccDocItems where preUserCode = " & JMPUB.Pub1.MyUserCode
                rt = JMPUB.SQLLib.ExecuteX(SQL, False, 200, False, True, 0, myTr)

                ' With GROUP BY and no remaining rows the query returns no rows at all, so right
                ' after the delete the draft number normally falls back to 1.
                SQL = "SELECT MAX(PTempDocNo) AS MaxPTempDocNo FROM dbo.A_preAccDocItems Where preUserCode=" & JMPUB.Pub1.MyUserCode.ToString & "  GROUP BY preUserCode"
                myData = JMPUB.SQLLib.SelectX(SQL, myTr, "", True, 0, 200, False, False, 3600)
                Dim PTempDocNo As Integer
                If myData.Rows.Count <> 0 Then
                    PTempDocNo = CInt(myData.Rows(0).Item("MaxPTempDocNo") + 1)
                Else
                    PTempDocNo = 1
                End If

                Fields = "DocDesc,preUserCode,PTempDocNo,DTempDocNo,DDocDate,DStrDocDate,DDocOpCode,DAlDocNo,DTotaldocNo,DAutoFlag,DSystemCode,DInsertDate,DDocStatus,DOKUserCode "
                ' Values must follow the order of Fields one by one: 14 fields and 14 values. Text
                ' values have single quotes doubled; TempDocNo "جديد" or non-numeric text becomes
                ' -1; missing DocOpCode or OKUserCode becomes NULL; an empty InsertDate becomes
                ' the current time. This needs A_AccDocuments to hold at least one row.
                Temp = "'" & Replace(DocDesc.Text, "'", "''") & "' , " & JMPUB.Pub1.MyUserCode.ToString & "," & PTempDocNo.ToString & "," & _
                                   IIf(Trim(TempDocNo.Text) = "جديد", "-1", SqlWholeNumber(TempDocNo.Text, "-1")) & "," & DocDate.ToString & ",'" & Replace(dtpLogin.Text.ToString, "'", "''") & "'," & _
                                 IIf(Trim(A_AccDocuments(0)("DocOpCode").ToString) = "", "NULL", A_AccDocuments(0)("DocOpCode").ToString) & "," & _
                                 SqlWholeNumber(AlDocNo.Text, "0") & "," & _
                                 SqlWholeNumber(TotalDocNo.Text, "0") & "," & _
                                  AutoFlag.ToString & "," & _
                                 A_AccDocuments(0)("SystemCode").ToString & ",'" & IIf(Trim(A_AccDocuments(0)("InsertDate").ToString) = "", Now.ToString, Trim(A_AccDocuments(0)("InsertDate").ToString)) & "'," & cmbDocStatus.SelectedIndex.ToString & _
                                 "," & IIf(Trim(A_AccDocuments(0)("OKUserCode").ToString) = "", "NULL", Trim(A_AccDocuments(0)("OKUserCode").ToString))

                flagsave = JMPUB.SQLLib.SaveFG("A_preAccDocItems", fgList, Fields, Temp, "TotalAccCode", "AstAccCode", "DetailAccCode", "ArticleDesc", "DebtPrice", "CredPrice", "AccCondition", "AccCondition2", "AccCondition3", "totalAccDesc", _
                            "AstAccDesc", "DetailAccDesc", "DetailAccDesc2", "DetailAccDesc3", "DetailAccCode2", 1, "", "DetailAccCode3", "Amount", True, True, "idAutoDoc", "", Row, "", "", "", Row, "", "", myTr)

                ' A False result from SaveFG skips the commit and falls through to ErrTrap, so the
                ' function returns False.
                If flagsave Then
                    ' A nonzero Err.Number left from this call is still treated as a failure and
                    ' sent to the rollback.
                    If Err.Number > 0 Then GoTo ErrTrap
                    myTr.Commit()
                    TempSave = True
                    If TempFlag Then
                        fgList.Rows = fgList.Rows + 1
                    End If
                    Exit Function
                Else

                End If
' This label is reached both from the Err jump and by falling through after a failed save. It
' restores the trimmed row and undoes the delete.
ErrTrap:
                If TempFlag Then
                    fgList.Rows = fgList.Rows + 1
                End If
                myTr.Rollback()
            Else ' در پاسخ به سوال ادغام مي باشد
                Dim UpdateSql As String = ""

                myData.Dispose()
                'ـــــــــــــــــــــــــــــــــــــــــــــ
                If Val(fgList.TextMatrix(fgList.Rows - 1, 1)) = 0 Then
                    fgList.Rows = fgList.Rows - 1
                    TempFlag = True
                Else
                    TempFlag = False
                End If

                ' The merge first gives every existing draft row of this user the current
                ' description, outside any transaction, so old and new rows share one DocDesc.
                UpdateSql = " Update A_preAccDocItems set DocDesc = '" & Replace(DocDesc.Text, "'", "''") & "'  WHERE preUserCode = " & JMPUB.Pub1.MyUserCode.ToString


                r = JMPUB.SQLLib.ExecuteX(UpdateSql, False, 200, False, True, 0, Nothing)
                ' If no row was updated, the code jumps to ErrTrap1 before a transaction exists.
                ' That is why the rollback there checks myTr for Nothing.
                If r = 0 Then
                    GoTo ErrTrap1
                End If

                'ـــــــــــــــــــــــــــــــــــــــــــــ

                Dim rt1, rt2 As Integer
                myTr = JMPUB.Pub1.MyCn.BeginTransaction
                ' In the merge the old rows stay, so the new rows get the next draft number. For
                ' example, if the existing highest PTempDocNo is 2, the merged rows are saved as
                ' 3.
                SQL = "SELECT MAX(PTempDocNo) AS MaxPTempDocNo FROM dbo.A_preAccDocItems Where preUserCode=" & JMPUB.Pub1.MyUserCode.ToString & "  GROUP BY preUserCode"
                myData = JMPUB.SQLLib.SelectX(SQL, myTr, "", True, 0, 200, False, False, 3600)
                Dim PTempDocNo As Integer
                If myData.Rows.Count <> 0 Then
                    PTempDocNo = CInt(myData.Rows(0).Item("MaxPTempDocNo") + 1)
                Else
                    PTempDocNo = 1
                End If

                Fields = "DocDesc,preUserCode,PTempDocNo,DTempDocNo,DDocDate,DStrDocDate,DDocOpCode,DAlDocNo,DTotaldocNo,DAutoFlag,DSystemCode,DInsertDate,DDocStatus,DOKUserCode "


                Temp = "'" & Replace(DocDesc.Text, "'", "''") & "' , " & JMPUB.Pub1.MyUserCode.ToString & "," & PTempDocNo.ToString & "," & _
                                IIf(Trim(TempDocNo.Text) = "جديد", "-1", SqlWholeNumber(TempDocNo.Text, "-1")) & "," & DocDate.ToString & ",'" & Replace(dtpLogin.Text.ToString, "'", "''") & "'," & _
                             IIf(Trim(A_AccDocuments(0)("DocOpCode").ToString) = "", "NULL", A_AccDocuments(0)("DocOpCode").ToString) & "," & _
                             SqlWholeNumber(AlDocNo.Text, "0") & "," & _
                             SqlWholeNumber(TotalDocNo.Text, "0") & "," & _
                             AutoFlag.ToString & "," & _
                             A_AccDocuments(0)("SystemCode").ToString & ",'" & IIf(Trim(A_AccDocuments(0)("InsertDate").ToString) = "", Now.ToString, Trim(A_AccDocuments(0)("InsertDate").ToString)) & "'," & cmbDocStatus.SelectedIndex.ToString & _
                              "," & IIf(Trim(A_AccDocuments(0)("OKUserCode").ToString) = "", "NULL", Trim(A_AccDocuments(0)("OKUserCode").ToString))

                flagsave = JMPUB.SQLLib.SaveFG("A_preAccDocItems", fgList, Fields, Temp, "TotalAccCode", "AstAccCode", "DetailAccCode", "ArticleDesc", "DebtPrice", "CredPrice", "AccCondition", "AccCondition2", "AccCondition3", "totalAccDesc", _
                            "AstAccDesc", "DetailAccDesc", "DetailAccDesc2", "DetailAccDesc3", "DetailAccCode2", 1, "", "DetailAccCode3", "Amount", True, True, "idAutoDoc", "", Row, "", "", "", Row, "", "", myTr)
                If flagsave Then
                    If Err.Number > 0 Then GoTo ErrTrap1
                    myTr.Commit()
                    TempSave = True
                    If TempFlag Then
                        fgList.Rows = fgList.Rows + 1
                    End If
                    Exit Function
                Else

                End If
ErrTrap1:
                If TempFlag Then
                    fgList.Rows = fgList.Rows + 1
                End If
                ' myTr is still Nothing when the description update above found no rows to change.
                If myTr IsNot Nothing Then myTr.Rollback()
            End If
        Else
            'از اينجا
            Dim myTr1 As System.Data.SqlClient.SqlTransaction
            Dim Rek, RetVal As Integer

            ' No draft was found for this user, so the delete normally removes nothing and the
            ' draft number comes out as 1. TempFlag is never set on this path, so the grid's last
            ' row is neither trimmed nor added back.
            myTr1 = JMPUB.Pub1.MyCn.BeginTransaction
            SQL = "Delete from A_preAccDocItems where preUserCode = " & JMPUB.Pub1.MyUserCode
            Rek = JMPUB.SQLLib.ExecuteX(SQL, False, 200, False, True, 0, myTr1)

            SQL = "SELECT MAX(PTempDocNo) AS MaxPTempDocNo FROM dbo.A_preAccDocItems Where preUserCode=" & JMPUB.Pub1.MyUserCode.ToString & "  GROUP BY preUserCode"
            myData = JMPUB.SQLLib.SelectX(SQL, myTr1, "", True, 0, 200, False, False, 3600)
            Dim PTempDocNo As Integer
            If myData.Rows.Count <> 0 Then
                PTempDocNo = CInt(myData.Rows(0).Item("MaxPTempDocNo") + 1)
            Else
                PTempDocNo = 1
            End If
            Fields = "DocDesc,preUserCode,PTempDocNo,DTempDocNo,DDocDate,DStrDocDate,DDocOpCode,DAlDocNo,DTotaldocNo,DAutoFlag,DSystemCode,DInsertDate,DDocStatus,DOKUserCode "


            Temp = "'" & Replace(DocDesc.Text, "'", "''") & "' , " & JMPUB.Pub1.MyUserCode.ToString & "," & PTempDocNo.ToString & "," & _
                             IIf(Trim(TempDocNo.Text) = "جديد", "-1", SqlWholeNumber(TempDocNo.Text, "-1")) & "," & DocDate.ToString & ",'" & Replace(dtpLogin.Text.ToString, "'", "''") & "'," & _
                            IIf(Trim(A_AccDocuments(0)("DocOpCode").ToString) = "", "NULL", A_AccDocuments(0)("DocOpCode").ToString) & "," & _
                            SqlWholeNumber(AlDocNo.Text, "0") & "," & _
                            SqlWholeNumber(TotalDocNo.Text, "0") & "," & _
                             AutoFlag.ToString & "," & _
                             A_AccDocuments(0)("SystemCode").ToString & ",'" & IIf(Trim(A_AccDocuments(0)("InsertDate").ToString) = "", Now.ToString, Trim(A_AccDocuments(0)("InsertDate").ToString)) & "'," & cmbDocStatus.SelectedIndex.ToString & _
                              "," & IIf(Trim(A_AccDocuments(0)("OKUserCode").ToString) = "", "NULL", Trim(A_AccDocuments(0)("OKUserCode").ToString))


            flagsave = JMPUB.SQLLib.SaveFG("A_preAccDocItems", fgList, Fields, Temp, "TotalAccCode", "AstAccCode", "DetailAccCode", "ArticleDesc", "DebtPrice", "CredPrice", "AccCondition", "AccCondition2", "AccCondition3", "totalAccDesc", _
                            "AstAccDesc", "DetailAccDesc", "DetailAccDesc2", "DetailAccDesc3", "DetailAccCode2", 1, "", "DetailAccCode3", "Amount", True, True, "idAutoDoc", "", Row, "", "", "", Row, "", "", myTr1)


            If flagsave Then
                If Err.Number > 0 Then GoTo ErrTrap2
                myTr1.Commit()
                TempSave = True
                If TempFlag Then
                    fgList.Rows = fgList.Rows + 1
                End If
                Exit Function
            Else

            End If
ErrTrap2:
            If TempFlag Then
                fgList.Rows = fgList.Rows + 1
            End If
            ' Reached on a failed save or a nonzero Err.Number. It undoes everything done in
            ' myTr1, and the function returns False.
            myTr1.Rollback()

        End If


    End Function
#End Region

#Region "واکشی"

    ''' <summary>
    ''' Returns True only when draft rows exist and no error is recorded while loading them into the
    ''' grid.
    ''' </summary>
    Private Function TempRetreiv() As Boolean
        Err.Clear()
        Dim Row As Integer
        Dim cond As String

        TempRetreiv = False
        cond = "preUserCode = " & JMPUB.Pub1.MyUserCode
        Dim A_preAccDocItems As New DataView(JMPUB.SQLLib.UseX("A_vwpreAccDocItems", cond, Nothing, "", 0, 200, False, 3600))

        ' With no draft, the user is told so and focus goes back to the document number if that
        ' box can be edited.
        If A_preAccDocItems.Count = 0 Then
            Dim Text As String
            Dim Style As MsgBoxStyle
            Text = " پيش نويسي  موجود نيست"
            Style = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            JMPUB.Message.Msg(Text, Style)
            If TempDocNo.Enabled = True Then
                TempDocNo.Focus()
            End If
            Exit Function
        Else
            ' A loaded draft is shown as a new entry dated today. The auto flag and both document
            ' numbers are cleared, so the draft's stored header numbers are not carried over.
            dtpLogin.Text = JMPUB.Pub1.curDate
            DocDate = JMPUB.DateConvert.DtoN(JMPUB.Pub1.curDate)

            UnitName(0, 0, 0)

            AutoFlag = 0
            AlDocNo.Text = ""
            TotalDocNo.Text = ""

            ' Every draft row holds the same description, because the merge path rewrites it, so
            ' the first row is enough.
            DocDesc.Text = A_preAccDocItems.Item(0).Item("DocDesc")
            A_preAccDocItems.Dispose()
            ' The grid is filled from the same view and user filter that were checked above.
            JMPUB.Tools.ReportFGOLE("A_vwpreAccDocItems", fgList, cond, False, True, False, -1, 1, Nothing, "")
            '-----------------------------------
            For Row = 1 To fgList.Rows - 1
                ' Column 4 holds DetailAccCode3, and a stored 0 there is shown as blank.
                If Trim(fgList.TextMatrix(Row, 4)) = "0" Then ' field DetailAccCode3 ' حذف کدهاي 3 بخشي برابر صفر
                    fgList.TextMatrix(Row, 4) = ""
                End If
            Next
            ' Row numbers and totals are rebuilt after the blanking, so they reflect the grid as
            ' finally shown.
            JMPUB.Tools.insertRowNumberOLE(fgList)

            calcSum()

            If Err.Number > 0 Then
                Dim Text As String
                Dim Style As MsgBoxStyle
                Text = " عدم بازيابي  پيش نويس"
                Style = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
                JMPUB.Message.Msg(Text, Style)
            Else
                TempRetreiv = True
            End If
        End If
        ' 29/05/2005  =>> end
    End Function

#End Region

#Region "تعیین شماره سند"

    ''' <summary>
    ''' An empty box or "جديد" starts a new document straight away. Otherwise the number must be a
    ''' positive whole number, and the document is then looked up within the selected financial
    ''' year.
    ''' </summary>
    Private Sub TempDocNo_Valid()
        If (Len(TempDocNo.Text) = 0 Or TempDocNo.Text = "جديد") Then
            GetData(JMPUB.Pub1.enmFormState.sfsAddNew)
            Exit Sub
        End If

        If Not JMPUB.Tools.IsNormal(TempDocNo.Text) Then
            Dim Text As String
            Dim Style As MsgBoxStyle
            Text = "شماره سند بايد عدد صحيح بزرگتر از صفر باشد"
            Style = MsgBoxStyle.Information + MsgBoxStyle.SystemModal
            JMPUB.Message.Msg(Text, Style)
            Exit Sub
        End If


        ' The result replaces A_AccDocuments, the view whose first row TempSave later reads for
        ' the header values.
        JMPUB.Pub1.cond = " FinancYear = " & FinancYear.Text & "  And TempDocNo = " & TempDocNo.Text
        A_AccDocuments = New DataView(JMPUB.SQLLib.UseX("A_AccDocuments", JMPUB.Pub1.cond, Nothing, "", 0, 200, False, 3600))
        ' No matching document means a new one is being entered, which needs write permission.
        If A_AccDocuments.Count = 0 Then ' اگر سند جدیدی ثبت بشود
            If Not UserAcR.IsWrite Then ' اگر دسترسی لازم داشته باشد که درج کند
                Dim Text As String
                Dim Style As MsgBoxStyle
                Text = "اجازه درج  سند نداريد"
                Style = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(Text, Style)
                Exit Sub
            End If
            GetData(JMPUB.Pub1.enmFormState.sfsAddNew)
        Else
            ' An existing document can be opened by its owner, or by a user allowed to read all
            ' documents. Anyone else is refused and the form state is left unchanged.
            If A_AccDocuments.Item(0).Item("UserCode").ToString <> JMPUB.Pub1.MyUserCode And Not UserAcR.IsReadAll Then ' اگر کاربر نسبت به سند دسترسی نخوانده باشد
                Dim Text As String
                Dim Style As MsgBoxStyle
                Text = "اجازه مشاهده سند نداريد"
                Style = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(Text, Style)
                Exit Sub
            End If
            GetData(JMPUB.Pub1.enmFormState.sfsView)
        End If
        WhenExit = False
    End Sub
#End Region

#Region "تعیین تاریخ ثبت"

    Private Sub SemiDocDate_Valid()
        ' "/__/__" is the empty text of the date mask. It stores 0 as the date instead of
        ' converting.
        If dtpLogin.Text = "/__/__" Then
            DocDate = 0
            Exit Sub
        End If
        ' The text is corrected first, so that DtoN converts the corrected date into the numeric
        ' DocDate that TempSave writes.
        JMPUB.Pub1.objYear.DateCorrect(dtpLogin.Text, True)
        DocDate = JMPUB.DateConvert.DtoN(dtpLogin.Text)
    End Sub
#End Region

#End Region

End Class
End Namespace
