' Loads a grid of sales invoices for the chosen branches, visitors and customers. For each invoice
' it shows how much was collected in a receipt date range and how many days remain before or past
' its credit due date. It also shows a lateness or early-payment amount computed from two user
' percentages. frmTamin_Load sets default date ranges, fills the branch, visitor and customer
' pickers, and makes the grid read-only except for YTNo. loadGrid validates the inputs, builds one
' SQL query from them and binds the result to MGrid; CmdRet's click runs it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Export
Imports JMPUB


Partial Public Class frmFactCreditDays
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub frmTamin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 123)
            UserDocAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 124)
            ' Sizing reads ParentForm, so the form must be shown inside a parent form, and its
            ' height leaves 200 pixels of the parent's client area uncovered.
            .Width = .ParentForm.ClientSize.Width
            .Height = .ParentForm.ClientSize.Height - 200
            CFP(Me)
        End With

        Dim StartPDate, EndPDate As String
        ' StartPDate is the first day of curDate's month, built by keeping the yyyy/mm prefix.
        StartPDate = curDate.Substring(0, 7) + "/01"
        ' curDate is expected as yyyy/mm/dd. Months 1 to 6 end on 31, months 7 to 11 on 30 and
        ' month 12 on 29, so a curDate of yyyy/08/15 gives yyyy/08/01 to yyyy/08/30.
        EndPDate = curDate.Substring(0, 7) + "/" & IIf(CInt(curDate.Substring(5, 2)) > 0 And CInt(curDate.Substring(5, 2)) < 7, 31, IIf(CInt(curDate.Substring(5, 2)) > 6 And CInt(curDate.Substring(5, 2)) < 12, 30, 29))
        ' The sale range starts at the fiscal year start, while the collection range covers only
        ' the current month.
        Me.TxtSaleFdate.Text = DateConvert.NtoD(objYear.StartDate)
        Me.TxtSaleTdate.Text = EndPDate
        Me.TxtRecFdate.Text = StartPDate
        Me.TxtRecTdate.Text = EndPDate
        Me.GV.OptionsSelection.MultiSelect = True
        ' Several rows can be selected, and pasted clipboard rows are added as new rows rather
        ' than overwriting existing ones.
        Me.GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Append
        ' The full width and the width without the left split panel (plus 10 pixels) are kept in
        ' form fields for later resizing.
        originalFormwidth = Me.Width
        originalFormCollapsed = Me.Width - SplitMainer.Panel1.Width + 10
        ChkBarcode.Checked = True

        Dim q As String
        Dim oTrans As IDbTransaction
        Dim Where As String
        Dim StrOrderBy As String
        Dim ShowDeleted As Boolean
        Dim Start As Short
        Dim Size As Integer
        Dim GetDelRecord As Boolean
        Dim i As Integer
        Dim dtGrC As New DataTable
        ' With the developer flag every group under parentId 118 is listed. Otherwise only groups
        ' whose detail class is allowed for the user's type in this system are listed.
        If Pub1.objConnect.DeveloperFlag Then
            q = String.Format("SELECT G.groupId, G.groupName   from    A_detailGroup  G  WHERE G.groupId IN (  SELECT D.groupId FROM  A_DetailAccIdent D  INNER JOIN I_UserTypeDetailClassAllow A ON A.ClassCode =D.DetailClass Where  parentId = 118) ", Pub1.objConnect.SystemCode, Pub1.objConnect.UserTypeCode)
            oTrans = Nothing
            Where = ""
            StrOrderBy = ""
            ShowDeleted = True
            Start = 0
            Size = 200
            GetDelRecord = False
            ' SelectX takes the statement as its first argument. In this branch the statement is
            ' in q, while the other branch keeps it in Where and passes q as the empty third
            ' argument.
            dtGrC = SQLLib.SelectX(q, oTrans, Where, ShowDeleted, Start, Size, GetDelRecord)
        Else
            Where = String.Format("SELECT G.groupId, G.groupName   from    A_detailGroup  G  WHERE G.groupId IN (  SELECT D.groupId FROM  A_DetailAccIdent D  INNER JOIN I_UserTypeDetailClassAllow A ON A.ClassCode =D.DetailClass where A.AllowFlag = 1 and A.SysCode = {0} AND A.UserTypeCode={1})  AND    parentId = 118 ", Pub1.objConnect.SystemCode, Pub1.objConnect.UserTypeCode)
            oTrans = Nothing
            q = ""
            ShowDeleted = True
            Start = 0
            Size = 200
            GetDelRecord = False
            dtGrC = SQLLib.SelectX(Where, oTrans, q, ShowDeleted, Start, Size, GetDelRecord)
        End If

        If dtGrC.Rows.Count > 0 Then
            For Each dtrowData As DataRow In dtGrC.Rows
                ' Each checked item holds groupId as its value and groupName as its text, so the
                ' combo's EditValue lists group ids, which loadGrid puts into the D1.groupId IN
                ' filter.
                Dim ChkItem As CheckedListBoxItem = New CheckedListBoxItem(dtrowData("groupId"), dtrowData("groupName"))
                ChkComboInv.Properties.Items.Add(ChkItem)
            Next
        End If

        ' Descriptions are trimmed and two characters are replaced by code point; the customer
        ' lookup below uses the same replacement, so the two lists display alike.
        q = "SELECT   DetailAccCode,   REPLACE(REPLACE(LTRIM(RTRIM(DetailAccDesc)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603)) As DetailAccDesc  FROM A_DetailAccIdent Where groupid = 153  "
        oTrans = Nothing
        Where = ""
        StrOrderBy = ""
        ShowDeleted = True
        Start = 0
        Size = 200
        GetDelRecord = False
        ' Visitor codes from group 153 become the F.DetailCode2 filter in loadGrid.
        Dim dtvis = SQLLib.SelectX(q, oTrans, Where, ShowDeleted, Start, Size, GetDelRecord)
        ' With no rows the combo stays unbound and its EditValue stays Nothing, so loadGrid leaves
        ' out the visitor filter.
        If dtvis.Rows.Count > 0 Then
            ChkComboVis.Properties.DataSource = dtvis
            ChkComboVis.Properties.PopulateViewColumns()
            ChkComboVis.Properties.ValueMember = "DetailAccCode"
            ChkComboVis.Properties.DisplayMember = "DetailAccDesc"
            ' Column indexes follow the SELECT order: code first, then description.
            ChkComboVis.Properties.View.Columns(0).Caption = "کد"
            ChkComboVis.Properties.View.Columns(1).Caption = "نام ویزیتور"
        End If

        ' Customers are detail accounts whose class has ClassType 2, and their codes become the
        ' F.DetailCode1 filter in loadGrid.
        Where = String.Format("SELECT   DetailAccCode, REPLACE(REPLACE(LTRIM(RTRIM(DetailAccDesc)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603)) As DetailAccDesc  FROM A_DetailAccIdent  INNER join A_DetailClass DC ON A_DetailAccIdent.DetailClass = DC.ClassCode  where DC.ClassType = 2  ")
        oTrans = Nothing
        q = ""
        ShowDeleted = True
        Start = 0
        Size = 200
        GetDelRecord = False
        Dim DtDetail = SQLLib.SelectX(Where, oTrans, q, ShowDeleted, Start, Size, GetDelRecord)
        If DtDetail.Rows.Count > 0 Then
            ChkDetail.Properties.DataSource = DtDetail
            ChkDetail.Properties.PopulateViewColumns()
            ChkDetail.Properties.ValueMember = "DetailAccCode"
            ChkDetail.Properties.DisplayMember = "DetailAccDesc"
            ChkDetail.Properties.View.Columns(0).Caption = "کد"
            ChkDetail.Properties.View.Columns(1).Caption = "نام مشتری"
        End If

        ' Only YTNo accepts edits; every other column is read-only.
        For i = 0 To GV.Columns.Count - 1
            If GV.Columns(i).FieldName = "YTNo" Then
                GV.Columns(i).OptionsColumn.AllowEdit = True
            Else
                GV.Columns(i).OptionsColumn.AllowEdit = False
            End If
        Next

        ' The print handler is attached here rather than with Handles; Load fires once per form
        ' instance, so it is attached once.
        AddHandler GV.PrintInitialize,
              AddressOf GV_PrintInitialize

    End Sub
    Public Sub loadGrid()

        ' A branch selection is required here even though the query would simply drop the branch
        ' filter when it is empty.
        If Me.ChkComboInv.EditValue Is Nothing Then
            Dim Str As String
            Str = ".شعب خالی است"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            ChkComboInv.Focus()
            Exit Sub
        End If
        ' Both percentage fields must hold numbers because CDbl parses them below. A failed check
        ' shows a message, focuses the field and leaves the grid as it was.
        If Not IsNumeric(Me.txtTakhir.Text) Or Me.txtTakhir.Text.Trim = "" Then
            Dim Str As String
            Str = ".درصد تاخیر خالی است"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            txtTakhir.Focus()
            Exit Sub
        End If
        If Not IsNumeric(Me.txtTjil.Text) Or Me.txtTjil.Text.Trim = "" Then
            Dim Str As String
            Str = ".درصد تعجیل خالی است"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            txtTjil.Focus()
            Exit Sub
        End If

        ' A negative DtoN result is treated as an unset or unreadable date.
        If DateConvert.DtoN(TxtSaleFdate.Text) < 0 Then
            Dim Str As String
            Str = "تاریخ شروع فروش  مشخص گردد"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            TxtSaleFdate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(TxtSaleTdate.Text) < 0 Then
            Dim Str As String
            Str = "تاریخ پایان فروش  مشخص گردد"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            TxtSaleTdate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(TxtRecFdate.Text) < 0 Then
            Dim Str As String
            Str = "تاریخ شروع وصول  مشخص گردد"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            TxtRecFdate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(TxtRecTdate.Text) < 0 Then
            Dim Str As String
            Str = "تاریخ پایان وصول  مشخص گردد"
            Call Msg(Str, MsgBoxStyle.OkOnly)
            TxtRecTdate.Focus()
            Exit Sub
        End If

        Dim iRet As Integer
        ' The percentages are spliced into the SQL text, so they are written with the invariant
        ' culture and "R" to always get a "." decimal separator, whatever the user's locale.
        Dim TakhirPercent As String = CDbl(Me.txtTakhir.Text).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        Dim TjilPercent As String = CDbl(Me.txtTjil.Text).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        Me.Cursor = Cursors.WaitCursor
        With MGrid
            ' The grid is cleared before querying so rows from an earlier load never stay on
            ' screen after an empty result.
            .Enabled = False
            ' The query built next sums receipt rows per invoice (base type, year and number)
            ' within the receive date range only. Each row's price is signed by the key 2*DevID +
            ' 3*lastStatus: -1 for 32 or 42, 0 for 13, 24 or 29, and +1 otherwise. DevID 2 with
            ' lastStatus 3 gives 13, so that row adds 0 to RowPrice but its full price to BPrice.
            ' CreditDays is a price-weighted average of credit days that uses only -1 or +1: 100
            ' at 30 days and 300 at 10 days give 6000 / 400 = 15. A zero total divides by 1.
            .DataSource = Nothing
            ' YTNo joins the year, type and number as text. The due date is FactDate + MainCredit
            ' - 1, so 30 credit days from day N end on day N+29. TakhirDays is FactDate +
            ' MainCredit minus curDateN, so it turns negative from the second day after the due
            ' date. TakhirTajilPrice uses TakhirPercent when TakhirDays is negative and
            ' TjilPercent otherwise, multiplies by the remaining balance divided by 100, and
            ' rounds. For example, -100 days at 2 on 50,000 gives -100 * 2 / 100 * 50,000 =
            ' -100,000. ChkFactsOpen keeps positive balances, and ChkSar keeps negative
            ' TakhirDays.
            Dim q As String = String.Format(" SELECT concat(F.FinancYear,F.TypeNo,F.FactNo) AS YTNo ,  f.FinancYear,F.TypeNo As FactType,F.FactNo,F.StrDate,F.MainCredit As creditDays," &
                                          " dbo.NtoD( (F.FactDate + F.MainCredit  -1)) AS SaresidDateStr,  " &
                                             " F.DetailCode1,F.DetailCode2 ,F.FactPrice, isnull(F.FactpriceB,0) AS FactpriceB,F.FactPrice-isnull(F.FactpriceB,0) AS FactPriceNet,  isnull(RI.RowPrice,0) AS RecPrice,F.FactPrice-isnull(F.FactpriceB,0) -isnull(RI.RowPrice,0) AS MandehPrice,  " &
                                            " F.FactDate + F.MainCredit - {5}  AS TakhirDays,D1.DetailAccDesc AS DetailDesc1 ,ISNULL(RI.BPrice, 0) AS BPrice,  D2.DetailAccDesc AS DetailDesc2,isnull(RI.RowPrice,0) As RowPrice,isnull(RI.CreditDays,0) AS RCreditDays,F.InvCode,I.InvName,  " &
                                       " Round( Case when F.FactDate + F.MainCredit - {5} < 0 then ((F.FactDate + F.MainCredit - {5}) * " + TakhirPercent + "/ 100) * (F.FactPrice-isnull(F.FactpriceB,0) -isnull(RI.RowPrice,0))  " &
                                       " Else ((F.FactDate + F.MainCredit - {5}) * " + TjilPercent + "/ 100) * (F.FactPrice-isnull(F.FactpriceB,0) -isnull(RI.RowPrice,0)) End ,0) As TakhirTajilPrice  " &
                                         "FROM F_vwFactPriceRem F WITH(NOLOCK)   " &
                                         "LEFT OUTER JOIN A_DetailAccIdent D1 WITH(NOLOCK) ON F.DetailCode1 = D1.DetailAccCode  " &
                                         "LEFT OUTER join A_DetailAccIdent D2 WITH(NOLOCK) ON F.DetailCode2 = D2.DetailAccCode  " &
                                           "LEFT OUTER JOIN Inventory I WITH(NOLOCK) ON I.InvCode = F.InvCode  " &
                                         "LEFT OUTER JOIN (SELECT RI.BaseTypeNo , RI.BaseYear , RI.BaseNo,SUM((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 WHEN 2 * R.DevID + 3 * R.lastStatus IN (13,24,29) THEN 0 ELSE   1 END ) * RI.RowPrice) AS RowPrice,SUM(CASE  WHEN R.DevID =2 AND  R.lastStatus IN (3) THEN RI.RowPrice  ELSE 0  END) AS BPrice,  ROUND(SUM((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE  1 END ) * RI.RowPrice * RI.CreditDays) / CASE WHEN SUM((CASE WHEN 2 * R.DevID + 3 * R.lastStatus IN (32, 42) THEN -1  ELSE 1 END) * RI.RowPrice) <> 0 THEN SUM((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE   1 END ) * isnull(RI.RowPrice,0)) else 1 end , 0) AS CreditDays  FROM RecPayItem RI WITH(NOLOCK) INNER JOIN RecPay R WITH(NOLOCK) ON RI.idRP = R.idRP WHERE R.ReceiveDate BETWEEN {6} And {7}  GROUP BY RI.BaseTypeNo, RI.BaseYear, RI.BaseNo  ) RI  ON F.TypeNo =RI.BaseTypeNo AND F.FactNo =RI.BaseNo AND F.FinancYear =RI.BaseYear " &
                                         " where F.TypeNo =12 and F.BTypeNo = 1801 And F.FactDate BETWEEN {3} And {4} " + IIf(Me.ChkComboInv.Text.Trim = "" Or Me.ChkComboInv.EditValue Is Nothing, "", " And D1.groupId In ({0})") + IIf(Me.ChkComboVis.Text.Trim = "" Or Me.ChkComboVis.EditValue Is Nothing, "", " And  F.DetailCode2 In ({1})") + IIf(Me.ChkDetail.Text.Trim = "" Or Me.ChkDetail.EditValue Is Nothing, "", " And  F.DetailCode1 In ({2})") + IIf(Me.ChkFactsOpen.Checked, " And  F.FactPrice - ISNULL(F.FactpriceB, 0) - isnull(RI.RowPrice,0) > 0 ", "") + IIf(Me.ChkSar.Checked, " And  F.FactDate + F.MainCredit - {5} < 0 ", ""), Me.ChkComboInv.EditValue, Me.ChkComboVis.EditValue, Me.ChkDetail.EditValue, DateConvert.DtoN(TxtSaleFdate.Text), DateConvert.DtoN(TxtSaleTdate.Text), curDateN, DateConvert.DtoN(TxtRecFdate.Text), DateConvert.DtoN(TxtRecTdate.Text))
            ' These are the same fixed SelectX arguments as the lookups in Load, except that Size
            ' is 0.
            Dim oTrans As IDbTransaction = Nothing
            Dim Where As String = ""
            Dim StrOrderBy As String = ""
            Dim ShowDeleted As Boolean = True
            Dim Start As Int16 = 0
            Dim Size As Integer = 0
            Dim GetDelRecord As Boolean = False
            Dim dt = SQLLib.SelectX(q, oTrans, Where, ShowDeleted, Start, Size, GetDelRecord)
            ' On an empty result the grid stays empty and only an error entry is pushed; no
            ' message is shown.
            If (dt.Rows.Count > 0) Then
                .DataSource = dt
            Else
                Where = "CmdLoad:  Error Load sanfn102317! "
                Start = iRet
                Call PushErr(Where, Start)
                iRet = Start
            End If
            Me.Cursor = Cursors.Default
            .Enabled = True
        End With

    End Sub



    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        Call loadGrid()
    End Sub

End Class
