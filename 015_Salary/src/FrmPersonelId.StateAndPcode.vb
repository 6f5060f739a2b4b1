' Controls which inputs on the form can be edited, and loads or clears the record for the code
' typed into Pcode. SetState moves the form between numbered states, using the pair of current and
' requested state to choose which controls and which save, new and delete commands are enabled.
' pcode_valid checks the typed code and looks it up in P_Personel. If the code is unknown, it
' clears every control to its default and moves to state 2, but only when P_vwDetailPersonel has a
' matching row. If the record exists, it fills the controls from that row and moves to state 3.
' Cstate holds the current state between calls, and both lookup paths end by comparing the detail
' description with the entered names.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Partial Friend Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm

#Region "SetState"

    ''' <summary>
    ''' Cstate is changed only at the end, and only when the transition is one of the listed cases,
    ''' so callers can rely on Cstate matching the enabled controls after a successful call.
    ''' </summary>
    Public Sub SetState(ByRef NState As Short)

        ' A request for the state the form is already in returns early. This keeps same-state
        ' requests such as 2 to 2, which has no case below, from reaching the error branch.
        If Cstate = NState Then Exit Sub

        ' The transition is encoded as a two-digit key, with the current state in the tens place
        ' and the requested state in the units place. For example, Cstate 1 and NState 3 give
        ' 1*10+3 = 13. This works only while both states stay in the range 0 to 9.
        Select Case Cstate * 10 + NState

            ' From state 1 to state 2, the code box is locked and the detail inputs, save and new
            ' are opened. Delete and the IsAdvance options are not touched in this transition.
            Case 12

                Pcode.Enabled = False
                Lname.Enabled = True
                Fname.Enabled = True
                Pname.Enabled = True
                NationalID.Enabled = True
                NationalZip.Enabled = True
                IdNo.Enabled = True
                Bdate.Enabled = True
                Mariage(0).Enabled = True
                Mariage(1).Enabled = True
                Sex(0).Enabled = True
                Sex(1).Enabled = True
                CardNo.Enabled = True
                Account.Enabled = True
                OverRate.Enabled = True
                EmployDate.Enabled = True
                EmpType.Enabled = True
                EmpKarmand.Enabled = True
                InsurType.Enabled = True
                InsurNo.Enabled = True
                TaxType.Enabled = True
                TaxBranch.Enabled = True
                BankCode.Enabled = True
                GradeCode.Enabled = True
                GradField.Enabled = True
                WayCode.Enabled = True
                InsurBranch.Enabled = True
                m_Save.Enabled = True
                m_new.Enabled = True

            ' From state 1 to state 3, the form is set up as in 1 to 2, and delete and both
            ' IsAdvance options are also enabled. pcode_valid requests this after loading a record
            ' it found.
            Case 13

                Pcode.Enabled = False
                Lname.Enabled = True
                Fname.Enabled = True
                Pname.Enabled = True
                NationalID.Enabled = True
                NationalZip.Enabled = True
                IdNo.Enabled = True
                Bdate.Enabled = True
                Mariage(0).Enabled = True
                Mariage(1).Enabled = True
                Sex(0).Enabled = True
                Sex(1).Enabled = True
                CardNo.Enabled = True
                Account.Enabled = True
                OverRate.Enabled = True
                EmployDate.Enabled = True
                EmpType.Enabled = True
                EmpKarmand.Enabled = True
                InsurType.Enabled = True
                InsurNo.Enabled = True
                TaxType.Enabled = True
                TaxBranch.Enabled = True
                BankCode.Enabled = True
                GradeCode.Enabled = True
                GradField.Enabled = True
                WayCode.Enabled = True
                InsurBranch.Enabled = True
                m_Save.Enabled = True
                m_del.Enabled = True
                m_new.Enabled = True
                IsAdvance(0).Enabled = True
                IsAdvance(1).Enabled = True

            ' Returning from state 2 to state 1 reopens the code box and turns off save and new.
            ' The detail inputs keep whatever enabled state they already had.
            Case 21

                Pcode.Enabled = True
                m_Save.Enabled = False
                m_new.Enabled = False

            ' Moving from state 2 to state 4 disables the detail inputs and save, and leaves new
            ' enabled. WayCode is set to True in this transition, whereas 3 to 4 sets it to False.
            Case 24

                Lname.Enabled = False
                Fname.Enabled = False
                Pname.Enabled = False
                NationalID.Enabled = False
                NationalZip.Enabled = False
                IdNo.Enabled = False
                Bdate.Enabled = False
                Mariage(0).Enabled = False
                Mariage(1).Enabled = False
                Sex(0).Enabled = False
                Sex(1).Enabled = False
                CardNo.Enabled = False
                Account.Enabled = False
                OverRate.Enabled = False
                EmployDate.Enabled = False
                EmpType.Enabled = False
                EmpKarmand.Enabled = False
                InsurType.Enabled = False
                InsurNo.Enabled = False
                TaxType.Enabled = False
                TaxBranch.Enabled = False
                BankCode.Enabled = False
                GradeCode.Enabled = False
                GradField.Enabled = False
                WayCode.Enabled = True
                InsurBranch.Enabled = False
                m_Save.Enabled = False
                m_new.Enabled = True
                IsAdvance(0).Enabled = False
                IsAdvance(1).Enabled = False

            ' Returning from state 3 to state 1 matches 2 to 1, and also turns off delete, which
            ' only the 1 to 3 transition turns on.
            Case 31

                Pcode.Enabled = True
                m_Save.Enabled = False
                m_new.Enabled = False
                m_del.Enabled = False

            ' Moving from state 3 to state 4 disables every detail input, save, delete and the
            ' IsAdvance options, and leaves only new enabled.
            Case 34

                Lname.Enabled = False
                Fname.Enabled = False
                Pname.Enabled = False
                NationalID.Enabled = False
                NationalZip.Enabled = False
                IdNo.Enabled = False
                Bdate.Enabled = False
                Mariage(0).Enabled = False
                Mariage(1).Enabled = False
                Sex(0).Enabled = False
                Sex(1).Enabled = False
                CardNo.Enabled = False
                Account.Enabled = False
                OverRate.Enabled = False
                EmployDate.Enabled = False
                EmpType.Enabled = False
                EmpKarmand.Enabled = False
                InsurType.Enabled = False
                InsurNo.Enabled = False
                TaxType.Enabled = False
                TaxBranch.Enabled = False
                BankCode.Enabled = False
                GradeCode.Enabled = False
                GradField.Enabled = False
                WayCode.Enabled = False
                InsurBranch.Enabled = False
                m_Save.Enabled = False
                m_new.Enabled = True
                m_del.Enabled = False
                IsAdvance(0).Enabled = False
                IsAdvance(1).Enabled = False

            ' Leaving state 4 for state 1 reopens the code box and turns off new.
            Case 41

                Pcode.Enabled = True
                m_new.Enabled = False
            ' Any transition not listed above, such as 1 to 4 (key 14), shows a message that
            ' includes the current state and leaves Cstate unchanged.
            Case Else
                MsgBox(" Error In SetState: CState =  " & Str(Cstate))
                Exit Sub
        End Select

        Cstate = NState

    End Sub

