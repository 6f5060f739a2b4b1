' Supplies drill-down pickers for the Price and NetPay cells of GridViewContains. When a ticked
' row with a positive idRP, AstAccCode or Pcode starts editing,
' GridViewContains_CustomRowCellEditForEditing queries that row's invoices, accounting-document
' articles or payroll lines and shows them in a newly built grid inside the shared ConGridEdit
' popup. ConGridEdit_CloseUp reads the ticked rows back out of that popup grid and returns their
' summed amount as the cell's new value. It also writes a text list of those rows into the Facts,
' Docs or Costs column. The two handlers share only ConGridEdit.PopupControl. CloseUp tells the
' three cases apart by the view names FactGridView, DocGridView and SalGridView assigned here, so
' those names must match on both sides.
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors.Controls
Imports JMPUB
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Namespace RP
Partial Friend Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs as a GridViewContains cell enters edit mode, and the branches are tested in order. For
    ''' a Price cell on a row with positive idRP, the documents branch is never reached, even when
    ''' the invoice query returns no rows. When no branch matches or the query is empty,
    ''' e.RepositoryItem is left alone and the column's normal editor is used.
    ''' </summary>
    Private Sub GridViewContains_CustomRowCellEditForEditing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GridViewContains.CustomRowCellEditForEditing
        Dim View As GridView = TryCast(sender, GridView)
        '--------------------------------- Code For Facts
        If e.Column.FieldName = "Price" AndAlso CBool(View.GetFocusedRowCellValue("Chk")) AndAlso (GridViewContains.GetFocusedRowCellValue("idRP") > 0) Then
            ' Returns the outstanding amount of each invoice tied to this idRP through RecPayItem
            ' (matching year, number and type), joined to the cheque's status as of TxtTDateCheq.
            ' DirDays is due day minus status day: FactDate+creditDays of 100 against StatusDate
            ' 95 gives 5, and a due day after the status day gives a negative value.
            Dim Sql As String = $"SELECT cast(0 as bit) As Chk ,F.FinancYear,F.FactNo,F.StrDate,F.RemPrice As FactPrice,dbo.NtoD(F.FactDate+F.creditDays) AS StrSardate,(F.FactDate+F.creditDays-R.StatusDate) AS DirDays FROM dbo.F_vwFactPriceRem F INNER JOIN RecPayItem RPI ON F.FinancYear = RPI.BaseYear AND F.FactNo = RPI.BaseNo AND F.TypeNo = RPI.BaseTypeNo INNER JOIN rcp_grPayCheqItemsLastStatus({DateConvert.DtoN(TxtTDateCheq.Text)}) R ON RPI.idRP = R.idRP WHERE RPI.idRP ={GridViewContains.GetFocusedRowCellValue("idRP")} "
            Dim Dt As DataTable = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
            If Dt.Rows.Count > 0 Then
                Dim Grid As New GridControl
                Grid.Name = "FactGrid"
                ' ConGridEdit has to be among GridContains' repository items before it can be
                ' handed to a cell as its editor.
                GridContains.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {CType(ConGridEdit, DevExpress.XtraEditors.Repository.RepositoryItem)})
                ' The popup grid is not parented to the form, so it gets its own BindingContext
                ' and is initialized before the view and data are attached.
                Grid.BindingContext = New BindingContext
                Grid.ForceInitialize()
                Grid.Left = 1
                Grid.Top = 1
                Grid.Dock = DockStyle.Fill
                Dim View1 As GridView = New GridView()
                View1.Name = "FactGridView"
                Grid.MainView = View1
                View1.GridControl = Grid
                Grid.DataSource = Nothing
                Grid.DataSource = Dt
                View1.PopulateColumns()
                ' Column indexes follow the SELECT list order (Chk first), so reordering the
                ' query's columns shifts these captions and edit flags. Only the Chk column stays
                ' editable.
                View1.Columns(0).Caption = "انتخاب"
                View1.Columns(0).OptionsColumn.AllowEdit = True
                View1.Columns(1).Caption = "سال"
                View1.Columns(1).OptionsColumn.AllowEdit = False
                View1.Columns(2).Caption = "ش.فاکتور"
                View1.Columns(2).OptionsColumn.AllowEdit = False
                View1.Columns(3).Caption = "تاریخ"
                View1.Columns(3).OptionsColumn.AllowEdit = False
                View1.Columns(4).Caption = "مبلغ"
                ' N0 formatting also shapes the text that CloseUp copies into the Facts list,
                ' because it reads GetRowCellDisplayText.
                View1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View1.Columns(4).DisplayFormat.FormatString = "N0"
                View1.Columns(4).OptionsColumn.AllowEdit = False
                View1.Columns(5).Caption = "تاریخ س.رسید"
                View1.Columns(5).OptionsColumn.AllowEdit = False
                View1.Columns(6).Caption = "تأخیر"
                View1.Columns(6).OptionsColumn.AllowEdit = False
                View1.OptionsBehavior.Editable = True
                View1.OptionsView.ShowGroupPanel = False
                ' The previous popup and its grid are detached and disposed before the new one is
                ' attached. CloseUp always reads Controls(0) of whichever popup is current.
                Dim oldPopup As PopupContainerControl = ConGridEdit.PopupControl
                ConGridEdit.PopupControl = Nothing
                If oldPopup IsNot Nothing Then oldPopup.Dispose()
                Dim doclist As New PopupContainerControl
                ConGridEdit.SuppressMouseEventOnOuterMouseClick = True
                ConGridEdit.PopupWidthMode = PopupWidthMode.UseEditorWidth
                ConGridEdit.PopupControl = doclist
                ConGridEdit.PopupFormMinSize = New Size(500, 200)
                ConGridEdit.PopupFormSize = New Size(600, 300)
                doclist.Controls.Add(Grid)
                doclist.MinimumSize = New Size(500, 200)
                doclist.MaximumSize = New Size(600, 300)
                ' Keeping the popup open on lost focus and outer clicks lets the user tick several
                ' rows. It closes only through the editor's own close actions, which raise
                ' CloseUp.
                ConGridEdit.CloseOnLostFocus = False
                ConGridEdit.CloseOnOuterMouseClick = False
                ' Assigning the editor here affects only this edit session of the focused cell;
                ' other rows keep their default editor.
                e.RepositoryItem = ConGridEdit
            End If
            '--------------------------------- Code For Docs
        ElseIf e.Column.FieldName = "Price" AndAlso CBool(View.GetFocusedRowCellValue("Chk")) AndAlso (GridViewContains.GetFocusedRowCellValue("AstAccCode") > 0) Then
            ' Returns each document article for the row's AstAccCode within
            ' TxtFDateDocs..TxtTDateDocs, linked to Inventory through DetailAccCode2. Price is the
            ' absolute net of debit minus credit per document and description, so a net of -300
            ' shows as 300. When ChkComboInv is blank the filter becomes InvCode In (NULL), which
            ' matches no rows and leaves the default editor in place.
            Dim sql As String = $"SELECT cast(0 as bit) As Chk,AI.AstAccCode,AI.FinancYear,A.StrDocDate,AI.TempDocNo,AI.ArticleDesc,Abs(sum(AI.DebtPrice-AI.CredPrice)) AS Price from A_AccDocItems AI inner join A_AccDocuments A ON AI.FinancYear = A.FinancYear AND AI.TempDocNo = A.TempDocNo Inner Join Inventory I On I.DetailCode =AI.DetailAccCode2 WHERE AI.FinancYear='{Me.txtFinancYear.Text.Replace("'", "''")}' and A.DocDate BETWEEN {DateConvert.DtoN(Me.TxtFDateDocs.Text)} AND {DateConvert.DtoN(Me.TxtTDateDocs.Text)} AND AI.AstAccCode ={GridViewContains.GetFocusedRowCellValue("AstAccCode")} And InvCode In ({If(String.IsNullOrWhiteSpace(Convert.ToString(ChkComboInv.EditValue)), "NULL", Convert.ToString(ChkComboInv.EditValue))}) GROUP BY AI.FinancYear,AI.TempDocNo,AI.ArticleDesc,AI.AstAccCode,A.StrDocDate ORDER BY  AI.ArticleDesc,sum(AI.DebtPrice-AI.CredPrice)  "
            Dim Dt As DataTable = SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)
            If Dt.Rows.Count > 0 Then
                Dim Grid As New GridControl
                Grid.Name = "DocGrid"
                GridContains.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {CType(ConGridEdit, DevExpress.XtraEditors.Repository.RepositoryItem)})
                Grid.BindingContext = New BindingContext
                Grid.ForceInitialize()
                Grid.Left = 1
                Grid.Top = 1
                Grid.Dock = DockStyle.Fill
                Dim View1 As GridView = New GridView()
                View1.Name = "DocGridView"
                Grid.MainView = View1
                View1.GridControl = Grid
                Grid.DataSource = Nothing
                Grid.DataSource = Dt
                View1.PopulateColumns()
                View1.Columns(0).Caption = "انتخاب"
                View1.Columns(0).OptionsColumn.AllowEdit = True
                View1.Columns(1).Caption = "معین"
                View1.Columns(1).OptionsColumn.AllowEdit = False
                View1.Columns(2).Caption = "سال"
                View1.Columns(2).OptionsColumn.AllowEdit = False
                View1.Columns(3).Caption = "تاریخ"
                View1.Columns(3).OptionsColumn.AllowEdit = False
                View1.Columns(4).Caption = "ش.سند"
                View1.Columns(4).OptionsColumn.AllowEdit = False
                View1.Columns(5).Caption = "شرح آرتیکل"
                View1.Columns(5).OptionsColumn.AllowEdit = False
                View1.Columns(6).Caption = "مبلغ"
                View1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View1.Columns(6).DisplayFormat.FormatString = "N0"
                View1.Columns(6).OptionsColumn.AllowEdit = False
                View1.OptionsBehavior.Editable = True
                View1.OptionsView.ShowGroupPanel = False
                Dim oldPopup As PopupContainerControl = ConGridEdit.PopupControl
                ConGridEdit.PopupControl = Nothing
                If oldPopup IsNot Nothing Then oldPopup.Dispose()
                Dim doclist As New PopupContainerControl
                ConGridEdit.SuppressMouseEventOnOuterMouseClick = True
                ConGridEdit.PopupWidthMode = PopupWidthMode.UseEditorWidth
                ConGridEdit.PopupControl = doclist
                ConGridEdit.PopupFormMinSize = New Size(500, 200)
                ConGridEdit.PopupFormSize = New Size(600, 300)
                doclist.Controls.Add(Grid)
                doclist.MinimumSize = New Size(500, 200)
                doclist.MaximumSize = New Size(600, 300)
                ConGridEdit.CloseOnLostFocus = False
                ConGridEdit.CloseOnOuterMouseClick = False
                e.RepositoryItem = ConGridEdit
            End If
        ElseIf e.Column.FieldName = "NetPay" AndAlso CBool(View.GetFocusedRowCellValue("Chk")) AndAlso (GridViewContains.GetFocusedRowCellValue("Pcode") > 0) Then
            ' Builds three result sets joined by UNION ALL for the row's Pcode in the chosen year
            ' and month. The first is income and deduction lines from P_FishField, summed per type
            ' and description. The other two are single rows taken from P_Fish's BossIns and
            ' IdelIns, each tagged as a deduction. The month argument is SelectedIndex plus 1, so
            ' index 5 queries month 6. Val turns a non-numeric year into 0.
            Dim Sql As String = String.Format("(SELECT  cast(0 as bit) As Chk ,F.PCode,P.Fname + ' ' + P.Lname AS Family  " &
                    ",case WHEN PDType = 0 THEN 'درآمد' ELSE 'کسورات' END AS PDDes " &
                    ",PDDesc ,SUM(case WHEN F.PDType =0 THEN 1 ELSE 1 END *   InAmount ) AS Price " &
                    "FROM dbo.P_FishField F INNER JOIN dbo.P_Personel P  ON F.PCode = P.Pcode   " &
                    "WHERE F.Yeeaar={0} AND F.Moonth={1}  and F.PCode ={2} " &
                    "GROUP BY P.Lname,P.Fname,F.PDType,F.PDDesc,F.PCode " &
                    ")  UNION  ALL  " &
                    "(SELECT  cast(0 as bit) As Chk,FC.Pcode,P.Fname + ' ' + P.Lname AS Family,'کسورات' PDDes,'بیمه سهم  کارفرما'  AS PDDesc, FC.BossIns AS Price " &
                    "FROM P_Fish FC INNER JOIN dbo.P_Personel P  ON FC.PCode = P.Pcode " &
                    "WHERE FC.Yeeaar ={0} and FC.Moonth={1} and FC.PCode={2})  UNION  ALL  " &
                    "(SELECT  cast(0 as bit) As Chk,FC.Pcode,P.Fname + ' ' + P.Lname AS Family,'کسورات' PDDes,'بیمه بیکاری'  AS PDDesc, FC.IdelIns AS Price " &
                    "FROM P_Fish FC INNER JOIN dbo.P_Personel P  ON FC.PCode = P.Pcode " &
                    "WHERE FC.Yeeaar ={0} and FC.Moonth={1} and FC.PCode={2})  ORDER BY  PCode, PDDes, PDDesc",
                    Val(txtFinancYear.Text), FMonth.SelectedIndex + CInt(1).ToString, GridViewContains.GetFocusedRowCellValue("Pcode"))
            Dim Dt As DataTable = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
            If Dt.Rows.Count > 0 Then
                Dim Grid As New GridControl
                Grid.Name = "SalGrid"
                GridContains.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {CType(ConGridEdit, DevExpress.XtraEditors.Repository.RepositoryItem)})
                Grid.BindingContext = New BindingContext
                Grid.ForceInitialize()
                Grid.Left = 1
                Grid.Top = 1
                Grid.Dock = DockStyle.Fill
                Dim View1 As GridView = New GridView()
                View1.Name = "SalGridView"
                Grid.MainView = View1
                View1.GridControl = Grid
                Grid.DataSource = Nothing
                Grid.DataSource = Dt
                View1.PopulateColumns()
                View1.Columns(0).Caption = "انتخاب"
                View1.Columns(0).OptionsColumn.AllowEdit = True
                View1.Columns(1).Caption = "کد"
                View1.Columns(1).OptionsColumn.AllowEdit = False
                View1.Columns(2).Caption = "نام"
                View1.Columns(2).OptionsColumn.AllowEdit = False
                View1.Columns(3).Caption = "نوع"
                View1.Columns(3).OptionsColumn.AllowEdit = False
                View1.Columns(4).Caption = "شرح"
                View1.Columns(4).OptionsColumn.AllowEdit = False
                View1.Columns(5).Caption = "مبلغ"
                View1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                View1.Columns(5).DisplayFormat.FormatString = "N0"
                View1.Columns(5).OptionsColumn.AllowEdit = False
                View1.OptionsBehavior.Editable = True
                View1.OptionsView.ShowGroupPanel = False
                Dim oldPopup As PopupContainerControl = ConGridEdit.PopupControl
                ConGridEdit.PopupControl = Nothing
                If oldPopup IsNot Nothing Then oldPopup.Dispose()
                Dim doclist As New PopupContainerControl
                ConGridEdit.SuppressMouseEventOnOuterMouseClick = True
                ConGridEdit.PopupWidthMode = PopupWidthMode.UseEditorWidth
                ConGridEdit.PopupControl = doclist
                ConGridEdit.PopupFormMinSize = New Size(500, 200)
                ConGridEdit.PopupFormSize = New Size(600, 300)
                doclist.Controls.Add(Grid)
                doclist.MinimumSize = New Size(500, 200)
                doclist.MaximumSize = New Size(600, 300)
                ConGridEdit.CloseOnLostFocus = False
                ConGridEdit.CloseOnOuterMouseClick = False
                e.RepositoryItem = ConGridEdit
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the ticked rows of the closing popup into the edited cell's value.
    ''' </summary>
    Private Sub ConGridEdit_CloseUp(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles ConGridEdit.CloseUp
        Dim DocList As PopupContainerControl = ConGridEdit.PopupControl
        Dim Grid As GridControl = TryCast(DocList.Controls(0), GridControl)
        Dim Gview As GridView = TryCast(Grid.MainView, GridView)
        '-----------------------------------Facts Item
        If Not ConGridEdit.PopupControl Is Nothing Then
            If Gview.Name = "FactGridView" Then
                ' Marking the row modified and moving focus off it makes the grid commit a pending
                ' Chk edit, so the loop below sees the last tick.
                Gview.SetFocusedRowModified()
                Gview.FocusedRowHandle -= 1
                Dim Price As Double
                Dim Fun As String = ""
                ' Worked case: ticked invoices with FactPrice 1,000 and 2,500 give e.Value 3500.
                ' Facts then gets two lines, each holding year, number and the formatted amount
                ' separated by tabs.
                For i As Integer = 0 To Gview.RowCount - 1 Step 1
                    If CBool(Gview.GetRowCellValue(i, "Chk")) Then
                        Price += Gview.GetRowCellValue(i, "FactPrice")
                        Fun = Fun & Gview.GetRowCellDisplayText(i, "FinancYear").Trim & vbTab & Gview.GetRowCellDisplayText(i, "FactNo") & vbTab &
                            Gview.GetRowCellDisplayText(i, "FactPrice") & vbNewLine
                    End If
                Next
                ' The list goes into the focused row of the outer grid, which is the row whose
                ' Price cell opened the popup.
                GridViewContains.SetFocusedRowCellValue("Facts", Fun)
                ' AcceptValue makes the editor keep the computed sum instead of its own edit
                ' value.
                e.Value = Price
                e.AcceptValue = True
            ElseIf Gview.Name = "DocGridView" Then
                Gview.SetFocusedRowModified()
                Gview.FocusedRowHandle -= 1
                Dim Price As Double
                Dim Fun As String = ""
                For i As Integer = 0 To Gview.RowCount - 1 Step 1
                    If CBool(Gview.GetRowCellValue(i, "Chk")) Then
                        Price += Gview.GetRowCellValue(i, "Price")
                        Fun = Fun & Gview.GetRowCellDisplayText(i, "FinancYear").Trim & vbTab & Gview.GetRowCellDisplayText(i, "TempDocNo") & vbTab &
                            Gview.GetRowCellDisplayText(i, "Price") & vbNewLine
                    End If
                Next
                ' Stores year, document number and amount per ticked article, in the same
                ' tab-separated form as the invoice list.
                GridViewContains.SetFocusedRowCellValue("Docs", Fun)
                e.Value = Price
                e.AcceptValue = True
            ElseIf Gview.Name = "SalGridView" Then
                Gview.SetFocusedRowModified()
                Gview.FocusedRowHandle -= 1
                Dim Price As Double
                Dim Fun As String = ""
                For i As Integer = 0 To Gview.RowCount - 1 Step 1
                    If CBool(Gview.GetRowCellValue(i, "Chk")) Then
                        Price += Gview.GetRowCellValue(i, "Price")
                        ' Payroll lines keep only the amount text per ticked row, one per line.
                        Fun = Fun & Gview.GetRowCellDisplayText(i, "Price") & vbNewLine
                    End If
                Next
                ' The summed amount becomes the NetPay cell's value, since only that column opens
                ' this popup.
                GridViewContains.SetFocusedRowCellValue("Costs", Fun)
                e.Value = Price
                e.AcceptValue = True
            End If
        End If
    End Sub

End Class
End Namespace
