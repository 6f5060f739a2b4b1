' Two event handlers drive the entry panel of the receipt and payment form. On leaving DeviceType,
' the first reads the chosen device's R_Device row into rsCurDevice, sets the form title and
' captions, and shows or hides each optional field group. When a group goes from fully hidden to
' shown, or becomes hidden, moveControlsDown and moveControls are called inside ssfRecCheq, and
' then Frame1, fgList, ssfAction and the totals row are stacked beneath it. The second handler
' copies the newly selected fgList row into the edit controls and recomputes the total and
' credit-day figures.
Imports System.Math
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility.VB6

Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub DeviceType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeviceType.Leave
        ' With no device selected, nothing is changed, so the previous layout and rsCurDevice
        ' remain.
        If DeviceType.SelectedIndex = -1 Then Exit Sub
        Dim No As Short = 0
        ' Resets the person row to its default position before the bank block below may move it to
        ' the bank row.
        lblRPPerson.Left = desc2Colon.Left
        CmbRPPerson.Left = Account.Left
        RPPerson.Left = CmbRPPerson.Width - CmbRPPerson.Left - 23
        rsCurDevice = UseX("R_Device", "DevID = " & CLng(DeviceType.SelectedValue), Nothing, "", 0, 200, False, 3600)
        ' An unknown DevID leaves the panel as it was, with only the person-row positions reset.
        If rsCurDevice.Rows.Count = 0 Then Exit Sub
        ' RPCode 1 selects the first of the two captions for both the title and the detail
        ' captions below; any other value selects the second.
        Text = IIf(rsCurDevice.Rows(0)("RPCode") = 1, "دريافت ", "پرداخت ") & DeviceType.Text
        If rsCurDevice.Rows(0)("DevType") = 1 Then
            status.Visible = True
            ' Only statuses flagged as initial for this device are offered, so a new entry can
            ' start in just those states.
            rsStatus.DataSource = UseX("R_StatusType", "initFlag = 1 and DevID = " & CLng(DeviceType.SelectedValue), Nothing, "", 0, 200, False, 3600)
            ' With no initial status the handler stops here, before any field-group or height
            ' changes, and returns focus so the user must pick another device.
            If rsStatus.Count = 0 Then
                Msg(".براي اين نوع وسيله هيچ وضعيت ابتدايي تعريف نشده است", MsgBoxStyle.OkOnly)
                DeviceType.Focus()
                Exit Sub
            End If
            status.DataSource = rsStatus
            rsStatus.MoveFirst()
            ' Preselects the first initial status; when exactly one exists the combo is locked so
            ' it cannot be changed.
            status.SelectedValue = rsStatus.Current("StatusCode")
            rsStatus.MoveLast()
            If rsStatus.Count = 1 Then status.Enabled = False Else status.Enabled = True
        Else
            status.Visible = False
        End If

        ' Kept in the form-level DevType for use outside this handler.
        DevType = rsCurDevice.Rows(0)("DevType")
        lblDetail1.Text = IIf(rsCurDevice.Rows(0)("RPCode") = 1, "پرداخت كننده :", "دريافت كننده :")

        fgList.TextMatrix(0, 4) = IIf(rsCurDevice.Rows(0)("RPCode") = 1, "پرداخت كننده", "دريافت كننده")

        'Cheque information
        Dim CheckFlag As Boolean = CheqNo.Visible
        Dim AccountFlag As Boolean = Account.Visible
        ' The three flags record whether any field of the cheque group was visible before this
        ' call. Space is opened only when the group goes from fully hidden to having a field;
        ' setting a flag afterwards stops the later fields opening it again.
        Dim DateFlag As Boolean = StrCheqDate.Visible

        If IsDBNull(rsCurDevice.Rows(0)("no1Desc")) = False Then
            If CheckFlag = False And AccountFlag = False And DateFlag = False Then
                ' Called with CheqNo's top less 20 twips, a 360-twip step and group index 1.
                moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(CheqNo.Top) - 20), 360, 1)
            End If
            lblDesc1.Visible = True
            CheqNo.Visible = True
            desc1Colon.Visible = True
            CheckFlag = True
            lblDesc1.Text = rsCurDevice.Rows(0)("no1Desc")
        Else
            lblDesc1.Visible = False
            CheqNo.Visible = False
            desc1Colon.Visible = False
        End If


        If IsDBNull(rsCurDevice.Rows(0)("no2Desc")) = False Then
            If CheckFlag = False And AccountFlag = False And DateFlag = False Then
                moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(CheqNo.Top) - 20), 360, 1)
            End If
            lblDesc2.Visible = True
            Account.Visible = True
            desc2Colon.Visible = True
            AccountFlag = True
            lblDesc2.Text = rsCurDevice.Rows(0)("no2Desc")
        Else
            lblDesc2.Visible = False
            Account.Visible = False
            desc2Colon.Visible = False
        End If

        If IsDBNull(rsCurDevice.Rows(0)("dateName")) Then
            lblDate.Visible = False
            DateColon.Visible = False
            StrCheqDate.Visible = False
        Else
            If CheckFlag = False And AccountFlag = False And DateFlag = False Then
                moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(CheqNo.Top) - 20), 360, 1)
            End If
            lblDate.Text = rsCurDevice.Rows(0)("dateName")
            lblDate.Visible = True
            DateColon.Visible = True
            StrCheqDate.Visible = True
            StrCheqDate.Text = sdate()
            DateFlag = True
        End If

        ' When the whole cheque group ends up hidden, its band from CheqNo down to BankName is
        ' passed to moveControls so the gap can be closed.
        If CheqNo.Visible = False And Account.Visible = False And StrCheqDate.Visible = False Then
            moveControls("ssfRecCheq", CShort(PixelsToTwipsY(CheqNo.Top)), CShort(PixelsToTwipsY(BankName.Top) - PixelsToTwipsY(CheqNo.Top)))
        End If

        If CheqNo.Visible = False Then
            ' With the cheque number hidden, the account field takes the first column. Its left
            ' edge is set 120 twips before the colon, minus its own width, so it ends just before
            ' the colon.
            If Account.Visible Then
                lblDesc2.Left = lblDesc1.Left
                desc2Colon.Left = desc1Colon.Left
                Account.Left = TwipsToPixelsX(PixelsToTwipsX(desc2Colon.Left) - PixelsToTwipsX(Account.Width) - 120)
            End If
        End If

        ' Same flag scheme for the bank/person group, using group index 2.
        CheckFlag = BankName.Visible
        AccountFlag = RPPerson.Visible

        ' Desc3Flag is read as a boolean, while Desc4Flag below is tested only for DBNull; any
        ' non-null Desc4Flag shows the person row.
        If Not rsCurDevice.Rows(0)("Desc3Flag") Then
            BankName.Visible = False
            Label8.Visible = False
        Else
            adcRecBankSource.DataSource = UseX("RecBank", "", Nothing, "", 0, 200, False, 3600)
            BankName.DataSource = adcRecBankSource
            If CheckFlag = False And AccountFlag = False Then moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(BankName.Top) - 20), 360, 2)
            BankName.Visible = True
            Label8.Visible = True
            CheckFlag = True
        End If

        If IsDBNull(rsCurDevice.Rows(0)("Desc4Flag")) = True Then
            lblRPPerson.Visible = False
            RPPerson.Visible = False
            CmbRPPerson.Visible = False
        Else
            If CheckFlag = False And AccountFlag = False Then moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(DetailCode2.Top) - 20), 360, 3)
            lblRPPerson.Visible = True
            RPPerson.Visible = True
            CmbRPPerson.Visible = True
            AccountFlag = True
        End If

        ' The bank/person band is closed only if both are hidden. If only the bank is hidden, the
        ' person controls move into the bank row's positions.
        If BankName.Visible = False Then
            If RPPerson.Visible = False Then
                moveControls("ssfRecCheq", CShort(PixelsToTwipsY(BankName.Top)), CShort(PixelsToTwipsY(DetailCode2.Top) - PixelsToTwipsY(BankName.Top)))
            Else
                lblRPPerson.Left = Label8.Left
                CmbRPPerson.Left = ntxtPrice.Left
                RPPerson.Left = status.Left
            End If
        End If

        'Detail2 information
        CheckFlag = DetailCode2.Visible
        If IsDBNull(rsCurDevice.Rows(0)("Detail2Name")) = False Then
            ' A missing Detail2Type counts as 1, and type 1 leaves DetailDesc2's current source in
            ' place. Other types load the detail accounts whose group class type equals
            ' Detail2Type.
            If NullCheck(rsCurDevice.Rows(0)("Detail2Type"), 1) <> 1 Then DetailDesc2.DataSource = SelectX(" SELECT DetailAccCode,DetailAccDesc FROM dbo.A_DetailAccIdent " & _
                               " INNER JOIN dbo.A_DetailClass ON dbo.A_DetailClass.ClassCode = dbo.A_DetailAccIdent.DetailClass" & _
                               " INNER JOIN dbo.A_DetailGroupType ON dbo.A_DetailGroupType.ClassType = dbo.A_DetailClass.ClassType" & _
                               " WHERE  A_DetailGroupType.ClassType = " & CLng(rsCurDevice.Rows(0)("Detail2Type")).ToString() & _
                               " Order by  A_DetailClass.ClassType", Nothing, "", True, 0, 200, False, False, 3600)

            ' When the row was hidden before, space is opened and the description, caption and
            ' colon are aligned to DetailCode2's top.
            If CheckFlag = False Then
                moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(DetailCode2.Top) - 20), 360, 3)
                DetailDesc2.Top = DetailCode2.Top
                lblDetail2.Top = DetailDesc2.Top
                Detail2Colon.Top = DetailDesc2.Top
            End If
            lblDetail2.Text = rsCurDevice.Rows(0)("Detail2Name")
            lblDetail2.Visible = True
            Detail2Colon.Visible = True
            DetailCode2.Visible = True
            DetailDesc2.Visible = True
            CheckFlag = True

        Else
            lblDetail2.Visible = False
            Detail2Colon.Visible = False
            DetailCode2.Visible = False
            DetailDesc2.Visible = False
        End If
        ' If the second detail row ends up hidden, its band down to Arz is passed to moveControls.
        If DetailCode2.Visible = False Then moveControls("ssfRecCheq", CShort(PixelsToTwipsY(DetailCode2.Top)), CShort(PixelsToTwipsY(Arz.Top) - PixelsToTwipsY(DetailCode2.Top)))

        'Arz Data
        CheckFlag = Arz.Visible

        If rsCurDevice.Rows(0)("ArzFlag") Then
            If CheckFlag = False Then moveControlsDown("ssfRecCheq", CShort(PixelsToTwipsY(Arz.Top) - 20), 360, 4)

            Arz.DataSource = UseX("A_Arz", "", Nothing, "", 0, 200, False, 3600)
            Label2.Visible = True
            Label6.Visible = True
            Label9.Visible = True
            Arz.Visible = True
            ArzUnitFee.Visible = True
        Else
            Label2.Visible = False
            Label6.Visible = False
            Label9.Visible = False
            Arz.Visible = False
            ArzUnitFee.Visible = False
            ' Hiding the Arz fields passes the band from Arz down to ntxtPrice to moveControls.
            moveControls("ssfRecCheq", CShort(PixelsToTwipsY(Arz.Top)), CShort(PixelsToTwipsY(ntxtPrice.Top) - PixelsToTwipsY(Arz.Top)))
        End If
        ' Sizes ssfRecCheq to end 100 twips below ntxtPrice, then places Frame1 50 twips under it
        ' and fgList 100 twips under Frame1, so the panels follow the field changes above.
        ssfRecCheq.Height = TwipsToPixelsY(PixelsToTwipsY(ntxtPrice.Top) + PixelsToTwipsY(ntxtPrice.Height) + 100)
        Frame1.Top = TwipsToPixelsY(PixelsToTwipsY(ssfRecCheq.Top) + PixelsToTwipsY(ssfRecCheq.Height) + 50)
        fgList.Top = TwipsToPixelsY(PixelsToTwipsY(Frame1.Top) + PixelsToTwipsY(Frame1.Height) + 100)

        ssfAction.Top = TwipsToPixelsY(PixelsToTwipsY(Frame1.Top) + PixelsToTwipsY(Frame1.Height))

        ' These offsets are in pixels: the totals row sits 10 pixels below the grid.
        lblAst.Top = fgList.Top + fgList.Height + 10
        txtAst.Top = fgList.Top + fgList.Height + 10
        lblTotal.Top = fgList.Top + fgList.Height + 10
        txtTotal.Top = fgList.Top + fgList.Height + 10
        CmdLoadExcel.Top = fgList.Top + fgList.Height + 10
        txtdiffTotalcreditdays.Top = fgList.Top + fgList.Height + 10
        LbldiffTotalCreditdays.Top = fgList.Top + fgList.Height + 10
        ' The form height is ssfAction's bottom plus 1200 twips.
        Me.Height = TwipsToPixelsY(PixelsToTwipsY(ssfAction.Top) + PixelsToTwipsY(ssfAction.Height) + 1200)
    End Sub

    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange

        Dim IsEnbl As Boolean, No As Short

        ' Only a change of row with both ranges valid refreshes the editors; moving between
        ' columns of the same row does nothing.
        If eventArgs.OldRange.IsValid And eventArgs.NewRange.IsValid Then
            If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Then
                With fgList
                    ' Column 9 holds the row's type id; a zero keeps the previous RPID and RPDsc
                    ' so empty rows do not clear them.
                    RPID = IIf(.ValueMatrix(.Row, 9) <> 0, .ValueMatrix(.Row, 9), RPID)
                    RPDsc.Value = IIf(.ValueMatrix(.Row, 9) <> 0, .ValueMatrix(.Row, 9), RPDsc.Value)
                    If RPDsc.Text <> "" Then RPTypeChange(CInt(RPDsc.Value))

                    ' Frame1 is enabled while its controls are filled and restored to its former
                    ' state at the end.
                    IsEnbl = Frame1.Enabled
                    Frame1.Enabled = True
                    ' A positive base number in column 2 shows the base-document fields. Otherwise
                    ' those fields and the credit-day controls are hidden.
                    If Val(.TextMatrix(.Row, 2)) > 0 Then
                        lblBaseTitle.Text = Trim(NullCheck(adcRecPayType.Current("TypeDsc"), ""))
                        lblBaseTitle.Visible = True
                        txtBaseYear.Visible = True
                        txtBaseYear.Text = objYear.Financyear
                        txtBaseNo.Visible = True
                    Else
                        lblBaseTitle.Visible = False
                        txtBaseYear.Visible = False
                        txtBaseNo.Visible = False
                        Me.Label12.Visible = False
                        Me.CreditDays.Visible = False
                        Me.LblCreditDays.Visible = False
                        Me.LblCreditDay.Visible = False
                    End If
                    ' Grid values override the defaults just set: column 1 year, column 2 number,
                    ' column 7 credit days, column 16 title. An empty title hides nothing.
                    If txtBaseNo.Visible Then
                        txtBaseYear.Text = .TextMatrix(.Row, 1)
                        txtBaseNo.Text = .TextMatrix(.Row, 2)
                        Me.CreditDays.Text = .TextMatrix(.Row, 7)
                        lblBaseTitle.Text = .TextMatrix(.Row, 16)
                        If lblBaseTitle.Text <> "" Then
                            lblBaseTitle.Visible = True
                        End If
                    Else
                        txtBaseYear.Text = ""
                        txtBaseNo.Text = ""
                        Me.CreditDays.Text = ""
                    End If

                    ' Column 4 is copied only when DetailCode1 is shown; column 6 is the tax, zero
                    ' when RowTax is hidden.
                    If DetailCode1.Visible Then
                        DetailCode1.Text = .TextMatrix(.Row, 4)
                    Else : DetailCode1.Text = ""
                    End If

                    If RowTax.Visible Then
                        RowTax.Value = .ValueMatrix(.Row, 6)
                    Else : RowTax.Value = 0
                    End If
                    RowPrice.Value = .ValueMatrix(.Row, 5)
                    RowDesc.Text = .TextMatrix(.Row, 8)

                    ' Val gives 0 for a blank or non-numeric column 10.
                    AccCondition = Val(.TextMatrix(.Row, 10))

                    ' The description is cleared first so RetDetailDesc starts from empty for the
                    ' code in DetailCode1.
                    DetailDesc1.Text = ""
                    Me.CreditDays.Text = .TextMatrix(.Row, 7)
                    RetDetailDesc(Val(DetailCode1.Text), DetailDesc1.Text)
                    BranchItem.Text = .ValueMatrix(.Row, 15)
                    Frame1.Enabled = IsEnbl

                    txtTotal.Text = "0"
                    txtdiffTotalcreditdays.Text = "0"
                    ' Row 0 is the header. Only rows with a positive price count, and each counted
                    ' row gets its own grid row index written to column 0.
                    For No = 1 To .Rows - 1
                        If Val(.ValueMatrix(No, 5)) > 0 Then
                            txtTotal.Text = PriceFormat(CDbl(txtTotal.Text) + fgList.ValueMatrix(No, 5))
                            ' Accumulates price times credit days (column 7), rounded at each
                            ' step. Example: rows 1000 at 30 days and 3000 at 10 days give total
                            ' 4000 and weighted sum 60000.
                            txtdiffTotalcreditdays.Text = Round(CDbl(txtdiffTotalcreditdays.Text) + (fgList.ValueMatrix(No, 5) * fgList.ValueMatrix(No, 7)), 0)
                            fgList.TextMatrix(No, 0) = No
                        End If
                    Next
                    ' The weighted sum becomes the average credit days, here 60000 / 4000 = 15. A
                    ' zero total skips the division and leaves the raw sum shown.
                    If CDbl(txtTotal.Text) <> 0 Then
                        txtdiffTotalcreditdays.Text = PriceFormat(Round(CDbl(txtdiffTotalcreditdays.Text) / CDbl(txtTotal.Text), 0))
                    End If
                End With
            End If
        End If

    End Sub
End Class
End Namespace
