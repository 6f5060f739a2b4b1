' Shows and edits one asset of As_zcMain (plate M_str_BH); opens its repairs and the purchase invoice behind it (frmAssetBuyDef fills the purchase boxes).
Imports JMPUB

Namespace Asset.Equipment
    Public Class frmEquipmentUpdate
        Inherits Form
        ''' <summary>
        ''' Must be set before the form loads. After a successful save it holds the plate just
        ''' written, so later saves find the row.
        ''' </summary>
        Public M_str_BH As String = ""
        Private oper As New BaseClass.Operation
        ''' <summary>
        ''' Keys are the column names from Fields. Matching ignores case, so Save's lookups such as
        ''' V("sccjDesc") find the box whatever the casing.
        ''' </summary>
        Private Box As New Dictionary(Of String, TextBox)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Each pair is a column name and its caption. The name keys both the box and the column
        ''' read from the row; Load fills a box only when the loaded table has that column.
        ''' </summary>
        Private Shared ReadOnly Fields(,) As String = {{"bh", "شماره پلاک"}, {"mc", "نام دارایی"}, {"gbbh", "کد کالا"}, {"xh", "مدل"}, {"xxpz", "مشخصات"}, {"zclb", "طبقه"},
            {"sybm", "مرکز هزینه"}, {"syqk", "نوع استفاده"}, {"cfdd", "محل استقرار"}, {"bgry", "تحویل گیرنده"}, {"zjfs", "نوع خرید"}, {"sccj", "کد تامین کننده"}, {"sccjDesc", "تامین کننده"},
            {"ccrq", "تاریخ خرید"}, {"rzrq", "تاریخ بهره برداری"}, {"sl", "تعداد"}, {"dw", "واحد"}, {"dj", "فی"}, {"zcyz", "بهای تمام شده"}, {"ljzj", "استهلاک انباشته"},
            {"zcjz", "ارزش دفتری"}, {"zjff", "روش استهلاک"}, {"nx", "عمر مفید"}, {"jczl", "نرخ"}, {"rdno", "شماره رسید خرید"}, {"tempdocno", "شماره سند خرید"}, {"docyear", "سال سند"}, {"memo", "توضیحات"}}
        ''' <summary>
        ''' The constructor sets these to the same TextBox instances held in Box, so text written
        ''' through them is what Save sends.
        ''' </summary>
        Public txtdj, txtyz, txtSccj, txtSccjDesc, dtpCcrq, TxtRdNoBuy, TxtTempDocNo As TextBox

        Public Sub New()
            Me.Text = "اصلاح مشخصات دارایی"
            Me.RightToLeft = RightToLeft.Yes
            Me.Size = New Size(720, 560)
            Me.StartPosition = FormStartPosition.CenterParent
            Dim Panel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4, .AutoScroll = True}
            For i As Integer = 0 To Fields.GetLength(0) - 1
                Panel.Controls.Add(New Label With {.Text = Fields(i, 1), .AutoSize = True, .Anchor = AnchorStyles.Right})
                Box(Fields(i, 0)) = New TextBox With {.Width = 200}
                Panel.Controls.Add(Box(Fields(i, 0)))
            Next
            ' The plate box is read-only, so the plate is changed only by code. OldBH still
            ' carries M_str_BH as the key of the row to update.
            Box("bh").ReadOnly = True
            txtdj = Box("dj") : txtyz = Box("zcyz") : txtSccj = Box("sccj") : txtSccjDesc = Box("sccjDesc")
            dtpCcrq = Box("ccrq") : TxtRdNoBuy = Box("rdno") : TxtTempDocNo = Box("tempdocno")
            Dim Bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
            For Each B As String In {"ثبت", "صورتحساب خرید", "الحاق یا تعمیرات", "خروج"}
                Dim cmd As New Button With {.Text = B, .AutoSize = True}
                AddHandler cmd.Click, AddressOf Command_Click
                Bar.Controls.Add(cmd)
            Next
            Me.Controls.Add(Panel)
            Me.Controls.Add(Bar)
        End Sub

        Private Row As DataRow

        Private Sub frmEquipmentUpdate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' When no row has the plate, a message is shown and the form closes before Row is set.
            Dim dt As DataTable = oper.GetDataSetZC(M_str_BH).Tables(0)
            If dt.Rows.Count = 0 Then
                Msg("! اطلاعات دارایی انتخاب شده موجود نیست")
                Me.Close()
                Exit Sub
            End If
            Row = dt.Rows(0)
            For Each K As String In Box.Keys
                If dt.Columns.Contains(K) Then Box(K).Text = Tools.NullCheck(Row(K), "").ToString
                ' Dates are stored as day numbers and shown as text through NtoD. Save's Dn turns
                ' text with a slash back into a number, and a zero date stays "0".
                If (K = "ccrq" Or K = "rzrq") And Val(Box(K).Text) > 0 Then Box(K).Text = DateConvert.NtoD(Val(Box(K).Text))
            Next
        End Sub

        Private Sub Command_Click(ByVal sender As Object, ByVal e As EventArgs)
            Select Case CType(sender, Button).Text
                Case "ثبت"
                    Save()
                Case "صورتحساب خرید"
                    ' rdnouse and yearrdnouse come from the loaded row, because the screen has no
                    ' boxes for them.
                    Call New frmAssetBuyDef().OutCall(Me, Box("gbbh").Text, Box("mc").Text, Pub1.objYear.StartDate, Pub1.curDateN,
                        Val(Tools.NullCheck(Row!rdnouse, 0)), Val(Box("rdno").Text), Tools.NullCheck(Row!yearrdnouse, "").ToString)
                Case "الحاق یا تعمیرات"
                    ' The repairs screen is opened without waiting, with this form as its owner.
                    Dim F As New frmEquipmentTamir
                    F.M_str_BH = M_str_BH
                    F.Show(Me)
                Case Else
                    Me.Close()
            End Select
        End Sub

        ' The row keeps what the screen does not show; every shown box is written back.
        Private Sub Save()
            Dim Z As New BaseClass.cZcMain
            ' Uses the box text when a box exists, otherwise the value in the loaded row, so
            ' columns that are not shown keep their stored values.
            Dim V = Function(K As String) If(Box.ContainsKey(K), Box(K).Text, Tools.NullCheck(Row(K), "").ToString)
            Z.OldBH = M_str_BH : Z.BH = V("bh") : Z.MC = V("mc") : Z.Gjbh = V("gbbh") : Z.XH = V("xh") : Z.Xxpz = V("xxpz") : Z.Zclb = V("zclb")
            Z.Sybm = V("sybm") : Z.Syqk = V("syqk") : Z.Cfdd = V("cfdd") : Z.Bgry = V("bgry") : Z.Zjfs = V("zjfs") : Z.Sccj = V("sccj") : Z.SccjDesc = V("sccjDesc")
            Z.Ccrq = V("ccrq") : Z.Rzrq = V("rzrq") : Z.SL = Val(V("sl")) : Z.DW = V("dw") : Z.DJ = Val(V("dj")) : Z.YZ = Val(V("zcyz")) : Z.Ljzj = Val(V("ljzj"))
            Z.JZ = Val(V("zcjz")) : Z.Zjff = V("zjff") : Z.Nx = Val(V("nx")) : Z.Jczl = Val(V("jczl")) : Z.rdno = Val(V("rdno")) : Z.tempdocno = Val(V("tempdocno"))
            Z.docyear = V("docyear") : Z.Memo = V("memo") : Z.Login = V("djrq") : Z.Loginer = V("djr") : Z.DetailCode = V("DetailCode") : Z.invname = V("invname")
            Z.tempdocnouse = Val(V("tempdocnouse")) : Z.docyearuse = V("docyearuse") : Z.rdnoUse = Val(V("rdnouse")) : Z.yearrdnoUse = Val(V("yearrdnouse"))
            Z.idAutoDocBuy = Val(V("idAutoDocBuy")) : Z.idAutoDocUse = Val(V("idAutoDocUse")) : Z.Tax = Val(V("Tax")) : Z.ValDispose = Val(V("valdispose"))
            Dim T As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction
            ' A result below 0 means an SQL error, and the transaction is rolled back. Any other
            ' count, including 0 rows, is committed.
            If oper.UpdateZcMainWithTrans(Z, T) < 0 Then
                T.Rollback()
                Msg("ثبت نشد")
            Else
                T.Commit()
                ' Keeps the key in step with the possibly changed plate, so the next save updates
                ' the same row.
                M_str_BH = Z.BH
                Msg("ثبت شد")
            End If
        End Sub
    End Class
End Namespace
