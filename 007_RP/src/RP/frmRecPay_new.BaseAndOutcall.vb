' Supports a receipt or payment voucher form. outcall sets the form up for receipts (pRecOrPay =
' 1) or payments, binds its lookup lists and can load one existing voucher. RPTypeChange applies a
' receipt/payment type to adcRecPayType and BaseDetailNo. The base-document handlers read those
' values to find a base record for the chosen branch and fill the detail code, amount and credit
' days from it. calcRem keeps remPrice and remTax, which the base Leave handler uses to cap the
' amount. backCall and outcall both load a voucher by calling ReceiveNo_KeyDown as if Enter were
' pressed.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports C1.Win.C1FlexGrid
Imports JMPub.SQLLib
Imports C1.Win.C1Input
Imports JMPUB
Imports C1.Win.C1Command
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports RP.Dsc_Srch
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports System.Data.DataRelation
Imports Telerik.WinControls.UI
Imports DevExpress.XtraLayout


Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

#Region "TextBox Detail KeyDown,leave"

    ''' <summary>
    ''' F2 opens the nested base search. The selected branch's InvCode is passed in the TextBox
    ''' Invalue. BaseType 3 searches with SEARCHAMVAL and any other type with SEARCHHOGHUQ. With no
    ''' branch selected, the user is asked for one and focus moves to Branch.
    ''' </summary>
    Private Sub txtBaseNo_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBaseNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Invalue is not added to any form here; it only carries the inventory code into
        ' NestedBaseSearch.
        Dim Invalue As New TextBox
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            If Not IsNothing(Branch.SelectedValue) Then
                Dim rsB As DataRow
                Dim TmpBranch = New DataTable()
                TmpBranch = JMPUB.Pub1.ABranch.Copy
                ' Indexing with (0) takes the first ABranch row for the branch and assumes one
                ' exists.
                rsB = TmpBranch.Select("Detailcode =" & Branch.SelectedValue)(0)
                Invalue.Text = rsB("InvCode")
                If adcRecPayType.Current("BaseType") = 3 Then
                    Call NestedBaseSearch(JMPUB.Pub1.enuSRCH_Type.SEARCHAMVAL, adcRecPayType.Current("BaseTypeNo"), _
                        lblBaseTitle.Text, txtBaseYear, txtBaseNo, -1, -1, Invalue, True, 1, False, True, True, "")

                Else
                    Call NestedBaseSearch(JMPUB.Pub1.enuSRCH_Type.SEARCHHOGHUQ, adcRecPayType.Current("BaseTypeNo"), _
                        lblBaseTitle.Text, txtBaseYear, txtBaseNo, -1, -1, Invalue, True, 1, False, True, True, "")

                End If
            Else
                MsgBox("شعبه تعیین گردد")
                Branch.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user leaves either the base year or the base number box. The base number must
    ''' be visible, non-empty and numeric, and a base year and branch must be set. It then looks the
    ''' base record up by type number, year, the branch's InvCode and the number, and fills the form
    ''' from the first row found.
    ''' </summary>
    Private Sub txtBaseNo_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtBaseNo.Leave, txtBaseYear.Leave

        Dim rsB As DataRow
        Dim rs As DataTable
        Dim strSELECT, strFROM As String
        Dim Erro As String
        Dim style As Short

        If Not IsNumeric(txtBaseYear.Text) Then
            txtBaseYear.Text = ""
        End If
        If Not txtBaseNo.Visible Then
            Exit Sub
        End If
        If txtBaseNo.Text = "" Then
            Exit Sub
        End If

        If Not IsNumeric(txtBaseNo.Text) Then
            txtBaseNo.Text = ""
            Exit Sub
        End If
        ' Val normalises the text, so "0012" is stored back as "12".
        txtBaseNo.Text = Val(txtBaseNo.Text)

        If Trim(txtBaseYear.Text) = "" Then
            Erro = "سال مبنا را وارد كنيد."
            style = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(Erro, style)
            txtBaseYear.Focus()
            Exit Sub
        End If
        If Branch.SelectedValue Is Nothing Then
            MsgBox("شعبه تعیین شود.")
            Branch.Focus()
            Exit Sub
        End If

        Dim TmpBranch = New DataTable()

        TmpBranch = JMPUB.Pub1.ABranch.Copy

        rsB = TmpBranch.Select("Detailcode =" & Branch.SelectedValue)(0)

        ' BaseType 3 is matched in GoodRDBaseV by RDBaseNo, and BaseType 5 in R_vwFactPriceRem by
        ' FactNo.
        Select Case adcRecPayType.Current("BaseType")
            Case 3
                strFROM = "GoodRDBaseV"
                strSELECT = "TypeNo =" & adcRecPayType.Current("BaseTypeNo") & " AND FinancYear = " & txtBaseYear.Text & " AND  InvCode = " & rsB("InvCode") & " AND "
                strSELECT = strSELECT & " RDBaseNo = " & txtBaseNo.Text

            Case 5
                strFROM = "R_vwFactPriceRem"
                strSELECT = "TypeNo =" & adcRecPayType.Current("BaseTypeNo") & " AND FinancYear = " & txtBaseYear.Text & " AND  InvCode = " & rsB("InvCode") & " AND "
                strSELECT = strSELECT & " FactNo = " & txtBaseNo.Text

        End Select

        rs = JMPUB.SQLLib.UseX(strFROM, strSELECT, Nothing, "", 0, 200, False, 3600)
        ' No row means this base number does not exist for this branch's inventory in that year.
        ' The number is cleared and focus returns to it.
        If rs.Rows.Count = 0 Then
            Erro = "اين " & lblBaseTitle.Text & " در این شعبه موجود نیست"
            style = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(Erro, style)
            txtBaseNo.Text = ""
            txtBaseNo.Focus()
            Exit Sub
        End If

        ' BaseDetailNo, set by RPTypeChange, chooses whether DetailCode1 or DetailCode2 of the
        ' base record fills the single DetailCode1 box. Any other value leaves the box unchanged.
        Select Case BaseDetailNo
            Case 1
                DetailCode1.Text = rs.Rows(0).Item("DetailCode1")
                JMPUB.Tools.RetDetailDesc(CInt(DetailCode1.Text), DetailDesc1.Text)
            Case 2
                DetailCode1.Text = rs.Rows(0).Item("DetailCode2")
                JMPUB.Tools.RetDetailDesc(CInt(DetailCode1.Text), DetailDesc1.Text)
        End Select

        If adcRecPayType.Current("BaseType") = 5 Then
            ' The amount is the smaller of the base's remPrice and the form's remPrice. With 500
            ' left on the base and 300 left on the form, RowPrice becomes 300.
            RowPrice.Value = IIf(rs.Rows(0).Item("remPrice") > remPrice, remPrice, rs.Rows(0).Item("remPrice"))
            ' Credit days are the cheque date's number minus the base's LeavedDate plus the
            ' current date number. If the result is null it becomes "0".
            CreditDays.Text = JMPUB.Tools.NullCheck(DateConvert.DtoN(StrCheqDate.Text) - (rs.Rows(0).Item("LeavedDate") + Pub1.curDateN), "0")
        End If
        ' Group printing is enabled only after a base record was found.
        tlbMain.Items("TlbGrpPrn").Enabled = True

    End Sub

    ''' <summary>
    ''' F2 on the base year opens the same help as the base help button.
    ''' </summary>
    Private Sub txtBaseYear_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBaseYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Call cmdBaseHelp_Click()
        End If
    End Sub

    ''' <summary>
    ''' Applies the type typed in txtRPID and mirrors it into RPDsc. If RPDsc then has no text, the
    ''' ID box is cleared. Cancel is written back unchanged, so this never keeps focus in the box.
    ''' </summary>
    Private Sub txtRPID_Validating(eventSender As Object, eventArgs As CancelEventArgs) Handles txtRPID.Validating
        Dim Cancel As Boolean = eventArgs.Cancel


        ' Val turns empty or non-numeric text into 0.
        Call RPTypeChange(Val(txtRPID.Text))
        If Trim(txtRPID.Text) <> "" And Trim(txtRPID.Text) <> "0" Then
            RPDsc.Value = Trim(txtRPID.Text)
        End If
        If RPDsc.Text = "" Then
            txtRPID.Text = ""
        End If
        eventArgs.Cancel = Cancel

    End Sub

