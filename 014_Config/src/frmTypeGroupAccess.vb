' The form lets a user view and change which type groups have access for each type mode and type,
' in a flex grid with one editable access column. Choosing a mode reloads the type combo and
' clears the grid. The Retrieve button calls LoadData, which runs a stored procedure filtered by
' mode, type number and access option, then fills and shades the grid. The Save button calls
' PostData, which inserts checked rows and deletes unchecked ones in one transaction, then commits
' and reloads. The mode sent to the server is the mode combo's index plus one, so index 0 becomes
' mode 1.
Imports JMPUB

Friend Class frmTypeGroupAccess
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column indexes. clId holds the stored record id and is hidden on load; an empty id
    ''' marks a row that has no stored access record, which PostData relies on.
    ''' </summary>
    Const clId As Short = 0
    Const clTypeNo As Short = 1
    Const clTypeDesc As Short = 2
    Const clTGCode As Short = 3
    Const clTGName As Short = 4
    Const clAccess As Short = 5
    ''' <summary>
    ''' Type list bound to cmbType, replaced whenever the mode changes.
    ''' </summary>
    Dim RSType As DataTable
    ''' <summary>
    ''' Save is disabled and every data row is dropped, keeping the header row, so rows loaded under
    ''' one mode can't be saved under another.
    ''' </summary>
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        Fill_cmbType(cmbMode.SelectedIndex)
        CmdSave.Enabled = False
        flxTypeAccessGroup.Rows = 1
    End Sub
    Private Sub cmbMode_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbMode.MouseDoubleClick

        Fill_cmbType(cmbMode.SelectedIndex)

    End Sub
    Private Sub cmbType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.TextChanged
        ' The text box gets the selected type number, and LoadData reads it as the type filter.
        txtType.Text = cmbType.SelectedValue

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from Z_spTypeGroupsAccess for the current mode, type and access option; on
    ''' any error it jumps to ErrHandler, which reports the error and restores the cursor.
    ''' </summary>
    Public Sub LoadData()
        On Error GoTo ErrHandler
        Dim HasTran As Boolean
        Dim MySQL As String
        Dim RetOK As Boolean
        Dim ErrTitle As Short
        Dim TypeNoVal, AccessMode As Short
        ErrTitle = 1
        RetOK = 1
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim i As Short
        Dim RS As DataTable
        Dim RC As Integer
        Dim tmpTypeNoVal As Int32
        ' An empty type becomes 0, the same number as the extra entry that every type list query
        ' adds.
        If txtType.Text = "" Then
            TypeNoVal = 0
        Else
            TypeNoVal = txtType.Text
        End If

        ' Option Both gives 2, Yes gives 1, No gives 0; if none is checked, AccessMode keeps its
        ' default of 0.
        If optBoth.Checked = True Then AccessMode = 2
        If optYes.Checked = True Then AccessMode = 1
        If optNo.Checked = True Then AccessMode = 0


        ' Rows are removed from the bottom up so that removing one doesn't shift the indexes still
        ' to be visited; row 0, the header, stays.
        If flxTypeAccessGroup.Rows - 1 > 0 Then
            For i = flxTypeAccessGroup.Rows - 1 To 1 Step -1
                flxTypeAccessGroup.RemoveItem(i)
            Next i
        End If
        With (flxTypeAccessGroup)
            ' Example: mode index 0, type 5 and Yes give "Exec Z_spTypeGroupsAccess 1,5,1"; with
            ' Both, the last argument is Null.
            RS = SQLLib.SelectX("Exec Z_spTypeGroupsAccess " & cmbMode.SelectedIndex + 1 & "," & TypeNoVal & "," _
                          & IIf(AccessMode = 2, "Null", AccessMode))
            If RS.Rows.Count > 0 Then
                Dim MixTypeNo As Boolean
                ' Drawing is switched off while the rows are filled and switched back on after the
                ' loop.
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                ' One grid row per record, plus the header row.
                .Rows = RS.Rows.Count + 1
                CmdSave.Enabled = True
                RC = 0
                tmpTypeNoVal = 0
                MixTypeNo = False
                For Each Itemrow As DataRow In RS.Rows
                    RC = RC + 1

                    .TextMatrix(RC, clId) = Trim(NullCheck(Itemrow.Item("id"), ""))
                    .TextMatrix(RC, clTypeNo) = Trim(NullCheck(Itemrow.Item("TypeNo"), ""))
                    .TextMatrix(RC, clTypeDesc) = Trim(NullCheck(Itemrow.Item("TypeName"), ""))
                    .TextMatrix(RC, clTGCode) = Trim(NullCheck(Itemrow.Item("TGCode"), ""))
                    .TextMatrix(RC, clTGName) = Trim(NullCheck(Itemrow.Item("TGName"), ""))
                    flxTypeAccessGroup.Item(RC, clAccess) = Trim(NullCheck(Itemrow("Access"), False))
                    ' The band colour flips each time TypeNo differs from the previous row's;
                    ' tmpTypeNoVal is 0 for the first row, so the first run is white. TypeNo
                    ' 3,3,7,7,9 gives white, white, blue, blue, white.
                    If tmpTypeNoVal <> 0 And Itemrow.Item("TypeNo") <> tmpTypeNoVal Then
                        MixTypeNo = Not MixTypeNo
                    End If
                    .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RC, 0, RC, .Cols - 1) = IIf(MixTypeNo = True, Color.LightBlue, Color.White)
                    tmpTypeNoVal = Itemrow.Item("TypeNo")
                Next
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                ' Merging shows each run of equal type number and description as one cell, limited
                ' by the restrict-rows merge mode set on load.
                .MergeCol(clTypeNo) = True
                .MergeCol(clTypeDesc) = True
            End If
        End With
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
' ADO errors are checked first, then VB errors; only if neither is recognised is an unknown-error
' message pushed before the general failure message.
ErrHandler:
        RetOK = False
        If CheckAdoErr(Err, ErrTitle) = False Then
            If CheckVBErr(ErrTitle) = False Then
                MySQL = "CmdSave: Unknown Error! "
                PushErr(MySQL, ErrTitle)
            End If
        End If
        If HasTran Then
            HasTran = 0
        End If
        MySQL = "CmdSave: Can't Complete The Operations!"
        PushErr(MySQL, ErrTitle)
        Call DevTools.QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Mode_ is the mode number, the combo index plus one. Every grid row is processed inside one
    ''' transaction, so a failure on any row rolls back all of them.
    ''' </summary>
    Public Sub PostData(ByRef Mode_ As String)
        On Error GoTo ErrHandler
        Dim HasTran As Boolean
        Dim MySQL As String
        Dim RetOK As Integer
        Dim ErrTitle As Short
        Dim RS As DataTable
        ErrTitle = 1
        RetOK = 1
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim trans1 As SqlClient.SqlTransaction
        Dim i As Integer
        trans1 = MyCn.BeginTransaction()
        HasTran = True
        With flxTypeAccessGroup
            For i = 1 To .Rows - 1
                    ' A checked row with no id is inserted only if a query in the same transaction
                    ' finds no existing record for that mode, type and group. Checked rows that
                    ' already have an id are left alone.
                    If flxTypeAccessGroup.Item(i, clAccess) = True Then

                        If Trim(.TextMatrix(i, clId)) = "" Then
                            MySQL = "Select * From TypeGroupsAccess Where TypeMode=" & Trim(Mode_) & " And TypeNo=" & Trim(.TextMatrix(i, clTypeNo)) & "And TGCode=" & Trim(.TextMatrix(i, clTGCode))
                            RS = SQLLib.SelectX(MySQL, trans1)
                            If RS.Rows.Count = 0 Then
                                MySQL = " Insert Into TypeGroupsAccess (TypeMode , TypeNo , TGCode ) "
                                MySQL = MySQL & " Values(" & Trim(Mode_) & "," & Trim(.TextMatrix(i, clTypeNo)) & "," & Trim(.TextMatrix(i, clTGCode)) & " ) "
                                RetOK = SQLLib.ExecuteX(MySQL, False, , , True, ErrTitle + 1, trans1)
                                ' A negative result skips the error checks and goes straight to
                                ' the rollback.
                                If RetOK < 0 Then GoTo RollbackTran
                            End If

                        End If
                    Else
                    ' An unchecked row that has an id is deleted by that id. An unchecked row
                    ' without an id needs no work.
                    If Trim(.TextMatrix(i, clId)) <> "" Then
                        If .ValueMatrix(i, clAccess) = 0 Then
                            MySQL = "Delete From   TypeGroupsAccess Where  Id = " & Trim(.TextMatrix(i, clId))
                            RetOK = SQLLib.ExecuteX(MySQL, False, , , True, ErrTitle + 1, trans1)
                            If RetOK < 0 Then GoTo RollbackTran
                        End If
                    End If
                End If
            Next
        End With

        HasTran = False
        trans1.Commit()
        ' Reloading after the commit gives newly inserted rows their ids, so a second save won't
        ' try to insert them again.
        LoadData()
        Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(ChrW(160) & "џнн—«" & ChrW(160) & " Ћ»" & ChrW(160) & " ‘ѕ")
        Exit Sub
ErrHandler:
        RetOK = False
        If CheckAdoErr(Err, ErrTitle) = False Then
            If CheckVBErr(ErrTitle) = False Then
                MySQL = "CmdSave: Unknown Error! "
                PushErr(MySQL, ErrTitle)
            End If
        End If

        '------------------------------------------------------------
RollbackTran:
        If HasTran Then
            trans1.Rollback()
            HasTran = False
        End If
        MySQL = "CmdSave: Can't Complete The Operations!"
        PushErr(MySQL, ErrTitle)
        Call DevTools.QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Every column except the access column is read-only.
    ''' </summary>
    Private Sub flxTypeAccessGroup_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxTypeAccessGroup.BeforeEdit
        If e.Col <> clAccess Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The grid is set up before the first load: the id column is hidden and merging is limited to
    ''' rows. Mode index 0 is selected, then the base type list is loaded, which is the same query
    ''' Fill_cmbType uses for mode 0.
    ''' </summary>
    Private Sub frmTypeGroupAccess_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        CFP(Me)
        With (flxTypeAccessGroup)
            .ColHidden(clId) = True
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
        End With
        cmbMode.SelectedIndex = 0
        Dim str As String
        ' The Union adds a row with type number 0 to the base types, and the whole list is sorted
        ' by description.
        str = "select typeno,ltrim(rtrim(typedsc)) as TypeDsc from basetype Union"
        str = str & " SELECT 0 as Typeno , ' еге' as TypeDsc"
        str = str & " order by typedsc"
        RSType = SQLLib.SelectX(str)
        cmbType.DataSource = RSType
    End Sub

    Private Sub txtType_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' PrgKeyPress may set the key to 0 in number mode; that keystroke is then marked handled so it
    ''' is dropped.
    ''' </summary>
    Private Sub txtType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim keyascii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(keyascii, mduRS.KeyMode.Number)
        eventArgs.KeyChar = ChrW(keyascii)
        If keyascii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' A typed number selects the matching type in the combo, and empty text clears the selection.
    ''' </summary>
    Private Sub txtType_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        cmbType.SelectedValue = txtType.Text
        If txtType.Text = "" Then
            cmbType.SelectedIndex = -1
        End If
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' num is the mode index. 0 lists base types, 1 and 2 list goodrdtype rows with rdtype 1 or 2,
    ''' and 3 lists factType. Each list gets an extra type 0 row and is sorted by description.
    ''' </summary>
    Private Sub Fill_cmbType(ByRef num As Short)
        Dim str As String
        str = ""
        cmbType.Text = ""
        Select Case num
            Case 0
                cmbType.Text = ""
                str = "select typeno,ltrim(rtrim(typedsc)) as TypeDsc from basetype Union"
                str = str & " SELECT 0 as Typeno , ' еге' as TypeDsc"
                str = str & " order by typedsc"
            Case 1
                str = "SELECT RecDlvType as Typeno, ltrim(rtrim(RecDlvTypeDsc)) as TypeDsc"
                str = str & " FROM goodrdtype where rdtype=1 "
                str = str & "   Union SELECT 0 as Typeno , ' еге' as TypeDsc"
                str = str & " order by typedsc"
            Case 2
                str = "SELECT RecDlvType as Typeno, ltrim(rtrim(RecDlvTypeDsc)) as TypeDsc"
                str = str & " FROM goodrdtype where rdtype=2 "
                str = str & "   Union SELECT 0 as Typeno , ' еге' as TypeDsc"
                str = str & " order by typedsc"
            Case 3
                str = "select typeno,ltrim(rtrim(typedsc)) as TypeDsc from factType  Union"
                str = str & " SELECT 0 as Typeno , ' еге' as TypeDsc"
                str = str & " order by typedsc"
        End Select
        RSType = SQLLib.SelectX(str)
        cmbType.DataSource = RSType
    End Sub

    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        If Trim(cmbMode.Text) <> "" Then LoadData()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The index plus one is turned into text by the String parameter, so index 2 is saved as
        ' mode "3".
        If Trim(cmbMode.Text) <> "" Then PostData(cmbMode.SelectedIndex + 1)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
