' Loads data into the EqList/EqGrid pair and shapes the resulting grid columns. LoadForView runs a
' query assembled from fields kept on the form and renames columns from comma-separated lists.
' LoadData2 builds its own query for document lines between the two dates typed into TxtFdate and
' TxtTdate, captions the columns by position, and groups rows by year and temporary number.
' arrangeStyleGrid only adjusts columns that already exist, so it needs a prior bind to have
' filled EqGrid. arrangeStyleGrid and LoadData2 both end by enabling the date boxes, CmdRet,
' ChkComptFlag and CmdSave.
Imports DevExpress.XtraGrid.Columns

Partial Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' LoadData2 reads the from/to date text through JMPUB.DateConvert.DtoN to build the DocDate
    ''' range filter; arrangeStyleGrid and LoadData2 enable these boxes after a load.
    ''' </summary>
    Public WithEvents TxtTdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtFdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents CmdRet As System.Windows.Forms.Button

    ''' <summary>
    ''' Shows archived rows read-only. The query, filter clause and order come from _LQuery,
    ''' _LCluase and _LOrder. Column captions come from _LCaptions, paired by position with the
    ''' field names in _LColList.
    ''' </summary>
    Public Sub LoadForView()
        Me.Cursor = Cursors.WaitCursor
        SplitContainer1.Panel2.Visible = False

        EqGrid.OptionsBehavior.Editable = False

        Me.Text = "نمایش آرشیو اطلاعات"
        ' Any error from here on jumps to L0, which restores the cursor and shows the error
        ' message.
        On Error GoTo L0
        ' The clause text is appended directly to the query text, so _LCluase must begin with its
        ' own leading space or keyword.
        Dim mySt As String = _LQuery + _LCluase
        Dim PeopleDS As DataTable

        PeopleDS = JMPUB.SQLLib.SelectX(mySt, Nothing, _LOrder)

        ' With no rows, the message is shown and control jumps to L0. There Err.Number is still 0,
        ' so only the cursor is reset and no second box appears.
        If PeopleDS.Rows.Count = 0 Then
            MsgBox("اطلاعات ارشیوی موجود نیست برای فعالسازی با مدیر سیستم هماهنگ فرمایید" & Err.Description)
            GoTo L0
        End If

        EqGrid.OptionsView.ShowColumnHeaders = True

        ' BeginUpdate/EndUpdate on both objects batch the rebind and the caption changes into a
        ' single refresh.
        EqList.BeginUpdate()
        EqGrid.BeginUpdate()
        ' Clearing the columns before setting DataSource lets the grid build a fresh column set
        ' from this table's schema. ColumnByFieldName below then looks columns up in that set.
        EqGrid.Columns.Clear()
        EqList.DataSource = PeopleDS
        Dim LCapt As String() = _LCaptions.Split(",")
        Dim LFields As String() = _LColList.Split(",")

        ' Fields and captions are matched by index. Field names are trimmed, captions are not.
        ' Example: _LColList "A, B" and _LCaptions "x" gives A the caption x; B has no caption at
        ' index 1 and keeps its default. A name with no matching column returns Nothing and is
        ' skipped.
        For i As Integer = 0 To LFields.Length - 1
            Dim LColumn As GridColumn = EqGrid.Columns.ColumnByFieldName(LFields(i).Trim)
            If LColumn IsNot Nothing AndAlso i < LCapt.Length Then LColumn.Caption = LCapt(i)
        Next

        EqList.EndUpdate()
        EqGrid.EndUpdate()
        Me.Cursor = Cursors.Default
        Exit Sub
' Reached from the empty-result branch or from any runtime error after On Error. The cursor is
' always restored, and the error text is shown only when an error actually occurred.
L0:
        Me.Cursor = Cursors.Default
        If Err.Number <> 0 Then MsgBox(Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Walks every column currently in EqGrid and sets visibility, editability, number format,
    ''' alignment, sorting and grouping. The Select Case gives each position its own visibility and
    ''' edit flags. Positions with no case, including any beyond 35, stay visible and editable
    ''' because the flags are reset to True at the top of each pass.
    ''' </summary>
    Public Sub arrangeStyleGrid()
        Dim i As Integer, caption As String = "", isVisible As Boolean = True, isEdit As Boolean = True
        For i = 0 To EqGrid.Columns.Count - 1
            ' The three flags are reset each pass so one position's settings do not carry over to
            ' the next column.
            caption = ""
            isVisible = True
            isEdit = True
            Select Case i
                Case 0 : caption = "ردیف" : isEdit = False
                Case 1 : caption = "انتخاب" : isEdit = False : isVisible = False
                Case 2 : caption = "خودکار"
                Case 3 : caption = "کدوضعیت"
                Case 4 : caption = "وضعیت" : isEdit = False
                Case 5 : caption = "سال" : isEdit = False
                Case 6 : caption = "شماره موقت" : isEdit = False
                Case 7 : caption = "شماره دائم"
                Case 8 : caption = "شماره کل"
                Case 9 : caption = "تاریخ"
                Case 10 : caption = "تاریخ عددی" : isEdit = False : isVisible = False
                Case 11 : caption = "تاریخ ثبت" : isEdit = False : isVisible = False
                Case 12 : caption = "کد سیستم" : isEdit = True : isVisible = True
                Case 13 : caption = "سیستم" : isEdit = False : isVisible = True
                Case 14 : caption = "کد کاربر"
                Case 15 : caption = "نام كاربر" : isEdit = False
                Case 16 : caption = "کدتاییدکننده"
                Case 17 : caption = "نام تایید کننده" : isEdit = False

                Case 18 : caption = "کد عملیاتی"
                Case 19 : caption = "شرح عملیاتی" : isEdit = False

                Case 20 : caption = "شرح سند"

                Case 21 : caption = "کدکل"
                Case 22 : caption = "شرح کل" : isEdit = False

                Case 23 : caption = "کدمعین"
                Case 24 : caption = "شرح معین" : isEdit = False

                Case 25 : caption = "کدمرکز/تفصیل دوم"
                Case 26 : caption = "شرح مرکز/شرح تفصیل دوم" : isEdit = False

                Case 27 : caption = "کدتفصیل1"
                Case 28 : caption = "شرح تفصیل 1" : isEdit = False

                Case 29 : caption = "کدتفصیل 3"
                Case 30 : caption = "شرح تفصیل 3" : isEdit = False

                Case 31 : caption = "آرتیکل"
                Case 32 : caption = "بدهکار"
                Case 33 : caption = "بستانکار"

                Case 34 : caption = "idRow" : isEdit = False : isVisible = False
                Case 35 : caption = "idAutoDoc" : isEdit = False : isVisible = False
            End Select
            EqGrid.BestFitMaxRowCount = 0
            With EqGrid.Columns(i)
                ' Within each type branch, AllowEdit is set once and then set again to isEdit. The
                ' positional table therefore has the final say over the type default.
                If .ColumnType Is [Type].GetType("Boolean") Or .ColumnType Is [Type].GetType("Byte") Then
                    If EqGrid.Columns(i).FieldName = "FlagH" Or EqGrid.Columns(i).FieldName = "FlagR" Then
                        EqGrid.Columns(i).OptionsColumn.ReadOnly = False
                        EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.Boolean
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = True
                        EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        EqGrid.Columns(i).Visible = isVisible
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = isEdit
                    Else
                        EqGrid.Columns(i).OptionsColumn.ReadOnly = False
                        EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.Boolean
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = True
                        EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        EqGrid.Columns(i).Visible = isVisible
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = isEdit
                    End If
                ' Integer and decimal columns are shown with "N0": thousands separators and no
                ' decimal places, so 1234567.8 displays as 1,234,568.
                ElseIf .ColumnType Is [Type].GetType("System.Decimal") Or .ColumnType Is [Type].GetType("System.Int64") Or .ColumnType Is [Type].GetType("System.Int32") Or .ColumnType Is [Type].GetType("System.Byte") Or .ColumnType Is [Type].GetType("System.Int16") Then
                    EqGrid.Columns(i).OptionsColumn.ReadOnly = False
                    EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.Decimal
                    EqGrid.Columns(i).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    EqGrid.Columns(i).DisplayFormat.FormatString = "N0"
                    EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    EqGrid.Columns(i).Visible = isVisible
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = isEdit
                ElseIf .ColumnType Is [Type].GetType("String") Then
                    EqGrid.Columns(i).OptionsColumn.ReadOnly = True
                    EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.String
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = False
                    EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    EqGrid.Columns(i).Visible = isVisible
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = isEdit
                ElseIf .ColumnType Is [Type].GetType("Date") Then
                    EqGrid.Columns(i).OptionsColumn.ReadOnly = True
                    EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.DateTime
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = False
                    EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    EqGrid.Columns(i).Visible = isVisible
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = isEdit
                Else
                    EqGrid.Columns(i).Visible = isVisible
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = isEdit
                End If
            End With
            EqGrid.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
            EqGrid.Columns(i).OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.True

            ' Only visible columns are checked against the 200-pixel limit; hidden ones skip the
            ' width calculation.
            If isVisible Then
                If EqGrid.CalcColumnBestWidth(EqGrid.Columns(i)) > 200 Then
                    EqGrid.Columns(i).Width = 200
                End If
            End If
            EqGrid.Columns(i).BestFit()

        Next
        ' After the per-column pass, all columns are fitted again in a single call.
        EqGrid.BestFitColumns(True)

        ' Enables the date range and the action controls once the grid is arranged.
        TxtFdate.Enabled = True
        TxtTdate.Enabled = True
        CmdRet.Enabled = True
        ChkComptFlag.Enabled = True
        CmdSave.Enabled = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Loads document headers joined with their item lines for the entered date range and binds
    ''' them to EqList. It then captions, types and hides columns, and groups the rows.
    ''' </summary>
    Private Sub LoadData2()
        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ' RowId, Sel, FlagH and FlagR are constant zero columns. They give the grid a row number
        ' and checkbox fields that do not exist in the tables.
        Dim mySt As String = "SELECT 0 as RowId, cast(0  as Bit) as Sel "
        ' DocStatus 0, 1 and 2 each get a display name; any other value gives NULL in
        ' DocStatusName.
        mySt += ",cast(A.AutoFlag as bit) as AutoFlag,A.DocStatus,case when A.DocStatus=0 then 'بررسی نشده'"
        mySt += " when A.DocStatus=1 then 'تایید نشده' when  A.DocStatus=2 then 'تایید شده' end As DocStatusName"
        mySt += ",A.FinancYear,A.TempDocNo,A.AlDocNo,A.TotaldocNo,A.StrDocDate,A.DocDate,A.InsertDate"
        mySt += ",A.SystemCode,S.SysDesc,A.UserCode,U.UserName,A.OKUserCode,UOK.UserName AS OKUserName"
        mySt += ",A.DocOpCode,BD.DocDesc AS BDocDesc,A.DocDesc,cast(0 as bit) as FlagH,AI.TotalAccCode,TOT.TotalAccDesc"
        mySt += ",AI.AstAccCode,AST.AstAccDesc,AI.DetailAccCode2,D2.DetailAccDesc AS DetailAccDesc2,AI.DetailAccCode,D1.DetailAccDesc AS DetailAccDesc1"
        mySt += ",AI.DetailAccCode3,D3.DetailAccDesc AS DetailAccDesc3,AI.ArticleDesc,AI.DebtPrice"
        mySt += ",AI.CredPrice,AI.idRow ,AI.idAutoDoc,cast(0 as bit) as  FlagR"
        mySt += " FROM dbo.A_AccDocuments A"
        ' The inner join keeps only headers that have at least one item, on matching FinancYear
        ' and TempDocNo, and yields one row per item. The lookups below are outer joins, so a
        ' missing description leaves NULL instead of dropping the line.
        mySt += " INNER join dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo"
        mySt += " LEFT OUTER JOIN dbo.A_TotalAccIdent TOT ON AI.TotalAccCode = TOT.TotalAccCode"
        ' Subsidiary accounts are matched on both the total code and the subsidiary code, because
        ' a subsidiary code alone is not used as the key here.
        mySt += " LEFT OUTER JOIN dbo.A_AstAccIdent AST  ON AI.TotalAccCode = AST.TotalAccCode AND AI.AstAccCode = AST.AstAccCode"
        mySt += " LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON AI.DetailAccCode = D1.DetailAccCode"
        mySt += " LEFT OUTER JOIN dbo.A_DetailAccIdent D2 ON AI.DetailAccCode2 = D2.DetailAccCode"
        mySt += " LEFT OUTER JOIN dbo.A_DetailAccIdent D3 ON AI.DetailAccCode3 = D3.DetailAccCode"
        mySt += " LEFT OUTER JOIN dbo.Z_Systems S ON A.SystemCode=S.SysCode"
        mySt += " LEFT OUTER JOIN dbo.Z_Users U ON A.UserCode = U.UserCode"
        mySt += " LEFT OUTER JOIN dbo.Z_Users UOK ON A.OKUserCode = UOK.UserCode"
        mySt += " LEFT OUTER JOIN dbo.BaseDoc BD ON A.DocOpCode = BD.OpCode"
        ' Both dates pass through DtoN and are compared with the numeric DocDate column. BETWEEN
        ' includes both ends, so a from date equal to the to date returns that single day.
        mySt += " Where DocDate BetWeen " + (JMPUB.DateConvert.DtoN(TxtFdate.Text)).ToString + " And " + (JMPUB.DateConvert.DtoN(TxtTdate.Text)).ToString

        Dim PeopleDS As DataTable
        Me.Cursor = Cursors.WaitCursor

        PeopleDS = JMPUB.SQLLib.SelectX(mySt)
        ' Lets the window process pending messages, such as repainting with the wait cursor, after
        ' the query returns.
        Application.DoEvents()
        ' Captions are assigned purely by position and match the 38 columns of the select list,
        ' from RowId at 0 to FlagR at 37. Adding or moving a column in the query shifts every
        ' later caption.
        For i = 0 To PeopleDS.Columns.Count - 1
            Dim caption As String = ""
            Select Case i
                Case 0 : caption = "ردیف"
                Case 1 : caption = "انتخاب"
                Case 2 : caption = "خودکار"
                Case 3 : caption = "کدوضعیت"
                Case 4 : caption = "وضعیت"
                Case 5 : caption = "سال"
                Case 6 : caption = "شماره موقت"
                Case 7 : caption = "شماره دائم"
                Case 8 : caption = "شماره کل"
                Case 9 : caption = "تاریخ"
                Case 10 : caption = "تاریخ عددی"
                Case 11 : caption = "تاریخ ثبت"
                Case 12 : caption = "کد سیستم"
                Case 13 : caption = "سیستم"
                Case 14 : caption = "کد کاربر"
                Case 15 : caption = "نام كاربر"
                Case 16 : caption = "کدتاییدکننده"
                Case 17 : caption = "نام تایید کننده"
                Case 18 : caption = "کد عملیاتی"
                Case 19 : caption = "شرح عملیاتی"
                Case 20 : caption = "شرح سند"
                Case 21 : caption = "FlagH"
                Case 22 : caption = "کدکل"
                Case 23 : caption = "شرح کل"
                Case 24 : caption = "کدمعین"
                Case 25 : caption = "شرح معین"
                Case 26 : caption = "کدمرکز/تفصیل دوم"
                Case 27 : caption = "شرح مرکز/شرح تفصیل دوم"
                Case 28 : caption = "کدتفصیل1"
                Case 29 : caption = "شرح تفصیل 1"
                Case 30 : caption = "کدتفصیل 3"
                Case 31 : caption = "شرح تفصیل 3"
                Case 32 : caption = "آرتیکل"
                Case 33 : caption = "بدهکار"
                Case 34 : caption = "بستانکار"
                Case 35 : caption = "idRow"
                Case 36 : caption = "idAutoDoc"
                Case 37 : caption = "FlagR"
            End Select
            PeopleDS.Columns(i).Caption = caption
        Next i

        ' Binding first lets the grid create its columns. The loop below then assumes
        ' EqGrid.Columns(i) is the grid column for table column i, in the same order.
        EqList.DataSource = PeopleDS
        For i = 0 To PeopleDS.Columns.Count - 1
            Dim isVisible As Boolean = True
            With PeopleDS.Columns(i)
                If .DataType Is GetType(Boolean) Or .DataType Is [Type].GetType("Byte") Then
                    If EqGrid.Columns(i).FieldName = "FlagH" Or EqGrid.Columns(i).FieldName = "FlagR" Then
                        EqGrid.Columns(i).OptionsColumn.ReadOnly = False
                        EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.Boolean
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = True
                        EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        EqGrid.Columns(i).Visible = Not (isVisible)
                    Else
                        EqGrid.Columns(i).OptionsColumn.ReadOnly = False
                        EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.Boolean
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = True
                        EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        EqGrid.Columns(i).Visible = isVisible
                    End If
                ElseIf .DataType Is [Type].GetType("System.Decimal") Or .DataType Is [Type].GetType("System.Int64") Or .DataType Is [Type].GetType("System.Int32") Or .DataType Is [Type].GetType("System.Byte") Or .DataType Is [Type].GetType("System.Int16") Then
                    EqGrid.Columns(i).OptionsColumn.ReadOnly = False
                    EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.Decimal
                    EqGrid.Columns(i).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    EqGrid.Columns(i).DisplayFormat.FormatString = "N0"
                    ' Numeric columns become editable, except RowId, which keeps whatever edit
                    ' setting it already had.
                    If .ColumnName <> "RowId" Then
                        EqGrid.Columns(i).OptionsColumn.AllowEdit = True
                    End If
                    EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    EqGrid.Columns(i).Visible = isVisible
                ElseIf .DataType Is GetType(String) Then
                    EqGrid.Columns(i).OptionsColumn.ReadOnly = True
                    EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.String
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = False
                    EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    EqGrid.Columns(i).Visible = isVisible
                ElseIf .DataType Is GetType(Date) Then
                    EqGrid.Columns(i).OptionsColumn.ReadOnly = True
                    EqGrid.Columns(i).UnboundType = DevExpress.Data.UnboundColumnType.DateTime
                    EqGrid.Columns(i).OptionsColumn.AllowEdit = False
                    EqGrid.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    EqGrid.Columns(i).Visible = isVisible
                Else

                End If
            End With
            ' These fields are hidden whatever their type. For example, DocStatus stays loaded but
            ' only its name column is shown, and DocDate is hidden while the text date StrDocDate
            ' stays visible.
            If EqGrid.Columns(i).FieldName = "DocDate" Or EqGrid.Columns(i).FieldName = "DocStatus" Or EqGrid.Columns(i).FieldName = "SystemCode" Or EqGrid.Columns(i).FieldName = "UserName" Or EqGrid.Columns(i).FieldName = "OKUserName" Or EqGrid.Columns(i).FieldName = "idRow" Or EqGrid.Columns(i).FieldName = "idAutoDoc" Or EqGrid.Columns(i).FieldName = "FlagR" Or EqGrid.Columns(i).FieldName = "FlagH" Then
                EqGrid.Columns(i).Visible = False
            End If
            EqGrid.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
            EqGrid.Columns(i).OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.True
        Next i
        TxtFdate.Enabled = True
        TxtTdate.Enabled = True
        CmdRet.Enabled = True
        ChkComptFlag.Enabled = True
        CmdSave.Enabled = True

        ' Grouping by FinancYear at the outer level and TempDocNo inside it gathers each
        ' document's item lines under its year and temporary number.
        EqGrid.Columns("FinancYear").GroupIndex = 0
        EqGrid.Columns("TempDocNo").GroupIndex = 1
        Me.Cursor = Cursors.Default
    End Sub
End Class
