' Saves the account entered on the form into two tables inside one database transaction. It first
' checks write rights and the code and description fields. It then updates or inserts the
' A_DetailAccIdent row for the code, and updates or inserts the CompanyPersonIdent row for the
' same code. Both writes commit together or are rolled back together through the shared error
' handler. Every query receives the same transaction object, so later lookups see the earlier
' uncommitted writes.
Imports JMPUB

Partial Friend Class frmCompanyLimit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The handler is reached by runtime errors and by explicit jumps when ExecuteX returns a
    ''' negative value or the similar-name dialog returns False.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        On Error GoTo EventErrHandler
        Dim flag As Boolean

        Dim errn As Integer
        Dim Num As Short = 1
        Dim rsTemp, rsCount As DataTable
        Dim Tran As SqlClient.SqlTransaction
        Dim strSQL_Update, strSQL_Insert, strNameFld, strValue As String
        Dim tmpDtb As DataTable
        ' The rights check runs before any validation or database access, so a user without write
        ' access changes nothing.
        If Not UserAcR.IsWrite Then
            Dim strText As String = "اجازه ثبت نداريد"
            Dim strStyle As MsgBoxStyle = CType(MsgBoxStyle.OkOnly, MsgBoxStyle)
            Message.Msg(strText, strStyle)
            Exit Sub
        End If

        ' Or does not short-circuit, so both tests always run. "123" passes, while "" and "12a"
        ' are rejected and focus returns to the code field.
        If Len(Trim(CompanyCode.Text)) = 0 Or Not IsNumeric(CompanyCode.Text) Then
            Dim strText As String = ".كد تفصيل را واردكنيد"
            Dim strStyle As MsgBoxStyle = CType(MsgBoxStyle.OkOnly, MsgBoxStyle)
            Message.Msg(strText, strStyle)
            CompanyCode.Focus()
            Exit Sub
        End If
        ' The length is counted after trimming, so "12345678" (8 characters) is rejected and
        ' "1234567" is accepted.
        If Len(Trim(CompanyCode.Text)) > 7 Then
            Dim strText As String = ".كد تفصيل نمیتواند بیش از 7 رقم باشد"
            Dim strStyle As MsgBoxStyle = CType(MsgBoxStyle.OkOnly, MsgBoxStyle)
            Message.Msg(strText, strStyle)
            CompanyCode.Focus()
            Exit Sub
        End If
        If Trim(DetailAccDesc.Text) = "" Then
            MsgBox("نام تفصيل را وارد كنيد")
            DetailAccDesc.Focus()
            Exit Sub
        End If
        ' Save stays disabled from here on. Only the error handler turns it back on, or the form's
        ' TextChanged handlers on any later edit.
        cmdSave.Enabled = False

        ' From this point a runtime error must be able to roll back, so flag is set immediately
        ' after the transaction opens.
        Tran = Pub1.MyCn.BeginTransaction
        flag = True
        rsTemp = SQLLib.UseX("a_detailAccIdent", _
                      "detailAccCode=" & CompanyCode.Text, _
                      Tran, "", 0, 200, False, 3600)

        ' An existing code updates its description, class and group. An unknown code goes through
        ' the similar-name check and is then inserted.
        If rsTemp.Rows.Count > 0 Then 'Detail is found
            ' Single quotes are doubled so the typed text stays inside one SQL string literal.
            strSQL_Update = "UPDATE A_DetailAccIdent SET DetailAccDesc = '" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "' "
            If detailClass.SelectedIndex <> -1 Then
                strSQL_Update = strSQL_Update & ", detailClass = " & detailClass.SelectedValue
            Else
                strSQL_Update = strSQL_Update & ", detailClass = NULL"
            End If
            ' The typed group code is resolved to its GroupId through a_detailGroup within the
            ' transaction. A blank, non-numeric or unmatched code stores NULL.
            If Trim(detailGroupCode.Text) <> "" And IsNumeric(detailGroupCode.Text) Then
                rsCount = SQLLib.UseX("a_detailGroup", _
                              "groupCode = " & detailGroupCode.Text, _
                              Tran, "", 0, 200, False, 3600)
                If rsCount.Rows.Count > 0 Then
                    strSQL_Update = strSQL_Update & ", groupId = " & rsCount.Rows(0).Item("GroupId")
                Else
                    strSQL_Update = strSQL_Update & ", groupId = NULL"
                End If
            Else
                strSQL_Update = strSQL_Update & ", groupId = NULL"
            End If

            strSQL_Update = strSQL_Update & " WHERE DetailAccCode = " & CompanyCode.Text

            errn = SQLLib.ExecuteX(strSQL_Update, False, 200, False, True, 0, Tran)
            If errn < 0 Then GoTo EventErrHandler

        Else
            ' The mapped typed description is the left operand, and the stored Map_DetailAccDesc
            ' column acts as the LIKE pattern. A second test matches stored descriptions that
            ' contain the typed text.
            Dim cmdtmp As String = " select detailAccCode,DetailAccDesc " & _
                                   "from A_DetailAccIdent " & _
                                   "where  dbo.MapStr('" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "') like Map_DetailAccDesc "
            cmdtmp = cmdtmp & " Or DetailAccDesc Like '%" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "%' " & _
                              "order by detailAccCode"
            tmpDtb = SQLLib.SelectX(cmdtmp, Tran, "", True, 0, 200, False, False, 3600)

            ' When any match is found, frmDetailLike receives the same query, code, description
            ' and transaction. A False result jumps to the handler, which rolls back. A True
            ' result continues to the insert.
            If tmpDtb.Rows.Count > 0 Then
                Dim bytLike_Flg As Boolean
                Dim strText1 As String = " تفضيل با شرح مشابه درسيستم ثبت شده است "
                Dim strStyle As MsgBoxStyle = CType(MsgBoxStyle.OkOnly, MsgBoxStyle)
                Message.Msg(strText1, strStyle)
                Dim frm As New frmDetailLike
                bytLike_Flg = frm.outcall(cmdtmp, CompanyCode.Text, Trim(DetailAccDesc.Text), Tran)
                If Not bytLike_Flg Then GoTo EventErrHandler
                tmpDtb.Dispose()
            End If

            ' The code and description are fixed here, and the two branches below append the
            ' class, the group and the closing parenthesis. For example, code 1001 and "Ali" with
            ' no class and no group give "values( 1001, 'Ali',  NULL,  NULL )".
            strSQL_Insert = "INSERT INTO A_DetailAccIdent(detailAccCode, detailAccDesc, detailClass, groupId) values( " &
                CompanyCode.Text & ", '" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "', "

            If detailClass.SelectedIndex <> -1 Then
                strSQL_Insert = strSQL_Insert & detailClass.SelectedValue & ", "
            Else
                strSQL_Insert = strSQL_Insert & " NULL, "
            End If

            If Trim(detailGroupCode.Text) <> "" And IsNumeric(detailGroupCode.Text) Then
                rsCount = SQLLib.UseX("a_detailGroup", _
                              "groupCode = " & detailGroupCode.Text, _
                              Tran, "", 0, 200, False, 3600)
                If rsCount.Rows.Count > 0 Then
                    strSQL_Insert = strSQL_Insert & rsCount.Rows(0).Item("GroupId") & ")"
                Else
                    strSQL_Insert = strSQL_Insert & " NULL )"
                End If
            Else
                strSQL_Insert = strSQL_Insert & " NULL )"
            End If

            errn = SQLLib.ExecuteX(strSQL_Insert, False, 200, False, True, 0, Tran)
            If errn < 0 Then GoTo EventErrHandler

        End If
        ' Pub1.cond is shared state and keeps this condition after the method returns.
        Pub1.cond = " CompanyCode = " & CompanyCode.Text
        rsTemp = SQLLib.UseX("CompanyPersonIdent", _
                     Pub1.cond, _
                     Tran, "", 0, 200, False, 3600)

        ' These form flags change before the insert runs, and the error handler does not reset
        ' them.
        If rsTemp.Rows.Count = 0 Then      'Record Not Found in CompanyPersonIdent table
            ' Str puts a leading space before positive numbers, so "4" becomes " 5".
            RecCount = Str(Val(RecCount) + 1)
            cmdDel.Enabled = True
            AddMark = True
            ModFlag = True

            ' The column list and the value list are built in step. Each optional field adds its
            ' column and its value only when its trimmed text is non-empty, which keeps the two
            ' lists aligned.
            strNameFld = "INSERT INTO CompanyPersonIdent(CompanyCode"
            strValue = "values( " & CompanyCode.Text

            strNameFld = strNameFld & IIf(Trim(Manager.Text) = "", "", " ,Manager")
            strValue = strValue & IIf(Trim(Manager.Text) = "", "", ", '" & Replace(Trim(Manager.Text), "'", "''") & "'")

            ' The test uses the displayed text, but the stored value is the selected item's
            ' DetailAccCode from the bound list.
            If Trim(ActArea.Text) <> "" Then
                strNameFld = strNameFld & " ,ActArea"
                strValue = strValue & ", '" & Replace(ActArea.SelectedValue.ToString, "'", "''") & "'"
            End If

            strNameFld = strNameFld & IIf(Trim(Fax.Text) = "", "", " ,Fax")
            ' Fax and Tel are cut to their first 50 untrimmed characters. Address, EconomicCode
            ' and the Dsc fields are trimmed but not shortened.
            strValue = strValue & IIf(Trim(Fax.Text) = "", "", ", '" & Replace(Mid(Fax.Text, 1, 50), "'", "''") & "'")

            strNameFld = strNameFld & IIf(Trim(Tel.Text) = "", "", " ,Tel")
            strValue = strValue & IIf(Trim(Tel.Text) = "", "", ", '" & Replace(Mid(Tel.Text, 1, 50), "'", "''") & "'")


            strNameFld = strNameFld & IIf(Trim(Address.Text) = "", "", " ,Address")
            strValue = strValue & IIf(Trim(Address.Text) = "", "", ", '" & Replace(Trim(Address.Text), "'", "''") & "'")


            strNameFld = strNameFld & IIf(Trim(EconomicCode.Text) = "", "", " ,EconomicCode")
            strValue = strValue & IIf(Trim(EconomicCode.Text) = "", "", ", '" & Replace(Trim(EconomicCode.Text), "'", "''") & "'")

            strNameFld = strNameFld & IIf(Trim(Dsc1.Text) = "", "", " ,Dsc1")
            strValue = strValue & IIf(Trim(Dsc1.Text) = "", "", ", '" & Replace(Trim(Dsc1.Text), "'", "''") & "'")

            strNameFld = strNameFld & IIf(Trim(Dsc2.Text) = "", "", " ,Dsc2")
            strValue = strValue & IIf(Trim(Dsc2.Text) = "", "", ", '" & Replace(Trim(Dsc2.Text), "'", "''") & "'")

            ' BranchCode is always written. A blank field gives 0, and otherwise Val takes the
            ' leading number, so "12ab" stores 12.
            strNameFld = strNameFld & " ,BranchCode"
            strValue = strValue & IIf(Trim(BranchCode.Text) = "", ", 0", ", " & Val(Trim(BranchCode.Text)))

            strNameFld = strNameFld & IIf(Trim(OtherSpec.Text) = "", "", " ,OtherSpec")
            strValue = strValue & IIf(Trim(OtherSpec.Text) = "", "", ", '" & Replace(Mid(OtherSpec.Text, 1, 200), "'", "''") & "'")

            ' FText1 is stored as EMail and FText2 to FText8 as Spec10 to Spec16, each cut to 30
            ' characters.
            strNameFld = strNameFld & IIf(Trim(FText1.Text) = "", "", " ,EMail")
            strValue = strValue & IIf(Trim(FText1.Text) = "", "", ", '" & Replace(Mid(FText1.Text, 1, 30), "'", "''") & "'")

            strNameFld = strNameFld & IIf(Trim(FText2.Text) = "", "", " ,Spec10")
            strValue = strValue & IIf(Trim(FText2.Text) = "", "", ", '" & Replace(Mid(FText2.Text, 1, 30), "'", "''") & "'")

            strNameFld = strNameFld & IIf(Trim(FText3.Text) = "", "", " ,Spec11")
            strValue = strValue & IIf(Trim(FText3.Text) = "", "", ", '" & Replace(Mid(FText3.Text, 1, 30), "'", "''") & "'")

            strNameFld = strNameFld & IIf(Trim(FText4.Text) = "", "", " ,Spec12")
            strValue = strValue & IIf(Trim(FText4.Text) = "", "", ", '" & Replace(Mid(FText4.Text, 1, 30), "'", "''") & "'")
            strNameFld = strNameFld & IIf(Trim(FText5.Text) = "", "", " ,Spec13")
            strValue = strValue & IIf(Trim(FText5.Text) = "", "", ", '" & Replace(Mid(FText5.Text, 1, 30), "'", "''") & "'")
            strNameFld = strNameFld & IIf(Trim(FText6.Text) = "", "", " ,Spec14")
            strValue = strValue & IIf(Trim(FText6.Text) = "", "", ", '" & Replace(Mid(FText6.Text, 1, 30), "'", "''") & "'")
            strNameFld = strNameFld & IIf(Trim(FText7.Text) = "", "", " ,Spec15")
            strValue = strValue & IIf(Trim(FText7.Text) = "", "", ", '" & Replace(Mid(FText7.Text, 1, 30), "'", "''") & "'")
            strNameFld = strNameFld & IIf(Trim(FText8.Text) = "", "", " ,Spec16")
            strValue = strValue & IIf(Trim(FText8.Text) = "", "", ", '" & Replace(Mid(FText8.Text, 1, 30), "'", "''") & "'")

            ' pType is always included and takes the selected class value.
            strNameFld = strNameFld & " ,pType)"
            strValue = strValue & "," & detailClass.SelectedValue & ")"

            strSQL_Insert = strNameFld & strValue

            errn = SQLLib.ExecuteX(strSQL_Insert, False, 200, False, True, 0, Tran)
            If errn < 0 Then GoTo EventErrHandler

        Else                'Record Is Found In CompanyPersonIdent
            ' Every column is written on update. An empty field becomes '' rather than being
            ' skipped, so clearing a field on the form clears it in the stored row.
            strSQL_Update = "UPDATE CompanyPersonIdent SET "

            strSQL_Update = strSQL_Update & IIf(Trim(Manager.Text) = "", "Manager ='',", "Manager = '" & Replace(Trim(Manager.Text), "'", "''") & "' ,")

            If Trim(ActArea.Text) = "" Then

                strSQL_Update = strSQL_Update & "ActArea ='',"
            Else

                strSQL_Update = strSQL_Update & "ActArea = '" & Replace(ActArea.SelectedValue.ToString, "'", "''") & "' ,"
            End If

            strSQL_Update = strSQL_Update & IIf(Trim(Fax.Text) = "", "Fax = '',", "Fax = '" & Replace(Mid(Fax.Text, 1, 50), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(Tel.Text) = "", "Tel = '',", "Tel = '" & Replace(Mid(Tel.Text, 1, 50), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(Address.Text) = "", "Address = '',", "Address = '" & Replace(Trim(Address.Text), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(Dsc1.Text) = "", "Dsc1 = '',", "Dsc1 = '" & Replace(Trim(Dsc1.Text), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(Dsc2.Text) = "", "Dsc2 = '',", "Dsc2 = '" & Replace(Trim(Dsc2.Text), "'", "''") & "' ,")

            ' A blank branch is written as '' here, while the insert path writes 0.
            strSQL_Update = strSQL_Update & IIf(Trim(BranchCode.Text) = "", "BranchCode ='',", "BranchCode = " & Val(Trim(BranchCode.Text)) & ",")


            strSQL_Update = strSQL_Update & IIf(Trim(OtherSpec.Text) = "", "OtherSpec = '',", "OtherSpec = '" & Replace(Mid(OtherSpec.Text, 1, 200), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(FText1.Text) = "", "EMail = '',", "EMail = '" & Replace(Mid(FText1.Text, 1, 30), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(FText2.Text) = "", "Spec10 = '',", "Spec10 = '" & Replace(Mid(FText2.Text, 1, 30), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(FText3.Text) = "", "Spec11 = '',", "Spec11 = '" & Replace(Mid(FText3.Text, 1, 30), "'", "''") & "' ,")

            strSQL_Update = strSQL_Update & IIf(Trim(FText4.Text) = "", "Spec12 = '',", "Spec12 = '" & Replace(Mid(FText4.Text, 1, 30), "'", "''") & "' ,")
            strSQL_Update = strSQL_Update & IIf(Trim(FText5.Text) = "", "Spec13 = '',", "Spec13 = '" & Replace(Mid(FText5.Text, 1, 30), "'", "''") & "' ,")
            strSQL_Update = strSQL_Update & IIf(Trim(FText6.Text) = "", "Spec14 = '',", "Spec14 = '" & Replace(Mid(FText6.Text, 1, 30), "'", "''") & "' ,")
            strSQL_Update = strSQL_Update & IIf(Trim(FText7.Text) = "", "Spec15 = '',", "Spec15 = '" & Replace(Mid(FText7.Text, 1, 30), "'", "''") & "' ,")
            strSQL_Update = strSQL_Update & IIf(Trim(FText8.Text) = "", "Spec16 = '',", "Spec16 = '" & Replace(Mid(FText8.Text, 1, 30), "'", "''") & "' ,")
            ' On update, EconomicCode is cut to 50 untrimmed characters.
            strSQL_Update = strSQL_Update & IIf(Trim(EconomicCode.Text) = "", "EconomicCode = '',", "EconomicCode = '" & Replace(Mid(EconomicCode.Text, 1, 50), "'", "''") & "' ,")
            ' Each earlier fragment ends with a comma, so pType comes last without one and the
            ' WHERE clause follows directly.
            strSQL_Update = strSQL_Update & " pType = " & detailClass.SelectedValue

            strSQL_Update = strSQL_Update & " WHERE CompanyCode = " & Trim(CompanyCode.Text)

            errn = SQLLib.ExecuteX(strSQL_Update, False, 200, False, True, 0, Tran)
            If errn < 0 Then GoTo EventErrHandler

        End If

        rsTemp.Dispose()
        rsTemp = Nothing
        ' The commit makes both table writes permanent together.
        Tran.Commit()

        ' flag is cleared after the commit, so the handler never rolls back a committed
        ' transaction.
        flag = False
        Message.Msg(1, MsgBoxStyle.OkOnly)

        CompanyCode.Focus()
        ' This keeps the success path out of the handler. The Save button is left disabled.
        Exit Sub

' A rollback happens only while flag is True, that is, after BeginTransaction and before the
' commit. An error raised earlier skips the rollback and still reports the error.
EventErrHandler:
        If flag Then
            Tran.Rollback()
            flag = False
        End If
        SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", Num)

        Call DevTools.QueryErrors(False)
        ' Save is re-enabled so the user can correct the input and try again.
        cmdSave.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
