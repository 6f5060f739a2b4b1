' Shows a ledger report filter form that collects date, account, cost-center and system ranges. A
' caller first invokes outcall, which copies the supplied values into the controls, loads the
' system list, sets the check boxes, radio buttons and title, and then opens the form modally.
' Load runs once ShowDialog shows the form, after outcall has set DocType. Load checks the user's
' read right, sets ExitForm when that right is missing, and derives a Detailcode range from the
' inventory rows. Activated then closes the form if ExitForm was set, and BtnTotalChap_Click turns
' the current control values into a report-generator filter string.
Imports JMPub

Namespace RP
Partial Friend Class frmAccObservView
	Inherits DevExpress.XtraEditors.XtraForm
	Friend WithEvents ChkSodZian As System.Windows.Forms.CheckBox
	Friend WithEvents Opcode As System.Windows.Forms.ComboBox
	Public WithEvents _ssdoctype_0 As System.Windows.Forms.RadioButton
	Public WithEvents _ssdoctype_1 As System.Windows.Forms.RadioButton
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents ToDetail As System.Windows.Forms.TextBox
	Public WithEvents FromDetail As System.Windows.Forms.TextBox
	Friend WithEvents ToAsstant As C1.Win.C1Input.C1DropDownControl
	Friend WithEvents ToTotal As C1.Win.C1Input.C1DropDownControl
	Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents FromTotal As C1.Win.C1Input.C1DropDownControl
	Public WithEvents LblGTTot As System.Windows.Forms.Label
	Friend WithEvents FromAsstant As C1.Win.C1Input.C1DropDownControl
	Public WithEvents LblGFAst As System.Windows.Forms.Label
	Public WithEvents LblGTDet As System.Windows.Forms.Label
    Public WithEvents FromCost As System.Windows.Forms.TextBox
    Public WithEvents ToCost As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents ArticleDesc As System.Windows.Forms.TextBox
    Friend WithEvents SystemID As System.Windows.Forms.ComboBox
    Public WithEvents LblGTCost As System.Windows.Forms.Label
    Public WithEvents LblGTAst As System.Windows.Forms.Label
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdFieldRet As System.Windows.Forms.Button
    Public WithEvents CmdResetDef As System.Windows.Forms.Button
    Friend WithEvents ChkFirstDoc As System.Windows.Forms.CheckBox
    Public WithEvents LblGFTot As System.Windows.Forms.Label
    Friend WithEvents ChkRemain As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEndDoc As System.Windows.Forms.CheckBox
	''' <summary>
	''' Load fills UserAcR and ExitForm, and Activated reads ExitForm to decide whether to close the
	''' form.
	''' </summary>
	Dim UserAcR As Pub1.typAccess
	Dim ExitForm As Boolean
	''' <summary>
	''' Load sets TmpFcost and TmpTcost to the lowest and highest inventory Detailcode, or to "0"
	''' and "99999999" when the user may read everything.
	''' </summary>
	Dim TmpFcost As String
	Dim TmpTcost As String
	Dim Rand As Short
	Dim _pdtype As Short
	''' <summary>
	''' DocType starts at -1, which selects the first doc-type radio button; any other value selects
	''' the second.
	''' </summary>
	Dim DocType As Short = -1
	''' <summary>
	''' For sodzian, firstdoc and Enddoc, the value 1 checks the matching box and any other value
	''' unchecks it.
	''' </summary>
	Dim sodzian As Short
	Dim firstdoc As Short
	Dim Enddoc As Short
	''' <summary>
	''' The values must be set here before ShowDialog, because Load copies DocType into Pub1 when
	''' the form is first shown. Several parameters are ByRef, but this method only reads them and
	''' assigns nothing back.
	''' </summary>
	Public Sub outcall(ByRef OForm As System.Windows.Forms.Form, ByVal pdtype As Short, ByVal pFinancYear As String, ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pfTotalAccCode As String, ByRef pTTotalAccCode As String, ByRef pfAstAccCode As String, ByRef pTAstAccCode As String, ByRef pfDetAccCode As String, ByRef ptDetAccCode As String, ByVal pFromCost As String, ByVal pToCost As String, ByVal pSystemId As String, ByVal pOpCode As String, ByRef pAccDesc As String, ByRef pDocType As Short, ByVal pArticleDesc As String, ByVal pDetailDesc As String, ByVal pSodzian As Short, ByVal pFirstdoc As Short, ByVal pEnddoc As Short)
		Rand = 4321
        _pdtype = pdtype

        FinancYear.Text = pFinancYear
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        DocType = pDocType
        FromTotal.Value = pfTotalAccCode
        ToTotal.Value = pTTotalAccCode
        FromAsstant.Value = pfAstAccCode
        ToAsstant.Value = pTAstAccCode
        FromDetail.Text = pfDetAccCode
        ToDetail.Text = ptDetAccCode
        FromCost.Text = pFromCost
        ToCost.Text = pToCost

        'خواندن از جدول سیستم
        SystemID.DataSource = SQLLib.SelectX("SELECT  SysCode, SysDesc " & "FROM  Z_Systems " & "WHERE sysType IN (1, 2, 3, 4, 5, 8, 20) UNION " & "SELECT  - 1 AS SysCode, 'همه' AS SysDesc", Nothing, "syscode", True, 0, 200, False, False, 3600)
        ' The code comes as text: it is selected as a value of the list's own type (Mono's list compares values by type).
        SystemID.SelectedValue = Convert.ChangeType(pSystemId, CType(SystemID.DataSource, DataTable).Columns("SysCode").DataType)
        Opcode.SelectedValue = pOpCode
        ArticleDesc.Text = pArticleDesc
        DetailDesc.Text = pDetailDesc
        sodzian = pSodzian
        firstdoc = pFirstdoc
        Enddoc = pEnddoc
        ' Only the exact value 1 checks the box, so 0, -1 or 2 all leave it unchecked.
        If sodzian = 1 Then
            ChkSodZian.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            ChkSodZian.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If firstdoc = 1 Then
            ChkFirstDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            ChkFirstDoc.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If Enddoc = 1 Then
            ChkEndDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            ChkEndDoc.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Only -1 maps to the first radio button, so 0 and 1 both select the second.
        If DocType = -1 Then
            _ssdoctype_0.Checked = True
            _ssdoctype_1.Checked = False
        Else
            _ssdoctype_1.Checked = True
            _ssdoctype_0.Checked = False
        End If

        ' Values 1, 2 and 3 give the general, subsidiary and detail ledger titles. Any other
        ' value, including 0, falls through to the activity-center title.
        If pdtype = 1 Then
            Text = "دفتر کل"
        ElseIf pdtype = 2 Then
            Text = "دفتر معین"
        ElseIf pdtype = 3 Then
            Text = "دفترتفصیل"
        Else
            Text = "دفتر مرکز فعالیت"
        End If

        ' Runs the end-date Enter-key handling once on the passed values, as if the user had
        ' pressed Enter, before the dialog appears.
        EDocDate_KeyDown(EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))

		' The call blocks until the form closes, and OForm becomes its owner.
		ShowDialog(OForm)
	End Sub
	Private Sub BtnTotalChap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim xFrm As New frmReportGenerator

        Dim ReportFilter As String = ""
        ReportFilter = " @@FirstDate = " & DtoN(SDocDate.Text)

        ' @@DocType comes from the shared Pub1 value that Load set from DocType, not from the
        ' radio buttons.
        ReportFilter = ReportFilter & " and @@FDate = " & DtoN(SDocDate.Text) & " and @@TDate = " & DtoN(EDocDate.Text) & " and @@DocType = " & Pub1.SendReportGenerator_DocType

        ReportFilter = ReportFilter & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        ReportFilter = ReportFilter & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text
        ReportFilter = ReportFilter & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        ReportFilter = ReportFilter & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        ReportFilter = ReportFilter & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        ' The numeric range is fixed at 0 to 999999 whatever the form shows.
        ReportFilter = ReportFilter & " and @@Num1 = 0 and @@num2 =  999999"

        xFrm.outcall(520004, True, "گزارش تراز کل", Me, ReportFilter, True, "", False)
        xFrm.RunRep()

    End Sub
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Close()
	End Sub
    ''' <summary>
    ''' Finds the main form by name among the open forms and shows an "Enter" hint in its status
    ''' bar.
    ''' </summary>
    Private Sub TotalGrid_Enter1(sender As Object, e As System.EventArgs)
        Dim frmMe As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        frmMe.SetsbMain("Enter : دفاتر")
    End Sub

	Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.TextChanged

	End Sub
	Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
		FinancYear.SelectAll()
	End Sub
	''' <summary>
	''' Load can only set ExitForm, so the message and the close happen here once the form is
	''' active.
	''' </summary>
	Private Sub frmAccObservView_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If ExitForm = True Then
			eMsg(17, MsgBoxStyle.OkOnly)
			Close()
		End If
		' Moves focus to the year box on every activation, not only the first one.
		FinancYear.Focus()
	End Sub
	Private Sub frmAccObservView_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' For Initializing--------------------------
        Pub1.SendReportGenerator_DocType = DocType
        Pub1.state = 1
        ExitForm = False

        ' A false IsRead stops Load early and leaves ExitForm set for Activated to act on.
        UserAcR = UserAccess.AccessRight(CType(Pub1.MyUserCode, Short), 20, 4)

        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If

        Dim tmpFilter As String = ""
        Dim Sql As String
        Dim dt As DataTable
        ' Non-developers get only the inventories allowed for their user type and system with
        ' AllowFlag = 1, while developers get the whole Inventory table.
        If objConnect.DeveloperFlag = False Then
            tmpFilter = tmpFilter & " AND UserTypeCode = " & objConnect.UserTypeCode & " AND  SysCode  = " & objConnect.SystemCode & " AND AllowFlag = 1"
            Sql = " select distinct InvCode,InvName,[Address],InvType,DetailCode,invClass from I_LimitInvUserType L where L.UserTypeCode = " & objConnect.UserTypeCode & " AND  L.SysCode  = " & objConnect.SystemCode & " AND L.AllowFlag = 1  "

            dt = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
        Else
            Sql = "select  InvCode,InvName,[Address],InvType,DetailCode,invClass from Inventory"
            dt = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
        End If

        Dim dv As DataView = New DataView
        dv = dt.DefaultView
        ' With no rows, Load returns before TmpFcost and TmpTcost are set and before the cost
        ' boxes are enabled or disabled, so both keep their designer state.
        If dv.Count = 0 Then
            Exit Sub
        End If

        ' Sorting ascending and taking row 0 gives the minimum, and sorting descending gives the
        ' maximum. For example, codes 300, 100 and 200 give "100" and "300". The order follows the
        ' column's data type, so text would sort character by character.
        dv.Sort = "Detailcode ASC"
        TmpFcost = dv.Item(0).Item("Detailcode")
        dv.Sort = "Detailcode DESC"
        TmpTcost = dv.Item(0).Item("Detailcode")

        dv.Dispose()


        ' Read-all users get the full 0 to 99999999 range and can edit the cost boxes, while other
        ' users have the boxes disabled.
        If UserAcR.IsReadAll = True Then
            TmpFcost = "0"
            TmpTcost = "99999999"
            FromCost.Enabled = True
            ToCost.Enabled = True
        Else
            FromCost.Enabled = False
            ToCost.Enabled = False
        End If
	End Sub
	''' <summary>
	''' Puts the main form's status bar back to the company text when this form closes.
	''' </summary>
	Private Sub frmAccObservView_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim frmMe As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        frmMe.SetsbMain(Pub1.Buyer_Company)
	End Sub
	''' <summary>
	''' Selecting all text lets the next typing replace the whole date.
	''' </summary>
	Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter
		SDocDate.SelectAll()
	End Sub
	Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
		EDocDate.SelectAll()
	End Sub
	
End Class
End Namespace
