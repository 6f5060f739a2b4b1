' Loads a good's record by code into the form's edit controls, checks that the user's type may see
' the good's category, and validates a typed category code. GoodCode_Valid builds a condition in
' the shared Pub1.cond. It uses that condition to query the GoodV source, and later reuses it as
' the filter on adcGoodBNDSource. CatCode_Valid overwrites Pub1.cond with its own condition. After
' loading, Format_ converts the amount fields to display form, and UnFormat_ turns the same fields
' back into raw amounts.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports JMPUB

Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns without touching any other control when the trimmed code is empty or when the view
    ''' returns no row, so leftover values from an earlier good stay on screen.
    ''' </summary>
    Private Sub GoodCode_Valid()
        Dim i As Byte, tb As DataTable, tblTmp As DataTable
        Dim strSelect As String

        GoodCode.Text = Trim(GoodCode.Text)

        If Len(GoodCode.Text) = 0 Then Exit Sub

        ' Single quotes are doubled so the code is a valid SQL literal: a code typed as A'1
        ' becomes 'A''1'.
        Pub1.cond = " GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "' "

        tb = SQLLib.UseX("GoodV", Pub1.cond)

        If tb.Rows.Count = 0 Then Exit Sub

        With tb
            If .Rows.Count > 0 Then


                ' Selects the permission rows for this system, this user type and the good's
                ' category, limited to rows whose AllowFlag is 1.
                strSelect = "Select I.* From I_vuUserTypeGoodCategoryAllow I " & _
                                " Where I.AllowFlag=1 And " & _
                                " I.SysCode=" & Pub1.objConnect.SystemCode & _
                                " And I.UserTypeCode=" & Pub1.objConnect.UserTypeCode & "And CatCode=" & .Rows(0).Item("CatCode")
                tblTmp = SQLLib.SelectX(strSelect)
                ' With no permission row, a non-developer gets a message naming the category and
                ' the user code, and the code box is cleared. Developer users fall through and the
                ' good is loaded anyway.
                If tblTmp.Rows.Count = 0 Then
                    If Not Pub1.objConnect.DeveloperFlag Then
                        MsgBox(" اين کالا مربوط به طبقه  " & .Rows(0).Item("CatName") & " ميباشد وکاربر " & Pub1.MyUserCode & " به آن دسترسي ندارد")
                        GoodCode.Text = ""
                        Exit Sub
                    End If
                Else
                    ' A second check on the row's own AllowFlag, with the same message, clearing
                    ' and exit for non-developers.
                    If tblTmp.Rows(0).Item("AllowFlag") = 0 Then
                        If Not Pub1.objConnect.DeveloperFlag Then
                            MsgBox(" اين کالا مربوط به طبقه  " & tblTmp.Rows(0).Item("CatName") & " ميباشد وکاربر " & Pub1.MyUserCode & " به آن دسترسي ندارد")
                            GoodCode.Text = ""
                            Exit Sub
                        End If
                    End If
                End If
                ' The category combo and CatCode are synced to the good's category before the
                ' fields are filled. DoEvents lets pending window messages, such as the combo's
                ' change handling, run before the loading continues.
                If .Rows(0).Item("CatCode") <> cmbCatCode.SelectedValue Then
                    cmbCatCode.SelectedValue = .Rows(0).Item("CatCode")
                    CatCode.Text = .Rows(0).Item("CatCode")
                    System.Windows.Forms.Application.DoEvents()
                End If

                ' The two button captions are swapped to their Persian texts once an existing good
                ' is shown.
                cmdIns.Text = "بازيابي"
                Command1.Text = "جديد"
                GoodCode.Text = .Rows(0).Item("GoodCode")
                CatCode.Text = .Rows(0).Item("CatCode")
                GoodName.Text = .Rows(0).Item("GoodName")
                LifeTime.Text = .Rows(0).Item("batchLife")
                ' Nullable text columns fall back to an empty string through IIf, so a NULL never
                ' reaches a Text property.
                LatinName.Text = IIf(Not IsDBNull(.Rows(0).Item("LatinName")), .Rows(0).Item("LatinName"), "")
                BatchFlg.CheckState = IIf(.Rows(0).Item("batchFlag"), CheckState.Checked, CheckState.Unchecked)
                chkMaliat.CheckState = IIf(.Rows(0).Item("Standard"), CheckState.Checked, CheckState.Unchecked)
                txtPlaceDsc.Text = IIf(IsDBNull(.Rows(0).Item("PlaceDsc")), "", .Rows(0).Item("PlaceDsc"))
                _dcmCountunit_1.Text = IIf(IsDBNull(.Rows(0).Item("countunit")), "", .Rows(0).Item("countunit"))
                _dcmCountunit_2.Text = IIf(IsDBNull(.Rows(0).Item("Secondunit")), "", .Rows(0).Item("Secondunit"))
                _dcmLatinCountUnit_1.Text = IIf(IsDBNull(.Rows(0).Item("LatinCountUnit")), "", .Rows(0).Item("LatinCountUnit"))
                _dcmLatinCountUnit_2.Text = IIf(IsDBNull(.Rows(0).Item("LatinCountUnit2")), "", .Rows(0).Item("LatinCountUnit2"))
                GrpName.Text = IIf(IsDBNull(.Rows(0).Item("GName")), "", .Rows(0).Item("GName"))
                ' A missing source ID selects -1, which leaves the source combo without a matching
                ' item.
                dcmGoodSource.SelectedValue = IIf(IsDBNull(.Rows(0).Item("sourceID")), -1, .Rows(0).Item("sourceID"))

                Ratio.Text = IIf(IsDBNull(.Rows(0).Item("unitsratio")), 0, .Rows(0).Item("unitsratio"))
                ' These numeric columns are assigned without null checks, so the view must supply
                ' a value for each of them.
                StandardFee.Text = .Rows(0).Item("StandardFee")
                MinStock.Text = .Rows(0).Item("MinStock")
                txtMinStock2.Text = .Rows(0).Item("MinStock2")
                txtMinStock3.Text = .Rows(0).Item("MinStock3")
                OrderAmount.Text = .Rows(0).Item("OrderAmount")
                AvgFee.Text = .Rows(0).Item("AvgFee")
                txtmarj1.Text = .Rows(0).Item("SaleFee")
                Txtmarj2.Text = .Rows(0).Item("Fee2")
                txtmarj3.Text = .Rows(0).Item("Fee3")
                txtmarj4.Text = .Rows(0).Item("Fee4")
                txtcredit1.Text = .Rows(0).Item("SaleArz")
                txtcredit2.Text = .Rows(0).Item("Arz2")
                txtcredit3.Text = .Rows(0).Item("Arz3")
                txtcredit4.Text = .Rows(0).Item("Arz4")
                cmbDist1.Text = NullCheck(.Rows(0).Item("Dist1"))
                cmbDist2.Text = NullCheck(.Rows(0).Item("Dist2"))
                cmbDist3.Text = NullCheck(.Rows(0).Item("Dist3"))
                cmbDist4.Text = NullCheck(.Rows(0).Item("Dist4"))
                txtRName1.Text = NullCheck(.Rows(0).Item("RName1"))
                txtRName2.Text = NullCheck(.Rows(0).Item("RName2"))
                txtRName3.Text = NullCheck(.Rows(0).Item("RName3"))
                txtc1.Text = .Rows(0).Item("C1")
                txtc2.Text = .Rows(0).Item("C2")
                txtc3.Text = .Rows(0).Item("C3")
                txtt1.Text = .Rows(0).Item("T1")
                txtt2.Text = .Rows(0).Item("T2")
                txtt3.Text = .Rows(0).Item("T3")

                txtStdGoodCode.Text = IIf(IsDBNull(.Rows(0).Item("StdGoodCode")), "", .Rows(0).Item("StdGoodCode"))
                txtStdRate.Text = .Rows(0).Item("StdRate")

                txtLeadTime.Text = .Rows(0).Item("LeadTime")

                ' When DetailCode is NULL the box is left as it was, unlike DetailAccDesc, which
                ' is blanked.
                If Not IsDBNull(.Rows(0).Item("DetailCode")) Then
                    txtDetailCode.Text = .Rows(0).Item("DetailCode")
                End If
                txtDetailName.Text = IIf(IsDBNull(.Rows(0).Item("DetailAccDesc")), "", .Rows(0).Item("DetailAccDesc"))

                ' Formatting runs only after every amount box has been filled, because Format_
                ' reads the raw text back from each box.
                Format_()
                ' The form grows by the grid's height each time a good loads while the form is
                ' already taller than OriginalHeight.
                If OriginalHeight < Me.Height Then Me.Height += adcGood.Height

                ' In bound mode a non-empty binding source is moved to its first item and filtered
                ' with the same condition used in the query, so it shows only this good.
                If chkBound.CheckState = CheckState.Checked Then
                    If adcGoodBNDSource.Count > 0 Then
                        adcGoodBNDSource.Position = 0
                        adcGoodBNDSource.Filter = Pub1.cond
                    End If
                End If

                cmdDel.Enabled = True
                ' Spec columns are numbered from 1: the first combo in dcmSpec gets Spec1, the
                ' second gets Spec2, and so on.
                i = 1
                For Each itm As ComboBox In dcmSpec
                    itm.Text = IIf(IsDBNull(.Rows(0).Item("Spec" & i)), "", .Rows(0).Item("Spec" & i))
                    i += 1
                Next
                GrpCode.Text = IIf(IsDBNull(.Rows(0).Item("GCode")), "", .Rows(0).Item("GCode"))
            Else
                For Each itm As ComboBox In dcmSpec
                    itm.Text = ""
                Next

                CatCode.Text = cmbCatCode.SelectedValue
            End If
            ' A NULL or empty OtherD1 shows the date mask placeholder instead of a blank.
            OtherN1.Text = NullCheck(.Rows(0).Item("OtherN1"))
            OtherN2.Text = NullCheck(.Rows(0).Item("OtherN2"))
            OtherD1.Text = IIf(NullCheck(.Rows(0).Item("OtherD1")) = "", "____/__/__", .Rows(0).Item("OtherD1"))
            ' OtherT is indexed 1 to 8 to match the columns OtherT1 to OtherT8.
            For i = 1 To 8
                OtherT(i).Text = NullCheck(.Rows(0).Item("OtherT" & i))
            Next i
        End With

        ' Saving is enabled only when a good row was found. The empty and early-exit paths above
        ' return before this line.
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Each trimmed amount box is passed through AmountFormat. txtMinStock2, txtMinStock3,
    ''' OrderAmount and LeadTime are not in this set.
    ''' </summary>
    Private Sub Format_()
        StandardFee.Text = AmountFormat(Trim(StandardFee.Text))
        AvgFee.Text = AmountFormat(Trim(AvgFee.Text))
        txtmarj1.Text = AmountFormat(Trim(txtmarj1.Text))
        Txtmarj2.Text = AmountFormat(Trim(Txtmarj2.Text))
        txtmarj3.Text = AmountFormat(Trim(txtmarj3.Text))
        txtmarj4.Text = AmountFormat(Trim(txtmarj4.Text))
        MinStock.Text = AmountFormat(Trim(MinStock.Text))
        txtcredit1.Text = AmountFormat(Trim(txtcredit1.Text))
        txtcredit2.Text = AmountFormat(Trim(txtcredit2.Text))
        txtcredit3.Text = AmountFormat(Trim(txtcredit3.Text))
        txtcredit4.Text = AmountFormat(Trim(txtcredit4.Text))
        txtc1.Text = AmountFormat(Trim(txtc1.Text))
        txtc2.Text = AmountFormat(Trim(txtc2.Text))
        txtc3.Text = AmountFormat(Trim(txtc3.Text))
        txtt1.Text = AmountFormat(Trim(txtt1.Text))
        txtt2.Text = AmountFormat(Trim(txtt2.Text))
        txtt3.Text = AmountFormat(Trim(txtt3.Text))
    End Sub
    ''' <summary>
    ''' Reverses Format_ over the same seventeen boxes. Only the C and T boxes are trimmed before
    ''' AmountUnFormat.
    ''' </summary>
    Private Sub UnFormat_()
        StandardFee.Text = AmountUnFormat(StandardFee.Text)
        AvgFee.Text = AmountUnFormat(AvgFee.Text)
        txtmarj1.Text = AmountUnFormat(txtmarj1.Text)
        Txtmarj2.Text = AmountUnFormat(Txtmarj2.Text)
        txtmarj3.Text = AmountUnFormat(txtmarj3.Text)
        txtmarj4.Text = AmountUnFormat(txtmarj4.Text)
        MinStock.Text = AmountUnFormat(MinStock.Text)
        txtcredit1.Text = AmountUnFormat(txtcredit1.Text)
        txtcredit2.Text = AmountUnFormat(txtcredit2.Text)
        txtcredit3.Text = AmountUnFormat(txtcredit3.Text)
        txtcredit4.Text = AmountUnFormat(txtcredit4.Text)
        txtc1.Text = AmountUnFormat(Trim(txtc1.Text))
        txtc2.Text = AmountUnFormat(Trim(txtc2.Text))
        txtc3.Text = AmountUnFormat(Trim(txtc3.Text))
        txtt1.Text = AmountUnFormat(Trim(txtt1.Text))
        txtt2.Text = AmountUnFormat(Trim(txtt2.Text))
        txtt3.Text = AmountUnFormat(Trim(txtt3.Text))
    End Sub


    ''' <summary>
    ''' An empty code is normalized to an empty string and focus moves to GoodName. A non-empty code
    ''' must match at least one row of adcGoodCat.
    ''' </summary>
    Private Sub CatCode_Valid()
        CatCode.Text = Trim(CatCode.Text)
        If Len(CatCode.Text) = 0 Then
            CatCode.Text = ""
            GoodName.Focus()
            Exit Sub
        End If

        Pub1.cond = " CatCode = '" & Replace(CatCode.Text, "'", "''") & "'"
        ' The filter stays applied to adcGoodCat after this method returns, and Pub1.cond now
        ' holds this category condition.
        adcGoodCat.Filter = Pub1.cond

        If adcGoodCat.Count = 0 Then
            Msg("طبقه تعريف نشده است")
            CatCode.Text = ""
            GoodName.Focus()
            Exit Sub
        End If

        ' The handler is armed only after the lookup, so it covers only the final focus call.
        On Error GoTo err

        GoodName.Focus()
        Exit Sub

err:
        ' Error 94, VB's invalid use of Null, is ignored silently. Any other error shows its
        ' number, and Resume Next continues with the next statement.
        If Err.Number <> 94 Then
            MsgBox("Error" & Str(Err.Number) & "Occured")
        End If
        Resume Next

    End Sub
End Class
