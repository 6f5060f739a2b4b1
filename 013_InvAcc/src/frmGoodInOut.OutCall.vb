' Prepares the goods-in/out form for a given call type and receipt/delivery type, then shows it
' and can load an existing document. It sets grid column visibility and headers, reads user access
' rights, looks up the financial year's date range, fills the document-type combo and filters the
' warehouse list by call type. After the form is shown, a positive document number triggers a
' header lookup and then calls the combo-leave and key-down handlers to load that document.
' Finally it sizes the barcode control and print paper from a configuration string.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports JMPUB
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Pub1

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm


    Public WithEvents lblRecDeliver As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label

    Public Function outcall(ByRef pCallType As JMPUB.Pub1.CallTypeEnum, ByRef pRDType As Short, ByRef pBakFlag As Short, Optional ByRef pFinancYear As String = "", Optional ByRef pRDNo As Short = 0, Optional ByRef pInvCode As Short = 0, Optional ByRef pViewMode As Boolean = False, Optional ByRef pOwnedForm As Form = Nothing) As Short

        varRdType = pRDType
        CountControls()
        ViewMode = pViewMode

        C_State = Pub1.enmScreenState.ssAdd
        mseStrDate.Text = SSDate()
        Me.Height = 526

        CFP(Me)

        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.GoodFactory) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.GoodPerceType) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.GoodPerceVol) = True


        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.InvCode) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.TafsKol) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.TafsMoin) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.GoodSpecial) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.TafsLastBuyPrice) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.TafsLastBuyPriceDate) = True
        Me.vsfGoodList.ColHidden(Pub1.CodeNameCols.TafsLastBuyPriceType) = True

        ' acode picks which access-right entry is checked: 1 when varRdType is Rasid, 2 for any
        ' other type.
        Dim acode As Short   'RsDis
        If varRdType = JMPUB.Pub1.RdType.Rasid Then
            acode = 1
        Else
            acode = 2
        End If

        visFlag = True

        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, acode)
        UserAcRRDDate = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 52)

        Label4.Text = InvLabel.Item(pCallType) & ":"
        vsfGoodList.TextMatrix(0, Pub1.CodeNameCols.GoodCode) = GoodCodeLabel.Item(pCallType)
        vsfGoodList.TextMatrix(0, Pub1.CodeNameCols.GoodTitle) = GoodNameLabel.Item(pCallType)

        ' Call types 2 and 3 hide the quantity column. Call type 2 also relabels Label2 and hides
        ' the barcode column.
        If pCallType = 3 Or pCallType = 2 Then vsfGoodList.ColHidden(Pub1.CodeNameCols.Quantity) = True

        If pCallType = 2 Then
            Label2.Text = "محل "
            vsfGoodList.ColHidden(Pub1.CodeNameCols.GoodBarCod) = True
        End If

        ' An empty pFinancYear falls back to the current year held in objYear.
        mseFinancYear.Text = IIf(pFinancYear = "", objYear.Financyear, pFinancYear)

        ' Single quotes are doubled so the year text can be embedded in the filter string. When no
        ' row matches, StartDate is set to -1 and EndDate to -2, so the start is greater than the
        ' end.
        Dim rs As DataTable = UseX("A_FinancYearInf", " financYear = '" & Replace(mseFinancYear.Text, "'", "''") & "'")
        If rs.Rows.Count > 0 Then
            StartDate = rs.Rows(0)("StartDate")
            EndDate = rs.Rows(0)("EndDate")
        Else
            StartDate = -1 : EndDate = -2
        End If

        Me.Height = 526
        varCallType = pCallType

        If varRdType = JMPUB.Pub1.RdType.Havale Then
            Me.cmbRDType.Items.Add("تحويل از انبار")
            Me.cmbRDType.Items.Add("برگشت از رسيد")
            If Not (varCallType = JMPUB.Pub1.CallTypeEnum.Service) Then Me.Text = "خروج از انبار" Else Me.Text = "ارائه خدمات "
        Else
            Me.cmbRDType.Items.Add("رسید")
            Me.cmbRDType.Items.Add("برگشت")
            If Not (varCallType = JMPUB.Pub1.CallTypeEnum.Service) Then Me.Text = "ورود به انبار" Else Me.Text = "دريافت خدمات "
        End If


        ' pBakFlag is used directly as the combo index, so it must fall within the two items added
        ' above.
        cmbRDType.SelectedIndex = pBakFlag


        Me.lblRecDeliver.Text = IIf(pRDType = JMPUB.Pub1.RdType.Rasid, "تحويل دهنده :", "تحويل گيرنده :")

        ' ABranch is copied so that setting the row filter leaves the shared table untouched. The
        ' filtered rows become Invs, which feeds the warehouse combo.
        Dim btable As DataTable = New DataTable
        btable = ABranch.Copy
        btable.DefaultView.RowFilter = "InvType =" & pCallType
        Invs = btable.DefaultView.ToTable
        btable.DefaultView.RowFilter = ""

        dcmInvCode.DataSource = Invs


        ' Errors raised while showing the form are ignored. When an owner form is passed, this
        ' form is shown as owned by it and then focused.
        On Error Resume Next
        If pOwnedForm Is Nothing Then
            Me.Show()
        Else
            Me.Show(pOwnedForm)
            Me.Focus()
        End If
        On Error GoTo 0

        ' The header row is matched on type, year, number and warehouse code. If it is not found,
        ' a message appears and the form closes. Otherwise the warehouse combo and filter flag are
        ' set, and the leave and Enter key-down handlers are called directly, as if the user had
        ' typed the number.
        If pRDNo > 0 Then
            cond = " RDType = " & varRdType & " And FinancYear = '" & Replace(pFinancYear, "'", "''") & "' And RDNo = " & pRDNo & " And InvCOde = " & pInvCode
            Dim rs1 As DataTable = UseX("GoodRecDlvH", cond)
            If rs1.Rows.Count = 0 Then
                MsgBox("رسيد/تحويل شماره " & pRDNo & " پيدا نشد ")
                Me.Close()
                Exit Function
            End If
            Me.filltypes()
            dcmInvCode.SelectedValue = rs1.Rows(0)("InvCode")
            Me.activefilter = False
            cmbRDType_Leave(cmbRDType, New System.EventArgs)
            rs1.Dispose()

            mseRDNo.Text = pRDNo
            Me.mseRDNo_KeyDown(mseRDNo, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Enter))
        Else
            Me.filltypes()
        End If

        mseRDNo.SelectAll()

        Dim bc_H, bc_W As String
        ' LcnBarcodeClientSize is read as two parts split on "*". The first part gives bc_W and
        ' the second gives bc_H, and each becomes "20" when empty or missing. For example, "5*3"
        ' yields bc_W "5" and bc_H "3".
        bc_W = IIf(NullCheck(rsConfig(0)("LcnBarcodeClientSize").ToString.Split("*")(0), "") = "", "20", NullCheck(rsConfig(0)("LcnBarcodeClientSize").ToString.Split("*")(0), ""))
        If NullCheck(rsConfig(0)("LcnBarcodeClientSize").ToString.Split("*"), "").Length > 1 Then bc_H = IIf(NullCheck(rsConfig(0)("LcnBarcodeClientSize").ToString.Split("*")(1), "") = "", "20", NullCheck(rsConfig(0)("LcnBarcodeClientSize").ToString.Split("*")(1), "")) Else bc_H = "20"

        ' Centimetres are converted to pixels. The control width comes from bc_H and its height
        ' from bc_W, and the paper size below uses the same order.
        BrCodeControl.Width = DevTools.CentimeterToPixel(Me, bc_H)
        BrCodeControl.Height = DevTools.CentimeterToPixel(Me, bc_W)

        PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("BarCodeClientPaper", DevTools.CentimeterToPixel(Me, bc_H), DevTools.CentimeterToPixel(Me, bc_W))

        ' Links the page setup dialog to PrintDocument1 so the dialog edits that document's page
        ' settings.
        Me.PageSetupDialog1.Document = Me.PrintDocument1

        Activate()
    End Function
End Class
