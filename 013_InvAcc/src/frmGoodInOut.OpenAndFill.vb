' Loads an existing receipt or delivery record into this form and fills its defaults. viewerCall
' takes the key fields from the first row of a viewer's table, rejects records from another
' financial year, and opens the record through outcall in modify mode. fillDetails copies detail
' codes from the base document named in the grid's row two from the end. filltypes picks the first
' inventory, receipt/delivery type and subtype, then validates the type.
Imports System.Data.OleDb
Imports System.Linq
Imports System.Data
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents chkProvider As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents CmdBarcodeRet As System.Windows.Forms.Button

    Public Sub viewerCall(ByRef RS As DataTable, ByRef POwnedForm As Form)
        ' Any error jumps to L0 and the method ends silently. Such errors include an empty table
        ' or a null key field.
        On Error GoTo L0
        Dim varRdType1 As Short = -1
        Dim varfinancyear As String = ""
        Dim varInvCode As Short = -1
        Dim varNo As Integer = -1
        Dim vBackFlag As Short = -1
        varRdType1 = RS.Rows(0)("RDType")
        varfinancyear = RS.Rows(0)("FinancYear")
        varInvCode = RS.Rows(0)("InvCode")
        vBackFlag = RS.Rows(0)("BackFlag")
        varNo = RS.Rows(0)("RDNo")
        If varRdType1 <> -1 And varfinancyear <> "" And varInvCode <> -1 And varNo <> -1 Then

            ' The record's year is compared with the open year, and a record from any other year
            ' is refused with a message.
            If varfinancyear <> Val(objYear.Financyear) Then
                Msg("ركورد انتخاب شده مربوط به سال جاري نمي باشد.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            outcall(CallTypeEnum.callmod, varRdType1, vBackFlag, varfinancyear, varNo, varInvCode,  , POwnedForm)
            ' Acts as if Enter was pressed in the number box, after outcall has set the mode and
            ' keys, only when outcall has not already loaded and shown the form.
            If Not Me.Visible Then
                mseRDNo_KeyDown(mseRDNo, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
                Me.Show(POwnedForm)
            End If
        End If
L0:
    End Sub
    Sub fillDetails()
        Dim RS As DataTable
        ' More than two rows are needed so that Rows - 2 points at row 1 or later. Type number,
        ' year and base number are read from that row.
        If vsfGoodList.Rows > 2 Then
            ' The view is G_GRD_vwBase when BaseFlag is set and BaseTypeClass is 3, and
            ' G_GRD_vwBaseRD otherwise. For example, BaseTypeClass 2 with BaseFlag set selects
            ' vwBaseRD and adds "InvCode = <BaseInv> and RDType = 2".
            RS = UseX(IIf((rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") = 3), "G_GRD_vwBase", "G_GRD_vwBaseRD"), "TypeNo = " & NumericText(vsfGoodList.TextMatrix(vsfGoodList.Rows - 2, 1)) & " and " _
            & " FinancYear = " & NumericText(vsfGoodList.TextMatrix(vsfGoodList.Rows - 2, 2)) & " and " _
            & " RDBaseNo = " & NumericText(vsfGoodList.TextMatrix(vsfGoodList.Rows - 2, 3)) _
            & IIf(rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3, _
            " and InvCode = " & NumericText(BaseInv.Text) & " and RDType = " & rsCurRecDlvType.Rows(0)("BaseTypeClass"), ""))
            ' Existing or hidden detail codes are left untouched. With DetailNo 1 the code comes
            ' from DetailCode1, with 2 from DetailCode2, and with any other value it is 0.
            If txtDetailCode.Text = "" And txtDetailCode.Visible Then
                If rsCurRecDlvType.Rows(0)("DetailNo") = 1 Then
                    txtDetailCode.Text = RS.Rows(0)("DetailCode1")
                Else
                    txtDetailCode.Text = IIf(rsCurRecDlvType.Rows(0)("DetailNo") = 2, RS.Rows(0)("DetailCode2"), 0)
                End If
                ' A null PrjDetailType counts as 0, so the project code stays as it is.
                If NullCheck(rsCurRecDlvType.Rows(0)("PrjDetailType"), 0) = 1 Then
                    txtPrjDetailCode.Text = RS.Rows(0)("DetailCode1")
                End If
                If NullCheck(rsCurRecDlvType.Rows(0)("PrjDetailType"), 0) = 2 Then
                    txtPrjDetailCode.Text = RS.Rows(0)("DetailCode2")
                End If
                RetDetailAcc(txtDetailCode.Text, txtDetailDesc.Text)
                RetDetailAcc(txtPrjDetailCode.Text, txtPrjDetailDesc.Text)

            End If
            RS.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Builds a numeric literal for the filter text: "  12abc" gives "12" and "" gives "0". The
    ''' invariant culture keeps the decimal point a dot.
    ''' </summary>
    Private Function NumericText(ByVal value As String) As String
        Return Val(Trim(value)).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Sub filltypes()
        ' With no inventories defined, the form shows a message and closes.
        If Invs.Rows.Count = 0 Then
            Msg("هيچ " & InvLabel(varCallType) & "ي تعريف نشده است")
            Me.Close()
            Exit Sub
        End If
        dcmInvCode.SelectedValue = Invs.Rows(0)("InvCode")
        txtInvCode.Text = dcmInvCode.SelectedValue
        ' Runs the type box's Leave handler after the inventory is set, so that its logic uses the
        ' new inventory.
        cmbRDType_Leave(cmbRDType, New System.EventArgs())

        If adcRecDlvTypeSource.Count = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            adcRecDlvTypeSource.MoveFirst()
            dcmTypeNo.SelectedValue = adcRecDlvTypeSource.Current("RecDlvType")

            ' Subtypes are filtered by varRdType and the chosen type, and the subtype box is
            ' hidden when none exist.
            adcSubRDTypeSource.DataSource = UseX("goodSubRDType", "RDType = " & varRdType & " and RDTypeNo = " & dcmTypeNo.SelectedValue)

            If adcSubRDTypeSource.Count = 0 Then
                dcmSubType.Visible = False
            Else
                dcmSubType.Visible = True
                adcSubRDTypeSource.MoveFirst()
                dcmSubType.SelectedValue = adcSubRDTypeSource.Current("SubRDTypeNo")
            End If
            DcmTypeNoValid(CShort(dcmTypeNo.SelectedValue))
        End If
    End Sub

End Class
