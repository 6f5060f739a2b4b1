' Saves the good shown on the form to the Good table and then rewrites its GoodCompInfo row.
' cmdSave_Click checks permissions and required fields, resolves the group code to a GId, and then
' builds either an INSERT or an UPDATE, depending on whether the code already exists. Text fields
' are added through SqlParam, which names each parameter from the command's current count, so a
' statement's text and its parameter list grow together on one SqlCommand. Numeric fields are
' reduced with Val and written into the text itself. Runtime and query errors end at the L1 or L2
' labels.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports JMPUB

Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks run in a fixed order before anything is written: write permission, then code,
    ''' category, name and first unit. The first failing check shows its message, moves focus to
    ''' that field and leaves without touching the database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim ThisSub As Short = 1
        ' From here on, any runtime error jumps to L1. This includes conversion failures in CShort
        ' and errors raised by ExecuteNonQuery.
        On Error GoTo L1

        Dim ErrCount As Short
        Dim i As Short
        Dim sql As String
        Dim sqlInsert As String
        Dim sqlValues As String
        Dim CatNo As Short

        ' The category combo is re-enabled first, so it stays enabled even when the save is then
        ' refused.
        cmbCatCode.Enabled = True
        If Not UserAcR.IsWrite Then
            Message.Msg("اجازه ثبت نداريد.")
            Exit Sub
        End If
        If Len(Trim(GoodCode.Text)) = 0 Then
            Message.Msg(".كد كالا را واردكنيد")
            GoodCode.Focus()
            Exit Sub
        End If
        If Len(Trim(CatCode.Text)) = 0 Then
            MsgBox("طبقه كالا را مشخص كنيد")
            CatCode.Focus()
            Exit Sub
        End If
        If Len(Trim(GoodName.Text)) = 0 Then
            Message.Msg(".شرح كالا را وارد كنيد")
            GoodName.Focus()
            Exit Sub
        End If
        If Len(Trim(_dcmCountunit_1.Text)) = 0 Then
            Message.Msg(".واحد كالا را وارد كنيد")
            _dcmCountunit_1.Focus()
            Exit Sub
        End If
        ' UnFormat_ runs before any field text is read, so every value below comes from the texts
        ' as UnFormat_ leaves them.
        UnFormat_()
        sqlInsert = ""
        sqlValues = ""
        sql = ""
        Pub1.cond = " GoodCode = @p0 "
        ' A non-numeric CatCode, or one outside the Short range, throws here and jumps to L1. That
        ' happens before the same text is placed unquoted into the INSERT or UPDATE.
        CatNo = CShort(CatCode.Text)
        ' The row count of this lookup decides the path below: no row means a new good is
        ' inserted, and any row means the existing one is updated.
        Dim Good As DataTable = DevTools.ParamSelect("Select * From Good Where" & Pub1.cond, Nothing, GoodCode.Text)
        ' This parses as (GrpCode.Text = vbNullString) = False. VB treats vbNullString as equal to
        ' "", so the group lookup runs only when a group code is typed.
        If GrpCode.Text = vbNullString = False Then
            ' The subquery can only return @p1 itself. So the filter drops at most the group whose
            ' GId equals the current GoodGroupId, and only when some group names that id as its
            ' parent.
            Dim GrpTable As DataTable = DevTools.ParamSelect("select * from GoodGroup where GCode = @p0 AND  GID NOT IN ( SELECT PGID FROM GoodGroup where PGID = @p1 )", Nothing, GrpCode.Text, GoodGroupId)
            If GrpTable.Rows.Count > 0 Then
                ' The first matching group becomes GoodGroupId. A GId above 32767 overflows the
                ' Short and jumps to L1.
                GoodGroupId = CShort(GrpTable.Rows(0)("GId"))
            Else
                MsgBox("کد گروه صحيح نيست ")
                GrpCode.Focus()
                Exit Sub
            End If
            GrpTable.Dispose()
        End If

        Dim Cmd As New SqlCommand("", MyCn)
        With Good
            If .Rows.Count = 0 Then
                ' Val and Str work on RecCount as text, and Str adds a leading space for positive
                ' numbers: "5" becomes " 6".
                RecCount = Str(Val(RecCount) + 1)
                cmdDel.Enabled = True
                adcGood.Visible = True
                ' The form grows by the navigator's height only while it is shorter than the
                ' height stored at Load.
                If OriginalHeight > Me.Height Then
                    Me.Height = Me.Height + adcGood.Height
                End If
                CloseAdoDc()
                AddMark = True
                ModFlag = True
                cmdIns.Text = "بازيابي"
                Command1.Text = "جديد"
                ' The first four columns are always listed. Their values are parameters, except
                ' CatCode, which is written as its trimmed text.
                sqlInsert = "Insert Into Good(GoodCode,CatCode,GoodName,CountUnit"
                sqlValues = "Values(" & SqlParam(Cmd, Trim(GoodCode.Text)) & "," & Trim(CatCode.Text) & "," & SqlParam(Cmd, Trim(GoodName.Text)) & "," & SqlParam(Cmd, Trim(_dcmCountunit_1.Text))
                ' Both branches of this IIf give the same text, so SecondUnit is always listed.
                ' The matching value line supplies NULL when the field is empty.
                sqlInsert = sqlInsert & IIf(Trim(_dcmCountunit_2.Text) <> "", ",SecondUnit", ",SecondUnit")
                sqlValues = sqlValues & If(Trim(_dcmCountunit_2.Text) <> "", "," & SqlParam(Cmd, Trim(_dcmCountunit_2.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(_dcmLatinCountUnit_1.Text) <> "", ",LatinCountUnit", ",LatinCountUnit")
                sqlValues = sqlValues & If(Trim(_dcmLatinCountUnit_1.Text) <> "", "," & SqlParam(Cmd, Trim(_dcmLatinCountUnit_1.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(_dcmLatinCountUnit_2.Text) <> "", ",LatinCountUnit2", ",LatinCountUnit2")
                sqlValues = sqlValues & If(Trim(_dcmLatinCountUnit_2.Text) <> "", "," & SqlParam(Cmd, _dcmLatinCountUnit_2.Text), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(dcmGoodSource.Text) <> "", ",SourceID", ",SourceID")
                ' The selected source id is concatenated into the text rather than passed as a
                ' parameter. An empty source text gives NULL.
                sqlValues = sqlValues & IIf(Trim(dcmGoodSource.Text) <> "", "," & dcmGoodSource.SelectedValue, ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(MinStock.Text) <> "", ",MinStock", "")
                ' Quantity and fee fields are added only when non-empty and are written as Val of
                ' the text. Val stops at the first character it cannot read, so "12.5kg" is
                ' written as 12.5.
                sqlValues = sqlValues & IIf(Trim(MinStock.Text) <> "", "," & Trim(Val(MinStock.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(txtMinStock2.Text) <> "", ",MinStock2", "")
                sqlValues = sqlValues & IIf(Trim(txtMinStock2.Text) <> "", ", " & Trim(Val(txtMinStock2.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(txtMinStock3.Text) <> "", ",MinStock3", "")
                sqlValues = sqlValues & IIf(Trim(txtMinStock3.Text) <> "", "," & Trim(Val(txtMinStock3.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(OrderAmount.Text) <> "", ",OrderAmount", "")
                sqlValues = sqlValues & IIf(Trim(OrderAmount.Text) <> "", "," & Trim(Val(OrderAmount.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(StandardFee.Text) <> "", ",StandardFee", "")
                sqlValues = sqlValues & IIf(Trim(StandardFee.Text) <> "", "," & Trim(Val(StandardFee.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(cmbDist1.Text) <> "", ",Dist1", ",Dist1")
                sqlValues = sqlValues & If(Trim(cmbDist1.Text) <> "", "," & SqlParam(Cmd, Trim(cmbDist1.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(cmbDist2.Text) <> "", ",Dist2", ",Dist2")
                sqlValues = sqlValues & If(Trim(cmbDist2.Text) <> "", "," & SqlParam(Cmd, Trim(cmbDist2.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(cmbDist3.Text) <> "", ",Dist3", ",Dist3")
                sqlValues = sqlValues & If(Trim(cmbDist3.Text) <> "", "," & SqlParam(Cmd, Trim(cmbDist3.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(cmbDist4.Text) <> "", ",Dist4", ",Dist4")
                sqlValues = sqlValues & If(Trim(cmbDist4.Text) <> "", "," & SqlParam(Cmd, Trim(cmbDist4.Text)), ",NULL")

                ' The txtmarj1 to txtmarj4 boxes fill SaleFee, Fee2, Fee3 and Fee4. Only the
                ' non-empty ones are listed.
                sqlInsert = sqlInsert & IIf(Trim(txtmarj1.Text) <> "", ",SaleFee", "")
                sqlValues = sqlValues & IIf(Trim(txtmarj1.Text) <> "", "," & Trim(Val(txtmarj1.Text)).ToString, "")

                sqlInsert = sqlInsert & IIf(Trim(AvgFee.Text) <> "", ",AvgFee", "")
                sqlValues = sqlValues & IIf(Trim(AvgFee.Text) <> "", "," & Trim(Val(AvgFee.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(Txtmarj2.Text) <> "", ",Fee2", "")
                sqlValues = sqlValues & IIf(Trim(Txtmarj2.Text) <> "", "," & Trim(Val(Txtmarj2.Text).ToString), "")

                sqlInsert = sqlInsert & IIf(Trim(txtmarj3.Text) <> "", ",Fee3", "")
                sqlValues = sqlValues & IIf(Trim(txtmarj3.Text) <> "", "," & Trim(Val(txtmarj3.Text)).ToString, "")

                sqlInsert = sqlInsert & IIf(Trim(txtmarj4.Text) <> "", ",Fee4", "")
                sqlValues = sqlValues & IIf(Trim(txtmarj4.Text) <> "", "," & Trim(Val(txtmarj4.Text).ToString), "")

                ' The txtcredit1 to txtcredit4 boxes fill SaleArz, Arz2, Arz3 and Arz4, and on
                ' insert all four are sent as parameters.
                sqlInsert = sqlInsert & IIf(Trim(txtcredit1.Text) <> "", ",SaleArz", "")
                sqlValues = sqlValues & If(Trim(txtcredit1.Text) <> "", "," & SqlParam(Cmd, Trim(txtcredit1.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtcredit2.Text) <> "", ",Arz2", "")
                sqlValues = sqlValues & If(Trim(txtcredit2.Text) <> "", "," & SqlParam(Cmd, Trim(txtcredit2.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtcredit3.Text) <> "", ",Arz3", "")
                sqlValues = sqlValues & If(Trim(txtcredit3.Text) <> "", "," & SqlParam(Cmd, Trim(txtcredit3.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtcredit4.Text) <> "", ",Arz4", "")
                sqlValues = sqlValues & If(Trim(txtcredit4.Text) <> "", "," & SqlParam(Cmd, Trim(txtcredit4.Text)), "")

                ' The RName columns are always listed, with NULL for an empty field. The T and C
                ' columns below are listed only when filled.
                sqlInsert = sqlInsert & IIf(Trim(txtRName1.Text) <> "", ",RName1", ",RName1")
                sqlValues = sqlValues & If(Trim(txtRName1.Text) <> "", "," & SqlParam(Cmd, Trim(txtRName1.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(txtRName2.Text) <> "", ",RName2", ",RName2")
                sqlValues = sqlValues & If(Trim(txtRName2.Text) <> "", "," & SqlParam(Cmd, Trim(txtRName2.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(txtRName3.Text) <> "", ",RName3", ",RName3")
                sqlValues = sqlValues & If(Trim(txtRName3.Text) <> "", "," & SqlParam(Cmd, Trim(txtRName3.Text)), ",NULL")

                sqlInsert = sqlInsert & IIf(Trim(txtt1.Text) <> "", ",T1", "")
                sqlValues = sqlValues & If(Trim(txtt1.Text) <> "", "," & SqlParam(Cmd, Trim(txtt1.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtt2.Text) <> "", ",T2", "")
                sqlValues = sqlValues & If(Trim(txtt2.Text) <> "", "," & SqlParam(Cmd, Trim(txtt2.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtt3.Text) <> "", ",T3", "")
                sqlValues = sqlValues & If(Trim(txtt3.Text) <> "", "," & SqlParam(Cmd, Trim(txtt3.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtc1.Text) <> "", ",C1", "")
                sqlValues = sqlValues & If(Trim(txtc1.Text) <> "", "," & SqlParam(Cmd, Trim(txtc1.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtc2.Text) <> "", ",C2", "")
                sqlValues = sqlValues & If(Trim(txtc2.Text) <> "", "," & SqlParam(Cmd, Trim(txtc2.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtc3.Text) <> "", ",C3", "")
                sqlValues = sqlValues & If(Trim(txtc3.Text) <> "", "," & SqlParam(Cmd, Trim(txtc3.Text)), "")
                ' BatchFlag is always written. Any state other than Unchecked, including
                ' Indeterminate, counts as 1; chkMaliat feeds the Standard column the same way.
                sqlInsert = sqlInsert & ",BatchFlag"
                sqlValues = sqlValues & IIf(BatchFlg.CheckState <> CheckState.Unchecked, ",1", ",0")


                sqlInsert = sqlInsert & ",Standard"
                sqlValues = sqlValues & IIf(chkMaliat.CheckState <> CheckState.Unchecked, ",1", ",0")

                sqlInsert = sqlInsert & IIf(Trim(LifeTime.Text) <> "", ",BatchLife", "")
                sqlValues = sqlValues & If(Trim(LifeTime.Text) <> "", "," & SqlParam(Cmd, Trim(LifeTime.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(LatinName.Text) <> "", ",LatinName", "")
                sqlValues = sqlValues & If(Trim(LatinName.Text) <> "", "," & SqlParam(Cmd, Trim(LatinName.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtPlaceDsc.Text) <> "", ",PlaceDsc", "")
                sqlValues = sqlValues & If(Trim(txtPlaceDsc.Text) <> "", "," & SqlParam(Cmd, Trim(txtPlaceDsc.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtDetailCode.Text) <> "", ",DetailCode", "")
                sqlValues = sqlValues & If(Trim(txtDetailCode.Text) <> "", "," & SqlParam(Cmd, Trim(txtDetailCode.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(Ratio.Text) <> "", ",UnitsRatio", "")
                sqlValues = sqlValues & If(Trim(Ratio.Text) <> "", "," & SqlParam(Cmd, Trim(Ratio.Text)), "")

                sqlInsert = sqlInsert & IIf(Trim(txtLeadTime.Text) <> "", ",LeadTime", "")
                sqlValues = sqlValues & If(Trim(txtLeadTime.Text) <> "", "," & SqlParam(Cmd, Trim(txtLeadTime.Text)), "")

                sqlInsert = sqlInsert & ",GId"
                ' GoodGroupId keeps -1 from Load when no group code was resolved, and -1 is stored
                ' as NULL.
                sqlValues = sqlValues & IIf(GoodGroupId = -1, ",Null", "," & GoodGroupId)

                sqlInsert = sqlInsert & IIf(Trim(txtStdGoodCode.Text) <> "", ",StdGoodCode", "")
                sqlValues = sqlValues & If(Trim(txtStdGoodCode.Text) <> "", "," & SqlParam(Cmd, Trim(txtStdGoodCode.Text)), "")

                ' The closing parenthesis of both the column list and the value list is added here
                ' in either branch, so this pair must stay last.
                sqlInsert = sqlInsert & IIf(Trim(txtStdRate.Text) <> "", ",StdRate)", ")")
                sqlValues = sqlValues & If(Trim(txtStdRate.Text) <> "", "," & SqlParam(Cmd, Trim(txtStdRate.Text)) & ")", ")")
                ' A new good with only the required fields gives text such as "Insert Into
                ' Good(GoodCode,CatCode,GoodName,CountUnit,SecondUnit,...)
                ' Values(@p0,3,@p1,@p2,NULL,...)". The parameter numbers follow the order of the
                ' SqlParam calls.
                sql = sqlInsert & sqlValues
                Cmd.CommandText = sql
                ErrCount = Cmd.ExecuteNonQuery()
                ' A negative count jumps to L2, which reports through DevTools only and skips the
                ' error-number checks at L1.
                If ErrCount < 0 Then
                    GoTo L2
                End If
            Else
                ' Updating needs the modify right in addition to the write right checked at the
                ' start.
                If Not (UserAcR.IsMod) Then
                    Message.Msg("اجازه اصلاح نداريد")
                    Exit Sub
                End If

                sql = "Update Good Set "
                sql = sql & "CatCode="
                sql = sql & Trim(CatCode.Text)
                ' GoodName and CountUnit are changed only for a user with IsWriteAll. Otherwise
                ' the stored values stay as they are.
                sql = sql & IIf(Trim(GoodName.Text) <> "" And UserAcR.IsWriteAll, " ,GoodName=", "")
                sql = sql & If(Trim(GoodName.Text) <> "" And UserAcR.IsWriteAll, SqlParam(Cmd, Trim(GoodName.Text)), "")
                sql = sql & IIf(Trim(_dcmCountunit_1.Text) <> "" And UserAcR.IsWriteAll, " ,CountUnit=", "")
                sql = sql & If(Trim(_dcmCountunit_1.Text) <> "" And UserAcR.IsWriteAll, SqlParam(Cmd, Trim(_dcmCountunit_1.Text)), "")
                ' Unlike the optional numeric columns, the unit, source, Dist and RName columns
                ' are always set, so clearing one of these fields stores NULL.
                sql = sql & IIf(Trim(_dcmCountunit_2.Text) <> "", " ,SecondUnit=", ",SecondUnit=")
                sql = sql & If(Trim(_dcmCountunit_2.Text) <> "", SqlParam(Cmd, Trim(_dcmCountunit_2.Text)), "NULL")
                sql = sql & IIf(Trim(_dcmLatinCountUnit_1.Text) <> "", " ,LatinCountUnit=", " ,LatinCountUnit=")
                sql = sql & If(Trim(_dcmLatinCountUnit_1.Text) <> "", SqlParam(Cmd, Trim(_dcmLatinCountUnit_1.Text)), "NULL")
                sql = sql & IIf(Trim(_dcmLatinCountUnit_2.Text) <> "", " ,LatinCountUnit2=", " ,LatinCountUnit2=")
                sql = sql & If(Trim(_dcmLatinCountUnit_2.Text) <> "", SqlParam(Cmd, Trim(_dcmLatinCountUnit_2.Text)), "NULL")
                sql = sql & IIf(Trim(dcmGoodSource.Text) <> "", " ,SourceID =", " ,SourceID =")
                sql = sql & IIf(Trim(dcmGoodSource.Text) <> "", dcmGoodSource.SelectedValue, "NULL")
                sql = sql & IIf(Trim(MinStock.Text) <> "", " ,MinStock=", "")
                sql = sql & IIf(Trim(MinStock.Text) <> "", Trim(Val(MinStock.Text).ToString), "")
                sql = sql & IIf(Trim(txtMinStock2.Text) <> "", " ,MinStock2=", "")
                sql = sql & IIf(Trim(txtMinStock2.Text) <> "", Trim(Val(txtMinStock2.Text).ToString), "")
                sql = sql & IIf(Trim(txtMinStock3.Text) <> "", " ,MinStock3=", "")
                sql = sql & IIf(Trim(txtMinStock3.Text) <> "", Trim(Val(txtMinStock3.Text).ToString), "")
                sql = sql & IIf(Trim(OrderAmount.Text) <> "", " ,OrderAmount=", "")
                sql = sql & IIf(Trim(OrderAmount.Text) <> "", Trim(Val(OrderAmount.Text).ToString), "")
                sql = sql & IIf(Trim(StandardFee.Text) <> "", " ,StandardFee=", "")
                sql = sql & IIf(Trim(StandardFee.Text) <> "", Trim(Val(StandardFee.Text).ToString), "")
                sql = sql & IIf(Trim(cmbDist1.Text) <> "", " ,Dist1=", " ,Dist1=")
                sql = sql & If(Trim(cmbDist1.Text) <> "", SqlParam(Cmd, Trim(cmbDist1.Text)), "NULL")
                sql = sql & IIf(Trim(cmbDist2.Text) <> "", " ,Dist2=", " ,Dist2=")
                sql = sql & If(Trim(cmbDist2.Text) <> "", SqlParam(Cmd, Trim(cmbDist2.Text)), "NULL")
                sql = sql & IIf(Trim(cmbDist3.Text) <> "", " ,Dist3=", " ,Dist3=")
                sql = sql & If(Trim(cmbDist3.Text) <> "", SqlParam(Cmd, Trim(cmbDist3.Text)), "NULL")
                sql = sql & IIf(Trim(cmbDist4.Text) <> "", " ,Dist4=", " ,Dist4=")
                sql = sql & If(Trim(cmbDist4.Text) <> "", SqlParam(Cmd, Trim(cmbDist4.Text)), "NULL")

                sql = sql & IIf(Trim(txtmarj1.Text) <> "", " ,SaleFee=", "")
                sql = sql & IIf(Trim(txtmarj1.Text) <> "", Trim(Val(txtmarj1.Text).ToString), "")
                sql = sql & IIf(Trim(AvgFee.Text) <> "", " ,AvgFee=", "")
                sql = sql & IIf(Trim(AvgFee.Text) <> "", Trim(Val(AvgFee.Text).ToString), "")
                sql = sql & IIf(Trim(Txtmarj2.Text) <> "", " ,Fee2=", "")
                sql = sql & IIf(Trim(Txtmarj2.Text) <> "", Trim(Val(Txtmarj2.Text).ToString), "")
                sql = sql & IIf(Trim(txtmarj3.Text) <> "", " ,Fee3=", "")
                sql = sql & IIf(Trim(txtmarj3.Text) <> "", Trim(Val(txtmarj3.Text).ToString), "")
                sql = sql & IIf(Trim(txtmarj4.Text) <> "", " ,Fee4=", "")
                sql = sql & IIf(Trim(txtmarj4.Text) <> "", Trim(Val(txtmarj4.Text).ToString), "")
                sql = sql & IIf(Trim(txtcredit1.Text) <> "", " ,SaleArz=", "")
                ' In the update, SaleArz and Arz2 are written as Val numbers in the text, while
                ' Arz3 and Arz4 are sent as parameters.
                sql = sql & IIf(Trim(txtcredit1.Text) <> "", Trim(Val(txtcredit1.Text).ToString), "")
                sql = sql & IIf(Trim(txtcredit2.Text) <> "", " ,Arz2=", "")
                sql = sql & IIf(Trim(txtcredit2.Text) <> "", Trim(Val(txtcredit2.Text).ToString), "")
                sql = sql & IIf(Trim(txtcredit3.Text) <> "", " ,Arz3=", "")
                sql = sql & If(Trim(txtcredit3.Text) <> "", SqlParam(Cmd, Trim(txtcredit3.Text)), "")
                sql = sql & IIf(Trim(txtcredit4.Text) <> "", " ,Arz4=", "")
                sql = sql & If(Trim(txtcredit4.Text) <> "", SqlParam(Cmd, Trim(txtcredit4.Text)), "")
                sql = sql & IIf(Trim(txtRName1.Text) <> "", " ,RName1=", " ,RName1=")
                sql = sql & If(Trim(txtRName1.Text) <> "", SqlParam(Cmd, Trim(txtRName1.Text)), "NULL")

                sql = sql & IIf(Trim(txtRName2.Text) <> "", " ,RName2=", " ,RName2=")
                sql = sql & If(Trim(txtRName2.Text) <> "", SqlParam(Cmd, Trim(txtRName2.Text)), "NULL")

                sql = sql & IIf(Trim(txtRName3.Text) <> "", " ,RName3=", " ,RName3=")
                sql = sql & If(Trim(txtRName3.Text) <> "", SqlParam(Cmd, Trim(txtRName3.Text)), "NULL")

                sql = sql & IIf(Trim(txtc1.Text) <> "", " ,C1=", " ,C1=")
                ' An empty C or T field is saved as 0 on update. The insert path leaves these
                ' columns out instead.
                sql = sql & If(Trim(txtc1.Text) <> "", SqlParam(Cmd, Trim(txtc1.Text)), "0")
                sql = sql & IIf(Trim(txtc2.Text) <> "", " ,C2=", " ,C2=")
                sql = sql & If(Trim(txtc2.Text) <> "", SqlParam(Cmd, Trim(txtc2.Text)), "0")
                sql = sql & IIf(Trim(txtc3.Text) <> "", " ,C3=", " ,C3=")
                sql = sql & If(Trim(txtc3.Text) <> "", SqlParam(Cmd, Trim(txtc3.Text)), "0")

                sql = sql & IIf(Trim(txtt1.Text) <> "", " ,T1=", " ,T1=")
                sql = sql & If(Trim(txtt1.Text) <> "", SqlParam(Cmd, Trim(txtt1.Text)), "0")
                sql = sql & IIf(Trim(txtt2.Text) <> "", " ,T2=", " ,T2=")
                sql = sql & If(Trim(txtt2.Text) <> "", SqlParam(Cmd, Trim(txtt2.Text)), "0")
                sql = sql & IIf(Trim(txtt3.Text) <> "", " ,T3=", " ,T3=")
                sql = sql & If(Trim(txtt3.Text) <> "", SqlParam(Cmd, Trim(txtt3.Text)), "0")


                sql = sql & " ,BatchFlag="
                sql = sql & IIf(BatchFlg.CheckState <> CheckState.Unchecked, "1", "0")
                sql = sql & " ,Standard="
                sql = sql & IIf(chkMaliat.CheckState <> CheckState.Unchecked, "1", "0")
                sql = sql & IIf(Trim(LifeTime.Text) <> "", " ,BatchLife=", "")
                sql = sql & IIf(Trim(LifeTime.Text) <> "", Trim(Val(LifeTime.Text).ToString), "")
                sql = sql & IIf(Trim(LatinName.Text) <> "", " ,LatinName=", "")
                sql = sql & If(Trim(LatinName.Text) <> "", SqlParam(Cmd, Trim(LatinName.Text)), "")
                sql = sql & IIf(Trim(txtPlaceDsc.Text) <> "", " ,PlaceDsc=", "")
                sql = sql & If(Trim(txtPlaceDsc.Text) <> "", SqlParam(Cmd, Trim(txtPlaceDsc.Text)), "")
                sql = sql & IIf(Trim(txtDetailCode.Text) <> "", " ,DetailCode=", "")
                sql = sql & If(Trim(txtDetailCode.Text) <> "", SqlParam(Cmd, Trim(txtDetailCode.Text)), "")
                sql = sql & IIf(Trim(Ratio.Text) <> "", " ,UnitsRatio=", "")
                sql = sql & If(Trim(Ratio.Text) <> "", SqlParam(Cmd, Trim(Ratio.Text)), "")
                sql = sql & IIf(Trim(txtLeadTime.Text) <> "", " ,LeadTime=", "")
                sql = sql & If(Trim(txtLeadTime.Text) <> "", SqlParam(Cmd, Trim(txtLeadTime.Text)), "")

                ' GId is always set, so a good saved with no group code gets NULL and loses any
                ' earlier group.
                sql = sql & " ,GId="
                sql = sql & IIf(GoodGroupId = -1, "Null", CStr(GoodGroupId))
                sql = sql & IIf(Trim(txtStdGoodCode.Text) <> "", " ,StdGoodCode=", "")
                sql = sql & If(Trim(txtStdGoodCode.Text) <> "", SqlParam(Cmd, Trim(txtStdGoodCode.Text)), "")
                sql = sql & IIf(Trim(txtStdRate.Text) <> "", " ,StdRate=", "")
                sql = sql & If(Trim(txtStdRate.Text) <> "", SqlParam(Cmd, Trim(txtStdRate.Text)), "")

                ' The WHERE parameter is added last, so its number is the highest in the
                ' statement. For example, with nine earlier parameters it is @p9.
                sql = sql & "  Where GoodCode=" & SqlParam(Cmd, Trim(GoodCode.Text))
                Cmd.CommandText = sql
                ErrCount = Cmd.ExecuteNonQuery()
                If ErrCount < 0 Then
                    GoTo L2
                End If
            End If
        End With
        ' The GoodCompInfo row is never updated in place. Any existing row for the code is
        ' deleted, and a fresh one is inserted below on every save.
        Dim dtGoodCompInfo As DataTable = DevTools.ParamSelect("SELECT  * FROM GoodCompInfo WHERE GoodCode = @p0", Nothing, GoodCode.Text)
        If dtGoodCompInfo.Rows.Count <> 0 Then
            sql = " DELETE FROM GoodCompInfo WHERE GoodCode = @p0"
            ' Unlike the Good statements, a negative count here jumps to L1.
            ErrCount = DevTools.ParamCommand(sql, Nothing, {GoodCode.Text}).ExecuteNonQuery()
            If ErrCount < 0 Then
                GoTo L1
            End If
        End If
        sqlInsert = ""
        sqlValues = ""
        ' A new command makes SqlParam start again at @p0. Reusing the old command would carry
        ' over its parameters and numbers.
        Cmd = New SqlCommand("", MyCn)
        i = 1
        ' Spec columns are numbered by position in dcmSpec from 1. An empty combo is skipped but
        ' still advances i, so a third filled combo always maps to Spec3.
        For Each cbo As ComboBox In dcmSpec
            If Trim(cbo.Text) <> "" Then
                sqlInsert = sqlInsert & "," & "Spec" & i
                sqlValues = sqlValues & "," & SqlParam(Cmd, cbo.Text)
            End If
            i = i + 1
        Next
        If OtherN1.Text <> "" Then
            sqlInsert = sqlInsert & "," & "OtherN1"
            sqlValues = sqlValues & "," & SqlParam(Cmd, OtherN1.Text) & " "
        End If
        If OtherN2.Text <> "" Then
            sqlInsert = sqlInsert & "," & "OtherN2"
            sqlValues = sqlValues & "," & SqlParam(Cmd, OtherN2.Text) & " "
        End If
        If OtherD1.Text <> "" Then
            sqlInsert = sqlInsert & "," & "OtherD1"
            sqlValues = sqlValues & "," & SqlParam(Cmd, OtherD1.Text)
        End If
        ' OtherT is read at indexes 1 to 8 and mapped to OtherT1 to OtherT8. Only non-empty boxes
        ' are listed.
        For i = 1 To 8
            If OtherT(i).Text <> "" Then
                sqlInsert = sqlInsert & "," & "OtherT" & i
                sqlValues = sqlValues & "," & SqlParam(Cmd, OtherT(i).Text)
            End If
        Next
        ' GoodCode is added as the last parameter, though it is written first. With filled Spec1
        ' and Spec3, the text is "(GoodCode ,Spec1,Spec3) VALUES (@p2 ,@p0,@p1)", and parameters
        ' bind by name, so this order is harmless. The row is inserted even when no extra field is
        ' filled.
        sql = "INSERT INTO GoodCompInfo (GoodCode " & sqlInsert & ") VALUES (" & SqlParam(Cmd, GoodCode.Text) & " " & sqlValues & ")"
        Cmd.CommandText = sql
        ErrCount = Cmd.ExecuteNonQuery()
        If ErrCount < 0 Then
            GoTo L1
        End If

        Good = Nothing

        ' After a successful save the spec flags and the two Latin unit flags are cleared.
        ' dcmLatinCountUnitFlag needs at least two elements.
        Call ResetSpecFlags()
        MsgBox("عمليات ثبت به درستي انجام شد")
        dcmLatinCountUnitFlag(0) = False
        dcmLatinCountUnitFlag(1) = False
        Exit Sub
L1:
        ' An ADO error check is tried first and the VB error check second. Only when neither one
        ' handles the error is an unknown error pushed. Execution then falls through into L2.
        If SQLLib.CheckAdoErr(Err, ThisSub, False) = False Then
            If SQLLib.CheckVBErr(ThisSub) = False Then
                Call SQLLib.PushErr("CmdSave: Unknown Error! ", ThisSub)
            End If
        End If
' L2 is reached by the GoTo on a negative count and by falling through from L1. Only the error
' paths reset the cursor, because the success path exits earlier.
L2:
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ' Adds Value to Cmd as its next parameter and gives the parameter's name for the statement's text.
    Private Shared Function SqlParam(ByVal Cmd As SqlCommand, ByVal Value As Object) As String
        ' The name is taken before the value is added. The first call on a fresh command gives
        ' @p0, the next @p1, and so on, so each name is unique within its command.
        SqlParam = "@p" & Cmd.Parameters.Count
        Cmd.Parameters.AddWithValue(SqlParam, Value)
    End Function

End Class
