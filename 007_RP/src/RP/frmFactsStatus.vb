' A form for listing the Fact rows of TypeNo 12 that match a filter, letting the user reassign
' their TGCode group in a grid, and writing changed groups back. Load sets the default date range,
' fills the group combo and reads the access rights that CmdRet_Click and CmdSave_Click check.
' Group cells hold text in the form "code   name" (three spaces). The query, buildTGCombo and
' CmdApplyAll_Click all build that form, and CmdSave_Click splits it back. Any edit sets "Chg" in
' the hidden flag column, and only rows carrying that flag are written on save.
Imports JMPUB
Imports JMPUB.Pub1

Namespace RP
Friend Class frmFactsStatus

    ''' <summary>
    ''' Passed with the user and system code to UserAccess.AccessRight; the resulting rights gate
    ''' reading and saving.
    ''' </summary>
    Private accessOpCode As Int16 = 405
    Private UserAcR As typAccess
    ''' <summary>
    ''' Grid column indexes; 14 and 16 also appear as literals in the row-change and apply-all
    ''' handlers.
    ''' </summary>
    Private Const ClTGCode As Int16 = 14
    Private Const ClidFact As Int16 = 15
    Private Const ClFlag As Int16 = 16

    Private Sub frmTypeGroups_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim TbFlg As Boolean
        Dim SQLstr As String
        Dim dtTG As DataTable

        Me.Width = Me.ParentForm.ClientSize.Width
        Me.Height = Me.ParentForm.ClientSize.Height - 200
        Call Tools.CFP(Me)

        ' Read once here; CmdRet_Click needs IsRead or IsReadAll and CmdSave_Click needs IsWrite
        ' or IsWriteAll, unless DeveloperFlag is set.
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, accessOpCode)

        mskFromDate.Text = DateConvert.NtoD(objYear.StartDate)
        MskTodate.Text = DateConvert.NtoD(objYear.EndDate)

        Dim SqlTG As String = "SELECT TGA.TGCode,TG.TGname " & _
                   " FROM TypeGroupsAccess TGA INNER JOIN TypeGroups TG ON TGA.TGCode = TG.TGCode " & _
                   "WHERE TGA.TypeNo = 12 AND TGA.TypeMode=4"


        dtTG = SQLLib.SelectX(SqlTG, Nothing, "", True, 0, 200, False, False, 3600)

        CmbTypeGroups.DataSource = dtTG

        ' The fact id and the change flag stay in the grid for CmdSave_Click but are hidden from
        ' the user.
        FgList.ColHidden(ClidFact) = True
        FgList.ColHidden(ClFlag) = True
    End Sub

    ''' <summary>
    ''' Fills the group column's drop-down with pipe-separated "code   name" items, but only when
    ''' the row has a fact id, so rows without an id get no list. The database is queried again on
    ''' each call.
    ''' </summary>
    Public Sub buildTGCombo(ByVal Row As Int32)
        Dim dtTG As DataTable, ComboList As String
        Dim SQLstr As String

        If FgList.TextMatrix(Row, ClidFact) <> "" Then
            ComboList = ""
            SQLstr = "SELECT TGA.TGCode,TG.TGname " & _
                       " FROM TypeGroupsAccess TGA INNER JOIN TypeGroups TG ON TGA.TGCode = TG.TGCode " & _
                       "WHERE TGA.TypeNo = 12 AND TGA.TypeMode=4"

            dtTG = SQLLib.SelectX(SQLstr, Nothing, "", True, 0, 200, False, False, 3600)

            If dtTG.Rows.Count > 0 Then
                For Each row1 As DataRow In dtTG.Rows
                    ' The first item also gets a leading "|", because ComboList starts empty.
                    ComboList = ComboList & "|" & row1("TGCode") & "   " & row1("TGname")
                Next
            End If

            FgList.ColComboList(ClTGCode) = ComboList
        End If
    End Sub

    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        Dim SQLstr As String
        Dim dt As DataTable

        Dim Condition As String, SqlstrUserAccLimit As String, CndInvUserAcc As String
        Dim dtUserAcc As DataTable

        If objConnect.DeveloperFlag Or UserAcR.IsRead Or UserAcR.IsReadAll Then
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            Condition = " TypeNo = 12 "

            ' Both dates go through DateConvert.DtoN and are compared numerically; Between
            ' includes both ends.
            Condition = Condition & " AND FactDate Between " & DateConvert.DtoN(mskFromDate.Text) & " AND " & DateConvert.DtoN(MskTodate.Text)

            If objConnect.DeveloperFlag = False Then
                SqlstrUserAccLimit = " Select I.InvCode,I.InvName " & _
                                     " From  I_LimitInvUserType I  " & _
                                     " Where   I.UserTypeCode = " & objConnect.UserTypeCode.ToString & _
                                     " AND  I.SysCode  = " & objConnect.SystemCode.ToString & _
                                     " AND I.AllowFlag = 1 "
                dtUserAcc = SQLLib.SelectX(SqlstrUserAccLimit, Nothing, "", True, 0, 200, False, False, 3600)
                CndInvUserAcc = "("
                For Each rowUserAcc As DataRow In dtUserAcc.Rows
                    CndInvUserAcc = CndInvUserAcc & rowUserAcc("InvCode") & " , "
                Next
                ' With no allowed InvCode, IN (NULL) matches no row, so the user sees nothing.
                If dtUserAcc.Rows.Count = 0 Then
                    CndInvUserAcc = "(NULL)"
                Else
                    ' InStrRev is 1-based, so subtracting 1 gives the 0-based index of the last
                    ' comma for Remove. Example: "(3 , 7 , " has its last comma at position 8,
                    ' Remove(7,1) drops it, and ")" then closes the list.
                    CndInvUserAcc = CndInvUserAcc.Remove(InStrRev(CndInvUserAcc, ",") - 1, 1) & ")"
                End If
                Condition = Condition & " AND I.InvCode In " & CndInvUserAcc
            End If

            ' Val turns text that is not numeric into 0, so the filter still applies, with code 0.
            If Trim(DetailCode1.Text) <> "" Then Condition = Condition & " AND ft.DetailCode1 =" & Val(Trim(DetailCode1.Text))
            If Trim(DetailCode2.Text) <> "" Then Condition = Condition & " AND ft.DetailCode2 =" & Val(Trim(DetailCode2.Text))

            ' Any index other than 0 adds the creditDays filter, though the box is shown only for
            ' index 1.
            If RdgCreditdays.SelectedIndex <> 0 Then
                Condition = Condition & " AND creditDays = " & Val(txtCredidays.Text)
            End If
            ' Keeps only facts not overpaid whose FactDate plus creditDays, subtracted from
            ' dbo.SDateN(getdate()), exceeds the txtMohlat value (0 when empty).
            Condition = Condition & " AND PaidPrice <= ft.FactPrice " & _
                                    " AND (dbo.SDateN(getdate()) -  (FactDate + creditDays)) > " & Val(txtMohlat.Text)

            ' The Rowid and ClFlag placeholders give the grid a row-number column and an empty
            ' change flag, and TGCode is rebuilt as "code   name" to match the combo items.
            SQLstr = "Select 0 as Rowid,'' as ClFlag,CONCAT( ft.TGCode , '   ' , TG.TGname) AS TGCode ,ft.InvCode,I.InvName,ft.*, " & _
                                   "ft.FactPrice,ft.FactPrice-ft.PaidPrice AS Mandeh," & _
                                   "D1.DetailAccDesc AS DetailDesc1,D2.DetailAccDesc AS DetailDesc2, " & _
                                   "(FactDate  + creditDays)-dbo.SDateN(getdate()) As TakhirDays" & _
                                   " From Fact ft LEFT OUTER JOIN A_DetailAccIdent D1 ON ft.DetailCode1 = D1.DetailAccCode LEFT OUTER JOIN A_DetailAccIdent D2 ON ft.DetailCode2 = D2.DetailAccCode Left Outer Join dbo.TypeGroups TG on ft.TGCode = TG.TGCode LEFT OUTER JOIN Inventory I ON ft.InvCode = I.InvCode Where " & _
                                   Condition

            dt = SQLLib.SelectX(SQLstr, Nothing, "FactNo", True, 0, 200, False, False, 3600)
            FgList.DataSource = dt
            Call Tools.insertRowNumberOLE(FgList)
            Cursor = System.Windows.Forms.Cursors.Default
        Else
            MsgBox("شما اجازه خواندن ندارید")
        End If
    End Sub

    Private Sub FgList_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FgList.AfterEdit
        ' Every edit in any column flags the row, so CmdSave_Click will resend its group even if
        ' only another cell changed.
        FgList.TextMatrix(e.Row, ClFlag) = "Chg"
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim ErrNum As Int32
        Dim SQLstr As String = ""
        Dim cr As Int32, temp() As String
        Dim tgCode As Long, idFact As Long

        If objConnect.DeveloperFlag Or UserAcR.IsWrite Or UserAcR.IsWriteAll Then
            Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Row 0 is the header, so data starts at 1.
            For cr = 1 To FgList.Rows - 1
                If FgList.TextMatrix(cr, ClFlag) = "Chg" Then
                    ' Example: "5   Retail" splits into "5" and "Retail"; only temp(0) is used. An
                    ' empty cell yields one empty part, TryParse fails and the save goes to Err1.
                    temp = Split(FgList.TextMatrix(cr, ClTGCode), "   ")
                    If Not Long.TryParse(Trim(temp(0)), tgCode) OrElse Not Long.TryParse(Trim(FgList.TextMatrix(cr, ClidFact)), idFact) Then GoTo Err1
                    SQLstr = "Update Fact Set TGCode = " & tgCode.ToString
                    SQLstr = SQLstr & " Where idFact = " & idFact.ToString
                    ' The loop stops at the first rejected update, so later flagged rows are not
                    ' sent.
                    If SQLLib.ExecuteX(SQLstr, False, 200, False, True, ErrNum, Nothing) < 0 Then GoTo Err1
                End If
            Next cr

            Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("تغييرات ثبت شد")
        Else
            MsgBox("شما اجازه نوشتن ندارید")
        End If
        Exit Sub

' Reached for a parse failure too, where ErrNum is still 0; this path shows no success message.
Err1:
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrNum)
        QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub FgList_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FgList.AfterRowColChange
        If e.NewRange.IsValid And e.NewRange.IsSingleCell Then
            ' Column 14 is ClTGCode; the drop-down is built only when one group cell is selected.
            If e.NewRange.c1 = 14 Then
                Call buildTGCombo(e.NewRange.r1)
            End If
        End If
    End Sub

    Private Sub CmdApplyAll_Click(sender As Object, e As EventArgs) Handles CmdApplyAll.Click
        Dim r As Integer

        ' Answering No leaves the grid unchanged.
        If MsgBox(" آیاهمه  " & CmbTypeGroups.Text & " شود؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Only visible rows are changed; they are flagged but not saved until CmdSave_Click runs.
        For r = 1 To FgList.Rows - 1
            If FgList.RowHidden(r) = False Then
                FgList.TextMatrix(r, 14) = CmbTypeGroups.SelectedValue & "   " & CmbTypeGroups.Text
                FgList.TextMatrix(r, 16) = "Chg"
            End If
        Next
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub RdgCreditdays_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RdgCreditdays.SelectedIndexChanged
        ' Index 1 shows the credit-days box that CmdRet_Click reads for its filter.
        If RdgCreditdays.SelectedIndex = 1 Then
            txtCredidays.Visible = True
        Else
            txtCredidays.Visible = False
        End If
    End Sub

    Private Sub DetailCode1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailCode1.Leave
        If DetailCode1.Text = "" Then Exit Sub
        ' Left empty, the lookup is skipped and the description keeps its old text.
        Tools.RetDetailAcc(DetailCode1.Text, DetailDesc1.Text)
    End Sub

    Private Sub DetailCode2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailCode2.Leave
        If DetailCode2.Text = "" Then Exit Sub
        Tools.RetDetailAcc(DetailCode2.Text, DetailDesc2.Text)
    End Sub

    Private Sub DetailCode1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailCode1.KeyDown
        Dim KeyCode As Int16, Shift As Int16
        KeyCode = e.KeyCode
        Shift = e.KeyData \ &H10000
        ' 113 is Keys.F2, which opens the detail search filling both the code and description
        ' boxes; focus then returns to the code box.
        If KeyCode = 113 Then
            Dsc_Srch.DscSrch(enmSearchCode.enmDetailSearch, DetailCode1, DetailDesc1, CallTypeEnum.Normal, "", enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
            DetailCode1.Focus()
        End If
        ' Enter is turned into a Down key press.
        If KeyCode = Keys.Enter Then
            SendKeys.Send("{DOWN}")
        End If
    End Sub

    Private Sub DetailCode2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Int16, Shift As Int16
        KeyCode = e.KeyCode
        Shift = e.KeyData \ &H10000
        If KeyCode = 113 Then
            Dsc_Srch.DscSrch(enmSearchCode.enmDetailSearch, DetailCode2, DetailDesc2, CallTypeEnum.Normal, "", enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
            DetailCode2.Focus()
        End If
        If KeyCode = Keys.Enter Then
            SendKeys.Send("{DOWN}")
        End If
    End Sub

    Private Sub ExpExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        On Error GoTo Err1
        Dim ErrNum As Int32
        Dim sf As New SaveFileDialog, path As String = ""
        ' Errors from the dialog or the export go to Err1, which reports them through SQLLib and
        ' resets the cursor.
        On Error GoTo Err1
        sf.Filter = "Excel files (*.xlsx)|*.xlsx"
        sf.Title = "ذخیره فایل اکسل"
        sf.DefaultExt = "xlsx"
        sf.OverwritePrompt = True
        sf.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        sf.RestoreDirectory = True
        If sf.ShowDialog = DialogResult.OK Then
            path = sf.FileName
            ' IncludeFixedCells writes the header row too, and OpenXml writes the .xlsx format; on
            ' Cancel no file is written.
            FgList.SaveExcel(path, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.OpenXml)
        End If
        sf.Dispose()
        Exit Sub
Err1:
        If Not SQLLib.CheckAdoErr(Err, ErrNum, False) Then If Not SQLLib.CheckVBErr(ErrNum) Then SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
        QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
End Namespace
