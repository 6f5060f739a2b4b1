' Maintains report definitions: a header row in Z_Report, the filter fields in Z_ReportField, a
' group link in Z_ReportInGroup and field captions in Z_ReportFieldName. Typing an ID in ReportID
' and pressing Enter runs GetData, which loads the header and fills fgList. cmdFieldRet refills
' fgList from a view, and grid edit handlers keep hidden ID columns in step with the visible
' description columns. cmdSave_Click validates the input, opens a transaction on Pub1.MyCn, runs
' save, then commits or rolls back. SetState switches buttons between the SOMode states,
' loadingFlag stops combo handlers from regenerating the ID while data loads, and most change
' handlers just enable cmdSave to mark unsaved edits.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports JMPUB
Partial Friend Class frmReportDesign
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Last mode passed to SetState. GetData reads it to tell a failed lookup after "New" from one
    ''' after "Save As".
    ''' </summary>
    Dim Cstate As Short
    ''' <summary>
    ''' mdResult is 1 and the rest follow as 2, 3, 4. The values are passed as Short through
    ''' SetState and compared with Cstate.
    ''' </summary>
    Private Enum SOMode As Short
        mdResult = 1
        mdSingleResult
        mdNew
        mdEdit
    End Enum
    ''' <summary>
    ''' Set by save: True when the header row was inserted, False when it was updated. cmdSave_Click
    ''' reads it after commit to decide whether the report tree must be rebuilt.
    ''' </summary>
    Dim NewReport As Boolean
    ''' <summary>
    ''' While True, the cmbIndiv and cmbsystem change handlers leave ReportID alone, so loading data
    ''' does not overwrite the ID being shown.
    ''' </summary>
    Dim loadingFlag As Boolean
    ''' <summary>
    ''' Text of the cell that last became current in fgList. AfterEdit compares the edited
    ''' PersianName against it to detect a real rename.
    ''' </summary>
    Dim preContent As String
    ''' <summary>
    ''' Column indexes in fgList, where 0 is the fixed column. GetData hides columns 12 to 17, which
    ''' hold IDs and flags behind the visible descriptions. CheckAll and nextOrderNo use the
    ''' literals 1 and 8, which match clFilter and clOrderNo.
    ''' </summary>
    Const clFilter As Short = 1
    Const clFieldName As Short = 2
    Const clPersianName As Short = 3
    Const clTypeDsc As Short = 4
    Const clSequence As Short = 5
    Const clComboSql As Short = 6
    Const clOrderType As Short = 7
    Const clOrderNo As Short = 8
    Const clDefaultOperatorDsc As Short = 9
    Const clDefaultValue As Short = 10
    Const clpreConditionFlag As Short = 11
    Const clDefaultOperatorID As Short = 12
    Const clFieldClass As Short = 13
    Const clTypeID As Short = 14
    Const clnumOrderType As Short = 15
    Const clTranslated As Short = 16
    Const clperNameChange As Short = 17
    Const clDynamicName As Short = 18
    Const clSearchCode As Short = 19

    ''' <summary>
    ''' Clears the header inputs and cuts the grid back to its header row. ReportID, Path,
    ''' txtStatus, cmbsystem, cmbIndiv and Check1 keep their values, so a new ID and system survive
    ''' the reset.
    ''' </summary>
    Sub clrForm()
        chkSuppDetail.CheckState = CheckState.Unchecked
        reportName.Text = ""
        FileName.Text = ""
        condition.Text = ""
        viewAlias.Text = ""
        viewName.Text = ""
        viewClass.SelectedIndex = 0
        group.SelectedIndex = -1
        fgList.Rows = 1
        cmbSpecialForm.SelectedIndex = 0
        txtDesc.Text = ""
    End Sub

    ''' <summary>
    ''' The two result modes lock the identity controls (ReportID, system, individual type) and
    ''' unlock the grid and Frame2. New and edit modes do the reverse. Only mdResult and mdNew clear
    ''' the form, so mdEdit keeps the shown definition as a template.
    ''' </summary>
    Sub SetState(ByRef NState As Short)
        Select Case NState
            Case SOMode.mdResult
                clrForm()
                cmdSave.Enabled = False
                cmdSaveAs.Enabled = True
                cmdNew.Enabled = True
                fgList.Enabled = True
                ReportID.Enabled = False
                cmbsystem.Enabled = False
                cmbIndiv.Enabled = False
                Frame2.Enabled = True
                cmdDel.Enabled = False
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
            Case SOMode.mdSingleResult
                cmdSave.Enabled = False
                cmdSaveAs.Enabled = True
                cmdNew.Enabled = True
                fgList.Enabled = True
                ReportID.Enabled = False
                cmbsystem.Enabled = False
                cmbIndiv.Enabled = False
                Frame2.Enabled = True
                cmdDel.Enabled = True
            Case SOMode.mdNew
                clrForm()
                ' With no system chosen, the first Z_systems row is used. This assumes that table
                ' has at least one row.
                If IsDBNull(cmbsystem.SelectedValue) Then
                    Dim t As DataTable = SQLLib.UseX("Z_systems")
                    cmbsystem.SelectedValue = t.Rows(0).Item("syscode")
                End If
                If cmbIndiv.SelectedIndex = -1 Then cmbIndiv.SelectedIndex = 0
                cmdSave.Enabled = False
                cmdNew.Enabled = False
                cmdSaveAs.Enabled = False
                Frame2.Enabled = False
                fgList.Enabled = False
                ReportID.Enabled = True
                cmbsystem.Enabled = True
                cmbIndiv.Enabled = True
                cmdDel.Enabled = False
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
            Case SOMode.mdEdit
                cmdSave.Enabled = False
                cmdNew.Enabled = False
                cmdSaveAs.Enabled = False
                Frame2.Enabled = False
                fgList.Enabled = False
                ReportID.Enabled = True
                cmbsystem.Enabled = True
                cmbIndiv.Enabled = True
                cmdDel.Enabled = False
        End Select
        Cstate = NState
    End Sub

    ''' <summary>
    ''' Builds the grid's combo editors and hides the helper columns. It then reloads the system
    ''' list, keeping its index, and, when ReportID is numeric, looks the report up and copies its
    ''' header and field rows into the controls.
    ''' </summary>
    Sub GetData()
        loadingFlag = False
        Dim NotFounded As Short
        Dim sysIndex As Integer
        Dim rs As DataTable = SQLLib.SelectX("select typeId , Description from Z_ReportDataType")
        Dim cbType As New System.Windows.Forms.ComboBox
        With cbType
            .DisplayMember = "Description"
            .ValueMember = "typeId"
            .DataSource = rs
        End With
        ' The combo shows Description but carries typeId. AfterEdit copies the chosen typeId into
        ' the hidden clTypeID column.
        CType(fgList.ColumnCollection(clTypeDsc), C1.Win.C1FlexGrid.RowCol).Editor = cbType

        rs = SQLLib.SelectX("select operatorID,operatorDesc from Z_ReportOperator")
        cbType = New System.Windows.Forms.ComboBox
        With cbType
            .DisplayMember = "operatorDesc"
            .ValueMember = "operatorID"
            .DataSource = rs
        End With
        CType(fgList.ColumnCollection(clDefaultOperatorDsc), C1.Win.C1FlexGrid.RowCol).Editor = cbType

        ' Fixed two-item list. AfterEdit stores the chosen index, 0 or 1, in clnumOrderType, and
        ' that index is what save writes as orderType.
        cbType = New System.Windows.Forms.ComboBox
        With cbType
            .Items.AddRange(New Object() {"صعودی", "نزولی"})
        End With
        CType(fgList.ColumnCollection(clOrderType), C1.Win.C1FlexGrid.RowCol).Editor = cbType

        rs = SQLLib.SelectX("select fieldType,fieldDesc from Z_reportFieldSearch")
        cbType = New System.Windows.Forms.ComboBox
        With cbType
            .DisplayMember = "fieldDesc"
            .ValueMember = "fieldType"
            .DataSource = rs
        End With
        CType(fgList.ColumnCollection(clSearchCode), C1.Win.C1FlexGrid.RowCol).Editor = cbType

        Tools.CFP(Me)
        fgList.ColHidden(clTypeID) = True
        fgList.ColHidden(clnumOrderType) = True
        fgList.ColHidden(clDefaultOperatorID) = True
        fgList.ColHidden(clFieldClass) = True
        fgList.ColHidden(clTranslated) = True
        fgList.ColHidden(clperNameChange) = True
        ' Set before DataSource is replaced, because the rebind raises cmbsystem TextChanged and
        ' would otherwise generate a fresh ReportID.
        loadingFlag = True
        ' Rebinding resets the selection, so the old index is kept and restored afterwards.
        sysIndex = Tools.NullCheck(cmbsystem.SelectedIndex, -1)
        cmbsystem.DataSource = SQLLib.UseX("Z_systems")
        cmbsystem.SelectedIndex = sysIndex

        Dim t As DataTable
        If IsNumeric(ReportID.Text) Then
            If Trim(ReportID.Text) <> "" Then
                t = SQLLib.SelectX("select top 1 * from Z_vwReportDesign where ReportID = " & Trim(ReportID.Text))
                If t.Rows.Count = 0 Then
                    NotFounded = SOMode.mdResult
                Else
                    NotFounded = SOMode.mdSingleResult
                End If
            Else
                NotFounded = SOMode.mdResult
            End If

            ' After "New", an unknown ID clears back to mdResult. Otherwise, for example after
            ' "Save As", the shown definition stays and Save is enabled, so saving inserts it
            ' under the typed ID.
            If NotFounded = SOMode.mdResult Then
                If Cstate = SOMode.mdNew Then
                    SetState(SOMode.mdResult)
                Else
                    SetState(SOMode.mdSingleResult)
                    cmdSave.Enabled = True
                End If
                Exit Sub
            End If

            reportName.Text = CType(t.Rows(0).Item("reportName"), String)
            txtStatus.Text = CType(t.Rows(0).Item("Status"), String)
            Path.Text = CType(IIf(IsDBNull(t.Rows(0).Item("Path")), "", t.Rows(0).Item("Path")), String)
            FileName.Text = CType(IIf(IsDBNull(t.Rows(0).Item("FileName")), "", t.Rows(0).Item("FileName")), String)
            ' viewClass is stored 1-based and the combo is 0-based; save adds the 1 back. For
            ' example, a stored 2 selects index 1, which viewClass_Leave maps to xtype 'TF'.
            viewClass.SelectedIndex = CInt(t.Rows(0).Item("viewClass") - 1)
            chkSuppDetail.CheckState = CType(IIf(CType(t.Rows(0).Item("suppDetail"), Boolean) = True, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked), System.Windows.Forms.CheckState)
            condition.Text = CType(IIf(IsDBNull(t.Rows(0).Item("condition")), "", t.Rows(0).Item("condition")), String)
            ' A null value selects index 0. The four known form names map to indexes 1 to 4, which
            ' save maps back to the same names. Any other name leaves the current index unchanged.
            If IsDBNull(t.Rows(0).Item("specialViewForm")) Then
                cmbSpecialForm.SelectedIndex = 0
            Else
                Dim specialViewForm As String = Trim(CStr(t.Rows(0).Item("specialViewForm")))
                Select Case specialViewForm
                    Case "frmFact"
                        cmbSpecialForm.SelectedIndex = 1
                    Case "frmGRDB"
                        cmbSpecialForm.SelectedIndex = 2
                    Case "frmGoodInOut"
                        cmbSpecialForm.SelectedIndex = 3
                    Case "frmRecPay_new"
                        cmbSpecialForm.SelectedIndex = 4
                End Select
            End If
            viewName.Text = CType(t.Rows(0).Item("viewName"), String)
            viewAlias.Text = CType(IIf(IsDBNull(t.Rows(0).Item("viewAlias")), "", t.Rows(0).Item("viewAlias")), String)
            If IsDBNull(t.Rows(0).Item("syscode")) Then
                cmbsystem.SelectedIndex = -1
            Else
                cmbsystem.SelectedValue = t.Rows(0).Item("syscode")
            End If
            ' indivFlag is stored as the combo index itself (0, 1 or 2), and null becomes 0.
            ' repIDGenerate and the Path choice use the same index.
            cmbIndiv.SelectedIndex = Tools.NullCheck(t.Rows(0).Item("indivFlag"), 0)

            ' A null description becomes a single space, not an empty string.
            txtDesc.Text = CType(IIf(IsDBNull(t.Rows(0).Item("RepDesc")), " ", t.Rows(0).Item("RepDesc")), String)
            ' The checkbox reflects whether the report belongs to a group. cmdSave_Click uses it
            ' to require a system and a group.
            If IsDBNull(t.Rows(0).Item("GroupId")) Then
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
            End If
            If IsDBNull(t.Rows(0).Item("GroupId")) Then
                group.SelectedIndex = -1
            Else
                ' Groups are filtered by the system just selected above. The stored GroupId is
                ' then selected only if that system has groups.
                Dim ss As String = "systemid = " & cmbsystem.SelectedValue
                Dim dt As DataTable = SQLLib.UseX("Z_ReportGroup", ss)
                If dt.Rows.Count = 0 Then
                    group.DataSource = Nothing
                    group.SelectedIndex = -1
                Else
                    group.DataSource = dt
                    group.SelectedValue = t.Rows(0).Item("GroupId")
                End If
            End If
            Dim sq As String
            ' The field rows are filtered by report, and by group when there is one. For example,
            ' ID 501001 with GroupId 3 gives "reportID = 501001 And GroupId = 3 order by
            ' [sequence]".
            sq = "reportID = " & Trim(ReportID.Text) & IIf(IsDBNull(t.Rows(0).Item("GroupId")), "", " And GroupId = " & t.Rows(0).Item("GroupId")) & " order by [sequence]"
            Tools.ReportFGOLE("Z_vwReportDesign", fgList, sq, False, True, False, -1, 1, Nothing, "")
            SetState(SOMode.mdSingleResult)
            ' Fakes a move from cell (0,0) to the current cell. When the current row is not 0,
            ' this rebuilds the operator and default-value editors for that row and sets
            ' preContent.
            fgList_AfterRowColChange(fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(0, 0), fgList.GetCellRange(fgList.Row, fgList.Col)))
            loadingFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Runs inside the caller's transaction. Child rows in Z_ReportField and Z_ReportInGroup go
    ''' first, then the Z_Report row. The first negative ExecuteX result returns False and the
    ''' remaining deletes are skipped, so the caller can roll back.
    ''' </summary>
    Function DeleteReport(ByVal trans As IDbTransaction) As Boolean
        DeleteReport = False
        Dim QStr As String
        QStr = "delete from Z_ReportField where reportID = " & Trim(ReportID.Text)
        If SQLLib.ExecuteX(QStr, , , , True, , trans) < 0 Then
            Exit Function
        End If
        QStr = "delete from Z_ReportInGroup where reportID = " & Trim(ReportID.Text)
        If SQLLib.ExecuteX(QStr, , , , , , trans) < 0 Then Exit Function
        QStr = "delete from Z_Report where reportID = " & Trim(ReportID.Text)
        If SQLLib.ExecuteX(QStr, , , , True, , trans) < 0 Then Exit Function
        DeleteReport = True
    End Function

    ''' <summary>
    ''' Works in three phases within the caller's transaction: dictionary rows for captions, the
    ''' Z_Report header (insert or update), then a full replacement of the Z_ReportField rows. Any
    ''' failure after the dictionary phase returns False.
    ''' </summary>
    Function save(ByVal trans As IDbTransaction) As Boolean
        save = False
        Dim QStr As String
        Dim AftStr As String
        Dim FieldStr As String
        Dim t As DataTable
        Dim i As Integer
        'ثبت ترجمه در لغتنامه
        For i = 1 To fgList.Rows - 1
            'ویرایش نام فارسی
            AftStr = ""
            ' A known but untranslated field whose caption was edited gets its dictionary entry
            ' updated and marked translated. A leading "@" is stripped for the match, so
            ' "@FromDate" updates the "FromDate" row.
            If Trim(fgList.TextMatrix(i, clTranslated)) = "0" _
                  And fgList.TextMatrix(i, clperNameChange) = 1 Then
                AftStr = "update Z_ReportFieldName set PersianName = '" & sqlText(fgList.TextMatrix(i, clPersianName)) & "' , translated = 1 " _
                & " where ltrim(rtrim(FieldName)) = '" _
                        & sqlText(CStr(IIf(VB.Left(Trim(fgList.TextMatrix(i, clFieldName)), 1) = "@", VB.Mid(Trim(fgList.TextMatrix(i, clFieldName)), 2), Trim(fgList.TextMatrix(i, clFieldName))))) & "'"
            End If
            'اضافه کردن فیلد به لغتنامه
            If Trim(fgList.TextMatrix(i, clTranslated)) = "" Then
                ' An empty translated cell means the field has no dictionary row yet. One is
                ' inserted, with translated set to 1 only if the caption was edited in the grid.
                FieldStr = "fieldName, persianName, typeId ,translated"
                AftStr = "'" & sqlText(fgList.TextMatrix(i, clFieldName)) & "' , '" & sqlText(fgList.TextMatrix(i, clPersianName)) & "' , " & fgList.TextMatrix(i, clTypeID)
                If fgList.TextMatrix(i, clperNameChange) = 1 Then
                    AftStr = AftStr & " , 1"
                Else
                    AftStr = AftStr & " , 0"
                End If
                AftStr = "insert into Z_ReportFieldName (" & FieldStr & ") values (" & AftStr & ")"
            End If
            If AftStr <> "" Then
                ' A dictionary failure only shows a message. The loop goes on and the save still
                ' succeeds.
                If SQLLib.ExecuteX(AftStr, , , , True, , trans) < 0 Then
                    Msg("خطا در تكميل dictionary")
                End If
            End If
        Next
        ' Column list and value list are built in parallel, so any column added to one must be
        ' added to the other in the same position.
        FieldStr = " reportId, reportName, fileName, path, viewName, viewAlias, condition, indivFlag, viewClass , Status , suppDetail"
        ' Text is quoted through sqlText. Empty FileName, viewAlias and condition become NULL.
        ' Status goes through Val, so non-numeric text saves as 0. CheckState concatenates as its
        ' number, 1 when checked and 0 when unchecked.
        AftStr = Trim(ReportID.Text) & ",'" & sqlText(reportName.Text) & "'," & IIf(Trim(FileName.Text) = "", "null", "'" & sqlText(FileName.Text) & "' ") & ",'" & sqlText(Path.Text) & "','" & sqlText(viewName.Text) & "'," & IIf(Trim(viewAlias.Text) = "", "NULL", "'" & sqlText(viewAlias.Text) & "'") & "," & IIf(Trim(condition.Text) = "", "NULL", "'" & sqlText(condition.Text) & "'") & "," & cmbIndiv.SelectedIndex & " , " & viewClass.SelectedIndex + 1 & " , " & Str(Val(txtStatus.Text)) & " , " & chkSuppDetail.CheckState
        Dim specialViewForm As String
        ' At index 0 the column is left out of the insert, so new reports get the table's default
        ' for SpecialViewForm.
        If cmbSpecialForm.SelectedIndex <> 0 Then
            Select Case cmbSpecialForm.SelectedIndex
                Case 1
                    specialViewForm = "frmFact"
                Case 2
                    specialViewForm = "frmGRDB"
                Case 3
                    specialViewForm = "frmGoodInOut"
                Case 4
                    specialViewForm = "frmRecPay_new"
            End Select
            FieldStr = FieldStr & " , SpecialViewForm "
            AftStr = AftStr & " , '" & specialViewForm & "'"
        End If
        ' The existence check runs inside the same transaction and decides between insert and
        ' update.
        t = SQLLib.SelectX("Select * from Z_Report where ReportId = " & Trim(ReportID.Text), trans)
        FieldStr = FieldStr & " , Description"
        AftStr = AftStr & ", '" & sqlText(txtDesc.Text) & "' "
        If t.Rows.Count = 0 Then
            NewReport = True
            QStr = "insert into Z_Report (" & FieldStr & ") values (" & AftStr & ")"
            If SQLLib.ExecuteX(QStr, , , , True, , trans) < 0 Then
                Exit Function
            ElseIf Check1.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                FieldStr = "groupID , ReportID"
                AftStr = group.SelectedValue & " , " & Trim(ReportID.Text)
                QStr = "insert into Z_ReportInGroup (" & FieldStr & ") values (" & AftStr & ")"
                If SQLLib.ExecuteX(QStr, , , , , , trans) < 0 Then
                    Exit Function
                End If
            End If
        Else
            NewReport = False
            QStr = "Update Z_Report Set reportName = '" & sqlText(reportName.Text) & "'"
            QStr = QStr & ", FileName = " & IIf(Trim(FileName.Text) = "", "null", "'" & sqlText(FileName.Text) & "' ")
            QStr = QStr & ", Path = '" & sqlText(Path.Text) & "'"
            QStr = QStr & ",ViewName = '" & sqlText(viewName.Text) & "'"
            QStr = QStr & ", ViewAlias = " + CStr(IIf(Trim(viewAlias.Text) = "", "NULL", "'" & sqlText(viewAlias.Text) & "'"))
            QStr = QStr & ", Condition = " + CStr(IIf(Trim(condition.Text) = "", "NULL", "'" & sqlText(condition.Text) & "'"))
            QStr = QStr & " , InDivFlag = " & Str(cmbIndiv.SelectedIndex)
            QStr = QStr & ", ViewClass =" & Str(viewClass.SelectedIndex + 1)
            QStr = QStr & ", Status = " & Str(Val(txtStatus.Text))
            QStr = QStr & ", SuppDetail  = " & chkSuppDetail.CheckState
            QStr = QStr & " , Description = '" & sqlText(txtDesc.Text) & "'"
            ' Unlike the insert, the update writes NULL at index 0, which clears any earlier
            ' special form.
            QStr = QStr & " , SpecialViewForm = " & CStr(IIf(cmbSpecialForm.SelectedIndex <> 0, "'" & specialViewForm & "'", "NULL"))
            QStr = QStr & " where ReportId = " & Trim(ReportID.Text)

            If SQLLib.ExecuteX(QStr, , , , True, , trans) < 0 Then
                Exit Function
            End If

        End If

        'fgList
        QStr = "delete from Z_ReportField where reportID = " & Trim(ReportID.Text)
        If SQLLib.ExecuteX(QStr, , , , True, , trans) < 0 Then
            Exit Function
        End If
        FieldStr = "reportId, sequence, fieldName, persianName, typeId, comboSql, defaultValue, orderNo, orderType, fieldClass, defaultOperatorId,preconditionFlag , DynamicName,searchFieldType"
        For i = 1 To fgList.Rows - 1
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, clFilter, i, clFilter) = C1.Win.C1FlexGrid.Classic.CellCheckedSettings.flexChecked Then
                ' An empty sequence becomes 999, and empty comboSql, defaultValue, orderNo,
                ' operator, DynamicName and search code become NULL. comboSql, defaultValue and
                ' DynamicName skip sqlText; cmdSave_Click doubles their quotes with
                ' replaceSingleQuote before calling save.
                QStr = "insert into Z_ReportField (" & FieldStr & ") values (" & Trim(ReportID.Text) & " , " & IIf(fgList.TextMatrix(i, clSequence) = "", "999", fgList.TextMatrix(i, clSequence)) & " , '" & sqlText(fgList.TextMatrix(i, clFieldName)) & "'" & " , '" & sqlText(fgList.TextMatrix(i, clPersianName)) & "'" & " , " & fgList.TextMatrix(i, clTypeID) & " , " & IIf(Trim(fgList.TextMatrix(i, clComboSql)) = "", "NULL", "'" & Trim(fgList.TextMatrix(i, clComboSql)) & "'") & " , " & IIf(Trim(fgList.TextMatrix(i, clDefaultValue)) = "", "NULL", "'" & fgList.TextMatrix(i, clDefaultValue) & "'") & " , " & IIf(fgList.TextMatrix(i, clOrderNo) = "", "Null", fgList.TextMatrix(i, clOrderNo)) & " , " & fgList.ValueMatrix(i, clnumOrderType) & " , " & fgList.TextMatrix(i, clFieldClass) & " , " & IIf(fgList.TextMatrix(i, clDefaultOperatorID) = "", "NULL", fgList.TextMatrix(i, clDefaultOperatorID)) & " , " & IIf(fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, clpreConditionFlag, i, clpreConditionFlag) = C1.Win.C1FlexGrid.Classic.CellCheckedSettings.flexChecked, 1, 0) & " , " & IIf(Trim(fgList.TextMatrix(i, clDynamicName)) = "", "NULL", "'" & fgList.TextMatrix(i, clDynamicName) & "'") & "," & IIf(fgList.TextMatrix(i, clSearchCode) = "", "Null", fgList.TextMatrix(i, clSearchCode)) & ")"
                If SQLLib.ExecuteX(QStr, , , , True, , trans) < 0 Then
                    Exit Function
                End If
            End If
        Next
        save = True
        Msg("1")
    End Function

    ''' <summary>
    ''' Group selection is enabled only while the report is marked as grouped. Either change counts
    ''' as an unsaved edit.
    ''' </summary>
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        If Check1.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            group.Enabled = True
            cmdSave.Enabled = True
        Else
            group.Enabled = False
            cmdSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes True or False into column 1, the Filter checkbox, of every data row.
    ''' </summary>
    Private Sub CheckAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckAll.CheckStateChanged
        Dim i As Short
        If CheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then
            For i = 1 To fgList.Rows - 1
                fgList.TextMatrix(i, 1) = True
            Next
        Else
            For i = 1 To fgList.Rows - 1
                fgList.TextMatrix(i, 1) = False
            Next
        End If
    End Sub

    Private Sub chkSuppDetail_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSuppDetail.CheckStateChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Outside loading, changing the type produces a new ID whose first digit depends on the type,
    ''' and sets the matching Path.
    ''' </summary>
    Private Sub cmbIndiv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIndiv.SelectedIndexChanged
        If Not cmbIndiv.SelectedValue Is Nothing Then
            If loadingFlag = False Then
                ReportID.Text = repIDGenerate()
                Select Case cmbIndiv.SelectedIndex
                    Case 0              'عمومي
                        Path.Text = ("\..\Indiv\")
                    Case 1             'اختصاصي
                        Path.Text = ("\..\SISRep\")
                    Case 2              'ثابت
                        Path.Text = ("------")
                End Select
            End If
        End If
    End Sub

    Private Sub cmbSpecialForm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSpecialForm.SelectedIndexChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' After confirmation, runs DeleteReport in its own transaction. On success, Save stays enabled
    ''' because the deleted definition is still shown and can be written back.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        If Msg("آيا مطمئن هستيد", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim trans As System.Data.SqlClient.SqlTransaction
            trans = Pub1.MyCn.BeginTransaction
            Dim res As Boolean
            res = DeleteReport(trans)
            If res = True Then
                trans.Commit()
                Msg(".حذف انجام شد")
                SetState(SOMode.mdSingleResult)
                cmdSave.Enabled = True
            Else
                trans.Rollback()
                Msg(".خطا در حذف")
            End If
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs a view name. The stored procedure gets the view name as a Unicode literal, plus the
    ''' current ID, and its result replaces the grid contents.
    ''' </summary>
    Private Sub cmdFieldRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFieldRet.Click
        Dim QStr As String
        If Trim(viewName.Text) = "" Then
            QStr = "نام منظره را وارد كنيد."
            Msg(QStr)
            viewName.Focus()
            Exit Sub
        End If

        cmdSave.Enabled = True


        QStr = "Z_spReportFieldRet N'" & sqlText(Trim(viewName.Text)) & "' , '" & sqlText(Trim(ReportID.Text)) & "'"
        Tools.ReportFGOLE(QStr, fgList, "", True, False, False, -1, 1, Nothing, "")

    End Sub

    ''' <summary>
    ''' Enabled Save means unsaved edits, so confirmation is asked first. Both paths enter mdNew and
    ''' generate an ID for the current type and system.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        If cmdSave.Enabled = True Then
            If Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SetState(SOMode.mdNew)
                ReportID.Text = repIDGenerate()
                ReportID.Focus()
            End If
        Else
            SetState(SOMode.mdNew)
            ReportID.Text = repIDGenerate()
            ReportID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks, in order: report name, path, view name, then system and group, but only while Check1
    ''' is checked. It then requires at least one filter row and a type, caption and operator on
    ''' every row before asking to save.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim allCheck As Boolean
        Dim i As Integer
        Dim ColStr As String
        Dim trans As SqlClient.SqlTransaction

        If Trim(reportName.Text) = "" Then
            Msg(".نام گزارش را وارد كنيد")
            If reportName.Enabled = True Then reportName.Focus()
            Exit Sub
        End If
        If Trim(Path.Text) = "" Then
            Msg(".مسير فايل گزارش را وارد كنيد")
            If Path.Enabled = True Then Path.Focus()
            Exit Sub
        End If
        If Trim(viewName.Text) = "" Then
            Msg(".نام منظره را وارد كنيد")
            If viewName.Enabled = True Then viewName.Focus()
            Exit Sub
        End If
        ' And does not short-circuit here: CheckState converts to True when it is non-zero, so the
        ' system and group checks apply only to grouped reports.
        If Trim(CType(cmbsystem.SelectedValue, String)) = "" And Check1.CheckState Then
            Msg(".نام سيستم را وارد كنيد")
            If cmbsystem.Enabled = True Then cmbsystem.Focus()
            Exit Sub
        End If
        If Trim(CType(group.SelectedValue, String)) = "" And Check1.CheckState Then
            Msg(".نام گروه را وارد كنيد")
            If group.Enabled = True Then group.Focus()
            Exit Sub
        End If

        ColStr = ""
        allCheck = True
        For i = 1 To fgList.Rows - 1
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, clFilter, i, clFilter) = C1.Win.C1FlexGrid.Classic.CellCheckedSettings.flexChecked Then
                allCheck = False
                Exit For
            End If
        Next
        If allCheck = True Then
            Msg("حداقل يكي از فيلدها بايد بعنوان فيلتر انتخاب شود.")
            Exit Sub
        End If
        ' Every row is checked, including rows not marked as filters. Each incomplete row is added
        ' to the message as "name - caption - operator".
        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, clTypeID).Trim = "" Or fgList.TextMatrix(i, clPersianName).Trim = "" Or fgList.TextMatrix(i, clDefaultOperatorDsc).Trim = "" Then
                ColStr &= (" " & fgList.TextMatrix(i, clFieldName) & " - " & fgList.TextMatrix(i, clPersianName) & " - " & fgList.TextMatrix(i, clDefaultOperatorDsc))
            End If
        Next
        If ColStr.Trim <> "" Then
            Msg(("توجه   . " & ColStr & " مشخص نشده است قبل از ذخیره نوع ها- نام فارسی و عملگر پیش فرض  را تعیین کنید "))
            Exit Sub
        End If
        If Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            cmdSave.Enabled = False
            ' These three columns go into SQL without sqlText, so their quotes are doubled in the
            ' grid first.
            replaceSingleQuote(clDynamicName)
            replaceSingleQuote(clComboSql)
            replaceSingleQuote(clDefaultValue)
            trans = Pub1.MyCn.BeginTransaction
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim saved As Boolean
            ' An exception inside save is logged and treated like a False result, so the
            ' transaction is rolled back.
            Try
                saved = save(trans)
            Catch ex As Exception
                SQLLib.PushErr(ex.Message, 1)
                saved = False
            End Try
            If saved = True Then
                trans.Commit()
                SetState(SOMode.mdSingleResult)
                ' A new report must appear in the report tree, so the open frmReports has its tree
                ' cleared and its Load handler run again. This assumes that form is open.
                If NewReport = True Then
                    Dim frm As frmReports
                    frm = CType(System.Windows.Forms.Application.OpenForms("frmReports"), frmReports)
                    frm.reportTree.Nodes.Clear()
                    frm.frmReports_Load(Nothing, New System.EventArgs())
                End If
                Cursor = System.Windows.Forms.Cursors.Default
            Else
                trans.Rollback()
                SQLLib.PushErr("CmdSave: Can't Complete The Operations!", 1)
                DevTools.QueryErrors(False)
                Cursor = System.Windows.Forms.Cursors.Default
                Msg("خطا در ثبت.")
                cmdSave.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Doubles each lone single quote in one grid column and skips quotes already doubled. For
    ''' example, a'b has its quote at 2 followed by b, so it becomes a''b and the search resumes at
    ''' 4. Text already holding a''b is left as is, so a second run does not change it.
    ''' </summary>
    Sub replaceSingleQuote(ByVal Col As Short)
        Dim i, j As Short
        j = 1
        For i = 1 To fgList.Rows - 1
            j = 1
            j = InStr(j, fgList.TextMatrix(i, Col), "'", CompareMethod.Binary)
            Do While j > 0
                If Mid(fgList.TextMatrix(i, Col), j + 1, 1) <> "'" Then
                    fgList.TextMatrix(i, Col) = (Mid(fgList.TextMatrix(i, Col), 1, j) & "'" & VB.Right(fgList.TextMatrix(i, Col), Len(fgList.TextMatrix(i, Col)) - j))
                End If
                j = j + 2
                j = InStr(j, fgList.TextMatrix(i, Col), "'", CompareMethod.Binary)
            Loop
        Next
    End Sub
    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a SQL string literal.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' mdEdit keeps the current definition on screen. Clearing the system makes the user pick one,
    ''' and that pick generates a new ID through cmbsystem_TextChanged, so saving creates a copy.
    ''' </summary>
    Private Sub cmdSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveAs.Click
        SetState(SOMode.mdEdit)
        cmbsystem.SelectedIndex = -1
        ReportID.Focus()
    End Sub

    Private Sub condition_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles condition.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub cmbSpecialForm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSpecialForm.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub condition_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles condition.Enter
        condition.SelectAll()
    End Sub
    ''' <summary>
    ''' Returns one more than the highest orderNo among rows with the same order type, starting at
    ''' 1. For example, type-0 rows numbered 1 and 2 give 3. If a row's order-type text cannot be
    ''' converted, the handler shows the error and returns the value reached so far.
    ''' </summary>
    Function nextOrderNo(ByVal OrderType As Short) As Short
        On Error GoTo Err_Renamed
        nextOrderNo = 1
        Dim i As Integer
        For i = 1 To fgList.Rows - 1
            If CType(fgList.TextMatrix(i, clnumOrderType), Double) = OrderType And fgList.ValueMatrix(i, 8) >= nextOrderNo Then
                nextOrderNo = fgList.ValueMatrix(i, 8) + 1
            End If
        Next
        Exit Function
Err_Renamed:
        MsgBox(Err.Description)
    End Function
    ''' <summary>
    ''' Keeps the hidden companion columns in step with what the user picked in each column's
    ''' editor.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        cmdSave.Enabled = True
        Select Case eventArgs.Col
            Case clPersianName
                ' Sets the rename flag only when the caption differs from its text at the moment
                ' the cell became current. save uses that flag to update or insert the dictionary
                ' row.
                If Trim(fgList.TextMatrix(eventArgs.Row, clPersianName)) <> Trim(preContent) Then
                    fgList.TextMatrix(eventArgs.Row, clperNameChange) = 1
                End If
            Case clOrderType
                Dim cbType As New System.Windows.Forms.ComboBox
                cbType = CType(fgList.ColumnCollection(clOrderType).Editor, System.Windows.Forms.ComboBox)
                ' Stores the chosen index, 0 or 1, as the numeric order type, and numbers an
                ' unnumbered row after the last row of that type.
                fgList.TextMatrix(eventArgs.Row, clnumOrderType) = cbType.SelectedIndex
                If Trim(fgList.TextMatrix(eventArgs.Row, clOrderNo)) = "" Then
                    fgList.TextMatrix(eventArgs.Row, clOrderNo) = nextOrderNo(fgList.TextMatrix(eventArgs.Row, clnumOrderType))
                End If
            Case clTypeDsc
                Dim cbType As New System.Windows.Forms.ComboBox
                Dim strSQL As String
                cbType = CType(fgList.ColumnCollection(clTypeDsc).Editor, System.Windows.Forms.ComboBox)
                ' A new type changes which operators are valid. The operator editor is rebuilt for
                ' that typeId, and the row's operator text and ID are cleared.
                fgList.TextMatrix(eventArgs.Row, clTypeID) = cbType.SelectedValue
                Dim rs As DataTable
                strSQL = "select operatorID,operatorDesc from Z_ReportOperator " & IIf(fgList.TextMatrix(eventArgs.Row, clTypeID) = "", "", " where typeID = " & fgList.TextMatrix(eventArgs.Row, clTypeID))
                rs = SQLLib.SelectX(strSQL)
                cbType = New System.Windows.Forms.ComboBox
                With cbType
                    .DisplayMember = "operatorDesc"
                    .ValueMember = "operatorID"
                    .DataSource = rs
                End With
                CType(fgList.ColumnCollection(clDefaultOperatorDsc), C1.Win.C1FlexGrid.RowCol).Editor = cbType

                fgList.TextMatrix(eventArgs.Row, clDefaultOperatorDsc) = ""
                fgList.TextMatrix(eventArgs.Row, clDefaultOperatorID) = ""
            Case clDefaultOperatorDsc
                Dim cbType As New System.Windows.Forms.ComboBox
                cbType = CType(fgList.ColumnCollection(clDefaultOperatorDsc).Editor, System.Windows.Forms.ComboBox)
                fgList.TextMatrix(eventArgs.Row, clDefaultOperatorID) = cbType.SelectedValue
            Case clSequence
                ' The sequence edit is passed to Tools for checking, and the whole sequence column
                ' is then renumbered.
                Tools.validateOrderNoOLE(fgList, eventArgs.Row, eventArgs.Col)
                Tools.ordinateOrderNoOLE(fgList, clSequence)
        End Select

    End Sub

    ''' <summary>
    ''' preContent is captured on every move. The operator and default-value editors are rebuilt
    ''' only when the row changes, filtered by that row's typeId; an empty type gives unfiltered
    ''' lists.
    ''' </summary>
    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        preContent = CType(fgList.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1), String)
        If eventArgs.NewRange.IsValid And eventArgs.OldRange.IsValid Then
            If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Then
                Dim rs As DataTable
                Dim strSQL As String
                strSQL = "select operatorID,operatorDesc from Z_ReportOperator " & IIf(fgList.TextMatrix(eventArgs.NewRange.r1, clTypeID) = "", "", "where typeID = " & fgList.TextMatrix(eventArgs.NewRange.r1, clTypeID))
                rs = SQLLib.SelectX(strSQL)
                Dim cbType As System.Windows.Forms.ComboBox
                cbType = New System.Windows.Forms.ComboBox
                With cbType
                    .DisplayMember = "operatorDesc"
                    .ValueMember = "operatorID"
                    .DataSource = rs
                End With
                CType(fgList.ColumnCollection(clDefaultOperatorDsc), C1.Win.C1FlexGrid.RowCol).Editor = cbType

                strSQL = "select sqlValue,DefName from Z_ReportDefault " & IIf(fgList.TextMatrix(eventArgs.NewRange.r1, clTypeID) = "", "", "where typeID = " & fgList.TextMatrix(eventArgs.NewRange.r1, clTypeID))
                rs = SQLLib.SelectX(strSQL)
                cbType = New System.Windows.Forms.ComboBox
                With cbType
                    .DisplayMember = "sqlValue"
                    .ValueMember = "sqlValue"
                    .DataSource = rs
                End With
                ' Display and value are both sqlValue, so the chosen expression text itself lands
                ' in the DefaultValue cell.
                CType(fgList.ColumnCollection(clDefaultValue), C1.Win.C1FlexGrid.RowCol).Editor = cbType

            End If
        End If

    End Sub

    ''' <summary>
    ''' User edits to the field name are cancelled, as are edits to the sequence on rows whose
    ''' fieldClass is 2.
    ''' </summary>
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        If e.Col = clFieldName Or (e.Col = clSequence And fgList.ValueMatrix(e.Row, clFieldClass) = 2) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub FileName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
        FileName.SelectAll()
    End Sub
    ''' <summary>
    ''' The prefix digit comes from the type (0 gives 5, 1 gives 1, 2 gives 9), followed by the
    ''' system code in two digits. For example, type 0 and system 3 give 503. If 503012 is the
    ''' highest ID starting with 503, the result is 503013; if none exists, it is 503001.
    ''' </summary>
    Function repIDGenerate() As String
        Dim maxRepID As String
        Select Case cmbIndiv.SelectedIndex
            Case 0
                repIDGenerate = "5"
            Case 1
                repIDGenerate = "1"
            Case 2
                repIDGenerate = "9"
        End Select
        repIDGenerate = repIDGenerate & VB6.Format(cmbsystem.SelectedValue, "00")
        maxRepID = "select max(reportID) as maxRepID from Z_Report where substring(cast(ReportID as varchar(15)),1,3) = " & repIDGenerate
        Dim rSTmaxRepID As DataTable
        rSTmaxRepID = SQLLib.SelectX(maxRepID)
        If rSTmaxRepID.Rows.Count > 0 And Not IsDBNull(rSTmaxRepID.Rows(0).Item("maxRepID")) Then
            repIDGenerate = rSTmaxRepID.Rows(0).Item("maxRepID") + 1
        Else
            repIDGenerate = repIDGenerate & "001"
        End If

    End Function

    ''' <summary>
    ''' Enter is passed to Tools.MoveHandle; other keys are ignored.
    ''' </summary>
    Private Sub frmReportDesign_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            Tools.MoveHandle(CShort(KeyCode))
        End If
    End Sub

    Private Sub frmReportDesign_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Path_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Path.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub Path_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Path.Enter
        Path.SelectAll()
    End Sub
    Private Sub ReportID_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReportID.Enter
        ReportID.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter loads the typed ID through GetData.
    ''' </summary>
    Private Sub ReportID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ReportID.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Trim(ReportID.Text) = "" Then
            ReportID.Focus()
            ReportID.Text = ""
        End If
        If KeyCode = 13 Then
            GetData()
        End If

    End Sub

    Private Sub reportName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles reportName.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub reportName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles reportName.Enter
        reportName.SelectAll()
    End Sub

    ''' <summary>
    ''' Reloads the groups for the chosen system and preselects the first one. Outside loading, it
    ''' also regenerates the ID, because the system code is part of it.
    ''' </summary>
    Private Sub cmbsystem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsystem.TextChanged
        If Not cmbsystem.SelectedValue Is Nothing Then
            If loadingFlag = False Then ReportID.Text = repIDGenerate()
            Dim ss As String = "systemid = " & cmbsystem.SelectedValue
            Dim dt As DataTable = SQLLib.UseX("Z_ReportGroup", ss)
            If dt.Rows.Count = 0 Then
                group.DataSource = Nothing
                group.SelectedValue = ""
            Else
                group.DataSource = dt
                group.SelectedValue = dt.Rows(0).Item("GroupId")
            End If
        End If
    End Sub

    Private Sub txtDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDesc.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub viewAlias_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles viewAlias.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub viewAlias_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles viewAlias.Enter
        viewAlias.SelectAll()
    End Sub

    Private Sub viewClass_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles viewClass.TextChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the view list from sysobjects by object type: index 0 gives tables and views, 1 gives
    ''' table-valued functions, and 2 gives stored procedures.
    ''' </summary>
    Private Sub viewClass_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles viewClass.Leave
        Dim sel As String
        sel = "xtype = "
        Select Case viewClass.SelectedIndex
            Case 0
                sel = "xtype in ('U','V')"
            Case 1
                sel = "xtype = 'TF'"
            Case 2
                sel = "xtype = 'P'"
        End Select
        viewName.DataSource = SQLLib.UseX("sysobjects", sel, , "name")
    End Sub

    Private Sub viewName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewName.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub group_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles group.TextChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces the shown description with the combo's fieldType value, which is the value save
    ''' writes as searchFieldType.
    ''' </summary>
    Private Sub fgList_LeaveEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.LeaveEdit
        If e.Col = clSearchCode Then
            Dim cbType As System.Windows.Forms.ComboBox
            cbType = CType(fgList.ColumnCollection(clSearchCode).Editor, System.Windows.Forms.ComboBox)
            fgList.Item(e.Row, e.Col) = cbType.SelectedValue
            cmdSave.Enabled = True
        End If
    End Sub

End Class