#End Region
  
#Region "Functions/Procedures diye"
    ''' <summary>
    ''' Shows the form as an MDI child of frmMain and sets titles and visible controls for the mode.
    ''' It then binds devices, types, branches and detail lists. If year and number are given, it
    ''' loads that voucher. It returns True only when every step completes; any runtime error jumps
    ''' to ErrL and returns False.
    ''' </summary>
    Public Function outcall(ByRef pRecOrPay As Byte, ByRef pDeviceType As Short, Optional ByRef pDevice As Short = -1, _
         Optional ByRef pFinYear As Short = -1, Optional ByRef pRecNo As Integer = 0) As Boolean

        On Error GoTo ErrL
        Dim rs As DataTable
        Dim rs2 As DataTable

        outcall = False

        Me.MdiParent = Application.OpenForms.Item("frmMain")
        Me.Show()

        If pRecOrPay = 1 Then
            Me.Text = "دريافت"
            MaliatPrice.Visible = False
            lblMaliat.Visible = False
            lblRPDsc.Text = "منبع :"
            lblRPPerson.Text = "تحويل دهنده :"
            Frame1.Text = "اقلام-بستانکار"
            LblCheqGrp.Visible = False
            CmbCheqGrp.Visible = False
        Else
            Me.Text = "پرداخت"
            MaliatPrice.Visible = True
            lblMaliat.Visible = True
            Frame1.Text = "اقلام-بدهکار"
            LblCheqGrp.Visible = True
            CmbCheqGrp.Visible = True
        End If


        ' These grid columns are hidden in both modes.
        fgList.ColHidden(10) = True
        fgList.ColHidden(9) = True
        fgList.ColHidden(1) = True
        fgList.ColHidden(2) = True
        fgList.ColHidden(11) = True
        fgList.ColHidden(12) = True
        fgList.ColHidden(16) = True
        fgList.ColHidden(13) = True
        fgList.ColHidden(14) = True

        ' With pDevice -1 all devices of this mode and type are listed, and the first one is
        ' selected. For example, 2, 1 and 5 give "RPCode = 2 and DevType = 1 and DevID = 5".
        rs = JMPUB.SQLLib.UseX("R_Device", "RPCode = " & pRecOrPay & " and DevType = " & pDeviceType & IIf(pDevice <> -1, " and DevID = " & pDevice, ""), Nothing, "", 0, 200, False, 3600)
        DeviceType.DataSource = rs
        If pDevice <> -1 Then
            DeviceType.SelectedValue = pDevice
        Else
            DeviceType.SelectedValue = rs.Rows(0).Item("DevID")
        End If


        ' The cheque group is shown only for payments on device 5. This overrides the visibility
        ' set from pRecOrPay above.
        If pRecOrPay = 2 And DeviceType.SelectedValue = 5 Then
            LblCheqGrp.Visible = True
            CmbCheqGrp.Visible = True
        Else
            LblCheqGrp.Visible = False
            CmbCheqGrp.Visible = False
        End If
        '-------------------------------------------------------
        RecOrPay = pRecOrPay
        ' Runs the device Leave handler without user input, after RecOrPay has been set.
        Call DeviceType_Leave(DeviceType, New EventArgs())

        With adcRPTypeSource
            .DataSource = JMPUB.SQLLib.SelectX("Select RPID,RPDsc,AstCode,grpCode,RPCode From RecPayType Where RPCode =" & RecOrPay & " order by grpCode", Nothing, "", True, 0, 200, False, False, 3600)
        End With

        ' The first type, which has the lowest grpCode because of the ORDER BY, becomes the
        ' default and is applied through RPTypeChange.
        If Not IsNothing(adcRPTypeSource.DataSource) Then
            adcRPTypeSource.MoveFirst()

            RPDsc.Value = adcRPTypeSource.Current("RPID")
            RPTypeChange(RPDsc.Value)
        End If

        ' User rights are read, the year and number filled in, and the voucher loaded by a
        ' simulated Enter on ReceiveNo.
        If pDeviceType <> -1 And pFinYear <> -1 And pRecNo <> -1 Then
            UserAcR = JMPUB.UserAccess.AccessRight(JMPUB.Pub1.MyUserCode, JMPUB.Pub1.objConnect.SystemCode, accessOpCode)
            FinancYear.Text = pFinYear
            ReceiveNo.Text = pRecNo
            Call ReceiveNo_KeyDown(ReceiveNo, New System.Windows.Forms.KeyEventArgs(CType(System.Windows.Forms.Keys.Enter, Short)))
        Else
            FinancYear.Text = JMPUB.Pub1.objYear.Financyear
        End If
        ' Devices whose type is not 1 need a DocOpCode from R_StatusType. If none is found, a
        ' message is shown and the function exits returning False, with the form already open.
        If pDeviceType <> 1 Then
            rs = JMPUB.SQLLib.UseX("R_StatusType", "DevID = " & DeviceType.SelectedValue, Nothing, "", 0, 200, False, 3600)
            If rs.Rows.Count = 0 Then
                JMPUB.Message.Msg("error in load DocOpCode for non cheq device...", MsgBoxStyle.OkOnly)
                Exit Function
            Else
                DocOpCode = rs.Rows(0).Item("DocOpCode")
            End If
        End If
        ' Branch is bound here to a copy of ABranch with nothing selected. It is bound again below
        ' to Inventory rows that have a DetailCode, and that second binding stays.
        rs2 = New DataTable
        rs2 = JMPUB.Pub1.ABranch.Copy
        Branch.DataSource = rs2
        Branch.SelectedIndex = -1
        BranchItem.Text = ""
        ' The display member is the code and the value member is the description.
        CmbRPPerson.DisplayMember = "DetailAccCode"
        CmbRPPerson.ValueMember = "DetailAccDesc"

        ' ---------------------------------------------------------------
        If pRecOrPay = 1 Then
            ' Only receipts list the detail accounts of class type 3; payments get an empty list.
            rs2 = JMPUB.SQLLib.SelectX("select DetailAccCode,DetailAccDesc " & _
                                  "FROM dbo.A_DetailAccIdent  INNER JOIN dbo.A_DetailClass ON dbo.A_DetailClass.ClassCode = dbo.A_DetailAccIdent.DetailClass" & _
                                 "  INNER JOIN dbo.A_DetailGroupType ON dbo.A_DetailGroupType.ClassType = dbo.A_DetailClass.ClassType" & _
                                 " WHERE  A_DetailGroupType.ClassType = 3", Nothing, "", True, 0, 200, False, False, 3600)

            If rs2.Rows.Count > 0 Then
                CmbRPPerson.DataSource = rs2
            End If
        Else
            CmbRPPerson.DataSource = Nothing
        End If
        RPPerson.Text = ""


        ' Lists the detail accounts of the current device's Detail2Type class, using class 1 when
        ' that value is empty.
        DetailDesc2.DataSource = JMPUB.SQLLib.SelectX(" SELECT DetailAccCode,DetailAccDesc " & _
                                    "FROM dbo.A_DetailAccIdent  INNER JOIN dbo.A_DetailClass ON dbo.A_DetailClass.ClassCode = dbo.A_DetailAccIdent.DetailClass" & _
                                    " INNER JOIN dbo.A_DetailGroupType ON dbo.A_DetailGroupType.ClassType = dbo.A_DetailClass.ClassType" & _
                                    " WHERE  A_DetailGroupType.ClassType = " & JMPUB.Tools.NullCheck(rsCurDevice.Rows(0).Item("Detail2Type").ToString, "1") & " Order by  A_DetailClass.ClassType", _
                                    Nothing, "", True, 0, 200, False, False, 3600)
        Branch.DataSource = JMPUB.SQLLib.SelectX("SELECT InvName, DetailCode FROM dbo.Inventory WHERE DetailCode IS NOT NULL", Nothing, "", True, 0, 200, False, False, 3600)
        ' ---------------------------------------------------------------
        Reload = True
        outcall = True
        Exit Function

