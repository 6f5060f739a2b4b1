' Saves one personnel record from the form inside a single SQL Server transaction. After the
' permission and required-field checks, it looks up the row for the typed Pcode in P_Personel.
' With no row it builds an INSERT, otherwise an UPDATE, both as literal SQL text read from the
' controls. The same transaction then goes to SaveFlexG, which rewrites the grid tables, and the
' save is committed only when both the statement and the grids succeed. After a commit the
' navigation source is reloaded and repositioned on the saved code, and the shoe and clothes
' combos are refilled.
#Region " Imports "
Imports System.Data.SqlClient
Imports JMPUB
Imports DevExpress.XtraEditors

#End Region


Partial Friend Class FrmPersonelId
    Inherits XtraForm


    ''' <summary>
    ''' The steps run in a fixed order: checks that only exit, then the transaction, the main write,
    ''' the grids, and finally the refresh. A failed check exits before the transaction begins, so
    ''' nothing is opened or written.
    ''' </summary>
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click

        ' Without write access a message is shown and nothing is checked or saved.
        If Not UserAcR.IsWrite Then
            eMsg(enmMssg.NoPrevilege, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Code, last name and first name only get focus, with no message. The checks run in order,
        ' so only the first empty field is reported.
        If Len(Pcode.Text) = 0 Then
            Pcode.Focus() : Exit Sub
        ElseIf Len(Lname.Text) = 0 Then
            Lname.Focus() : Exit Sub
        ElseIf Len(Fname.Text) = 0 Then
            Fname.Focus() : Exit Sub

        ElseIf TaxType.SelectedIndex = -1 Then
            ' The tax type is checked by index, where -1 means no item is picked. The next three
            ' combos are checked by SelectedValue, and Len(Trim(...)) is 0 both for an empty value
            ' and for no selection, because Trim turns Nothing into "".
            Dim bd As String = ". نوع ماليات را مشخص كنيد"
            Msg(bd, MsgBoxStyle.OkOnly)
            TaxType.Focus() : Exit Sub
        ElseIf Len(Trim(InsurType.SelectedValue)) = 0 Then
            Dim ba As String = ". نوع بيمه را مشخص كنيد"
            Msg(ba, MsgBoxStyle.OkOnly)
            InsurType.Focus() : Exit Sub
        ElseIf Len(Trim(TaxBranch.SelectedValue)) = 0 Then
            Dim bl As String = ". شعبه ماليات را مشخص كنيد"
            Msg(bl, MsgBoxStyle.OkOnly)
            TaxBranch.Focus() : Exit Sub
        ElseIf Len(Trim(InsurBranch.SelectedValue)) = 0 Then
            Dim bx As String = ". شعبه بيمه را مشخص كنيد"
            Msg(bx, MsgBoxStyle.OkOnly)
            InsurBranch.Focus() : Exit Sub

        End If
        ' When the shoe box is checked, delivery, type and size must all be filled. Unlike the
        ' checks above, no control gets focus here. An unchecked box skips these checks, and the
        ' shoe detail columns are then written as NULL.
        If chkShoe.CheckState = CheckState.Checked Then
            If ShoeDlvType.Text = "" Then
                Dim ba As String = ".نوبت تحويل كفش را وارد كنيد"
                Msg(ba, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If ShoeType.Text = "" Then
                Dim ba As String = ".نوع كفش را وارد كنيد"
                Msg(ba, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If ShoeSize.Text = "" Then
                Dim ba As String = ".سايز كفش را وارد كنيد"
                Msg(ba, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' The same three checks for clothes, in the order delivery, type, size.
        If chkClothes.CheckState = CheckState.Checked Then
            If ClothesDlvType.Text = "" Then
                Dim ba As String = ".نوبت تحويل لباس را وارد كنيد"
                Msg(ba, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If ClothesType.Text = "" Then
                Dim ba As String = ".نوع لباس را وارد كنيد"
                Msg(ba, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If ClothesSize.Text = "" Then
                Dim ba As String = ".سايز لباس را وارد كنيد"
                Msg(ba, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If


        Dim SQL As String
        Dim AffectR As Long


        Err.Clear()
        ' MyCn must already be open. Once a local transaction is pending on a SqlConnection,
        ' SqlClient rejects commands on that connection that do not carry it, so the lookup, the
        ' main write and every grid statement take Tr.
        Dim Tr As SqlTransaction = MyCn.BeginTransaction
        Try

        ' cond and pid are form-level fields. Val reads the leading number of the text: "125"
        ' gives " Pcode = 125", "12ab" gives 12 and "abc" gives 0, so the lookup and the later
        ' WHERE always get a number.
        cond = " Pcode = " & Val(Pcode.Text)

        ' The lookup runs inside Tr. Whether a row comes back decides between insert and update,
        ' and pid keeps that row for the leave check below.
        pid = UseX("P_Personel", cond, Tr, "", 0, 200, False, 3600)

        If pid.Rows.Count = 0 Then

            ' The column list and the VALUES below are matched only by position, so a column added
            ' here needs its value appended at the same place below.
            SQL = "INSERT INTO P_Personel(pcode,fname,lname,pname,nationalid"
            SQL = SQL & ",NationalZip,IdNo,cardno,account,WorkBefore,taxtype,insurtype"
            SQL = SQL & ",taxbranch,insurbranch,idBankCode,idGradecode,idGradField,idWayCode"
            SQL = SQL & ",idGradCode,idSoldCode,idleavecause,ShiftTemp,emptype,Karmand,ShiftCode"
            SQL = SQL & ",insurno,Bdate,BDatestr,EmployDatestr,PayBeforeTaxDate,mariage,sex"
            SQL = SQL & ",ChildNo,Boy,Girl,PayBeforeTax,Lunch,Deflunch,TraficAmnt,DefWash"
            SQL = SQL & ",rtbOverMonth,rtbDate,OverRate,BPlace,address,MariageDate,MariageDatestr,JobInit,bloodgrp"
            SQL = SQL & ",leavedate,IsAdvance,DA1,DA2,DA3,DAC,DB1,DB2,DB3,DBC,DC1,DC2,DC3,DCC,DD1,DD2,DD3,DDC,DE1,DE2"
            SQL = SQL & ",DE3,DEC,DF1,DF2,DF3,DFC,nation,Religion,IdPlace,war,Prison,Body,Shahid,InCome"
            SQL = SQL & ",OutCome,Tel,Shoe,ShoeType,ShoeSize,ShoeDlvType"
            SQL = SQL & ",Clothes,ClothesType,ClothesSize,ClothesDlvType,Phonenumber,Emergencyphone,Stateorg,SubDepa"
            SQL = SQL & ") VALUES ("
            ' Text fields are trimmed and every ' is doubled, so O'Neil is written as 'O''Neil'.
            ' An empty field is stored as '' rather than NULL.
            SQL = SQL & Val(Pcode.Text) & ","
            SQL = SQL & IIf(Len(Trim(Fname.Text)) = 0, "''", "'" & Replace(Trim(Fname.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(Len(Trim(Lname.Text)) = 0, "''", "'" & Replace(Trim(Lname.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(Len(Trim(Pname.Text)) = 0, "''", "'" & Replace(Trim(Pname.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(Len(Trim(NationalID.Text)) = 0, "''", "'" & Replace(Trim(NationalID.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(Len(Trim(NationalZip.Text)) = 0, "''", "'" & Replace(Trim(NationalZip.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(Len(Trim(IdNo.Text)) = 0, "''", "'" & Replace(Trim(IdNo.Text), "'", "''") & "'")
            ' The card number goes in as a bare number: empty gives 0, and otherwise Val is used,
            ' so "12-34" gives 12.
            SQL = SQL & "," & IIf(Len(Trim(CardNo.Text)) = 0, "0", Val(CardNo.Text))
            SQL = SQL & "," & IIf(Len(Trim(Account.Text)) = 0, "''", "'" & Replace(Trim(Account.Text), "'", "''") & "'")
            SQL = SQL & "," & Val(txtWorkBefore.Text)
            ' The tax type is stored as the combo's position, not its value, so the third item
            ' gives 2. The combo values that follow go in unquoted, so they must be numeric.
            SQL = SQL & "," & IIf(IsDBNull(TaxType.SelectedIndex), "NULL", TaxType.SelectedIndex)
            SQL = SQL & "," & IIf(IsNothing(InsurType.SelectedValue), "NULL", InsurType.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(TaxBranch.SelectedValue), "NULL", TaxBranch.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(InsurBranch.SelectedValue), "NULL", InsurBranch.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(BankCode.SelectedValue), "NULL", BankCode.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(GradeCode.SelectedValue), "NULL", GradeCode.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(GradField.SelectedValue), "NULL", GradField.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(WayCode.SelectedValue), "NULL", WayCode.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(dbcGrad.SelectedValue), "NULL", dbcGrad.SelectedValue)
            SQL = SQL & "," & IIf(IsNothing(dbcSold.SelectedValue), "NULL", dbcSold.SelectedValue)

            ' idleavecause is always NULL for a new row, so a new employee appears in the reloaded
            ' navigation list after commit.
            SQL = SQL & ",NULL"
            ' An unselected shift template stores 0. Employee type, Karmand and shift code store
            ' combo positions.
            SQL = SQL & "," & IIf(IsNothing(ShiftTemp.SelectedValue), 0, ShiftTemp.SelectedValue)
            SQL = SQL & "," & IIf(IsDBNull(EmpType.SelectedIndex), 0, EmpType.SelectedIndex)
            SQL = SQL & "," & IIf(IsDBNull(EmpKarmand.SelectedIndex), 0, EmpKarmand.SelectedIndex)
            SQL = SQL & "," & IIf(IsDBNull(ShiftCode.SelectedIndex), 0, ShiftCode.SelectedIndex)

            ' An empty insurance number becomes the text '0', not NULL.
            SQL = SQL & "," & IIf(Len(Trim(InsurNo.Text)) = 0, "'0'", "'" & Replace(Trim(InsurNo.Text), "'", "''") & "'")

            ' The mask "____/__/__" marks an untouched date field and maps to NULL. Bdate and
            ' BDatestr both receive the same text.
            SQL = SQL & "," & IIf(Trim(Bdate.Text) = "____/__/__", "NULL", "'" & Replace(Trim(Bdate.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(Trim(Bdate.Text) = "____/__/__", "NULL", "'" & Replace(Trim(Bdate.Text), "'", "''") & "'")
            ' Employment date and pay-before-tax date are always quoted, even when blank, so an
            ' untouched mask is stored as it is.
            SQL = SQL & "," & "'" & Replace(Trim(EmployDate.Text), "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(Trim(PayBeforeTaxDate.Text), "'", "''") & "'"
            ' Each option group stores 0 when its first button is checked and 1 otherwise.
            SQL = SQL & "," & IIf(Mariage(0).Checked = True, 0, 1)
            SQL = SQL & "," & IIf(Sex(0).Checked = True, 0, 1)
            ' Numeric fields use Val, so a blank field gives 0 and "1,500" gives 1, because Val
            ' stops at the comma.
            SQL = SQL & "," & Val(ChildNo.Text)
            SQL = SQL & "," & Val(Boy.Text)
            SQL = SQL & "," & Val(Girl.Text)
            SQL = SQL & "," & Val(PayBeforeTax.Text)
            SQL = SQL & "," & Val(Lunch.Text)
            SQL = SQL & "," & Val(DefLunch.Text)
            SQL = SQL & "," & Val(Trafic.Text)
            SQL = SQL & "," & Val(DefWash.Text)
            SQL = SQL & "," & Val(rtbOver.Text)
            ' rtbDate goes through DateConvert.DtoN and is written unquoted, so the result must
            ' read as a number in SQL.
            SQL = SQL & "," & DateConvert.DtoN(rtbDate.Text)
            SQL = SQL & "," & Val(OverRate.Text)
            SQL = SQL & "," & "'" & Replace(Trim(BPlace.Text), "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(Trim(Address.Text), "'", "''") & "'"

            ' The marriage date is 0 when untouched, and otherwise DtoN of the text. IIf evaluates
            ' both branches, so DtoN also runs on the mask and its result is discarded. The string
            ' column gets the raw, untrimmed text, mask included.
            SQL = SQL & "," & IIf(MariageDateStr.Text = "____/__/__", 0, DateConvert.DtoN(MariageDateStr.Text))
            SQL = SQL & "," & "'" & Replace(MariageDateStr.Text, "'", "''") & "'"
            ' Trim turns a missing JobInit selection into "", so no selection stores ''.
            SQL = SQL & "," & "'" & Replace(Trim(JobInit.SelectedValue), "'", "''") & "'"
            ' bloodgrp and leavedate always start at 0.
            SQL = SQL & "," & 0
            SQL = SQL & "," & 0


            SQL = SQL & "," & IIf(IsAdvance(0).Checked = True, 0, 1)

            ' DA1 through DFC are handled in six groups of four. Each is NULL while its untrimmed
            ' text still equals the mask, and quoted text otherwise.
            SQL = SQL & "," & IIf(DA1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DA1.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DA2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DA2.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DA3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DA3.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DAC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DAC.Text), "'", "''") & "'")

            SQL = SQL & "," & IIf(DB1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DB1.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DB2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DB2.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DB3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DB3.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DBC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DBC.Text), "'", "''") & "'")

            SQL = SQL & "," & IIf(DC1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DC1.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DC2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DC2.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DC3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DC3.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DCC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DCC.Text), "'", "''") & "'")

            SQL = SQL & "," & IIf(DD1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DD1.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DD2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DD2.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DD3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DD3.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DDC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DDC.Text), "'", "''") & "'")

            SQL = SQL & "," & IIf(DE1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DE1.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DE2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DE2.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DE3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DE3.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DEC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DEC.Text), "'", "''") & "'")

            SQL = SQL & "," & IIf(DF1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DF1.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DF2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DF2.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DF3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DF3.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(DFC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DFC.Text), "'", "''") & "'")

            SQL = SQL & "," & "'" & Replace(Trim(Nation.Text), "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(Trim(Religion.Text), "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(IdPlace.Text, "'", "''") & "'"
            ' These three are 0 when blank and otherwise go through Val.
            SQL = SQL & "," & IIf(Len(Trim(war.Text)) = 0, 0, Val(war.Text))
            SQL = SQL & "," & IIf(Len(Trim(Prison.Text)) = 0, 0, Val(Prison.Text))
            SQL = SQL & "," & IIf(Len(Trim(Body.Text)) = 0, 0, Val(Body.Text))
            SQL = SQL & "," & "'" & Replace(Shahid.Text, "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(InCome.Text, "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(OutCome.Text, "'", "''") & "'"
            SQL = SQL & "," & "'" & Replace(Tell.Text, "'", "''") & "'"
            ' The check state goes in as a number, 0 for unchecked and 1 for checked. When
            ' unchecked, the three detail columns are NULL even if the combos hold text. When
            ' checked, the validation above has already made them non-empty.
            SQL = SQL & "," & chkShoe.CheckState
            SQL = SQL & "," & IIf(chkShoe.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ShoeType.Text, "'", "''") & "'")
            SQL = SQL & "," & IIf(chkShoe.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ShoeSize.Text, "'", "''") & "'")
            SQL = SQL & "," & IIf(chkShoe.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ShoeDlvType.Text, "'", "''") & "'")
            SQL = SQL & "," & chkClothes.CheckState
            SQL = SQL & "," & IIf(chkClothes.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ClothesType.Text, "'", "''") & "'")
            SQL = SQL & "," & IIf(chkClothes.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ClothesSize.Text, "'", "''") & "'")
            SQL = SQL & "," & IIf(chkClothes.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ClothesDlvType.Text, "'", "''") & "'")
            ' These four are NULL only when the text is exactly "". Text of only spaces is trimmed
            ' and stored as ''.
            SQL = SQL & "," & IIf(txtPhonenumber.Text = "", "NULL", "'" & Replace(Trim(txtPhonenumber.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(txtEmegencyphone.Text = "", "NULL", "'" & Replace(Trim(txtEmegencyphone.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(txtStateorg.Text = "", "NULL", "'" & Replace(Trim(txtStateorg.Text), "'", "''") & "'")
            SQL = SQL & "," & IIf(txtSubDepa.Text = "", "NULL", "'" & Replace(Trim(txtSubDepa.Text), "'", "''") & "'")

            SQL = SQL & ")"

        Else
            ' A row that has a leave cause is refused. The transaction is rolled back, and Exit
            ' Sub still runs the Finally block but skips FillCombos and SetState.
            If Not IsDBNull(pid.Rows(0)("idleaveCause")) Then
                Dim bc As String = "ابن پرسنل منفصل از خدمت شده است."
                Msg(bc, MsgBoxStyle.OkOnly)
                Tr.Rollback()
                Exit Sub
            End If

            ' Every column the form owns is rewritten on the row matched by Pcode.
            SQL = "UPDATE  P_Personel SET "
            SQL = SQL & " fname =" & IIf(Len(Trim(Fname.Text)) = 0, "''", "'" & Replace(Trim(Fname.Text), "'", "''") & "'")
            SQL = SQL & ", lname =" & IIf(Len(Trim(Lname.Text)) = 0, "''", "'" & Replace(Trim(Lname.Text), "'", "''") & "'")
            SQL = SQL & ", pname =" & IIf(Len(Trim(Pname.Text)) = 0, "''", "'" & Replace(Trim(Pname.Text), "'", "''") & "'")
            SQL = SQL & ", nationalid =" & IIf(Len(Trim(NationalID.Text)) = 0, "''", "'" & Replace(Trim(NationalID.Text), "'", "''") & "'")
            SQL = SQL & ", NationalZip =" & IIf(Len(Trim(NationalZip.Text)) = 0, "''", "'" & Replace(Trim(NationalZip.Text), "'", "''") & "'")
            SQL = SQL & ", IdNo =" & IIf(Len(Trim(IdNo.Text)) = 0, "''", "'" & Replace(Trim(IdNo.Text), "'", "''") & "'")
            SQL = SQL & ", cardno =" & IIf(Len(Trim(CardNo.Text)) = 0, "0", Val(CardNo.Text))
            SQL = SQL & ", account =" & IIf(Len(Trim(Account.Text)) = 0, "''", "'" & Replace(Trim(Account.Text), "'", "''") & "'")
            SQL = SQL & ", WorkBefore =" & Val(txtWorkBefore.Text)

            SQL = SQL & ", taxtype =" & IIf(IsDBNull(TaxType.SelectedIndex), "NULL", TaxType.SelectedIndex)
            ' The validation above already requires these three combos to hold a value.
            SQL = SQL & ", insurtype =" & IIf(IsDBNull(InsurType.SelectedValue), "NULL", InsurType.SelectedValue)
            SQL = SQL & ", taxbranch =" & IIf(IsDBNull(TaxBranch.SelectedValue), "NULL", TaxBranch.SelectedValue)
            SQL = SQL & ", insurbranch =" & IIf(IsDBNull(InsurBranch.SelectedValue), "NULL", InsurBranch.SelectedValue)
            ' For these six combos, SelectedIndex -1 (no pick) stores NULL; otherwise the value
            ' goes in unquoted.
            SQL = SQL & ", idBankCode =" & IIf(BankCode.SelectedIndex = -1, "NULL", BankCode.SelectedValue)
            SQL = SQL & ", idGradecode =" & IIf(GradeCode.SelectedIndex = -1, "NULL", GradeCode.SelectedValue)
            SQL = SQL & ", idGradField =" & IIf(GradField.SelectedIndex = -1, "NULL", GradField.SelectedValue)
            SQL = SQL & ", idWayCode =" & IIf(WayCode.SelectedIndex = -1, "NULL", WayCode.SelectedValue)
            SQL = SQL & ", idGradCode =" & IIf(dbcGrad.SelectedIndex = -1, "NULL", dbcGrad.SelectedValue)
            SQL = SQL & ", idSoldCode =" & IIf(dbcSold.SelectedIndex = -1, "NULL", dbcSold.SelectedValue)

            ' Only rows without a leave cause reach this point, so this keeps the column NULL.
            SQL = SQL & ", idleavecause =NULL"

            SQL = SQL & ", ShiftTemp =" & IIf(IsNothing(ShiftTemp.SelectedValue), 0, ShiftTemp.SelectedValue)
            SQL = SQL & ", emptype =" & IIf(IsDBNull(EmpType.SelectedIndex), 0, EmpType.SelectedIndex)
            SQL = SQL & ", Karmand =" & IIf(IsDBNull(EmpKarmand.SelectedIndex), 0, EmpKarmand.SelectedIndex)
            SQL = SQL & ", ShiftCode =" & IIf(IsDBNull(ShiftCode.SelectedIndex), 0, ShiftCode.SelectedIndex)

            SQL = SQL & ", insurno =" & IIf(Len(Trim(InsurNo.Text)) = 0, "'0'", "'" & Replace(Trim(InsurNo.Text), "'", "''") & "'")

            SQL = SQL & ", Bdate =" & IIf(Trim(Bdate.Text) = "____/__/__", "NULL", "'" & Replace(Trim(Bdate.Text), "'", "''") & "'")
            SQL = SQL & ", BDatestr =" & IIf(Trim(Bdate.Text) = "____/__/__", "NULL", "'" & Replace(Trim(Bdate.Text), "'", "''") & "'")

            SQL = SQL & ", EmployDatestr ='" & Replace(Trim(EmployDate.Text), "'", "''") & "'"
            SQL = SQL & ", PayBeforeTaxDate ='" & Replace(Trim(PayBeforeTaxDate.Text), "'", "''") & "'"

            SQL = SQL & ", mariage =" & IIf(Mariage(0).Checked = True, 0, 1)
            SQL = SQL & ", sex =" & IIf(Sex(0).Checked = True, 0, 1)
            SQL = SQL & ", ChildNo =" & Val(ChildNo.Text)
            SQL = SQL & ", Boy =" & Val(Boy.Text)
            SQL = SQL & ", Girl =" & Val(Girl.Text)
            SQL = SQL & ", PayBeforeTax =" & Val(PayBeforeTax.Text)
            SQL = SQL & ", Lunch =" & Val(Lunch.Text)
            SQL = SQL & ", Deflunch =" & Val(DefLunch.Text)
            SQL = SQL & ", TraficAmnt =" & Val(Trafic.Text)
            SQL = SQL & ", DefWash =" & Val(DefWash.Text)
            SQL = SQL & ", rtbOverMonth =" & Val(rtbOver.Text)
            SQL = SQL & ", rtbDate =" & DateConvert.DtoN(rtbDate.Text)
            SQL = SQL & ", OverRate =" & Val(OverRate.Text)
            SQL = SQL & ", BPlace ='" & Replace(Trim(BPlace.Text), "'", "''") & "'"
            SQL = SQL & ", address ='" & Replace(Trim(Address.Text), "'", "''") & "'"

            SQL = SQL & ", MariageDate =" & IIf(MariageDateStr.Text = "____/__/__", 0, DateConvert.DtoN(MariageDateStr.Text))
            SQL = SQL & ", MariageDatestr ='" & Replace(MariageDateStr.Text, "'", "''") & "'"

            SQL = SQL & ", JobInit ='" & Replace(Trim(JobInit.SelectedValue), "'", "''") & "'"
            ' Every save resets bloodgrp and leavedate to 0, whatever they held before.
            SQL = SQL & ", bloodgrp =0, leavedate =0"

            SQL = SQL & ", IsAdvance =" & IIf(IsAdvance(0).Checked = True, 0, 1)

            SQL = SQL & ", DA1 =" & IIf(DA1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DA1.Text), "'", "''") & "'")
            SQL = SQL & ", DA2 =" & IIf(DA2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DA2.Text), "'", "''") & "'")
            SQL = SQL & ", DA3 =" & IIf(DA3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DA3.Text), "'", "''") & "'")
            SQL = SQL & ", DAC =" & IIf(DAC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DAC.Text), "'", "''") & "'")

            SQL = SQL & ", DB1 =" & IIf(DB1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DB1.Text), "'", "''") & "'")
            SQL = SQL & ", DB2 =" & IIf(DB2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DB2.Text), "'", "''") & "'")
            SQL = SQL & ", DB3 =" & IIf(DB3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DB3.Text), "'", "''") & "'")
            SQL = SQL & ", DBC =" & IIf(DBC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DBC.Text), "'", "''") & "'")

            SQL = SQL & ", DC1 =" & IIf(DC1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DC1.Text), "'", "''") & "'")
            SQL = SQL & ", DC2 =" & IIf(DC2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DC2.Text), "'", "''") & "'")
            SQL = SQL & ", DC3 =" & IIf(DC3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DC3.Text), "'", "''") & "'")
            SQL = SQL & ", DCC =" & IIf(DCC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DCC.Text), "'", "''") & "'")

            SQL = SQL & ", DD1 =" & IIf(DD1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DD1.Text), "'", "''") & "'")
            SQL = SQL & ", DD2 =" & IIf(DD2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DD2.Text), "'", "''") & "'")
            SQL = SQL & ", DD3 =" & IIf(DD3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DD3.Text), "'", "''") & "'")
            SQL = SQL & ", DDC =" & IIf(DDC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DDC.Text), "'", "''") & "'")

            SQL = SQL & ", DE1 =" & IIf(DE1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DE1.Text), "'", "''") & "'")
            SQL = SQL & ", DE2 =" & IIf(DE2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DE2.Text), "'", "''") & "'")
            SQL = SQL & ", DE3 =" & IIf(DE3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DE3.Text), "'", "''") & "'")
            SQL = SQL & ", DEC =" & IIf(DEC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DEC.Text), "'", "''") & "'")

            SQL = SQL & ", DF1 =" & IIf(DF1.Text = "____/__/__", "NULL", "'" & Replace(Trim(DF1.Text), "'", "''") & "'")
            SQL = SQL & ", DF2 =" & IIf(DF2.Text = "____/__/__", "NULL", "'" & Replace(Trim(DF2.Text), "'", "''") & "'")
            SQL = SQL & ", DF3 =" & IIf(DF3.Text = "____/__/__", "NULL", "'" & Replace(Trim(DF3.Text), "'", "''") & "'")
            SQL = SQL & ", DFC =" & IIf(DFC.Text = "____/__/__", "NULL", "'" & Replace(Trim(DFC.Text), "'", "''") & "'")

            SQL = SQL & ", nation ='" & Replace(Trim(Nation.Text), "'", "''") & "'"
            SQL = SQL & ", Religion ='" & Replace(Trim(Religion.Text), "'", "''") & "'"
            SQL = SQL & ", IdPlace ='" & Replace(IdPlace.Text, "'", "''") & "'"
            SQL = SQL & ", war =" & IIf(Len(Trim(war.Text)) = 0, 0, Val(war.Text))
            SQL = SQL & ", Prison =" & IIf(Len(Trim(Prison.Text)) = 0, 0, Val(Prison.Text))
            SQL = SQL & ", Body =" & IIf(Len(Trim(Body.Text)) = 0, 0, Val(Body.Text))

            SQL = SQL & ", Shahid ='" & Replace(Shahid.Text, "'", "''") & "'"
            SQL = SQL & ", InCome ='" & Replace(InCome.Text, "'", "''") & "'"
            SQL = SQL & ", OutCome ='" & Replace(OutCome.Text, "'", "''") & "'"
            ' Unlike the insert, an empty phone here stores NULL rather than ''.
            SQL = SQL & ", Tel =" & IIf(Tell.Text = "", "NULL", "'" & Replace(Trim(Tell.Text), "'", "''") & "'")

            SQL = SQL & ", phoneNumber =" & IIf(txtPhonenumber.Text = "", "NULL", "'" & Replace(Trim(txtPhonenumber.Text), "'", "''") & "'")
            SQL = SQL & ", EmergencyPhone =" & IIf(txtEmegencyphone.Text = "", "NULL", "'" & Replace(Trim(txtEmegencyphone.Text), "'", "''") & "'")
            SQL = SQL & ", StateOrg =" & IIf(txtStateorg.Text = "", "NULL", "'" & Replace(Trim(txtStateorg.Text), "'", "''") & "'")
            SQL = SQL & ", Subdepa =" & IIf(txtSubDepa.Text = "", "NULL", "'" & Replace(Trim(txtSubDepa.Text), "'", "''") & "'")

            SQL = SQL & ", Shoe =" & chkShoe.CheckState
            SQL = SQL & ", ShoeType =" & IIf(chkShoe.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ShoeType.Text, "'", "''") & "'")
            SQL = SQL & ", ShoeSize =" & IIf(chkShoe.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ShoeSize.Text, "'", "''") & "'")
            SQL = SQL & ", ShoeDlvType =" & IIf(chkShoe.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ShoeDlvType.Text, "'", "''") & "'")

            SQL = SQL & ", Clothes =" & chkClothes.CheckState
            SQL = SQL & ", ClothesType =" & IIf(chkClothes.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ClothesType.Text, "'", "''") & "'")
            SQL = SQL & ", ClothesSize =" & IIf(chkClothes.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ClothesSize.Text, "'", "''") & "'")
            SQL = SQL & ", ClothesDlvType =" & IIf(chkClothes.CheckState = CheckState.Unchecked, "NULL", "'" & Replace(ClothesDlvType.Text, "'", "''") & "'")

            ' The WHERE uses the same Val-derived code as the lookup, so the row updated is the
            ' one that was found.
            SQL = SQL & " WHERE PCode =" & Val(Pcode.Text)

        End If

        ' The statement runs inside Tr. The returned count is checked below, and 0 means no row
        ' was written.
        AffectR = ExecuteX(SQL, False, 200, False, True, 0, Tr)

        ' And (not AndAlso) evaluates both sides, so SaveFlexG still deletes and rewrites grid
        ' rows in Tr when AffectR is 0. The rollback below then undoes them. A commit needs both
        ' conditions.
        If SaveFlexG(Tr) And AffectR > 0 Then
            Tr.Commit()
            MsgBox("عمليات ثبت با موفقيت به اتمام رسيد.")
            PcodeMove = False
            ' After the commit, the navigation source is reloaded outside any transaction
            ' (Nothing), holding only rows whose idleavecause is NULL.
            adcPcodeSource.DataSource = UseX("P_personel", "idleavecause is null", Nothing, " pcode", 0, 200, False, 3600)
            ' Find gives the list index of the saved code, or -1 if it is absent.
            adcPcodeSource.Position = adcPcodeSource.Find("Pcode", Pcode.Text)
            ' Str adds a leading space to positive numbers. Position 4 in a list of 10 shows " 5
            ' Of   10" after the padding, and a -1 from Find shows 0.
            adcPcodeNav.Text = "       " & Str(adcPcodeSource.Position + 1) & "   Of  " & Str(adcPcodeSource.Count)
            PcodeMove = True
        Else
            ' A failure here undoes the main row and every grid change together.
            Tr.Rollback()
            MsgBox("عمليات ثبت انجام نشد.")
        End If
        Finally
            ' This runs on every exit path. If an exception escapes before Commit or Rollback,
            ' disposing the uncommitted transaction rolls it back, and the exception then skips
            ' FillCombos and SetState.
            Tr.Dispose()
        End Try
        ' Reloads the distinct shoe and clothes values, so entries saved just now can be picked.
        FillCombos()
        ' Reached after both a commit and a failed save.
        SetState(4)
    End Sub

End Class
