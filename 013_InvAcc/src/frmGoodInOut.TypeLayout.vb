' Sets up the goods in/out entry screen from the first row of rsCurRecDlvType: which header fields
' show, where they sit, and which vsfGoodList columns are hidden, locked or flagged. GoodInOutShow
' first resets the collock and ColFlags arrays, then applies each type flag in turn, calls
' SubTypeGroups, and uses visFlag to expand or shrink fraBase only when the layout state changes.
' The event handlers look up a typed base inventory code in Inventory through UseX, record
' OldRDNo, and, outside IsInitializing, clear activefilter or replay cmbRDType_Leave then
' dcmTypeNo_Click when the type selection changes.
Imports JMPUB.Pub1
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports DevExpress.XtraEditors
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Caption is set from the type's SerialName; it is hidden together with txtSerialNo when that
    ''' column is null.
    ''' </summary>
    Public WithEvents Label10 As System.Windows.Forms.Label

    ''' <summary>
    ''' On Error Resume Next makes any failing statement be skipped, so the controls that step
    ''' touches keep their previous state and the rest of the layout still runs before the result is
    ''' set to True.
    ''' </summary>
    Private Function GoodInOutShow() As Boolean
        On Error Resume Next
        GoodInOutShow = False
        Dim i As Byte
        Dim vOldGroups As String

        With rsCurRecDlvType
            ' Indices 0 to 30 start unlocked and flagged; later steps override single columns, so
            ' the arrays need at least 31 elements and this reset must come first.
            For i = 0 To 30
                collock(i) = False
                ColFlags(i) = True
            Next

            ' Only base types with BaseTypeClass below 3 show the base inventory fields;
            ' lblBaseName sits 85 pixels left of BaseInvDesc, and RDBaseNo and BaseYear are
            ' chained leftward from it.
            If .Rows(0).Item("BaseFlag") And .Rows(0).Item("BaseTypeClass") < 3 Then
                lblBaseName.Text = CStr(.Rows(0).Item("BaseName"))
                lblBaseName.Left = Me.BaseInvDesc.Left - 85
                ' The gap is 50 twips, done by converting to twips and back; at 15 twips per pixel
                ' that is about 3 pixels.
                RDBaseNo.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.lblBaseName.Left) - VB6.PixelsToTwipsX(RDBaseNo.Width) - 50)
                BaseYear.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(RDBaseNo.Left) - VB6.PixelsToTwipsX(BaseYear.Width))
                Me.Label2.Visible = True
                Me.BaseInv.Visible = True
                Me.BaseInvDesc.Visible = True
            Else
                lblBaseName.Left = Me.Label2.Left
                RDBaseNo.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.lblBaseName.Left) - VB6.PixelsToTwipsX(RDBaseNo.Width) - 50)
                BaseYear.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(RDBaseNo.Left) - VB6.PixelsToTwipsX(BaseYear.Width))
                Me.Label2.Visible = False
                Me.BaseInv.Visible = False
                Me.BaseInvDesc.Visible = False
            End If
            ' The detail code is locked only when DetailFlag, BaseFlag and BIReterive are all set
            ' and DetailNo is non-zero; NullCheck turns a null DetailNo into 0, which keeps the
            ' box editable.
            If (.Rows(0).Item("DetailFlag") And .Rows(0).Item("BaseFlag")) And Tools.NullCheck(.Rows(0).Item("DetailNo"), 0) <> 0 _
            And .Rows(0).Item("BIReterive") Then
                txtDetailCode.Enabled = False
            Else
                txtDetailCode.Enabled = True
            End If

            ' Grid columns are addressed by fixed index, so column positions must match these
            ' numbers.
            vsfGoodList.ColHidden(6) = False
            vsfGoodList.ColHidden(24) = True

            If .Rows(0).Item("TransFlag") Then
                tlbMain.Items("TlbTransInfo").Visible = True
            Else
                tlbMain.Items("TlbTransInfo").Visible = False
            End If

            ' Batch columns 7 to 9 show only for batch types; 7 and 8 are editable only with
            ' BatchEdit, and 9 is always locked. Amount shows whole numbers with batches,
            ' otherwise up to three decimals, e.g. 1234.5 shows as 1,234.5.
            If .Rows(0).Item("batchFlag") Then
                vsfGoodList.ColHidden(7) = False
                vsfGoodList.ColHidden(8) = False
                vsfGoodList.ColHidden(9) = False
                If .Rows(0).Item("BatchEdit") Then
                    collock(7) = False
                    collock(8) = False
                    tlbMain.Items("TlbBatchGen").Visible = True
                Else
                    collock(7) = True
                    collock(8) = True
                    tlbMain.Items("TlbBatchGen").Visible = False

                End If
                collock(9) = True
                vsfGoodList.ColumnCollection("Amount").Format = "#,###"
            Else
                vsfGoodList.ColHidden(7) = True
                vsfGoodList.ColHidden(8) = True
                vsfGoodList.ColHidden(9) = True
                vsfGoodList.ColumnCollection("Amount").Format = "#,###.###"
                tlbMain.Items("TlbBatchGen").Visible = False
            End If

            ' Stores the base type number and whether it is class below 3 for later use, and gives
            ' Dsc_Srch fixed fallback captions when BaseDesc or BaseSysName is null.
            If .Rows(0).Item("BaseFlag") Then
                BaseTypeNo_ = CInt(.Rows(0).Item("BaseTypeNo"))
                RDorBase_ = IIf(.Rows(0).Item("BaseTypeClass") < 3, True, False)
                fraList.Text = "مبنا : " & .Rows(0).Item("BaseDesc") & "(" & Trim(CStr(.Rows(0).Item("BaseSysName"))) & ")"
                Dsc_Srch.ProdBasetypeNo = CInt(.Rows(0).Item("BaseTypeNo"))
                Dsc_Srch.ProdBaseDesc1 = IIf(IsDBNull(.Rows(0).Item("BaseDesc")), "مبناي مصرف", Trim(CStr(.Rows(0).Item("BaseDesc"))))
                Dsc_Srch.ProdBaseDesc2 = IIf(IsDBNull(.Rows(0).Item("BaseSysName")), "مبناي توليد", Trim(CStr(.Rows(0).Item("BaseSysName"))))
            Else
                fraList.Text = ""
            End If

            ' A null SerialName hides the serial input and clears it, so no old serial stays
            ' behind.
            If IsDBNull(.Rows(0).Item("SerialName")) Then
                Me.txtSerialNo.Text = ""
                txtSerialNo.Visible = False
                Me.Label10.Visible = False
            Else
                Label10.Text = Trim(CStr(.Rows(0).Item("SerialName")))
                txtSerialNo.Visible = True
                Me.Label10.Visible = True
            End If

            If Not IsDBNull(.Rows(0).Item("DetailNo")) Then
                lblDetailName.Text = Trim(CStr(Tools.NullCheck(.Rows(0).Item("DetailName"), ""))) & " :"
                lblDetailName.Visible = True
                txtDetailCode.Visible = True
                txtDetailDesc.Visible = True
            Else
                lblDetailName.Visible = False
                txtDetailCode.Visible = False
                txtDetailDesc.Visible = False
            End If

            ' PrjDetailType 0 makes the project detail code editable; any other value locks it.
            If Not IsDBNull(.Rows(0).Item("PrjDetailType")) Then
                lblPrjDetailFlag.Text = Trim(CStr(Tools.NullCheck(.Rows(0).Item("PrjDetailName"), ""))) & " : "
                lblPrjDetailFlag.Visible = True
                txtPrjDetailCode.Visible = True
                txtPrjDetailDesc.Visible = True
                If .Rows(0).Item("PrjDetailType") = 0 Then
                    txtPrjDetailCode.Enabled = True
                Else
                    txtPrjDetailCode.Enabled = False
                End If
                ' With no base but a detail, the project detail fields move to fixed positions:
                ' label at 251, code 67 to its left, description 180 further left.
                If (Not .Rows(0).Item("BaseFlag")) And (Not IsDBNull(.Rows(0).Item("DetailNo"))) Then
                    lblPrjDetailFlag.Left = 251
                    txtPrjDetailCode.Left = lblPrjDetailFlag.Left - 67
                    txtPrjDetailDesc.Left = txtPrjDetailCode.Left - 180
                End If
            Else
                lblPrjDetailFlag.Visible = False
                txtPrjDetailCode.Visible = False

                txtPrjDetailDesc.Visible = False
            End If

            ' Columns 15 and 16 show only when the form was called as hrmProj.
            If varCallType = CallTypeEnum.hrmProj Then
                vsfGoodList.ColHidden(15) = False
                vsfGoodList.ColHidden(16) = False
            Else
                vsfGoodList.ColHidden(15) = True
                vsfGoodList.ColHidden(16) = True
            End If

            If .Rows(0).Item("SecondUnitFlag") Then
                vsfGoodList.ColHidden(12) = False
                vsfGoodList.ColHidden(11) = False
            Else
                vsfGoodList.ColHidden(12) = True
                vsfGoodList.ColHidden(11) = True
            End If

            vsfGoodList.ColHidden(1) = True
            ' Column 1 is always hidden; base columns 2 to 4 show only when BaseFlag and
            ' BIReterive are both true.
            If Not .Rows(0).Item("BaseFlag") Or (.Rows(0).Item("BaseFlag") And Not .Rows(0).Item("BIReterive")) Then
                vsfGoodList.ColHidden(2) = True
                vsfGoodList.ColHidden(3) = True
                vsfGoodList.ColHidden(4) = True
            Else
                vsfGoodList.ColHidden(2) = False
                vsfGoodList.ColHidden(3) = False
                vsfGoodList.ColHidden(4) = False
            End If
            ' ProdInfoFlag is kept in a field and also drives columns 18 to 20.
            ProdInfoFlag = .Rows(0).Item("ProdInfoFlag")
            vsfGoodList.ColHidden(18) = Not ProdInfoFlag
            vsfGoodList.ColHidden(19) = Not ProdInfoFlag
            vsfGoodList.ColHidden(20) = Not ProdInfoFlag


            ' The result of SubTypeGroups is kept because the layout branch below depends on it.
            TypeGroupsFlag = SubTypeGroups()


            ' When TypeGroupsDesc is null the caption falls back by varRdType, 1 or 2; any other
            ' value leaves vOldGroups unset, giving an empty caption.
            If TypeGroupsFlag Then
                Select Case varRdType
                    Case 1
                        vOldGroups = ":گروه رسيد"
                    Case 2
                        vOldGroups = ":گروه تحويل"
                End Select

                lblTypeGroups.Text = Trim(IIf(IsDBNull(.Rows(0).Item("TypeGroupsDesc")), Trim(vOldGroups), Trim(.Rows(0).Item("TypeGroupsDesc"))))
                cmbTypeGroups.Enabled = Not (.Rows(0).Item("TypeGroupBaseRetrieve"))
            End If


            ' visFlag records whether the header is expanded, so each branch runs only on a change
            ' of state and repeated calls do not grow or shrink fraBase twice. Expanding moves the
            ' detail row 150 twips below lblBaseName and sets fraBase height to (h - 0.45) * 2
            ' characters; collapsing uses h / 2 + 0.45. E.g. 2.0 expands to 3.1 and collapses back
            ' to 2.0. fraList then sits 0.25 characters below fraBase.
            If ((.Rows(0).Item("BaseFlag") And ((.Rows(0).Item("BaseTypeClass") = 3 And Not .Rows(0).Item("BIReterive")) Or .Rows(0).Item("BaseTypeClass") < 3)) _
                Or TypeGroupsFlag) And Not visFlag _
                Then

                lblDetailName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                txtDetailCode.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                txtDetailDesc.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                txtPrjDetailCode.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                txtPrjDetailDesc.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                lblDetailName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                lblPrjDetailFlag.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblBaseName.Top) + VB6.PixelsToTwipsY(lblBaseName.Height) + 150)
                fraBase.Height = VB6.ToPixelsY((VB6.FromPixelsY(Me.fraBase.Height, VB6.ScaleMode.Characters) - 0.45) * 2, VB6.ScaleMode.Characters)
                fraList.Top = VB6.ToPixelsY(VB6.FromPixelsY(fraBase.Top, VB6.ScaleMode.Characters) + VB6.FromPixelsY(fraBase.Height, VB6.ScaleMode.Characters) + 0.25, VB6.ScaleMode.Characters)
                visFlag = True
            ElseIf (Not .Rows(0).Item("BaseFlag") _
                Or (.Rows(0).Item("BaseFlag") And .Rows(0).Item("BaseTypeClass") = 3 And .Rows(0).Item("BIReterive"))) _
                And visFlag And Not TypeGroupsFlag _
                Then

                lblDetailName.Top = lblBaseName.Top
                txtDetailCode.Top = lblBaseName.Top
                txtDetailDesc.Top = lblBaseName.Top
                txtPrjDetailCode.Top = lblBaseName.Top
                txtPrjDetailDesc.Top = lblBaseName.Top
                lblDetailName.Top = lblBaseName.Top
                lblPrjDetailFlag.Top = lblBaseName.Top
                fraBase.Height = VB6.ToPixelsY(VB6.FromPixelsY(Me.fraBase.Height, VB6.ScaleMode.Characters) / 2 + 0.45, VB6.ScaleMode.Characters)
                fraList.Top = VB6.ToPixelsY(VB6.FromPixelsY(fraBase.Top, VB6.ScaleMode.Characters) + VB6.FromPixelsY(fraBase.Height, VB6.ScaleMode.Characters) + 0.25, VB6.ScaleMode.Characters)
                visFlag = False
            End If

            ' The base number fields show only for a base type that is not retrieved; checking
            ' lblBaseName.Visible makes each branch act only on a change.
            If .Rows(0).Item("BaseFlag") And Not .Rows(0).Item("BIReterive") And Not lblBaseName.Visible Then
                lblBaseName.Visible = True
                BaseYear.Visible = True
                RDBaseNo.Visible = True
            ElseIf (Not .Rows(0).Item("BaseFlag") Or (.Rows(0).Item("BaseFlag") And .Rows(0).Item("BIReterive"))) And lblBaseName.Visible Then
                lblBaseName.Visible = False
                BaseYear.Visible = False
                RDBaseNo.Visible = False
            End If

            ' Every branch applies the same type-group layout; cmbTypeGroups is 198 wide, or 242
            ' (198 + 42 + 2) when txtTypeGroups is hidden so it takes that space.
            If BaseInv.Visible Then
                If RDBaseNo.Visible Then
                    lblTypeGroups.Left = 252
                    txtTypeGroups.Left = 208
                    txtTypeGroups.Width = 42
                    cmbTypeGroups.Width = IIf(txtTypeGroups.Visible, 198, 198 + txtTypeGroups.Width + 2)
                Else
                    lblTypeGroups.Left = 252
                    txtTypeGroups.Left = 208
                    txtTypeGroups.Width = 42
                    cmbTypeGroups.Width = IIf(txtTypeGroups.Visible, 198, 198 + txtTypeGroups.Width + 2)
                End If
            Else
                If RDBaseNo.Visible Then
                    lblTypeGroups.Left = 252
                    txtTypeGroups.Left = 208
                    txtTypeGroups.Width = 42
                    cmbTypeGroups.Width = IIf(txtTypeGroups.Visible, 198, 198 + txtTypeGroups.Width + 2)
                Else
                    lblTypeGroups.Left = 252
                    txtTypeGroups.Left = 208
                    txtTypeGroups.Width = 42
                    cmbTypeGroups.Width = IIf(txtTypeGroups.Visible, 198, 198 + txtTypeGroups.Width + 2)
                End If
            End If
            ' The base year defaults to the current financial year whenever it is shown.
            If BaseYear.Visible Then BaseYear.Text = objYear.Financyear

            ' fraList stretches down to 0.4 characters above cmdSave, so it must follow the
            ' fraList.Top change above.
            fraList.Height = VB6.ToPixelsY(VB6.FromPixelsY(cmdSave.Top, VB6.ScaleMode.Characters) - VB6.FromPixelsY(fraList.Top, VB6.ScaleMode.Characters) - 0.4, VB6.ScaleMode.Characters)

            ' Column 5 is locked when items come from a retrieved base; column 13 is locked for
            ' frmPur calls.
            If .Rows(0).Item("BaseFlag") And .Rows(0).Item("BIReterive") Then
                collock(5) = True
            End If
            If varCallType = CallTypeEnum.frmPur Then
                collock(13) = True
            End If

            ' Columns 6, 10, 12 and 14 are always locked; column 22 is always editable and
            ' flagged, and column 23's flag follows RowDescFlag.
            collock(6) = True
            collock(14) = True
            collock(12) = True
            collock(10) = True
            ColFlags(23) = rsCurRecDlvType.Rows(0).Item("RowDescFlag")
            ColFlags(1) = False
            ColFlags(2) = False
            collock(22) = False
            ColFlags(22) = True
            ' When base columns are shown and the last grid row has an empty column 5, that row is
            ' prefilled with the base type number and financial year; Rows > 1 ensures a row
            ' beyond row 0 exists.
            If Not vsfGoodList.ColHidden(3) And vsfGoodList.Rows > 1 And
               Trim(vsfGoodList(vsfGoodList.Rows - 1, 5)) = "" Then
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 1) = CStr(rsCurRecDlvType.Rows(0).Item("BaseTypeNo"))
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 2) = objYear.Financyear
            End If

            vsfGoodList.AutoSize(0)
        End With
        ' The form height is fixed at 526 after the header layout changes.
        Me.Height = 526
        GoodInOutShow = True

    End Function

    Private Sub adcRDNo_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcRDNo.CurrentChanged
        ' Val returns 0 for non-numeric text, so OldRDNo becomes 0 when mseRDNo holds no number.
        OldRDNo = Val(mseRDNo.Text)
    End Sub

    Private Sub BaseInv_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseInv.Enter
        ' On entry the box shows the code currently selected in dcmInvCode.
        BaseInv.Text = CStr(dcmInvCode.SelectedValue)

    End Sub
    Private Sub BaseInv_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseInv.Leave
        ' Blank or non-numeric text clears both boxes; otherwise Inventory is queried by the
        ' numeric code, e.g. "12" gives "invCode = 12", and no match also clears both boxes.
        If Trim(BaseInv.Text) = "" Or Not IsNumeric(BaseInv.Text) Then
            BaseInv.Text = ""
            BaseInvDesc.Text = ""
        Else
            Dim rsTmp As DataTable
            rsTmp = UseX("Inventory", "invCode = " & CStr(Val(BaseInv.Text)), Nothing, "", 0, 200, False, 3600)
            If rsTmp.Rows.Count = 0 Then
                BaseInv.Text = ""
                BaseInvDesc.Text = ""

            Else
                BaseInvDesc.Text = rsTmp.Rows(0).Item("InvName")
            End If
        End If

    End Sub

    Private Sub BaseYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseYear.Enter
        ' Selecting all lets typing replace the whole year.
        BaseYear.SelectAll()
    End Sub

    Private Sub cmbRDType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRDType.TextChanged, dcmTypeNo.TextChanged
        ' Shared by both type combos; any text change outside initialization marks the filter
        ' inactive.
        If Not IsInitializing Then activefilter = False
    End Sub

    Private Sub cmbRDType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRDType.SelectedIndexChanged
        If Not IsInitializing Then
            ' Leave processing runs before the click handler, so dcmTypeNo_Click sees the state
            ' cmbRDType_Leave sets.
            cmbRDType_Leave(cmbRDType, New System.EventArgs)

            dcmTypeNo_Click(dcmTypeNo, New System.EventArgs())

        End If
    End Sub

End Class