ErrL:
    End Function

    ''' <summary>
    ''' Starts from the voucher price and tax and subtracts every grid row that has column 9 filled
    ''' and a positive column 5. Price 1000 and tax 90 with rows of 300/27 and 200/18 leave remPrice
    ''' 500 and remTax 45.
    ''' </summary>
    Public Sub calcRem()
        Dim Counter As Integer

        remPrice = Tools.NullCheck(ntxtPrice.Value, 0)
        remTax = Tools.NullCheck(MaliatPrice.Value, 0)
        ' Row 0 is the header, so counting starts at 1.
        For Counter = 1 To fgList.Rows - 1
            If fgList.TextMatrix(Counter, 9) <> "" And (Val(fgList.TextMatrix(Counter, 5)) > 0) Then
                remPrice = remPrice - fgList.ValueMatrix(Counter, 5)
                remTax = remTax - fgList.ValueMatrix(Counter, 6)
            End If
        Next Counter

    End Sub

    ''' <summary>
    ''' Loads R_vwRPTypeDsc for the current RecOrPay and parRPID into adcRecPayType. It then shows
    ''' or hides the detail and base controls. An unknown ID puts RPDsc's value back into txtRPID,
    ''' or blanks it if that value is 0, and returns focus. Errors are shown in a message box.
    ''' </summary>
    Private Sub RPTypeChange(ByRef parRPID As Integer)
        On Error GoTo ErrL
        Dim rs As DataTable
        Dim strSQL2 As String, strFROM2 As String
        Dim oldenabled As Boolean

        strFROM2 = "R_vwRPTypeDsc"

        strSQL2 = "RPCode = " & RecOrPay & " AND RPID = " & parRPID


        rs = JMPUB.SQLLib.UseX(strFROM2, strSQL2, Nothing, "", 0, 200, False, 3600)


        adcRecPayType.DataSource = rs
        adcRecPayType.Position = adcRecPayType.Find("RPID", parRPID)

        If rs.Rows.Count = 0 Then

            ' NullCheck turns an empty RPDsc value into 0 before the comparison.
            RPDsc.Value = Tools.NullCheck(RPDsc.Value, 0)

            If RPDsc.Value <> 0 Then
                txtRPID.Text = RPDsc.Value
            Else
                txtRPID.Text = ""
            End If
            txtRPID.Focus()

            Exit Sub
        End If

        txtAst.Text = rs.Rows(0).Item("AstDesc")
        AstCode = rs.Rows(0).Item("AstCode")
        ' RPID is taken from RPDsc.Value, not from parRPID.
        RPID = RPDsc.Value
        AccCondition = rs.Rows(0).Item("AccCondition")

        ' Frame1 is enabled while its controls change, and its previous state is restored before
        ' the sub returns.
        oldenabled = Frame1.Enabled
        Frame1.Enabled = True
        DetailCode1.ReadOnly = False
        
        ' AccCondition 1 hides the first detail code and its labels.
        If rs.Rows(0).Item("AccCondition") = 1 Then
            DetailCode1.Visible = False
            lblDetail1.Visible = False
            lblDetail1.Visible = False
            DetailDesc1.Visible = False
        Else
            DetailCode1.Visible = True
            DetailCode1.TabStop = True
            lblDetail1.Visible = True
            DetailDesc1.Visible = True
        End If

        ' AndAlso checks for DBNull before the comparison. Any nonzero BaseType shows the base
        ' fields and resets the base year to the current fiscal year.
        If Not IsDBNull(rs.Rows(0).Item("BaseType")) AndAlso rs.Rows(0).Item("BaseType") <> 0 Then
            lblBaseTitle.Text = Trim(rs.Rows(0).Item("TypeDsc"))
            lblBaseTitle.Visible = True
            txtBaseYear.Visible = True
            txtBaseYear.Text = JMPUB.Pub1.objYear.Financyear

            txtBaseNo.Visible = True
            Label12.Visible = True
            ' The read-only setting below, chosen by BaseDetailNo, overrides this one.
            If txtBaseNo.Text.Trim <> "" Then
                DetailCode1.ReadOnly = True
            End If
            BaseDetailNo = rs.Rows(0).Item("BaseDetailNo")

            CreditDays.Visible = True
            LblCreditDays.Visible = True
            LblCreditDay.Visible = True


            ' BaseDetailNo 0 leaves the detail code for the user to type. Otherwise
            ' txtBaseNo_Leave fills it, so it is locked.
            If BaseDetailNo = 0 Then
                DetailCode1.ReadOnly = False
                DetailCode1.TabStop = True
            Else
                DetailCode1.ReadOnly = True
                DetailCode1.TabStop = False
            End If

        Else

            lblBaseTitle.Visible = False
            txtBaseYear.Visible = False

            txtBaseNo.Visible = False
            Label12.Visible = False

            CreditDays.Visible = False
            LblCreditDays.Visible = False
            LblCreditDay.Visible = False

        End If


        Frame1.Enabled = oldenabled

        Exit Sub
