' Lets the user create or edit one row of P_NcPayDefId (type 0 or 1, as the comments below name
' them), along with its per-group account rows in P_NCPayDefIdAst. The shared state value selects
' the mode: 2 means a new record and 3 means an existing one. Load fills the controls from the
' database for that mode. Leave and AfterEdit handlers check typed account and detail codes
' against lookup tables and show their descriptions. OK validates the input, then writes the main
' row and the grid rows inside a single transaction. Both BaseCode_Valid and FormClosed read the
' binding source of frmNCPDid, so that form must stay open while this one is used.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.Message
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmNCinfo
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Holds the most recent account or detail lookup result; AstValid, DetailValid and Load all
    ''' overwrite it.
    ''' </summary>
    Dim rsTmp As DataTable
    ''' <summary>
    ''' The P_NcPayDefId row read in state 3. Load reads row 0 directly, so it expects the filter to
    ''' match a row.
    ''' </summary>
    Dim rsNCI As DataTable
    ''' <summary>
    ''' Filter on pdType_ and pdCode_, built in Load and reused for both the main row query and the
    ''' grid view query.
    ''' </summary>
    Dim Cond_ As String
    ''' <summary>
    ''' Set by the caller before the form is shown; Load and Activated use it to choose the title,
    ''' the layout and which tax and insurance boxes are visible.
    ''' </summary>
    Public pdType_ As Short
    ''' <summary>
    ''' Code of the existing record that Load reads in state 3.
    ''' </summary>
    Public pdCode_ As Short

    ''' <summary>
    ''' Access rights read in Load for item 860; cmdOK_Click refuses to save unless IsMod is set.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess


    ''' <summary>
    ''' Looks up the typed account code; Val(Trim(...)) turns any non-numeric text into 0. When a
    ''' row is found it shows the description and derives chkIsDetailInDoc. Blank text skips the
    ''' query and returns the default False without touching the description.
    ''' </summary>
    Function AstValid() As Boolean
        Dim CallType As Pub1.CallTypeEnum
        If Trim(AstAcc.Text) <> "" Then
            rsTmp = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(Trim(AstAcc.Text)), Nothing, "", 0, 200, False, 3600)

            If rsTmp.Rows.Count = 0 Then
                AstAccDesc.Text = ""
                AstValid = False
            Else
                AstValid = True
                AstAccDesc.Text = rsTmp.Rows(0).Item("astaccdesc")

                ' AccCondition 0 becomes CheckState 1 (checked); any other value becomes 0.
                chkIsDetailInDoc.CheckState = IIf(rsTmp.Rows(0).Item("AccCondition") = 0, 1, 0)

                ' This only ever shows the detail-type radios; it never hides them again.
                If chkIsDetailInDoc.CheckState = 1 Then
                    DetailType(0).Visible = True
                    DetailType(1).Visible = True
                    Label6.Visible = True
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Same lookup pattern as AstValid, for detail codes. Load also calls it to fill DetailDesc for
    ''' a stored detail code.
    ''' </summary>
    Function DetailValid() As Boolean
        Dim CallType As Pub1.CallTypeEnum
        If Trim(Detail.Text) <> "" Then
            rsTmp = SQLLib.UseX("A_DetailAccIdent", "DetailAccCode = " & Val(Trim(Detail.Text)), Nothing, "", 0, 200, False, 3600)

            If rsTmp.Rows.Count = 0 Then
                DetailDesc.Text = ""
                DetailValid = False
            Else
                DetailValid = True
                DetailDesc.Text = rsTmp.Rows(0).Item("detailaccdesc")
            End If

        End If
    End Function

    ''' <summary>
    ''' Runs on Enter or double-click in BaseCode. It finds the typed code in the open list form's
    ''' binding source and sets state to 2 when the code is not found, or to 3 while copying the
    ''' row's fields.
    ''' </summary>
    Sub BaseCode_Valid()

        ' Load puts this literal into BaseCode (and disables the box) for new records, so there is
        ' nothing to validate.
        If BaseCode.Text = "جديد" Then Exit Sub
        If IsNormal(BaseCode.Text) = False Then
            Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The description box and OK are enabled only once a code is present.
        If Len(Trim(BaseCode.Text)) = 0 Then
            Msg("كدرا وارد كنيد", MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            BaseDesc.Enabled = True
            cmdOk.Enabled = True
        End If

        Dim ind As Integer
        Dim ncpdid As frmNCPDid

        cond = " PDCode = " & BaseCode.Text

        ' OpenForms.Item returns Nothing when frmNCPDid is not open, so that form must be open
        ' before this runs.
        ncpdid = Application.OpenForms.Item("frmNCPDid")

        If ncpdid.Data_ncSource.Count <> 0 Then _
        ncpdid.Data_ncSource.MoveFirst()

        ' Find returns the row index or -1. The index is made current so that Current below reads
        ' the matching row.
        ind = ncpdid.Data_ncSource.Find("PDCode", BaseCode.Text)

        ncpdid.Data_ncSource.Position = ind
        ' An unknown code switches to new-record mode. A known code copies description, type and
        ' account and switches to edit mode.
        If ind = -1 Then
            state = 2
        Else
            BaseDesc.Text = ncpdid.Data_ncSource.Current("PDDesc")
            If ncpdid.Data_ncSource.Current("PDType") = 0 Then
                pdtype(0).Checked = True
            Else
                pdtype(1).Checked = True
            End If
            AstAcc.Text = ncpdid.Data_ncSource.Current("AstAcc")
            state = 3
        End If


        BaseDesc.Focus()

    End Sub

    ''' <summary>
    ''' F2 opens the account search, which fills AstAcc and AstAccDesc.
    ''' </summary>
    Private Sub AstAcc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAcc.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(Pub1.enmSearchCode.ASTACCSRCH, AstAcc, AstAccDesc, Pub1.CallTypeEnum.NormalCall, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    ''' <summary>
    ''' Clears the box when the lookup fails, so only a known account code or a blank stays.
    ''' </summary>
    Private Sub AstAcc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAcc.Leave
        If AstValid() = False Then AstAcc.Text = ""
    End Sub
    ''' <summary>
    ''' Checks a code typed into grid column 3. A match writes its description to column 4, and
    ''' column 5 is set to True when AccCondition is 0. Example: a code found with AccCondition 0
    ''' gives column 4 = its description and column 5 = True.
    ''' </summary>
    Private Sub AstAccGroupShow_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles AstAccGroupShow.AfterEdit
        If eventArgs.Col = 3 Then
            Dim AstAccCode As String
            AstAccCode = AstAccGroupShow.TextMatrix(eventArgs.Row, eventArgs.Col)
            ' This local shadows the field of the same name, so the form-level lookup result is
            ' left unchanged.
            Dim rsTmp As DataTable

            If Len(Trim(AstAccCode)) = 0 Then
                Msg("كد وارد نشده", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If IsNormal(AstAccCode) = False Then
                Msg("كد بايستي عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Val(AstAccCode) <> 0 Then
                rsTmp = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & AstAccCode, Nothing, "", 0, 200, False, 3600)
                If rsTmp.Rows.Count = 0 Then
                    Msg("حساب معين به اين شماره موجود نيست! لطفا دوباره سعي كنيد", MsgBoxStyle.OkOnly)
                    ' Clears the unknown code so the save loop does not insert it.
                    AstAccGroupShow.TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                    Exit Sub
                Else
                    AstAccGroupShow.TextMatrix(eventArgs.Row, eventArgs.Col + 1) = rsTmp.Rows(0).Item("astaccdesc")
                End If
                If rsTmp.Rows(0).Item("AccCondition") = 0 Then AstAccGroupShow.TextMatrix(eventArgs.Row, eventArgs.Col + 2) = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only column 3 (the account code) can be edited; edits to every other column are cancelled.
    ''' </summary>
    Private Sub AstAccGroupShow_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles AstAccGroupShow.BeforeEdit
        If e.Col <> 3 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F2 opens the detail search, which fills Detail and DetailDesc.
    ''' </summary>
    Private Sub Detail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Detail.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(Pub1.enmSearchCode.DetailSrch, Detail, DetailDesc, Pub1.CallTypeEnum.NormalCall, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    ''' <summary>
    ''' Clears the detail box when its code is not found.
    ''' </summary>
    Private Sub Detail_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Detail.Leave
        If DetailValid() = False Then Detail.Text = ""
    End Sub
    ''' <summary>
    ''' Acts only for the radio that became checked, ignoring the uncheck event of the other. Index
    ''' 0 hides the detail code and description; index 1 shows them.
    ''' </summary>
    Private Sub DetailType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailType.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = DetailType.GetIndex(eventSender)

            If Index = 0 Then
                Detail.Visible = False
                DetailDesc.Visible = False
            Else
                Detail.Visible = True
                DetailDesc.Visible = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs after Load and again each time the form is activated. For type 1 it unchecks and hides
    ''' the three tax and insurance boxes, overriding any values Load read, so a type-1 save always
    ''' writes 0 for TaxIn, InsIn and TaxNC.
    ''' </summary>
    Private Sub frmNCinfo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If pdType_ = 0 Then
            pdtype(0).Checked = True
            TaxIn.Visible = True
            TaxNc.Visible = True
            InsIn.Visible = True
        Else
            pdtype(1).Checked = True
            TaxIn.CheckState = System.Windows.Forms.CheckState.Unchecked
            InsIn.CheckState = System.Windows.Forms.CheckState.Unchecked
            TaxNc.CheckState = System.Windows.Forms.CheckState.Unchecked
            TaxIn.Visible = False
            InsIn.Visible = False
            TaxNc.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Form-level key presses are passed to MoveHandle.
    ''' </summary>
    Private Sub frmNCinfo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        MoveHandle(KeyCode)

    End Sub

    ''' <summary>
    ''' Reads the access rights, adjusts the layout for type 0, sets the title, then fills the
    ''' controls for the current state.
    ''' </summary>
    Private Sub frmNCinfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CntFrm(CType(Me, System.Windows.Forms.Form))
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 860)

        If state = 3 Then
        Else
        End If

        ' Type 0 hides Frame4 and closes the gap it leaves; the sizes go through twips using the
        ' VB6 helpers. Example: with Frame4 1200 twips high, a Frame8 top of 3000 twips becomes
        ' 1800, and the form shrinks by 1160 twips (1200 minus 40).
        If pdType_ = 0 Then
            Frame4.Visible = False
            Label5.Text = "حساب معين "
            Label7.Text = "تفصيل : "

            Frame8.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame8.Top) - VB6.PixelsToTwipsY(Frame4.Height))
            Frame5.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame5.Top) - VB6.PixelsToTwipsY(Frame4.Height))
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(Frame4.Height) + 40)
            Frame5.Text = ""
        End If
        'pdType=1 -- Kasor
        Me.Text = IIf(pdType_ = 0, "معرفي مزايا", "معرفي كسور")
        Select Case state
            ' New record: every input is reset to its default, and the group list is loaded into
            ' the grid from P_AstAccGroupShow.
            Case 2 'state=newrec
                ' The real code is not known until the insert; cmdOK_Click reads it from
                ' @@Identity.
                BaseCode.Text = "جديد"
                BaseCode.Enabled = False 'code
                BaseDesc.Text = "" 'desc
                AstAcc.Text = "" ' AstAcc
                Desc1Label.Text = ""
                Desc2Label.Text = ""

                pdtype(0).Checked = True

                InsIn.CheckState = 0   ' insIn
                TaxIn.CheckState = 0 'taxin
                TaxNc.CheckState = 0 'taxNc
                chkRemainInFish.CheckState = 0 'remaininFish

                PayType(0).Checked = True 'paytype
                RemainType(0).Checked = True 'remaintype

                ActiveFlag.CheckState = System.Windows.Forms.CheckState.Checked ' Active
                ReportFGOLE("P_AstAccGroupShow", AstAccGroupShow, "", False, True, False, -1, 1, Nothing, "")
            Case 3
                'pdType=1 -- Kasor , pdType=0 --Mazaya 
                Cond_ = " PdType = " & pdType_ & " And PDCode = " & pdCode_
                ' Edit mode: reads the record matching the type and code passed in by the caller.
                rsNCI = SQLLib.UseX("P_NcPayDefId", Cond_, Nothing, "", 0, 200, False, 3600)

                BaseCode.Text = pdCode_ ' code
                BaseDesc.Text = rsNCI.Rows(0).Item("PDDesc") ' desc
                If pdType_ = 0 Then
                    pdtype(0).Checked = True
                Else
                    pdtype(1).Checked = True
                End If

                ' Fills the grid from P_vwNcCostAst with the same filter, so the saved
                ' group-to-account rows are shown.
                ReportFGOLE("P_vwNcCostAst Where " & Cond_, AstAccGroupShow, "", False, True, False, -1, 1, Nothing, "")

                If rsNCI.Rows(0).Item("Taxin") <> 0 Then
                    TaxIn.CheckState = System.Windows.Forms.CheckState.Checked ' taxin
                Else
                    TaxIn.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If

                If rsNCI.Rows(0).Item("TaxNc") <> 0 Then
                    TaxNc.CheckState = System.Windows.Forms.CheckState.Checked 'taxNc
                Else
                    TaxNc.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If

                If rsNCI.Rows(0).Item("Insin") <> 0 Then
                    InsIn.CheckState = System.Windows.Forms.CheckState.Checked ' insIn
                Else
                    InsIn.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                ' A RemainInFish value of 1 checks the box; any other value leaves it unchecked.
                chkRemainInFish.CheckState = IIf(rsNCI.Rows(0).Item("RemainInFish") = 1, 1, 0)

                ' The stored PayType is used directly as the radio index, so it must be 0, 1 or 2.
                PayType(rsNCI.Rows(0).Item("PayType")).Checked = True ' PayType

                ' The remaining-type controls are enabled only for type 1 with PayType 0. This is
                ' the same rule PayType_CheckedChanged applies, so it must run after the PayType
                ' radio is set.
                If pdType_ = 0 Or PayType(1).Checked Or PayType(2).Checked Then
                    RemainType(0).Enabled = False
                    RemainType(1).Enabled = False
                    Label11.Enabled = False
                Else
                    RemainType(0).Enabled = True
                    RemainType(1).Enabled = True
                    Label11.Enabled = True
                End If
                ' The stored RemainType is used as the radio index, so it must be 0 or 1.
                RemainType(rsNCI.Rows(0).Item("RemainType")).Checked = True ' remaintype

                ' A null account is shown as a blank box.
                AstAcc.Text = IIf(IsDBNull(rsNCI.Rows(0).Item("AstAcc")), "", rsNCI.Rows(0).Item("AstAcc"))

                ' Only type 1 with a stored account reloads the account description. When
                ' AccCondition requires detail, the stored DetailType picks the radio, and a value
                ' of 1 also restores the detail code and its description.
                If pdType_ = 1 And Not IsDBNull(rsNCI.Rows(0).Item("AstAcc")) Then
                    rsTmp = SQLLib.UseX("A_AstAccIdent", " AstAccCode = " & AstAcc.Text, Nothing, "", 0, 200, False, 3600)
                    If rsTmp.Rows.Count > 0 Then
                        AstAccDesc.Text = rsTmp.Rows(0).Item("AstAccDesc")
                        chkIsDetailInDoc.CheckState = IIf(rsTmp.Rows(0).Item("AccCondition") = 0, 1, 0)
                        If chkIsDetailInDoc.CheckState = 1 Then
                            DetailType(0).Visible = True
                            DetailType(1).Visible = True
                            Label6.Visible = True
                            DetailType(rsNCI.Rows(0).Item("DetailType")).Checked = True
                            If rsNCI.Rows(0).Item("DetailType") = 1 Then
                                Detail.Text = rsNCI.Rows(0).Item("Detail")
                                DetailValid()
                            End If
                        End If
                    End If
                End If

                ' Desc1Lable and Desc2Lable are the table's own column names; null values are
                ' shown as blank.
                Desc1Label.Text = IIf(IsDBNull(rsNCI.Rows(0).Item("Desc1Lable")), "", rsNCI.Rows(0).Item("Desc1Lable"))
                Desc2Label.Text = IIf(IsDBNull(rsNCI.Rows(0).Item("Desc2Lable")), "", rsNCI.Rows(0).Item("Desc2Lable"))

                ' An ActiveFlag of 1 checks the box; any other value unchecks it.
                If rsNCI.Rows(0).Item("ActiveFlag") = 1 Then
                    ActiveFlag.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    ActiveFlag.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                ' NOCost 0 selects option 0 and 1 selects option 1; any other value leaves both
                ' radios unchecked.
                NOCost(0).Checked = IIf(Tools.NullCheck(rsNCI.Rows(0).Item("NOCost"), 0) = 0, True, False)
                NOCost(1).Checked = IIf(Tools.NullCheck(rsNCI.Rows(0).Item("NOCost"), 0) = 1, True, False)
        End Select
    End Sub
    Private Sub BaseCode_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles BaseCode.DoubleClick
        BaseCode_Valid()
    End Sub


    ''' <summary>
    ''' Enter validates the code; every other key goes to MoveHandleKey.
    ''' </summary>
    Private Sub BaseCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            BaseCode_Valid()
        Else
            Call DevTools.MoveHandleKey(KeyCode)
        End If

    End Sub


    ''' <summary>
    ''' Selecting all the text on entry makes typing replace the old value.
    ''' </summary>
    Private Sub BaseDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseDesc.Enter
        BaseDesc.SelectAll()
    End Sub
    Private Sub Desc1Label_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Desc1Label.Enter
        Desc1Label.SelectAll()
    End Sub
    Private Sub Desc2Label_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Desc2Label.Enter
        Desc2Label.SelectAll()
    End Sub

    ''' <summary>
    ''' Saves the record: checks rights, validates the input and asks for confirmation, then writes
    ''' the main row and the grid rows in one transaction. On success it commits and closes the
    ''' form; on any raised error it rolls back and stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim myTransaction As System.Data.SqlClient.SqlTransaction
        Dim cmd As System.Data.SqlClient.SqlCommand

        If UserAcR.IsMod = False Then
            eMsg(JMPUB.Message.enmMssg.AccessDenide, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' From here on, runtime errors and the SQL errors raised below jump to err1.
        On Error GoTo err1

        Dim sqlQN As String
        Dim sqlQN2 As String
        Dim sqlQRY As String
        Dim IDNo As DataTable
        Dim isAst As Boolean
        Dim cnt As Integer
        Dim Mssg As String

        If Len(Trim(BaseCode.Text)) = 0 Then
            Dim msgtext As String
            msgtext = "كد وارد نشده"
            Msg(msgtext, MsgBoxStyle.OkOnly)
            BaseCode.Focus()
            Exit Sub
        End If

        If Len(BaseDesc.Text) = 0 Then
            Dim msgtext As String
            msgtext = "شرح وارد نشده"
            Msg(msgtext, MsgBoxStyle.OkOnly)
            BaseDesc.Focus()
            Exit Sub
        End If

        ' With radio 0 unchecked (type 1), an account code is required and must pass IsNormal.
        If pdtype(0).Checked = False Then
            If Len(Trim(AstAcc.Text)) = 0 Then
                Dim msgtext As String
                msgtext = "كد وارد نشده"
                Msg(msgtext, MsgBoxStyle.OkOnly)
                AstAcc.Focus()
                Exit Sub
            End If
            If IsNormal(AstAcc.Text) = False Then
                Dim msgtext As String
                msgtext = "كد معين بايستي عدد صحيح بزرگتر از صفر باشد"
                Msg(msgtext, MsgBoxStyle.OkOnly)
                AstAcc.Focus()
                Exit Sub
            End If

            ' A detail code is required only when the account requires detail and detail option 1
            ' is chosen. Otherwise the text is set to "0", matching the 0 that is written to the
            ' Detail column.
            If chkIsDetailInDoc.CheckState = 1 And DetailType(1).Checked Then
                If Len(Trim(Detail.Text)) = 0 Then
                    Dim msgtext As String
                    msgtext = "كد تفصيل وارد نشده"
                    Msg(msgtext, MsgBoxStyle.OkOnly)
                    Detail.Focus()
                    Exit Sub
                End If
                If IsNormal(Detail.Text) = False Then
                    Dim msgtext As String
                    msgtext = "كد تفصيل بايستي عدد صحيح بزرگتر از صفر باشد"
                    Msg(msgtext, MsgBoxStyle.OkOnly)
                    Detail.Focus()
                    Exit Sub
                End If
            Else
                Detail.Text = "0"
            End If

        End If

        ' Any state other than checked asks for confirmation, and any answer but Yes cancels
        ' before the transaction starts.
        If ActiveFlag.CheckState <> 1 Then
            If Msg("آيا نسبت به غير فعال بودن مطمئن هستيد ", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If

        ' Every statement below passes this transaction, so the main row and the group rows commit
        ' or roll back together.
        myTransaction = MyCn.BeginTransaction

        If state = 2 Then ' AddRec

            sqlQN = " insert into  P_NcPayDefId ( PDType, PDDesc, TaxIn, InsIn,AstAcc ,  TaxNC,  PayType, RemainType, RemainInFish ,Desc1Lable,Desc2Lable,ActiveFlag , NoCost, DetailType , Detail )  values  "

            ' Values follow the column list order. Checked boxes become 1. AstAcc is written as
            ' Null for type 0. The PayType radios map to 0, 1 or 2. Quotes in the text fields are
            ' doubled, so "it's bonus" becomes 'it''s bonus'. PDCode is not listed; it is read
            ' back afterwards.
            sqlQN2 = " ( " & IIf(pdtype(0).Checked, 0, 1) & " , '" & Replace(BaseDesc.Text, "'", "''") & "' ," _
            & IIf(TaxIn.CheckState, 1, 0) & " , " & IIf(InsIn.CheckState, 1, 0) & " , " & IIf(pdtype(0).Checked = True, "Null", AstAcc.Text) & " , " & IIf(TaxNc.CheckState, 1, 0) & " , " _
            & IIf(PayType(0).Checked, 0, IIf(PayType(1).Checked, 1, 2)) & " , " & IIf(RemainType(0).Checked, 0, 1) & " , " _
            & IIf(chkRemainInFish.CheckState = 1, 1, 0) & " , '" & Replace(Desc1Label.Text, "'", "''") & "' , '" & Replace(Desc2Label.Text, "'", "''") & "' , " & IIf(ActiveFlag.CheckState, 1, 0) & " , " _
            & IIf(NOCost(0).Checked = True, "0", "1") & " , " & IIf(chkIsDetailInDoc.CheckState = 1 And DetailType(1).Checked, 1, 0) & " , " & IIf(chkIsDetailInDoc.CheckState = 1 And DetailType(1).Checked, Detail.Text, 0) & " ) "

            Debug.Print(sqlQN)
            Debug.Print(sqlQN2)

            sqlQRY = sqlQN & sqlQN2

        Else
            ' Uses the same value mapping as the insert, keyed on the selected type radio and the
            ' code in BaseCode.
            sqlQRY = " Update P_NcPayDefId Set  PDDesc='" & Replace(BaseDesc.Text, "'", "''") & "' , TaxIn = " & IIf(TaxIn.CheckState, 1, 0) & " , InsIn = " _
            & IIf(InsIn.CheckState, 1, 0) & " ,AstAcc= " & IIf(pdtype(0).Checked, "Null", AstAcc.Text) & " , TaxNC= " & IIf(TaxNc.CheckState, 1, 0) _
            & " ,PayType= " & IIf(PayType(0).Checked, 0, (IIf(PayType(1).Checked, 1, 2))) & " ,RemainType= " & IIf(RemainType(0).Checked, 0, 1) _
            & " ,RemainInFish= " & IIf(chkRemainInFish.CheckState = 1, 1, 0) & " ,Desc1Lable = '" & Replace(Desc1Label.Text, "'", "''") & "' ,Desc2Lable= '" & Replace(Desc2Label.Text, "'", "''") _
            & "' ,ActiveFlag= " & IIf(ActiveFlag.CheckState, 1, 0) & " , NoCost = " & IIf(NOCost(0).Checked = True, "0", "1") & " , DetailType =  " _
            & IIf(chkIsDetailInDoc.CheckState = 1 And DetailType(1).Checked, 1, 0) & " , Detail = " & IIf(chkIsDetailInDoc.CheckState = 1 And DetailType(1).Checked, Detail.Text, 0) _
            & " Where PDType = " & IIf(pdtype(0).Checked, 0, 1) & " And PDCode = " & BaseCode.Text

        End If

        Debug.Print(sqlQRY)

        ' A negative result shows the query errors, then raises so that err1 rolls back.
        If SQLLib.ExecuteX(sqlQRY, False, 200, False, True, 16, myTransaction) < 0 Then
            DevTools.QueryErrors(False)
            Err.Raise(SQLLib.SqlError, , " Sql Error ")
        End If

        If SQLLib.SqlError < 0 Then Err.Raise(SQLLib.SqlError, , " Sql Error ")

        If state = 2 Then
            ' @@Identity gives the last identity value on the connection, here the new PDCode; the
            ' grid inserts below use it through BaseCode. With no row returned, the code falls
            ' back to 1.
            sqlQN = " Select @@Identity As TDNo "
            IDNo = SQLLib.SelectX(sqlQN, myTransaction, "", True, 0, 200, False, False, 3600)
            If SQLLib.SqlError < 0 Then
                Err.Raise(SQLLib.SqlError, , " Sql Error ")
            End If
            If IDNo.Rows.Count = 0 Then
                BaseCode.Text = 1
            Else
                BaseCode.Text = IDNo.Rows(0).Item("TDNO")
            End If
        End If

        ' isAst becomes True when at least one grid row has an account code.
        isAst = False

        For cnt = 1 To AstAccGroupShow.Rows - 1
            If AstAccGroupShow.TextMatrix(cnt, 3) <> "" Then
                isAst = True
            End If
        Next

        If SQLLib.SqlError = 0 Then

            ' For type 0, or when any code was entered, every row needs a valid code. Any failure
            ' rolls back the whole save, including the main row. For type 1 with every cell blank
            ' the group rows are skipped, and the delete below is skipped too.
            If pdtype(0).Checked = True Or isAst = True Then

                For cnt = 1 To AstAccGroupShow.Rows - 1
                    If AstAccGroupShow.TextMatrix(cnt, 3) = "" Then
                        myTransaction.Rollback()
                        Mssg = "حساب معين براي گروه " & AstAccGroupShow.TextMatrix(cnt, 2) & " وارد نشده است"
                        Msg(Mssg, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    If IsNormal(AstAccGroupShow.TextMatrix(cnt, 3)) = False Then
                        myTransaction.Rollback()
                        Msg("كد بايستي عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Next

                ' Edit mode removes the existing group rows first, so the inserts replace the
                ' whole set instead of adding duplicates.
                If state = 3 Then
                    sqlQRY = " delete from P_NCPayDefIdAst  Where PDType = " & IIf(pdtype(0).Checked, 0, 1) & " And PDCode = " & BaseCode.Text
                    SQLLib.ExecuteX(sqlQRY, False, 200, False, True, 0, myTransaction)
                    If SQLLib.SqlError < 0 Then
                        Err.Raise(SQLLib.SqlError, , " Sql Error ")
                    End If
                End If

                For cnt = 1 To AstAccGroupShow.Rows - 1

                    ' One row per grid row: column 1 holds the group code and column 3 the account
                    ' code.
                    sqlQRY = " Insert Into P_NCPayDefIdAst ( PdType,PDCode,AstGroupCode ,AstAccCode ) Values ( " & IIf(pdtype(0).Checked, 0, 1) & " , " & BaseCode.Text & " , " & AstAccGroupShow.TextMatrix(cnt, 1) & " , " & AstAccGroupShow.TextMatrix(cnt, 3) & " ) "

                    SQLLib.ExecuteX(sqlQRY, False, 200, False, True, 0, myTransaction)
                    If SQLLib.SqlError < 0 Then
                        Err.Raise(SQLLib.SqlError, , " Sql Error ")
                    End If

                Next

            End If

        End If

        ' Closing after commit triggers FormClosed.
        myTransaction.Commit()
        Me.Close()

Exit Sub
' Rolls back everything written in this save and shows the error number and description; the form
' stays open.
err1:
    Dim MsgS As String
    MsgS = Err.Number & " " & Err.Description
        myTransaction.Rollback()
    MsgBox(MsgS)
End Sub

    ''' <summary>
    ''' Closes without saving; FormClosed still runs.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resumes binding on the list form's source, which also requires frmNCPDid to be open.
    ''' </summary>
    Private Sub frmNCinfo_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim ncpdid As frmNCPDid

        ncpdid = Application.OpenForms.Item("frmNCPDid")
        ncpdid.Data_ncSource.ResumeBinding()
    End Sub

    ''' <summary>
    ''' Applies the same remaining-type enable rule as Load whenever the checked PayType radio
    ''' changes.
    ''' </summary>
    Private Sub PayType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PayType.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = PayType.GetIndex(eventSender)
            If pdType_ = 0 Or PayType(1).Checked Or PayType(2).Checked Then
                RemainType(0).Enabled = False
                RemainType(1).Enabled = False
                Label11.Enabled = False
            Else
                RemainType(0).Enabled = True
                RemainType(1).Enabled = True
                Label11.Enabled = True
            End If

        End If
    End Sub


    ''' <summary>
    ''' TaxIn and TaxNc exclude each other: checking one unchecks the other, and unchecking changes
    ''' nothing.
    ''' </summary>
    Private Sub TaxIn_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TaxIn.CheckStateChanged
        If TaxIn.CheckState Then
            TaxNc.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub TaxNc_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TaxNc.CheckStateChanged
        If TaxNc.CheckState Then
            TaxIn.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' F2 in column 3 runs the account search in grid mode. A nonzero fvpCode writes the code and
    ''' description into columns 3 and 4; a zero result clears both.
    ''' </summary>
    Private Sub AstAccGroupShow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AstAccGroupShow.KeyDown
        If e.KeyCode = Keys.F2 Then
            If AstAccGroupShow.Col = 3 Then
                DscSrch(Pub1.enmSearchCode.ASTACCSRCH, AstAccGroupShow, AstAccGroupShow, Pub1.CallTypeEnum.GridCall, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
                If fvpCode <> 0 Then
                    AstAccGroupShow(AstAccGroupShow.Row, 3) = fvpCode
                    AstAccGroupShow(AstAccGroupShow.Row, 4) = fvpDesc
                Else
                    AstAccGroupShow(AstAccGroupShow.Row, 3) = ""
                    AstAccGroupShow(AstAccGroupShow.Row, 4) = ""
                End If
            End If
        End If
    End Sub

End Class