#End Region

#Region " Pcode Valid "

    ''' <summary>
    ''' Returns True only when a record has been loaded or a new code has been accepted. Every
    ''' rejection exits early with the default False.
    ''' </summary>
    Private Function pcode_valid() As Boolean

        ' Save is switched on first so that a previous record's disabled state does not carry
        ' over. The found-record path turns it off again for a record with a leave cause.
        m_Save.Enabled = True
        ' Sets the default result, so that each Exit Function below returns False.
        pcode_valid = False
        Dim detprd As DataTable
        ' An empty or all-space code is rejected and focus goes back to Pcode. A code that
        ' IsNormal does not accept is also cleared and refocused, and nothing is queried in either
        ' case.
        If Len(Trim(Pcode.Text)) = 0 Then
            Call Message.Msg("كد پرسنلي را وارد كنيد", MsgBoxStyle.OkOnly)
            Pcode.Focus()
            Exit Function
        ElseIf Not IsNormal(Pcode.Text) Then
            Call Message.Msg("!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            Pcode.Text = ""
            Pcode.Focus()
            Exit Function

        End If

        ' cond and pid are not declared in this method, so the fetched row stays in pid after the
        ' call returns. The code text is placed directly into the filter, which is why the check
        ' above must pass first.
        cond = " PCode = " & Pcode.Text
        pid = SQLLib.UseX("P_Personel", cond, Nothing, "", 0, 200, False, 3600)
        ' No row for the code means a new entry. Every control is reset to an empty text, to the
        ' blank date mask ____/__/__, or to the first choice, so that nothing from the previous
        ' record remains.
        If pid.Rows.Count = 0 Then

            Lname.Text = ""
            Fname.Text = ""
            Pname.Text = ""
            NationalID.Text = ""
            NationalZip.Text = ""
            IdNo.Text = ""
            txtWorkBefore.Text = "0"
            Bdate.Text = "____/__/__"
            Mariage(0).Checked = True
            Sex(0).Checked = True
            CardNo.Text = ""
            Account.Text = ""
            EmployDate.Text = "____/__/__"
            PayBeforeTaxDate.Text = "____/__/__"
            MariageDateStr.Text = "____/__/__"
            JobInit.SelectedIndex = -1
            InsurNo.Text = ""
            TaxType.SelectedIndex = 0
            InsurType.SelectedValue = CShort(0)
            EmpType.SelectedIndex = 0
            EmpKarmand.SelectedIndex = 0
            ShiftCode.SelectedIndex = 0
            dbcGrad.SelectedValue = CStr(0)
            dbcSold.SelectedValue = CStr(0)
            ChildNo.Text = ""
            Boy.Text = ""
            Girl.Text = ""
            rtbOver.Text = "0"
            rtbDate.Text = "____/__/__"
            PayBeforeTax.Text = ""
            Trafic.Text = "0"
            Lunch.Text = "0"
            DefLunch.Text = "0"
            DefWash.Text = "0"

            OverRate.Text = ""
            BPlace.Text = ""
            BPlace.Text = ""
            Address.Text = ""
            TaxBranch.SelectedValue = 1
            BankCode.SelectedValue = "0"
            GradeCode.SelectedValue = "0"
            GradField.SelectedValue = "0"
            WayCode.SelectedValue = "0"
            ShiftTemp.SelectedValue = "0"
            InsurBranch.SelectedValue = 1
            IsAdvance(0).Checked = True
            IsAdvance(1).Checked = False

            DA1.Text = "____/__/__"
            DA2.Text = "____/__/__"
            DA3.Text = "____/__/__"
            DAC.Text = "____/__/__"
            DB1.Text = "____/__/__"
            DB2.Text = "____/__/__"
            DB3.Text = "____/__/__"
            DBC.Text = "____/__/__"
            DC1.Text = "____/__/__"
            DC2.Text = "____/__/__"
            DC3.Text = "____/__/__"
            DCC.Text = "____/__/__"
            DD1.Text = "____/__/__"
            DD2.Text = "____/__/__"
            DD3.Text = "____/__/__"
            DDC.Text = "____/__/__"
            DE1.Text = "____/__/__"
            DE2.Text = "____/__/__"
            DE3.Text = "____/__/__"
            DEC.Text = "____/__/__"
            DF1.Text = "____/__/__"
            DF2.Text = "____/__/__"
            DF3.Text = "____/__/__"
            DFC.Text = "____/__/__"

            Nation.Text = ""
            Religion.Text = ""
            IdPlace.Text = ""
            war.Text = ""
            Prison.Text = ""
            Body.Text = ""
            Shahid.Text = ""
            InCome.Text = ""
            OutCome.Text = ""
            Tell.Text = ""
            txtPhonenumber.Text = ""
            txtStateorg.Text = ""
            txtSubDepa.Text = "0"
            txtEmegencyphone.Text = ""

            ' A new code is accepted only if it also exists as a DetailAccCode. If it does not,
            ' the method returns False without calling SetState, so the form stays in its current
            ' state with focus on Pcode.
            detprd = SQLLib.UseX("P_vwDetailPersonel", " DetailAccCode = " & Pcode.Text, Nothing, "", 0, 200, False, 3600)
            If detprd.Rows.Count = 0 Then
                DetailDesc.Text = " "
                Pcode.Focus()
                MsgBox("كد پرسنل بايد در حسابهاي تفصيل (طبقه كاركنان) تعريف شده باشد (نام+نام خانوادگي= شرح تفضيل)")
                Exit Function
            End If
            DetailDesc.Text = detprd.Rows(0).Item("DetailAccDesc")

            ' The form moves to state 2 only after the detail account is confirmed. When the
            ' previous state is 1, this runs the 12 case of SetState.
            Call SetState(2)
            Fname.Focus()
            pcode_valid = True
        Else

            ' From here on, any line that raises an error is skipped and execution continues with
            ' the next line. For example, assigning a DBNull column to a Text property does not
            ' stop the rest of the record from loading.
            On Error Resume Next

            ' A non-null idleaveCause shows a message and disables save. The line after
            ' SetState(3) repeats the disable, because that transition turns save back on.
            If Not IsDBNull(pid.Rows(0).Item("idleaveCause")) Then
                Call Message.Msg("ابن پرسنل منفصل از خدمت شده است.", MsgBoxStyle.OkOnly)
                m_Save.Enabled = False
            End If

            Lname.Text = pid.Rows(0).Item("lname")
            Fname.Text = pid.Rows(0).Item("fname")
            Pname.Text = pid.Rows(0).Item("pname")
            NationalID.Text = pid.Rows(0).Item("nationalid")
            NationalZip.Text = pid.Rows(0).Item("NationalZip")
            ' A stored card number of 0 is shown as a blank box rather than as 0.
            CardNo.Text = IIf(pid.Rows(0).Item("Cardno") = 0, "", pid.Rows(0).Item("cardno"))
            IdNo.Text = pid.Rows(0).Item("IdNo")
            ' For Sex, Mariage and, further down, ISAdvance, a stored 0 selects the first option
            ' button, and any other value selects the second.
            If pid.Rows(0).Item("sex") = 0 Then Sex(0).Checked = True Else Sex(1).Checked = True
            If pid.Rows(0).Item("mariage") = 0 Then Mariage(0).Checked = True Else Mariage(1).Checked = True
            ' These combo boxes use the stored number directly as a list position. A stored 2, for
            ' example, selects the third item.
            EmpType.SelectedIndex = pid.Rows(0).Item("EmpType")
            EmpKarmand.SelectedIndex = pid.Rows(0).Item("Karmand")
            ShiftCode.SelectedIndex = pid.Rows(0).Item("ShiftCode")
            InsurType.SelectedValue = pid.Rows(0).Item("InsurType")
            TaxType.SelectedIndex = pid.Rows(0).Item("TaxType")
            InsurBranch.SelectedValue = pid.Rows(0).Item("insurbranch")
            ' A null WorkBefore is shown as 0, matching the default used for a new code.
            txtWorkBefore.Text = IIf(IsDBNull(pid.Rows(0).Item("WorkBefore")), 0, pid.Rows(0).Item("WorkBefore"))
            TaxBranch.SelectedValue = pid.Rows(0).Item("taxbranch")
            BankCode.SelectedValue = pid.Rows(0).Item("idBankCode")
            GradeCode.SelectedValue = pid.Rows(0).Item("idGradecode")
            GradField.SelectedValue = pid.Rows(0).Item("idGradField")
            WayCode.SelectedValue = pid.Rows(0).Item("idWayCode")
            ShiftTemp.SelectedValue = pid.Rows(0).Item("ShiftTemp")
            Account.Text = pid.Rows(0).Item("account")
            InsurNo.Text = pid.Rows(0).Item("insurno")
            Bdate.Text = pid.Rows(0).Item("Bdate")
            MariageDateStr.Text = pid.Rows(0).Item("MariageDateStr")
            JobInit.SelectedValue = Trim(pid.Rows(0).Item("JobInit"))
            EmployDate.Text = pid.Rows(0).Item("employdatestr")
            ' A null PayBeforeTaxDate falls back to the blank date mask, the same value the
            ' new-code path uses.
            PayBeforeTaxDate.Text = NullCheck(pid.Rows(0).Item("PayBeforeTaxDate"), "____/__/__")
            dbcGrad.SelectedValue = pid.Rows(0).Item("idGradCode")
            dbcSold.SelectedValue = pid.Rows(0).Item("idSoldCode")

            ChildNo.Text = pid.Rows(0).Item("ChildNo")
            Boy.Text = pid.Rows(0).Item("Boy")
            Girl.Text = pid.Rows(0).Item("Girl")
            PayBeforeTax.Text = pid.Rows(0).Item("PayBeforeTax")

            DefLunch.Text = pid.Rows(0).Item("DefLunch")
            Lunch.Text = pid.Rows(0).Item("Lunch")
            Trafic.Text = pid.Rows(0).Item("TraficAmnt")
            DefWash.Text = pid.Rows(0).Item("DefWash")

            rtbOver.Text = pid.Rows(0).Item("rtbOverMonth")
            ' rtbDate goes through NtoD before display, unlike the other date columns, which are
            ' shown as stored.
            rtbDate.Text = NtoD(pid.Rows(0).Item("rtbDate"))

            OverRate.Text = pid.Rows(0).Item("OverRate")
            BPlace.Text = pid.Rows(0).Item("BPlace")

            Address.Text = pid.Rows(0).Item("Address")

            DA1.Text = pid.Rows(0).Item("DA1")
            DA2.Text = pid.Rows(0).Item("DA2")
            DA3.Text = pid.Rows(0).Item("DA3")
            DAC.Text = pid.Rows(0).Item("DAC")

            DB1.Text = pid.Rows(0).Item("DB1")
            DB2.Text = pid.Rows(0).Item("DB2")
            DB3.Text = pid.Rows(0).Item("DB3")
            DBC.Text = pid.Rows(0).Item("DBC")

            DC1.Text = pid.Rows(0).Item("DC1")
            DC2.Text = pid.Rows(0).Item("DC2")
            DC3.Text = pid.Rows(0).Item("DC3")
            DCC.Text = pid.Rows(0).Item("DCC")

            DD1.Text = pid.Rows(0).Item("DD1")
            DD2.Text = pid.Rows(0).Item("DD2")
            DD3.Text = pid.Rows(0).Item("DD3")
            DDC.Text = pid.Rows(0).Item("DDC")

            DE1.Text = pid.Rows(0).Item("DE1")
            DE2.Text = pid.Rows(0).Item("DE2")
            DE3.Text = pid.Rows(0).Item("DE3")
            DEC.Text = pid.Rows(0).Item("DEC")

            DF1.Text = pid.Rows(0).Item("DF1")
            DF2.Text = pid.Rows(0).Item("DF2")
            DF3.Text = pid.Rows(0).Item("DF3")
            DFC.Text = pid.Rows(0).Item("DFC")

            Nation.Text = Trim(pid.Rows(0).Item("nation"))
            Religion.Text = Trim(pid.Rows(0).Item("Religion"))
            IdPlace.Text = Trim(pid.Rows(0).Item("IdPlace"))
            war.Text = Trim(pid.Rows(0).Item("war"))
            Prison.Text = Trim(pid.Rows(0).Item("Prison"))
            Body.Text = Trim(pid.Rows(0).Item("Body"))
            Shahid.Text = Trim(pid.Rows(0).Item("Shahid"))
            InCome.Text = Trim(pid.Rows(0).Item("InCome"))
            OutCome.Text = Trim(pid.Rows(0).Item("OutCome"))
            Tell.Text = Trim(pid.Rows(0).Item("Tel"))
            txtPhonenumber.Text = Trim(NullCheck(pid.Rows(0).Item("Phonenumber"), ""))
            txtStateorg.Text = Trim(NullCheck(pid.Rows(0).Item("Stateorg"), ""))
            txtSubDepa.Text = Trim(NullCheck(pid.Rows(0).Item("SubDepa"), ""))
            txtEmegencyphone.Text = Trim(NullCheck(pid.Rows(0).Item("Emergencyphone"), ""))
            Address.Text = Trim(pid.Rows(0).Item("Address"))
            ' The Shoe flag sets the check box, and the three shoe detail boxes are filled only
            ' when it is checked. Otherwise they are cleared, so that an earlier record's values
            ' do not remain.
            chkShoe.CheckState = IIf(pid.Rows(0).Item("Shoe"), CheckState.Checked, CheckState.Unchecked)
            If chkShoe.CheckState = CheckState.Checked Then
                ShoeType.Text = pid.Rows(0).Item("ShoeType")
                ShoeSize.Text = pid.Rows(0).Item("ShoeSize")
                ShoeDlvType.Text = pid.Rows(0).Item("ShoeDlvType")
            Else
                ShoeType.Text = ""
                ShoeSize.Text = ""
                ShoeDlvType.Text = ""
            End If

            ' The clothes details follow the same rule as the shoe details, using the Clothes
            ' flag.
            chkClothes.CheckState = IIf(pid.Rows(0).Item("Clothes"), CheckState.Checked, CheckState.Unchecked)
            If chkClothes.CheckState = CheckState.Checked Then
                ClothesType.Text = pid.Rows(0).Item("ClothesType")
                ClothesSize.Text = pid.Rows(0).Item("ClothesSize")
                ClothesDlvType.Text = pid.Rows(0).Item("ClothesDlvType")

            Else
                ClothesType.Text = ""
                ClothesSize.Text = ""
                ClothesDlvType.Text = ""
            End If

            Call ShowPicture()

            If pid.Rows(0).Item("ISAdvance") = 0 Then IsAdvance(0).Checked = True Else IsAdvance(1).Checked = True
            ' Moving to state 3 runs the 13 case when coming from state 1, which also enables
            ' delete and the IsAdvance options.
            Call SetState(3)
            ' Save is turned off after SetState, which turns it on, for an employee who has left service.
            If Not IsDBNull(pid.Rows(0).Item("idleaveCause")) Then m_Save.Enabled = False
            Fname.Focus()
            pcode_valid = True

        End If

        ' Both successful paths arrive here. Unlike the new-code check, an existing record with no
        ' detail account is still loaded, and only its description box is marked.
        detprd = SQLLib.UseX("P_vwDetailPersonel", " DetailAccCode = " & Pcode.Text, Nothing, "", 0, 200, False, 3600)

        ' PeachPuff marks a missing detail account. The description is set to a single space
        ' rather than left empty.
        If detprd.Rows.Count = 0 Then
            DetailDesc.Text = " "
            DetailDesc.BackColor = Color.PeachPuff
        Else
            DetailDesc.Text = detprd.Rows(0).Item("DetailAccDesc")
            ' The description must equal the first name, one space and the last name. For example,
            ' Fname "A" and Lname "B" must match "A B". On the new-code path both names have just
            ' been cleared, so the expected text is a single space, and any real description is
            ' marked.
            If DetailDesc.Text <> Fname.Text + " " + Lname.Text Then
                DetailDesc.BackColor = Color.PeachPuff
            Else
                DetailDesc.BackColor = Color.White
            End If
        End If
        ' Only the DataTable from this final lookup is released here. pid is kept for the rest of
        ' the form.
        detprd.Dispose()
    End Function

#End Region

End Class