ErrL:
        MsgBox(Err.Description)
    End Sub
#End Region

#Region "Event"

    ''' <summary>
    ''' pDetFilter must be a query that " AND ..." can extend and that reads recpayv. This appends
    ''' the mode, the selected device, the current year and an order by ReceiveNo, then loads the
    ''' lowest matching number.
    ''' </summary>
    Public Sub backCall(ByRef pDetFilter As String)
        Dim rs As DataTable
        Dim strDetFilter As String = pDetFilter
        Me.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default


        strDetFilter = pDetFilter & "  AND RPCode = " & RecOrPay & " AND DevID = " & DeviceType.SelectedValue & " AND FinancYear = " & JMPUB.Pub1.objYear.Financyear & " ORDER BY recpayv.ReceiveNo"

        rs = JMPUB.SQLLib.SelectX(strDetFilter, Nothing, "", True, 0, 200, False, False, 3600)

        If rs.Rows.Count > 0 Then
            ReceiveNo.Text = rs.Rows(0).Item("ReceiveNo")
            Call ReceiveNo_KeyDown(ReceiveNo, New System.Windows.Forms.KeyEventArgs(CType(System.Windows.Forms.Keys.Enter, Short)))
        End If
        ' The result table is disposed once the number has been read.
        rs.Dispose()
    End Sub
#End Region

End Class
End Namespace
