' Sets the form up for one of six record kinds and fills its grid from a query built for that
' kind. OutCall is the entry point. It stores the caller's query parts and flags in form fields,
' relabels the controls for the chosen mode and fills the optional extra filter combo. It then
' shows the form, modally when an owner is given and modelessly otherwise. The Load handler and
' LoadData read those stored fields later, and LoadData combines them with the date or number
' range chosen on screen, runs the query and binds the result to EqList. Mode 0 is styled by
' arrangeStyleGrid, while modes 1 to 5 caption their columns by position and return early.
Imports taskkill.Windows.Forms.PopupControl
Imports C1.Util.Win 
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.C1Excel
Imports Telerik.WinControls.UI
Imports Softgroup.NetNotify
Imports JMPUB
Partial Friend Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Prefills the date range with the current financial year's start and end, converting from the
    ''' numeric form with DateConvert.NtoD. It then caches the code and description pairs used by
    ''' the grid in form-level tables.
    ''' </summary>
    Private Sub frmAddUsers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        TxtFdate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
        TxtTdate.Text = DateConvert.NtoD(Pub1.objYear.EndDate)
        EqGrid.GroupPanelText = "برای گروه بندی اینجا رها کنید"


        ' With index -1, every check for index 0 in LoadData fails. A query run before the user
        ' picks a filter type therefore filters by the number range, not the dates.
        RadSelDocType.SelectedIndex = -1

        ' Each lookup table holds exactly two columns, a code and its description, read once when
        ' the form loads.
        SysTable = SQLLib.SelectX("SELECT SysCode, SysDesc FROM dbo.Z_Systems")
        BaseDocTable = SQLLib.SelectX("SELECT OpCode, DocDesc FROM dbo.BaseDoc")
        UserTable = SQLLib.SelectX("SELECT UserCode, UserName FROM dbo.Z_Users")
        TotalTable = SQLLib.SelectX("SELECT TotalAccCode, TotalAccDesc FROM dbo.A_TotalAccIdent")
        AstTable = SQLLib.SelectX("SELECT AstAccCode, AstAccDesc FROM dbo.A_AstAccIdent")
        DetailTable = SQLLib.SelectX("SELECT DetailAccCode, DetailAccDesc FROM dbo.A_DetailAccIdent ")

        ' The three status rows, 0, 1 and 2, are produced by UNION ALL in SQL rather than read
        ' from a table. The same three names appear in the CASE expression of the mode 0 query.
        DocStatusTable = SQLLib.SelectX("select 0 as DocStatus , 'بررسی نشده'  as DocStatusName  Union All select 1 as DocStatus , 'تایید نشده'  as DocStatusName Union All select 2 as DocStatus , 'تایید شده'  as DocStatusName  ")
        ' Load runs only when OutCall shows the form, after OutCall has stored NoWrite, so
        ' _LNoWrite already holds the caller's value here.
        If _LNoWrite = True Then CmdSave.Visible = False
    End Sub
    ''' <summary>
    ''' Every optional argument defaults to an empty string or Nothing. The values are only stored
    ''' here, and the Load handler and LoadData read them later, so this method must run before the
    ''' form is shown.
    ''' </summary>
    Public Sub OutCall(ByVal FormMode As Short, ByVal OnlyView As Boolean, Optional ByVal NoWrite As Boolean = False, Optional ByVal Query As String = "", Optional ByVal ColList As String = "", Optional ByVal Cluase As String = "", Optional ByVal Order As String = "", Optional ByVal Captions As String = "", Optional ByVal FOwner As Form = Nothing, Optional ByVal OtherLbl As String = "", Optional ByVal OtherCluase As String = "", Optional ByVal OtherValueDesc As String = "")
        _LQuery = Query
        _LCluase = Cluase
        _LOrder = Order
        _LCaptions = Captions
        _LColList = ColList
        _LFormMode = FormMode
        _LForView = OnlyView
        _LNoWrite = NoWrite
        _LOtherLbl = OtherLbl
        _LOtherClauseQuery = OtherCluase
        _LOtherValueDesc = OtherValueDesc

        ' Editing follows NoWrite. Column headers stay hidden until LoadData binds data and turns
        ' them back on.
        EqGrid.OptionsBehavior.Editable = Not NoWrite
        EqGrid.OptionsView.ShowColumnHeaders = False

        ' Modes 0 to 5 only change the window text, the tab text, the two number labels and the
        ' descriptions of the two filter-type options. Any other value leaves the designer's texts
        ' in place.
        Select Case _LFormMode
            Case 0
                Text = "نمایش واصلاح اسناد"
                tabPage1.Text = "اسناد"
                LblDocNoF.Text = "از شماره سند"
                LblDocNoTo.Text = "تاشماره سند"
                RadSelDocType.Properties.Items(0).Description = "تاریخ سند"
                RadSelDocType.Properties.Items(1).Description = "شماره سند"
            Case 1
                Text = "نمایش واصلاح رسید ها"
                tabPage1.Text = "رسیدها"
                LblDocNoF.Text = "ازشماره رسید"
                LblDocNoTo.Text = "تاشماره رسید"
                RadSelDocType.Properties.Items(0).Description = "تاریخ رسید"
                RadSelDocType.Properties.Items(1).Description = "شماره رسید"
            Case 2
                Text = "نمایش واصلاح حواله ها"
                tabPage1.Text = "حواله ها"
                LblDocNoF.Text = "از شماره حواله"
                LblDocNoTo.Text = "تاشماره حواله"
                RadSelDocType.Properties.Items(0).Description = "تاریخ حواله"
                RadSelDocType.Properties.Items(1).Description = "شماره حواله"
            Case 3
                Text = "نمایش واصلاح مبناها"
                tabPage1.Text = "مبناها"
                LblDocNoF.Text = "ازشماره مبنای"
                LblDocNoTo.Text = "تاشماره مبنای"
                RadSelDocType.Properties.Items(0).Description = "تاریخ مبنا"
                RadSelDocType.Properties.Items(1).Description = "شماره مبنا"
            Case 4
                Text = "نمایش واصلاح فاکتورها"
                tabPage1.Text = "فاکتورها"
                LblDocNoF.Text = "ازشماره فاکتور"
                LblDocNoTo.Text = "تاشماره فاکتور"
                RadSelDocType.Properties.Items(0).Description = "تاریخ فاکتور"
                RadSelDocType.Properties.Items(1).Description = "شماره فاکتور"
            Case 5
                Text = "نمایش واصلاح تغییر وضعیت ها"
                tabPage1.Text = "تغییر وضعیت ها"
                LblDocNoF.Text = "ازشماره "
                LblDocNoTo.Text = "تاشماره"
                RadSelDocType.Properties.Items(0).Description = "تاریخ"
                RadSelDocType.Properties.Items(1).Description = "شماره"
        End Select
        ' The extra filter appears only when a label text is given. _LOtherValueDesc must hold two
        ' field names separated by a comma, value member first, for example "Code,Name". Without a
        ' comma, Split returns one element and reading index 1 throws.
        If _LOtherLbl <> "" Then
            LblOtherClause.Visible = True
            CmbOtherClause.Visible = True
            CmbOtherClause.ValueMember = _LOtherValueDesc.Split(",")(0)
            CmbOtherClause.DisplayMember = _LOtherValueDesc.Split(",")(1)
            ' The combo's rows come from the caller's own query. Of the modes in LoadData, only
            ' mode 5 reads the selected value.
            CmbOtherClause.DataSource = SQLLib.SelectX(_LOtherClauseQuery)
            LblOtherClause.Text = _LOtherLbl
        Else
            LblOtherClause.Visible = False
            CmbOtherClause.Visible = False
        End If

        ' With an owner, a view-only call is loaded through LoadForView and the form opens
        ' modally. Without an owner, the form opens modelessly and LoadForView is not called.
        If Not FOwner Is Nothing Then

            If _LForView = True Then
                LoadForView()
            End If
            ShowDialog(FOwner)
        Else
            Show()
        End If
    End Sub
    ''' <summary>
    ''' Builds and runs the grid query for the current mode, and does nothing for a form opened only
    ''' for viewing. The filter is always " Where ", then the caller's clause followed by " And "
    ''' when that clause is not blank, then a BetWeen range on either the date or the number field.
    ''' </summary>
    Private Sub LoadData()
        Dim LShRD As Integer = 0
        Dim Cluase As String = ""


        If _LForView = True Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' Clears the list of edited cells that cmdSave_Click walks, so edits made on the previous
        ' result are not applied to rows of the new one.
        modifiedCells.Clear()
        EqGrid.OptionsView.ShowColumnHeaders = True

        Select Case _LFormMode

            Case 0
                Dim Ds As DataTable
                _LQuery = "SELECT 0 as RowId, cast(0  as Bit) as Sel ,cast(A.AutoFlag as bit) as AutoFlag,A.DocStatus,case when A.DocStatus=0 then 'بررسی نشده' when A.DocStatus=1 then 'تایید نشده' when  A.DocStatus=2 then 'تایید شده' end As DocStatusName,A.FinancYear,A.TempDocNo,A.AlDocNo,A.TotaldocNo,A.StrDocDate,A.DocDate,A.InsertDate,A.SystemCode,S.SysDesc,A.UserCode,U.UserName,A.OKUserCode,UOK.UserName AS OKUserName,A.DocOpCode,BD.DocDesc AS BDocDesc,A.DocDesc,AI.TotalAccCode,TOT.TotalAccDesc,AI.AstAccCode,AST.AstAccDesc,AI.DetailAccCode2,D2.DetailAccDesc AS DetailAccDesc2,AI.DetailAccCode,D1.DetailAccDesc AS DetailAccDesc1,AI.DetailAccCode3,D3.DetailAccDesc AS DetailAccDesc3,AI.ArticleDesc,AI.DebtPrice,AI.CredPrice,AI.idRow ,AI.idAutoDoc FROM dbo.A_AccDocuments A INNER join dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo LEFT OUTER JOIN dbo.A_TotalAccIdent TOT ON AI.TotalAccCode = TOT.TotalAccCode LEFT OUTER JOIN dbo.A_AstAccIdent AST  ON AI.AstAccCode = AST.AstAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON AI.DetailAccCode = D1.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D2 ON AI.DetailAccCode2 = D2.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D3 ON AI.DetailAccCode3 = D3.DetailAccCode LEFT OUTER JOIN dbo.Z_Systems S ON A.SystemCode=S.SysCode LEFT OUTER JOIN dbo.Z_Users U ON A.UserCode = U.UserCode LEFT OUTER JOIN dbo.Z_Users UOK ON A.OKUserCode = UOK.UserCode LEFT OUTER JOIN dbo.BaseDoc BD ON A.DocOpCode = BD.OpCode"

                ' Dates are converted to their numeric form with DateConvert.DtoN before being
                ' placed in the BetWeen range. The compared field is therefore numeric, not text.
                If RadSelDocType.SelectedIndex = 0 Then
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") & " DocDate BetWeen " & DateConvert.DtoN(TxtFdate.Text).ToString() & " And " & DateConvert.DtoN(TxtTdate.Text).ToString()
                Else
                    ' Val turns text with no leading number into 0, so empty boxes give "BetWeen 0
                    ' And 0". For example, a blank caller clause with numbers 10 and 25 gives "
                    ' Where   A.TempDocNo BetWeen 10 And 25". A clause "X=1" gives " Where X=1 And
                    ' A.TempDocNo BetWeen 10 And 25".
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") & " A.TempDocNo BetWeen " + Val(txtDocF.Text).ToString() & " And " & Val(txtDocTo.Text).ToString()
                End If
                ' Each mode fixes its own order, overwriting any order passed to OutCall. Mode 0
                ' sorts by year, then document number, then item row.
                _LOrder = " A.FinancYear,A.TempDocNo,AI.idRow"


                ' Mode 0 only rebinds here. Its column styling happens after the Select, through
                ' arrangeStyleGrid.
                Ds = SQLLib.SelectX(_LQuery + Cluase, Nothing, _LOrder, True)
                EqList.DataSource = Ds
            ' Modes 1 and 2 share one query over GoodRecDlvV. Each row's RDType picks its
            ' description in the CASE expression, and the range filter is applied the same way for
            ' both modes.
            Case 1 To 2
                _LQuery = "Select 0 As RowId, CAST(0 As BIT) As Sel,GV.BackFlag , GV.FinancYear, GV.RDType , Case When GV.RDType = 1 Then 'رسید' WHEN GV.RDType = 2 THEN 'حواله' END AS RDTypeDesc , GV.InvCode , I.InvName , GV.RDNo , GV.StrDate, GV.TypeNo , GV.RecDlvTypeDsc , GV.Description, GV.TGCode, TG.TGname, GV.DetailCode, D1.DetailAccDesc , GV.PrjDetCode , D2.DetailAccDesc As DetailAccDesc2 , GV.ItemRow, GV.GoodCode , GV.GoodName , G.CountUnit , GV.BatchYear, GV.BatchNo , GB.batchDsc , GB.strExpireDate, GB.InvPlace, GV.RowDesc, GV.Amount,GV.Fee ,GV.Price , GV.SecondAmount, G.UnitsRatio, G.SecondUnit,GV.CompeletedAmount,GV.MatPrice,GV.OverPrice,GV.WagePrice FROM dbo.GoodRecDlvV GV INNER JOIN dbo.Inventory I ON GV.InvCode = I.InvCode LEFT OUTER JOIN dbo.TypeGroups TG ON GV.TGCode = TG.TGCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON GV.DetailCode = D1.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D2 ON GV.PrjDetCode = D2.DetailAccCode " & _
                    " LEFT OUTER JOIN dbo.G_GoodBatch GB ON GV.BatchYear = GB.FinancYear AND GV.GoodCode = GB.GoodCode AND GV.BatchNo = GB.batchNo" & _
                    " INNER JOIN dbo.GoodV G ON GV.GoodCode = G.GoodCode"
                If RadSelDocType.SelectedIndex = 0 Then
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + " GV.RDDate BetWeen " & DateConvert.DtoN(TxtFdate.Text).ToString() & " And " & DateConvert.DtoN(TxtTdate.Text).ToString()
                Else
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + "  GV.RDNo BetWeen " + Val(txtDocF.Text).ToString() & " And " & Val(txtDocTo.Text).ToString()
                End If

                _LOrder = " GV.FinancYear,GV.RDNo,GV.IdRD,GV.ItemRow"

                Dim Ds As DataTable
                Ds = SQLLib.SelectX(_LQuery + Cluase, Nothing, _LOrder, True)

                ' Updates are suspended while the old columns are removed and the new table is
                ' bound, so the view rebuilds its columns from the new table's fields in query
                ' order.
                EqList.BeginUpdate()
                EqGrid.BeginUpdate()

                EqGrid.Columns.Clear()
                EqList.DataSource = Ds
                ' Captions are assigned by position, so this list must keep the same order as the
                ' SELECT list and have at least as many comma-separated entries as there are
                ' columns. For example, entry 0 goes to RowId and entry 1 to Sel. A shorter list
                ' makes arrcaption(I) throw inside the loop, and spaces around each entry are kept
                ' in the caption.
                _LCaptions = "ردیف, انتخاب, برگشتی, سال, نوع , نوع شرح , کدانبار , انبار , شماره , تاریخ, کدنوع, شرح نوع , توضیحات, کدگروه, شرح گروه, کدتفصیل1, شرح تفصیل 1 , کدتفصیل 2 , شرح تفصیل 2 ,سطر ,کدکالا , نام کالا , واحد , سال بچ, شماره بچ , بچ فروشنده , تاریخ انقضا, مکان, شرح ردیف,مقدار,فی,مبلغ, مقدار فرعی, نسبت تبدیل, واحد فرعی ,مقدارتکمیل شده,سهم مواد,سهم سربار,سهم دستمزد"
                Dim arrcaption() As String = _LCaptions.Split(",")
                For I As Integer = 0 To EqGrid.Columns.Count - 1
                    With EqGrid.Columns(I)
                        .Caption = arrcaption(I)
                    End With
                Next

                EqList.EndUpdate()
                EqGrid.EndUpdate()
                ' Columns are sized to their content only after both updates end, so the widths
                ' reflect the bound data.
                EqGrid.BestFitColumns(True)
                Me.Cursor = Cursors.Default
                ' Leaving here skips arrangeStyleGrid, which only mode 0 reaches.
                Exit Sub
            ' Mode 3 computes Price in SQL as Amount times Fee, for example 4 × 2500 = 10000. Its
            ' caption list carries one entry for each of those fields in the same order.
            Case 3
                _LQuery = "SELECT 0 AS RowId, CAST(0 AS BIT) AS Sel, GV.FinancYear, GV.TypeNo ,GV.TypeDsc , GV.InvCode , I.InvName , GV.RDBaseNo , GV.StrDate , GV.Description, GV.TGCode, TG.TGname, GV.DetailCode1, D1.DetailAccDesc , GV.DetailCode2 , D2.DetailAccDesc As DetailAccDesc2 , GV.ItemRow, GV.GoodCode , GV.GoodName , G.CountUnit , GV.BatchYear, GV.BatchNo , GB.batchDsc , GB.strExpireDate, GB.InvPlace, GV.RowDesc, GV.Amount,GV.Fee, GV.Amount * GV.Fee as Price , GV.SecondAmount, GV.CompeletedAmount,GV.CompFlag,GV.CompOverAmount,GV.CompleteAmountUpdateFlag,G.UnitsRatio, G.SecondUnit FROM dbo.GoodRDBaseV GV Left Outer JOIN dbo.Inventory I ON GV.InvCode = I.InvCode LEFT OUTER JOIN dbo.TypeGroups TG ON GV.TGCode = TG.TGCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON GV.DetailCode1 = D1.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D2 ON GV.DetailCode2 = D2.DetailAccCode " & _
              " LEFT OUTER JOIN dbo.G_GoodBatch GB ON GV.BatchYear = GB.FinancYear AND GV.GoodCode = GB.GoodCode AND GV.BatchNo = GB.batchNo" & _
              " INNER JOIN dbo.GoodV G ON GV.GoodCode = G.GoodCode"
                If RadSelDocType.SelectedIndex = 0 Then
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + " GV.BaseDate BetWeen " & DateConvert.DtoN(TxtFdate.Text).ToString() & " And " & DateConvert.DtoN(TxtTdate.Text).ToString()
                Else
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + "  GV.RDBaseNo BetWeen " + Val(txtDocF.Text).ToString() & " And " & Val(txtDocTo.Text).ToString()
                End If
                _LOrder = " GV.FinancYear,GV.RDBaseNo,GV.idGRDB,GV.ItemRow"

                Dim Ds As DataTable
                Ds = SQLLib.SelectX(_LQuery + Cluase, Nothing, _LOrder, True)

                EqList.BeginUpdate()
                EqGrid.BeginUpdate()

                EqGrid.Columns.Clear()
                EqList.DataSource = Ds
                _LCaptions = "ردیف, انتخاب, سال, نوع , نوع شرح , کدانبار , انبار , شماره , تاریخ, توضیحات,کدگروه, شرح گروه, کدتفصیل1, شرح تفصیل 1 , کدتفصیل 2 , شرح تفصیل 2 ,سطر ,کدکالا , نام کالا , واحد , سال بچ, شماره بچ , بچ فروشنده , تاریخ انقضا, مکان, شرح ردیف, مقدار, فی, مبلغ, مقدار فرعی,مقدارکامل شده,تکمیل,مقدار بیشتر,وضعیت کنترل مقدار, نسبت تبدیل, واحدفرعی"
                Dim arrcaption() As String = _LCaptions.Split(",")
                For I As Integer = 0 To EqGrid.Columns.Count - 1
                    With EqGrid.Columns(I)
                        .Caption = arrcaption(I)
                    End With
                Next

                EqList.EndUpdate()
                EqGrid.EndUpdate()
                EqGrid.BestFitColumns(True)
                Me.Cursor = Cursors.Default
                Exit Sub
            ' Mode 4 joins each invoice header to its item rows. Each item is linked through
            ' RD_UID to a receipt or issue row to obtain the warehouse and batch. creditDays is
            ' selected twice, once from the header and once from the item, and the caption list
            ' gives the two different captions.
            Case 4
                _LQuery = "SELECT 0 AS RowId, CAST(0 AS BIT) AS Sel, F.FinancYear, F.TypeNo ,FT.TypeDsc , GV.InvCode, I.InvName , F.FactNo, F.StrDate,F.creditDays,F.GoodTotal,F.RedTotal,F.AddTotal,F.FactPrice,F.PaidPrice  , F.Description, F.TGCode, TG.TGname, F.DetailCode1, D1.DetailAccDesc , F.DetailCode2 , D2.DetailAccDesc As DetailAccDesc2 , FI.FactRowId AS ItemRow, FI.GoodCode , G.GoodName , G.CountUnit , GV.BatchYear, GV.BatchNo , GB.batchDsc , GB.strExpireDate, GB.InvPlace,FI.creditDays, FI.rowDesc, FI.Amount,FI.TotPrice,FI.RedPercent,FI.AddPercent,FI.Price,FI.secondAmount,G.UnitsRatio, G.SecondUnit " & _
                         "FROM dbo.Fact  F INNER JOIN dbo.FactType FT ON F.TypeNo = FT.TypeNo INNER JOIN dbo.FactItem1 FI ON F.TypeNo = FI.TypeNo AND F.FinancYear = FI.FinancYear AND F.FactNo = FI.FactNo LEFT OUTER  JOIN dbo.FactItem2 FI2 ON F.TypeNo = FI2.TypeNo AND F.FinancYear = FI2.FinancYear AND F.FactNo = FI2.FactNo INNER JOIN dbo.GoodRecDlvV GV ON FI.RD_UID = GV.RD_UID INNER  JOIN dbo.Inventory I ON GV.InvCode = I.InvCode LEFT OUTER JOIN dbo.TypeGroups TG ON F.TGCode = TG.TGCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON F.DetailCode1 = D1.DetailAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D2 ON F.DetailCode2 = D2.DetailAccCode " & _
                         " LEFT OUTER JOIN dbo.G_GoodBatch GB ON GV.BatchYear = GB.FinancYear AND GV.GoodCode = GB.GoodCode AND GV.BatchNo = GB.batchNo INNER JOIN dbo.GoodV G ON GV.GoodCode = G.GoodCode"
                If RadSelDocType.SelectedIndex = 0 Then
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + " F.FactDate BetWeen " & DateConvert.DtoN(TxtFdate.Text).ToString() & " And " & DateConvert.DtoN(TxtTdate.Text).ToString()
                Else
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + "  F.FactNo BetWeen " + Val(txtDocF.Text).ToString() & " And " & Val(txtDocTo.Text).ToString()
                End If
                _LOrder = " F.FinancYear,F.FactNo,F.idFact,FI.FactRowId"

                Dim Ds As DataTable
                Ds = SQLLib.SelectX(_LQuery + Cluase, Nothing, _LOrder, True)

                EqList.BeginUpdate()
                EqGrid.BeginUpdate()

                EqGrid.Columns.Clear()
                EqList.DataSource = Ds
                _LCaptions = "ردیف, انتخاب, سال, نوع , نوع شرح , کدانبار , انبار , شماره , تاریخ,مدت فاکتور,مبلغ ناخالص فاکتور,کسورات فاکتور,اضافات فاکتور,مبلغ فاکتور,مبلغ تسویه شده, توضیحات,کدگروه, شرح گروه, کدتفصیل1, شرح تفصیل 1 , کدتفصیل 2 , شرح تفصیل 2 ,سطر ,کدکالا , نام کالا , واحد , سال بچ, شماره بچ , بچ فروشنده , تاریخ انقضا, مکان,مدت کالا, شرح ردیف, مقدار ,مبلغ ناخالص کالا,کسورات کالا,اضافات کالا,مبلغ خالص کالا, مقدار فرعی,نسبت تبدیل, واحد فرعی"
                Dim arrcaption() As String = _LCaptions.Split(",")
                For I As Integer = 0 To EqGrid.Columns.Count - 1
                    With EqGrid.Columns(I)
                        .Caption = arrcaption(I)
                    End With
                Next

                EqList.EndUpdate()
                EqGrid.EndUpdate()
                EqGrid.BestFitColumns(True)
                Me.Cursor = Cursors.Default
                Exit Sub
            ' Mode 5 reads the table-valued function rcp_grPayCheqLastStatus, passing the To date
            ' in numeric form. The date-range option then filters on R.StatusDate within the From
            ' and To dates.
            Case 5

                LbtDocDateF.Text = "تغییر وضعیت از تاریخ :"
                ' This mode sets no order of its own, so the order passed to OutCall is used when
                ' SelectX runs.
                If Pub1.objConnect.DeveloperFlag = False Then
                End If

                _LQuery = "SELECT 0 as RowId,DevName,FinancYear, CheqNo, StrCheqDate, Account, Price, ReceiveNo, DetailCode, DetailAccDesc, DetailCode1 as DetailCode2 , DetailAccDesc1 As DetailAccDesc2,
                                      Description, SerialNo, StatusName, StrStatusDate,StatusTime, 
                                      docNo,UserName,
                                      BankName
                                      From rcp_grPayCheqLastStatus(" & DateConvert.DtoN(TxtTdate.Text).ToString() & ") R"

                If RadSelDocType.SelectedIndex = 0 Then
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + " R.StatusDate BetWeen " & DateConvert.DtoN(TxtFdate.Text).ToString() & " And " & DateConvert.DtoN(TxtTdate.Text).ToString()
                Else
                    Cluase = " Where " + IIf(_LCluase.Trim = "", " ", _LCluase + " And ") + "  R.ReceiveNo BetWeen " + Val(txtDocF.Text).ToString() & " And " & Val(txtDocTo.Text).ToString()
                End If
                ' The status condition is added only when the combo has a value and CmbAct holds
                ' an operator. The operator text and the value are joined directly, for example
                ' "=" and 3 give " And R.StatusCode =3".
                If CmbOtherClause.SelectedValue IsNot Nothing AndAlso CmbAct.Text <> "" Then Cluase &= " And R.StatusCode " & CmbAct.Text & CmbOtherClause.SelectedValue.ToString()

                Dim Ds As DataTable
                Ds = SQLLib.SelectX(_LQuery + Cluase, Nothing, _LOrder, True)

                EqList.BeginUpdate()
                EqGrid.BeginUpdate()

                EqGrid.Columns.Clear()
                EqList.DataSource = Ds
                ' The trailing comma produces a 21st, empty entry. The loop uses only the first
                ' 20, one for each column selected by the query.
                _LCaptions = "ردیف,نام وسیله, سال,شماره چک,سررسید,جاری,مبلغ,شماره,کدبانک,شرح بانک,کددریافت یا پرداخت کننده,شرح دریافت یا پرداخت کننده,توضیحات,سریال,وضعیت,تاریخ,زمان ثبت,سند,کاربر,بانک, "
                Dim arrcaption() As String = _LCaptions.Split(",")
                For I As Integer = 0 To EqGrid.Columns.Count - 1
                    With EqGrid.Columns(I)
                        .Caption = arrcaption(I)
                    End With
                Next

                EqList.EndUpdate()
                EqGrid.EndUpdate()
                EqGrid.BestFitColumns(True)
                Me.Cursor = Cursors.Default
                Exit Sub
        End Select

        ' Mode 0 reaches this point, and so does a mode outside 0 to 5, which binds nothing new.
        ' Pending window messages run before arrangeStyleGrid restyles the grid.
        Application.DoEvents()

        Call arrangeStyleGrid()

        Me.Cursor = Cursors.Default

    End Sub
     
End Class
