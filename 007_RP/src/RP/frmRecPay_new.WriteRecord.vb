' Saves a receipt/payment record for the form, along with the form's toolbar, edit permission
' checks and field entry handlers. Save runs inside the caller's transaction: when modifyFlag is
' set it first deletes the old record, then inserts the header through R_spInsertRecPay, reads the
' new idRP back, writes the grid rows and, for device type 1, a status row, creates the automatic
' document, and re-reads the header for its document numbers. cmdModify_Click sets modifyFlag,
' which is what makes save delete before it inserts. status_TextChanged keeps DocOpCode in step
' with the chosen status.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.CreateDoc
Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the DocOpCode of the status row that status_TextChanged last located in rsStatus.
    ''' </summary>
    Public DocOpCode As Integer

    ''' <summary>
    ''' Quotes are quadrupled because text values are wrapped in '' and the whole value list is then
    ''' passed as a single-quoted procedure argument. For example, O'Brien becomes O''''Brien in the
    ''' call and O''Brien in the inner SQL.
    ''' </summary>
    Private Function QuoteText(ByVal s As String) As String
        Return Replace(s, "'", "''''")
    End Function

    ''' <summary>
    ''' Parses in the invariant culture and writes the number back, so only plain numerals reach the
    ''' SQL text. Non-numeric input throws; inside save that jumps to SaveError.
    ''' </summary>
    Private Function NumberText(ByVal s As String) As String
        Return Convert.ToDecimal(s, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns True only when every step succeeds; ErrorLevel + 1 is passed to each helper and
    ''' ErrorLevel itself to PushErr. On failure a message is pushed for the stateFlag reached, and
    ''' False is returned.
    ''' </summary>
    Private Function save(ByRef ErrorLevel As Short, ByVal Owntrans As IDbTransaction) As Boolean
        On Error GoTo SaveError

        ' A hidden DetailCode2 is set to 0, so it keeps no earlier value.
        If Not DetailCode2.Visible Then DetailCode2.Text = 0

        Dim strInsertISQL, strInsertIValues, tmpSQL As String
        Dim docNo, astNo As Integer, stateFlag As Short

        Dim rs As DataTable

        ' A modify is done as delete then re-insert in the same transaction. A failed delete ends
        ' the save with stateFlag 3.
        If modifyFlag = True Then
            If DeletePrc(ErrorLevel + 1, Owntrans) <> 1 Then
                stateFlag = 3 : GoTo SaveFailed
            End If
        End If

        strInsertISQL = "FinancYear, DevID, ReceiveDate, StrReceiveDate, Price, Description , Desc2 , RPCode , UserCode "

        ' Each literal here is wrapped in '' rather than ', because the list is later embedded
        ' inside a quoted argument at the procedure call.
        strInsertIValues = NumberText(FinancYear.Text) & " , " & DeviceType.SelectedValue & " , " & DateConvert.DtoN(ReceiveDate.Text) & " , ''" & ReceiveDate.Text & "'' , " & ntxtPrice.Value & " , ''" & QuoteText(Description.Text) & "'' ," & "''" & QuoteText(Desc2.Text) & "'', " & rsCurDevice.Rows(0).Item("RPCode") & " , " & MyUserCode
        ' Each visible optional control adds its column name and its value in the same order, so
        ' the two lists stay aligned column by column.
        If status.Visible Then
            strInsertISQL = strInsertISQL & " ,StatusDate, StrStatusDate , lastStatus"
            strInsertIValues = strInsertIValues & " , " & DateConvert.DtoN(ReceiveDate.Text) & " , ''" & ReceiveDate.Text & "'' ," & status.SelectedValue
        End If
        If SerialNo.Text <> "" Then
            strInsertISQL = strInsertISQL & " , SerialNo "
            strInsertIValues = strInsertIValues & " , ''" & QuoteText(SerialNo.Text) & "''"
        End If

        If BankName.Visible Then
            strInsertISQL = strInsertISQL & " , BankName "
            strInsertIValues = strInsertIValues & " , ''" & QuoteText(BankName.Text) & "''"
        End If
        If CType(ChkCheqType, System.Windows.Forms.CheckBox).Visible Then
            strInsertISQL = strInsertISQL & " , CheqStatus "
            ' The unquoted NULL becomes a SQL null when the box is unchecked; checked stores 4.
            strInsertIValues = strInsertIValues & " , " & IIf(CType(ChkCheqType, System.Windows.Forms.CheckBox).Checked, "4", "NULL")
        End If
        If DetailCode2.Visible Then
            strInsertISQL = strInsertISQL & " , DetailCode2 "
            strInsertIValues = strInsertIValues & " , " & NumberText(DetailCode2.Text)
        End If
        If StrCheqDate.Visible Then
            strInsertISQL = strInsertISQL & " , cheqDate , strCheqDate "
            strInsertIValues = strInsertIValues & " , " & DateConvert.DtoN(StrCheqDate.Text) & " , ''" & StrCheqDate.Text & "''"
        End If

        If Arz.Visible Then
            strInsertISQL = strInsertISQL & " , Arz , ArzUnitFee "
            strInsertIValues = strInsertIValues & " , " & Arz.SelectedValue & " , " & NumberText(ArzUnitFee.Text)
        End If

        If CheqNo.Visible Then
            strInsertISQL = strInsertISQL & " , cheqNo "
            ' Parsing as Int64 drops leading zeros, so "00123" is stored as 123, and non-numeric
            ' text goes to SaveError.
            strInsertIValues = strInsertIValues & " , " & Convert.ToInt64(CheqNo.Text).ToString()
        End If


        If Account.Visible Then
            strInsertISQL = strInsertISQL & " , Account "
            strInsertIValues = strInsertIValues & " , ''" & QuoteText(Trim(Account.Text)) & "''"
        End If
        If MaliatPrice.Visible Then
            strInsertISQL = strInsertISQL & " , MaliatPrice "
            ' An empty or non-positive MaliatPrice is stored as 0, so -5 becomes 0.
            If String.IsNullOrEmpty(MaliatPrice.Value) Or MaliatPrice.Value <= 0 Then
                strInsertIValues = strInsertIValues & " , " & "0"
            Else
                strInsertIValues = strInsertIValues & " , " & MaliatPrice.Value
            End If

        End If

        If RPPerson.Visible Then
            strInsertISQL &= " ,RPPerson "
            strInsertIValues &= " , ''" & QuoteText(RPPerson.Text) & "'' "
        End If

        If Branch.Visible Then
            strInsertISQL = strInsertISQL & " ,Branch "
            strInsertIValues = strInsertIValues & " , " & Branch.SelectedValue
        End If

        ' Val turns an empty ReceiveNo or txtGrpRecNo into 0.
        tmpSQL = "R_spInsertRecPay " & DeviceType.SelectedValue & " , " & NumberText(FinancYear.Text) & " , '" & strInsertISQL & "' , '" & strInsertIValues & "' ,  " & Val(ReceiveNo.Text) & " , " & MyUserCode & " , " & Val(Trim(txtGrpRecNo.Text))

        ' Only a result below -1 counts as failure here, and stateFlag stays 0, so the message
        ' reported is the unknown one.
        If Not ExecuteX(tmpSQL, False, 200, False, False, ErrorLevel + 1, Owntrans) >= -1 Then GoTo SaveFailed

        ' The identity just inserted on this connection locates the new header row, which supplies
        ' idRP and the ReceiveNo the form then shows.
        tmpSQL = "select * FROM RecPay where idRP = @@IDENTITY "

        rs = SelectX(tmpSQL, Owntrans, "", True, 0, 200, False, False, 3600)

        If rs.Rows.Count = 0 Then
            stateFlag = 4 : GoTo SaveFailed
        End If

        tmpIdRP = rs.Rows(0).Item("idRP")
        ReceiveNo.Text = rs.Rows(0).Item("ReceiveNo")
        rs.Dispose()

        'rowItem inserter

        strInsertISQL = "FinancYear, ReceiveNo, DevID,RPCode , idRP "
        ' These leading columns and values are the same for every grid row, tying each RecPayItem
        ' row to the header by year, number, device, RPCode and idRP.
        strInsertIValues = NumberText(FinancYear.Text) & " , " & ReceiveNo.Text & " , " & DeviceType.SelectedValue & " , " & rsCurDevice.Rows(0).Item("RPCode") & " , " & tmpIdRP

        ' On failure, Global_Error is reset to 0 before the save is abandoned with stateFlag 0.
        If Not SaveFG("RecPayItem", fgList, strInsertISQL, strInsertIValues, "RowPrice", "RPID", "BaseTypeNo", "BaseYear", "BaseNo", "RowDesc", "DetailCode1", "RowTax", "BaseType", "Creditdays", "", "", "", "", "BranchItem", 1, "", "", "", True, False, "", "", 0, "", "", "", "", "", "", Owntrans) Then JMPUB.Pub1.Global_Error = 0 : GoTo SaveFailed
        If rsCurDevice.Rows(0).Item("DevType") = 1 Then

            strInsertISQL = "FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate , DetailCode  , idRP "

            ' Quotes are single here because this statement is executed directly rather than
            ' passed as a procedure argument. A hidden DetailCode2 contributes 0.
            strInsertIValues = NumberText(FinancYear.Text) & " , " & DeviceType.SelectedValue & " , " & ReceiveNo.Text & " , " & status.SelectedValue & " , " & DateConvert.DtoN(ReceiveDate.Text) & " , '" & ReceiveDate.Text & "' , " & IIf(DetailCode2.Visible, NumberText(DetailCode2.Text), 0) & " , " & tmpIdRP

            tmpSQL = "insert into R_RPStatus (" & strInsertISQL & ") values (" & strInsertIValues & ")"

            If ExecuteX(tmpSQL, False, 200, False, False, ErrorLevel + 1, Owntrans) < 0 Then
                stateFlag = 1 : GoTo SaveFailed
            End If
        End If

        docNo = Val(TempDocNo.Text)

        astNo = TaxAst
        astNo = IIf(IsDBNull(adcRecPayType.Current("MaliatAstCode")), 0, adcRecPayType.Current("MaliatAstCode"))

        ' A TempDocNo that is empty or 0 is sent as -1.
        tmpSQL = " R_spCreateAutoDocument " & " @sysCode = " & objConnect.SystemCode & " , @UserCode = " & MyUserCode & " , @idRP = " & tmpIdRP & " , @tempDocNo = " & IIf(Val(TempDocNo.Text) = 0, -1, Val(TempDocNo.Text))

        Debug.Print(tmpSQL)

        ' CreateAutoDoc returning True is treated as failure.
        If CreateAutoDoc(tmpSQL, ErrorLevel + 1, Owntrans) Then
            stateFlag = 1 : GoTo SaveFailed
        End If

        Dim rsP As DataTable

        ' The header is re-read so the form picks up TempDocNo and idAutoDoc after the document
        ' has been created.
        tmpSQL = "select * from  Recpay where idRP = " & tmpIdRP
        rsP = SelectX(tmpSQL, Owntrans, "", True, 0, 200, False, False, 3600)
        If rsP.Rows.Count = 0 Then

            stateFlag = 2 : GoTo SaveFailed

        End If



        ' A null TempDocNo shows as empty text, and a null idAutoDoc becomes 0.
        TempDocNo.Text = IIf(IsDBNull(rsP.Rows(0).Item("TempDocNo")), "", rsP.Rows(0).Item("TempDocNo"))

        idAutoDoc = CInt(IIf(IsDBNull(rsP.Rows(0).Item("idAutoDoc")), 0, rsP.Rows(0).Item("idAutoDoc")))

        Return True

' stateFlag is set only just before a jump to SaveFailed, so a runtime error arrives here with
' stateFlag still 0. After the error is reported, execution falls through to SaveFailed and adds
' the unknown-error message.
SaveError:

        If CheckAdoErr(Err, ErrorLevel + 1, False) = False Then
            CheckVBErr(ErrorLevel + 1)
        End If

SaveFailed:
        Select Case stateFlag
            Case 1
                tmpSQL = " Error Creating Document in SAVE Operations!"
                PushErr(tmpSQL, ErrorLevel)
            Case 2
                tmpSQL = "Error Gnerating Serial No. in SAVE Opertions"
                PushErr(tmpSQL, ErrorLevel)
            Case 3

                tmpSQL = "Eror Deleting Records in SAVE Opertions"
                PushErr(tmpSQL, ErrorLevel)
            Case 4
                tmpSQL = " Err in Find RecPay Identity "
                PushErr(tmpSQL, ErrorLevel)
            Case Else
                tmpSQL = "Unknown Error In SAVE operations"
                PushErr(tmpSQL, ErrorLevel)
        End Select
        ' An empty entry is pushed after the specific message.
        tmpSQL = ""
        PushErr(tmpSQL, ErrorLevel)
        save = False

        ' If the last grid row has text in column 9, a blank row is added again, the same way
        ' cmdModify_Click does before editing.
        If fgList.get_TextMatrix(fgList.Rows - 1, 9) <> "" Then fgList.Rows = fgList.Rows + 1


    End Function

    Private Sub RowPrice_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RowPrice.Enter
        calcRem()
        ' A price still at 0 is filled with remPrice after calcRem has run. Any nonzero value the
        ' user typed is kept.
        If RowPrice.Value = 0 Then RowPrice.Value = remPrice

        RowPrice.SelectAll()
    End Sub

    Private Sub RowTax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RowTax.Enter
        ' calcRem runs only when the tax field already has text.
        If RowTax.Text <> "" Then
            calcRem()
        End If
        RowTax.SelectAll()
    End Sub

    Private Sub SerialNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SerialNo.Enter
        SerialNo.SelectAll()
    End Sub

    ''' <summary>
    ''' Editing needs IsMod, and editing another user's record also needs IsWriteAll. For device
    ''' type 1, editing is refused once the record has more than one R_RPStatus row, since save
    ''' inserts only the one status row.
    ''' </summary>
    Public Sub cmdModify_Click()

        Dim rs As DataTable


        If UserAcR.IsMod = False Then
            JMPUB.Message.Msg("اجازه اصلاح نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If UserCode <> MyUserCode Then
            If UserAcR.IsWriteAll = False Then
                JMPUB.Message.Msg("اجازه اصلاح اطلاعات ديگران را نداريد.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If rsCurDevice.Rows(0).Item("DevType") = 1 Then
            strSQL = "idRP = " & idRP
            rs = UseX("R_RPStatus", strSQL, Nothing, "idStatus", 0, 200, False, 3600)
            If rs.Rows.Count > 1 Then
                JMPUB.Message.Msg("قبل از حذف تغيير وضعيتها امكان اصلاح وجود ندارد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' modifyFlag makes the next save call DeletePrc before it re-inserts.
        modifyFlag = True
        SetState(2)
        If fgList.get_TextMatrix(fgList.Rows - 1, 9) <> "" Then fgList.Rows = fgList.Rows + 1

    End Sub

    Private Sub status_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles status.TextChanged


        On Error GoTo ErrorHandler
        ' Moves rsStatus to the row whose StatusCode matches the selection. Any runtime error
        ' exits quietly through the empty handler.
        rsStatus.Position = rsStatus.Find("StatusCode", status.SelectedValue)
        If rsStatus.Count = 0 Then
            MsgBox("error in find statuscode")
            Exit Sub
        End If
        DocOpCode = rsStatus.Current("DocOpCode")

        Exit Sub
ErrorHandler:


    End Sub

    Private Sub tlbMain_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TlbExit.Click, TlbPrev.Click, Tlbchap.Click, TlbDel.Click, TlbModify.Click, TlbLoad.Click, TlbLoadFrom.Click, TlbSaveAs.Click, TlbGrpPrn.Click, TlbChange.Click
        Dim Button As ToolStripItem = eventSender
        On Error GoTo ErrorHandler
        ' The sender's item name picks the command. A name not listed here falls through with no
        ' action.
        Select Case Button.Name

            Case "TlbExit"
                cmdExit_Click()
            Case "Tlbchap"
                cmdExport_Click()
            Case "TlbGrpPrn"
                sbrGroupChap()
            Case "TlbLoad"
                cmdRet_Click()
            Case "TlbDel"
                cmdDel_Click()
            Case "TlbLoadFrom"

            Case "TlbModify"
                cmdModify_Click()
            Case "TlbSaveAs"
                CmdSaveAs_Click()
            Case "TlbPrev"
                CmdPrev_Click()
        End Select

        Exit Sub
' Any error from a command resets the cursor and shows the error text.
ErrorHandler:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(Err.Description)

    End Sub

    Private Sub txtRPID_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRPID.Enter

    End Sub

    Private Sub txtRPID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRPID.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Escape puts back the code held in RPDsc.
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            txtRPID.Text = RPDsc.Value.ToString()
        End If

        ' F2 opens the search only while txtRPID is enabled. The chosen code comes back in fvpCode
        ' and is copied into both txtRPID and RPDsc, so Escape later restores the chosen value.
        If KeyCode = System.Windows.Forms.Keys.F2 And txtRPID.Enabled = True Then
            Dim frmDscSearch As New frmDescSearch
            DscSrch(enmSearchCode.srchCustomerType, txtRPID, RPDsc, CallTypeEnum.Method, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            txtRPID.Text = fvpCode
            RPDsc.Value = fvpCode
            Frame1.Enabled = True
            txtRPID.Focus()
        End If
    End Sub

    Private Sub StrCheqDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrCheqDate.Enter
        StrCheqDate.SelectAll()
    End Sub

    Private Sub PStatus()

    End Sub

End Class
End Namespace
