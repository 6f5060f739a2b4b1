' Loads accounting document lines for a date range into the fgList flex grid and handles the
' EqGrid editing grid. LoadDataFlex runs one joined query, then gives each column a caption by its
' position, and sets its type, editability and visibility. When an EqGrid cell is edited, its code
' column's description is looked up in an in-memory lookup table and written to the matching
' description column. The edited cell is also recorded in modifiedCells, which RowCellStyle and
' CellExists read to highlight it. Other handlers open a search form on Ctrl+H and switch layout
' customization on and off.
Imports JMPUB.SQLLib
Imports JMPUB.DateConvert
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

Imports DevExpress.XtraPivotGrid
Partial Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills fgList with one row per document item, where each item is joined to its document
    ''' header and to the description tables. On success it re-enables the date boxes and buttons.
    ''' On failure it reports the error and returns with the grid unformatted.
    ''' </summary>
    Private Sub LoadDataFlex()
        Dim QUEve As String, i As Integer, errnum As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        ' The filter uses BETWEEN, so both ends of the range are inclusive. The two date boxes are
        ' converted by DtoN and joined straight into the SQL text. The order of the SELECT list
        ' fixes column positions 0 to 37, which the caption loop below relies on.
        QUEve = "SELECT 0 as RowId, cast(0  as Bit) as Sel ,cast(A.AutoFlag as bit) as AutoFlag,A.DocStatus,case when A.DocStatus=0 then 'بررسی نشده' when A.DocStatus=1 then 'تایید نشده' when  A.DocStatus=2 then 'تایید شده' end As DocStatusName,A.FinancYear,A.TempDocNo,A.AlDocNo,A.TotaldocNo,A.StrDocDate,A.DocDate,A.InsertDate,A.SystemCode,S.SysDesc,A.UserCode,U.UserName,A.OKUserCode,UOK.UserName AS OKUserName,A.DocOpCode,BD.DocDesc AS BDocDesc,A.DocDesc,cast(0 as bit) as FlagH,AI.TotalAccCode,TOT.TotalAccDesc,AI.AstAccCode,AST.AstAccDesc,AI.DetailAccCode2,D2.DetailAccDesc AS DetailAccDesc2,AI.DetailAccCode,D1.DetailAccDesc AS DetailAccDesc1,AI.DetailAccCode3,D3.DetailAccDesc AS DetailAccDesc3,AI.ArticleDesc,AI.DebtPrice,AI.CredPrice,AI.idRow,AI.idAutoDoc,cast(0 as bit) as  FlagR" _
                + " FROM dbo.A_AccDocuments A INNER join dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo LEFT OUTER JOIN dbo.A_TotalAccIdent TOT ON AI.TotalAccCode = TOT.TotalAccCode LEFT OUTER JOIN dbo.A_AstAccIdent AST " _
                + " ON AI.TotalAccCode = AST.TotalAccCode AND AI.AstAccCode = AST.AstAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON AI.DetailAccCode = D1.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D2 ON AI.DetailAccCode2 = D2.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D3 ON AI.DetailAccCode3 = D3.DetailAccCode LEFT OUTER JOIN dbo.Z_Systems S ON A.SystemCode=S.SysCode LEFT OUTER JOIN dbo.Z_Users U ON A.UserCode = U.UserCode LEFT OUTER JOIN dbo.Z_Users UOK ON A.OKUserCode = UOK.UserCode LEFT OUTER JOIN dbo.BaseDoc BD ON A.DocOpCode = BD.OpCode Where DocDate BetWeen " & DtoN(TxtFdate.Text).ToString & " And " & DtoN(TxtTdate.Text).ToString

        Me.Cursor = Cursors.WaitCursor

        ' On failure the error is checked by CheckAdoErr and then by CheckVBErr before the generic
        ' message is pushed. The cursor is then reset and CmdSave re-enabled, so the form is not
        ' left in a busy state.
        If Not ReportFGOLEFlex(QUEve, fgList, Nothing, Nothing, False) Then
            Dim ErrObj As ErrObject = Err
            If Not CheckAdoErr(ErrObj, errnum, False) Then
                If Not CheckVBErr(errnum) Then PushErr("CmdSave: Unknown Error! ", errnum)
            End If
            Me.Cursor = Cursors.Default
            Call QueryErrors(False)
            CmdSave.Enabled = True
            Exit Sub
        End If
        Dim ColNm As String
        Dim V As Boolean
        Dim c As C1.Win.C1FlexGrid.Column
        ' Captions are assigned by index, not by name, so adding, removing or reordering a field
        ' in the SELECT list shifts every caption after it. Any column past index 37 gets an empty
        ' caption.
        For i = 0 To fgList.Cols.Count - 1
            ColNm = ""
            V = True

            Select Case i
                Case 0
                    ColNm = "ردیف"
                Case 1
                    ColNm = "انتخاب"
                Case 2
                    ColNm = "خودکار"
                Case 3
                    ColNm = "کدوضعیت"
                Case 4
                    ColNm = "وضعیت"

                Case 5
                    ColNm = "سال"
                Case 6
                    ColNm = "شماره موقت"

                Case 7
                    ColNm = "شماره دائم"

                Case 8

                    ColNm = "شماره کل"
                Case 9

                    ColNm = "تاریخ"
                Case 10
                    ColNm = "تاریخ عددی"
                Case 11
                    ColNm = "تاریخ ثبت"

                Case 12
                    ColNm = "کد سیستم"

                Case 13
                    ColNm = "سیستم"
                Case 14
                    ColNm = "کد کاربر"
                Case 15
                    ColNm = "نام كاربر"
                Case 16
                    ColNm = "کدتاییدکننده"
                Case 17
                    ColNm = "نام تایید کننده"
                Case 18
                    ColNm = "کد عملیاتی"
                Case 19
                    ColNm = "شرح عملیاتی"
                Case 20
                    ColNm = "شرح سند"

                Case 21
                    ColNm = "FlagH"
                Case 22

                    ColNm = "کدکل"
                Case 23

                    ColNm = "شرح کل"
                Case 24
                    ColNm = "کدمعین"
                Case 25
                    ColNm = "شرح معین"
                Case 26
                    ColNm = "کدمرکز/تفصیل دوم"
                Case 27
                    ColNm = "شرح مرکز/شرح تفصیل دوم"
                Case 28
                    ColNm = "کدتفصیل1"
                Case 29
                    ColNm = "شرح تفصیل 1"
                Case 30
                    ColNm = "کدتفصیل 3"
                Case 31
                    ColNm = "شرح تفصیل 3"
                Case 32
                    ColNm = "آرتیکل"
                Case 33
                    ColNm = "بدهکار"
                Case 34
                    ColNm = "بستانکار"

                Case 35
                    ColNm = "idRow"
                Case 36
                    ColNm = "idAutoDoc"
                Case 37
                    ColNm = "FlagR"
            End Select
            fgList.Cols(i).Caption = ColNm

            c = fgList.Cols(i)
            ' The branches are tried in order: Boolean or Byte, then any other value type except
            ' Date, then String, then Date. A column of any other type keeps its caption but gets
            ' no type or alignment settings.
            If (c.DataType Is GetType(Boolean) Or c.DataType Is GetType(Byte)) Then
                ' FlagH and FlagR are the only flag columns made read-only. Because V is True
                ' here, they are also hidden. Every other Boolean or Byte column, such as Sel or
                ' AutoFlag, ends up editable and visible.
                If (fgList.Cols(i).Name = "FlagH" Or fgList.Cols(i).Name = "FlagR") Then
                    fgList.Cols(i).AllowEditing = False
                    fgList.Cols(i).DataType = Type.GetType(EEtype.Boolean)
                    fgList.Cols(i).TextAlign = TextAlignEnum.GeneralCenter
                    fgList.Cols(i).Visible = Not V
                Else
                    fgList.Cols(i).AllowEditing = False
                    fgList.Cols(i).DataType = Type.GetType(EEtype.Boolean)
                    fgList.Cols(i).AllowEditing = True
                    fgList.Cols(i).TextAlign = TextAlignEnum.LeftCenter
                    fgList.Cols(i).Visible = V
                End If
            ElseIf c.DataType.IsValueType AndAlso Not c.DataType Is GetType(Date) Then
                fgList.Cols(i).AllowEditing = False
                fgList.Cols(i).DataType = Type.GetType(EEtype.CY)
                fgList.Cols(i).Format = "N0"
                If Not c.Name = "RowId" Then fgList.Cols(i).AllowEditing = True

                fgList.Cols(i).TextAlign = TextAlignEnum.GeneralCenter
                fgList.Cols(i).Visible = V
            ElseIf c.DataType Is GetType(String) Then
                fgList.Cols(i).AllowEditing = True
                fgList.Cols(i).DataType = Type.GetType(EEtype.TX)
                fgList.Cols(i).AllowEditing = False
                fgList.Cols(i).TextAlign = TextAlignEnum.GeneralCenter
                fgList.Cols(i).Visible = V
            ElseIf c.DataType Is GetType(Date) Then
                fgList.Cols(i).AllowEditing = True
                fgList.Cols(i).DataType = Type.GetType(EEtype.dat)
                fgList.Cols(i).AllowEditing = False
                fgList.Cols(i).TextAlign = TextAlignEnum.GeneralCenter
                fgList.Cols(i).Visible = V
            End If
            c = Nothing
            ' These columns are hidden by name whatever their type branch set, so this check must
            ' come after the type branches. The raw DocDate is hidden, and StrDocDate at index 9
            ' stays visible.
            If fgList.Cols(i).Name = "DocDate" Or fgList.Cols(i).Name = "DocStatus" Or fgList.Cols(i).Name = "SystemCode" Or fgList.Cols(i).Name = "UserName" Or fgList.Cols(i).Name = "OKUserName" Or fgList.Cols(i).Name = "idRow" Or fgList.Cols(i).Name = "idAutoDoc" Or fgList.Cols(i).Name = "FlagR" Or fgList.Cols(i).Name = "FlagH" Then
                fgList.Cols(i).Visible = False
            End If
            fgList.Cols(i).AllowSorting = True
        Next
        fgList.AutoResize = True
        TxtFdate.Enabled = True
        TxtTdate.Enabled = True
        CmdRet.Enabled = True
        ChkComptFlag.Enabled = True

        CmdSave.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
#Region "ChangeGridFlatCol"
    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        Call LoadData()
    End Sub

    ''' <summary>
    ''' Keeps each description column in step with its code column. The edited value is matched
    ''' against the lookup table's key, and the first matching row's trimmed description is written
    ''' into the same row. If no row matches, the description keeps its old value.
    ''' </summary>
    Private Sub EqGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles EqGrid.CellValueChanged
        If e.Column.FieldName = "SystemCode" Or e.Column.FieldName = "DocStatus" Or e.Column.FieldName = "UserCode" Or e.Column.FieldName = "OKUserCode" Or e.Column.FieldName = "DocOpCode" Or e.Column.FieldName = "TotalAccCode" Or e.Column.FieldName = "AstAccCode" Or e.Column.FieldName = "DetailAccCode2" Or e.Column.FieldName = "DetailAccCode" Or e.Column.FieldName = "DetailAccCode3" Then
            Select Case e.Column.FieldName
                Case "SystemCode"
                    ' Only SysCode is trimmed before comparing. The other lookups compare the
                    ' stored code as it is, so a key with trailing spaces in UserTable or the
                    ' account tables will not match.
                    Dim result As DataRow = ((SysTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("SysCode")).Trim() = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clSysDesc, result("SysDesc").ToString.Trim)
                    End If

                Case "DocStatus"
                    Dim result As DataRow = ((DocStatusTable.Rows.Cast(Of Object)()).Where(Function(id) CInt(id("DocStatus")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clDocStatusName, result("DocStatusName").ToString.Trim)
                    End If
                Case "UserCode"
                    Dim result As DataRow = ((UserTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("UserCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clUserName, result("UserName").ToString.Trim)
                    End If
                Case "OKUserCode"
                    Dim result As DataRow = ((UserTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("UserCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clOKUserName, result("UserName").ToString.Trim)
                    End If
                Case "DocOpCode"
                    Dim result As DataRow = ((BaseDocTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("OpCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clBDocDesc, result("DocDesc").ToString.Trim)
                    End If
                Case "TotalAccCode"
                    Dim result As DataRow = ((TotalTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("TotalAccCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clTotalAccDesc, result("TotalAccDesc").ToString.Trim)
                    End If
                Case "AstAccCode"
                    Dim result As DataRow = ((AstTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("AstAccCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clAstAccDesc, result("AstAccDesc").ToString.Trim)
                    End If
                ' DetailAccCode, DetailAccCode2 and DetailAccCode3 all search the same DetailTable
                ' but write to three different description columns.
                Case "DetailAccCode"
                    Dim result As DataRow = ((DetailTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("DetailAccCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clDetailAccDesc1, result("DetailAccDesc").ToString.Trim)
                    End If

                Case "DetailAccCode2"
                    Dim result As DataRow = ((DetailTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("DetailAccCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clDetailAccDesc2, result("DetailAccDesc").ToString.Trim)
                    End If
                Case "DetailAccCode3"
                    Dim result As DataRow = ((DetailTable.Rows.Cast(Of Object)()).Where(Function(id) CStr(id("DetailAccCode")) = e.Value).FirstOrDefault)
                    If Not IsNothing(result) Then
                        EqGrid.SetRowCellValue(e.RowHandle, clDetailAccDesc3, result("DetailAccDesc").ToString.Trim)
                    End If
            End Select
        End If

        ' The cell is keyed by its data-source row index, not by its row handle. So after sorting
        ' or grouping, the recorded cell still points to the same data row. Each row and column
        ' pair is added only once, however many times it is edited.
        If Not CellExists(EqGrid.GetDataSourceRowIndex(e.RowHandle), e.Column) Then
            modifiedCells.Add(New DevExpress.XtraGrid.Views.Base.GridCell(EqGrid.GetDataSourceRowIndex(e.RowHandle), e.Column))
        End If

    End Sub

    ''' <summary>
    ''' One bold font shared by every highlighted cell. It is created on first use and disposed when
    ''' the form is disposed.
    ''' </summary>
    Private modifiedCellFont As Font

    ''' <summary>
    ''' Paints every recorded cell with a green gradient in bold. Because the lookup uses the
    ''' data-source index, a cell recorded at data row 5 stays highlighted even when sorting moves
    ''' it to another visible position.
    ''' </summary>
    Private Sub EqGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles EqGrid.RowCellStyle
        If CellExists(EqGrid.GetDataSourceRowIndex(e.RowHandle), e.Column) Then
            e.Appearance.BackColor = Color.ForestGreen
            e.Appearance.BackColor2 = Color.LimeGreen
            ' The font is built once from the first highlighted cell's font and then reused.
            ' Without this, a new font would be allocated on every paint.
            If modifiedCellFont Is Nothing Then modifiedCellFont = New Font(e.Appearance.Font, FontStyle.Bold)
            e.Appearance.Font = modifiedCellFont
        End If
    End Sub

    ''' <summary>
    ''' Searches modifiedCells line by line for a matching source index and the same column object,
    ''' so the cost grows with the number of edited cells. The RowHandle field of each stored
    ''' GridCell holds a data-source index, as written by CellValueChanged.
    ''' </summary>
    Private Function CellExists(ByVal sourceRowIndex As Integer, ByVal col As DevExpress.XtraGrid.Columns.GridColumn) As Boolean
        Dim cell As DevExpress.XtraGrid.Views.Base.GridCell = modifiedCells.Where(Function(c) c.RowHandle = sourceRowIndex AndAlso c.Column Is col).FirstOrDefault
        Return (cell IsNot Nothing)
    End Function

    ''' <summary>
    ''' Runs on the form's Disposed event to release the shared bold font. The field is then
    ''' cleared.
    ''' </summary>
    Private Sub DisposeModifiedCellFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If modifiedCellFont IsNot Nothing Then modifiedCellFont.Dispose()
        modifiedCellFont = Nothing
    End Sub
#End Region
    Private Sub EqList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EqList.KeyDown
        ' Ctrl+H opens a frmSearchGrid on EqGrid, but only when the grid has rows and the focused
        ' column is editable. Otherwise a message asks the user to pick an editable column first.
        If (e.Control AndAlso e.KeyCode = Keys.H) Then
            If EqGrid.RowCount > 0 Then
                If EqGrid.FocusedColumn.OptionsColumn.AllowEdit Then
                    Dim SearchForm As New frmSearchGrid(EqGrid)
                    SearchForm.Show()
                Else
                    MsgBox("ابتدا ستون قابل اصلاح را انتخاب کنید")
                End If
            End If
        End If
    End Sub


    Private Sub EqList_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles EqList.PreviewKeyDown
        ' Ctrl+F calls EndUpdate on EqList before the key is processed.
        If e.KeyCode = Keys.F AndAlso e.Control Then
            EqList.EndUpdate()
        End If
    End Sub

#Region "Custom"
    ''' <summary>
    ''' The ChkCust checkbox turns runtime customization of the EqLayout on or off. Cmdcust is
    ''' enabled only while customization is allowed.
    ''' </summary>
    Private Sub ChkCust_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCust.CheckedChanged
        'Cust As Page Customization
        EqLayout.OptionsBehavior.AllowRuntimeCustomization = ChkCust.Checked
        Cmdcust.Enabled = EqLayout.OptionsBehavior.AllowRuntimeCustomization
    End Sub
    ''' <summary>
    ''' Cmdcust shows or hides the customization form, based on whether EqLayout is already in
    ''' customization mode.
    ''' </summary>
    Private Sub Cmdcust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdcust.Click
        If EqLayout.IsCustomizationMode = False Then
            EqLayout.ShowCustomizationForm()
        Else
            EqLayout.HideCustomizationForm()
        End If

    End Sub
#End Region
    ''' <summary>Type names the grid columns take as DataType.</summary>
    Private NotInheritable Class EEtype
        ''' <summary>
        ''' LoadDataFlex passes each of these strings to Type.GetType to get the Boolean, Decimal,
        ''' String and DateTime types it assigns to grid columns.
        ''' </summary>
        Public Const [Boolean] As String = "System.Boolean", CY As String = "System.Decimal", TX As String = "System.String", dat As String = "System.DateTime"
    End Class
End Class
