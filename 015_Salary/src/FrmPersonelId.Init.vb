' InitializeComponent of FrmPersonelId, which none of its designer pieces holds: the controls the code uses, one tab page per SSTab1 index.
Partial Friend Class FrmPersonelId

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.Text = "مشخصات پرسنل"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.KeyPreview = True
        Me.ClientSize = New System.Drawing.Size(1080, 660)

        Me.Pcode = New TextBox : Me.Lname = New TextBox : Me.Fname = New TextBox : Me.DetailDesc = New TextBox
        Me.Pname = New TextBox : Me.IdNo = New TextBox : Me.BPlace = New TextBox : Me.IdPlace = New TextBox
        Me.NationalID = New TextBox : Me.NationalZip = New TextBox : Me.Nation = New TextBox : Me.Religion = New TextBox
        Me.ChildNo = New TextBox : Me.Boy = New TextBox : Me.Girl = New TextBox : Me.Address = New TextBox : Me.Tell = New TextBox
        Me.txtPhonenumber = New TextBox : Me.txtEmegencyphone = New TextBox : Me.war = New TextBox : Me.Prison = New TextBox
        Me.Body = New TextBox : Me.Shahid = New TextBox : Me.rtbOver = New TextBox : Me.OverRate = New TextBox
        Me.txtWorkBefore = New TextBox : Me.txtStateorg = New TextBox : Me.txtSubDepa = New TextBox : Me.InsurNo = New TextBox
        Me.Account = New TextBox : Me.CardNo = New TextBox : Me.PayBeforeTax = New TextBox : Me.InCome = New TextBox
        Me.OutCome = New TextBox : Me.Lunch = New TextBox : Me.DefLunch = New TextBox : Me.Trafic = New TextBox : Me.DefWash = New TextBox
        Me.Bdate = New MaskedTextBox : Me.MariageDateStr = New MaskedTextBox : Me.EmployDate = New MaskedTextBox
        Me.rtbDate = New MaskedTextBox : Me.PayBeforeTaxDate = New MaskedTextBox
        Me.DA1 = New MaskedTextBox : Me.DA2 = New MaskedTextBox : Me.DA3 = New MaskedTextBox : Me.DAC = New MaskedTextBox
        Me.DB1 = New MaskedTextBox : Me.DB2 = New MaskedTextBox : Me.DB3 = New MaskedTextBox : Me.DBC = New MaskedTextBox
        Me.DC1 = New MaskedTextBox : Me.DC2 = New MaskedTextBox : Me.DC3 = New MaskedTextBox : Me.DCC = New MaskedTextBox
        Me.DD1 = New MaskedTextBox : Me.DD2 = New MaskedTextBox : Me.DD3 = New MaskedTextBox : Me.DDC = New MaskedTextBox
        Me.DE1 = New MaskedTextBox : Me.DE2 = New MaskedTextBox : Me.DE3 = New MaskedTextBox : Me.DEC = New MaskedTextBox
        Me.DF1 = New MaskedTextBox : Me.DF2 = New MaskedTextBox : Me.DF3 = New MaskedTextBox : Me.DFC = New MaskedTextBox
        Me.EmpType = New ComboBox : Me.EmpKarmand = New ComboBox : Me.JobInit = New ComboBox : Me.GradeCode = New ComboBox
        Me.ShiftCode = New ComboBox : Me.ShiftTemp = New ComboBox : Me.WayCode = New ComboBox : Me.dbcGrad = New ComboBox
        Me.GradField = New ComboBox : Me.dbcSold = New ComboBox : Me.InsurType = New ComboBox : Me.InsurBranch = New ComboBox
        Me.TaxType = New ComboBox : Me.TaxBranch = New ComboBox : Me.BankCode = New ComboBox
        Me.CmbTaxMaskan = New ComboBox : Me.CmbTaxVehicle = New ComboBox : Me.CmbTaxPayType = New ComboBox : Me.CmbTaxMahaleKar = New ComboBox
        Me.ShoeType = New ComboBox : Me.ShoeSize = New ComboBox : Me.ShoeDlvType = New ComboBox
        Me.ClothesType = New ComboBox : Me.ClothesSize = New ComboBox : Me.ClothesDlvType = New ComboBox
        Me.chkShoe = New CheckBox : Me.chkClothes = New CheckBox
        Me.lblLunch = New Label : Me.lblDefLunch = New Label : Me.Lbltrafic = New Label : Me.lblDefWash = New Label
        Me.fgDepend = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic : Me.fgEdu = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.fgTrain = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic : Me.fgWork = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.fgLang = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic : Me.fgAbility = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.fgAward = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.PerImage = New PictureBox : Me.CmdAddPic = New Button : Me.CmdRemPic = New Button
        Me.m_Save = New Button : Me.m_del = New Button : Me.m_new = New Button : Me.m_exit = New Button
        Me._Sex_0 = New RadioButton : Me._Sex_1 = New RadioButton : Me._Mariage_0 = New RadioButton : Me._Mariage_1 = New RadioButton
        Me._IsAdvance_0 = New RadioButton : Me._IsAdvance_1 = New RadioButton
        Me.Sex = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Mariage = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.IsAdvance = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Sex.SetIndex(Me._Sex_0, 0) : Me.Sex.SetIndex(Me._Sex_1, 1)
        Me.Mariage.SetIndex(Me._Mariage_0, 0) : Me.Mariage.SetIndex(Me._Mariage_1, 1)
        Me.IsAdvance.SetIndex(Me._IsAdvance_0, 0) : Me.IsAdvance.SetIndex(Me._IsAdvance_1, 1)
        Me.SSTab1 = New TabControl : Me.SplitMain = New SplitContainer
        Me.Grid = New DevExpress.XtraGrid.GridControl : Me.GV = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.adcPcodeSource = New BindingSource(Me.components) : Me.adcPcodeNav = New BindingNavigator(Me.components)

        For Each m As MaskedTextBox In New MaskedTextBox() {Bdate, MariageDateStr, EmployDate, rtbDate, PayBeforeTaxDate, DA1, DA2, DA3, DAC, DB1, DB2, DB3, DBC, DC1, DC2, DC3, DCC, DD1, DD2, DD3, DDC, DE1, DE2, DE3, DEC, DF1, DF2, DF3, DFC}
            m.Mask = "0000/00/00" : m.PromptChar = "_"c : m.TextMaskFormat = MaskFormat.IncludePromptAndLiterals : m.RightToLeft = RightToLeft.No
        Next
        For Each c As ComboBox In New ComboBox() {EmpType, EmpKarmand, JobInit, GradeCode, ShiftCode, ShiftTemp, WayCode, dbcGrad, GradField, dbcSold, InsurType, InsurBranch, TaxType, TaxBranch, BankCode}
            c.DropDownStyle = ComboBoxStyle.DropDownList
        Next
        SetList(JobInit, "BJob_Code", "BJob_Desc") : SetList(GradeCode, "idBase", "BaseDesc") : SetList(GradField, "idBase", "BaseDesc")
        SetList(WayCode, "idBase", "BaseDesc") : SetList(BankCode, "idBase", "BaseDesc") : SetList(ShiftTemp, "BaseCode", "BaseDesc")
        SetList(dbcGrad, "idGradCode", "GradDesc") : SetList(dbcSold, "idSoldCode", "SoldDesc") : SetList(InsurType, "InsurType", "InsurDesc")
        SetList(InsurBranch, "BranchCode", "BranchDesc") : SetList(TaxBranch, "BranchCode", "BranchDesc")
        DetailDesc.ReadOnly = True
        _Sex_0.Text = "مرد" : _Sex_1.Text = "زن" : _Mariage_0.Text = "مجرد" : _Mariage_1.Text = "متاهل"
        _IsAdvance_0.Text = "خير" : _IsAdvance_1.Text = "بلي" : chkShoe.Text = "كفش" : chkClothes.Text = "لباس"
        For Each l As Label In New Label() {lblLunch, lblDefLunch, Lbltrafic, lblDefWash}
            l.AutoSize = True : l.Visible = False
        Next
        m_Save.Text = "ثبت" : m_del.Text = "حذف" : m_new.Text = "جديد" : m_exit.Text = "خروج"
        CmdAddPic.Text = "تصوير..." : CmdRemPic.Text = "حذف تصوير"
        PerImage.SizeMode = PictureBoxSizeMode.Zoom : PerImage.BorderStyle = BorderStyle.FixedSingle : PerImage.Size = New Size(100, 120)

        ' Top: code, names, photo and the buttons.
        Dim top As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 190}
        Me.SSFrame1 = New GroupBox With {.Size = New Size(530, 180)}
        Dim f1 As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        AddField(f1, "كد پرسنلي", Pcode) : AddField(f1, "نام", Fname) : AddField(f1, "نام خانوادگي", Lname) : AddField(f1, "شرح تفصيلي", DetailDesc)
        SSFrame1.Controls.Add(f1)
        Me.SSFrame2 = New GroupBox With {.Size = New Size(100, 180)}
        Dim f2 As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        f2.Controls.AddRange(New Control() {m_new, m_Save, m_del, m_exit})
        SSFrame2.Controls.Add(f2)
        Dim fPic As New FlowLayoutPanel With {.Size = New Size(110, 180), .FlowDirection = FlowDirection.TopDown}
        fPic.Controls.AddRange(New Control() {PerImage, CmdAddPic, CmdRemPic})
        top.Controls.AddRange(New Control() {SSFrame1, fPic, SSFrame2})

        Dim cap() As String = {"مشخصات فردي", "استخدامي", "بيمه، ماليات و بانك", "مزايا و تاريخها", "افراد تحت تكفل", "تحصيلات", "دوره هاي آموزشي", "سوابق كاري", "زبانها", "توانايي ها", "تشويق و تنبيه", "البسه"}
        Dim pg(11) As FlowLayoutPanel
        For i As Integer = 0 To 11
            Dim t As New TabPage(cap(i))
            pg(i) = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
            t.Controls.Add(pg(i))
            SSTab1.TabPages.Add(t)
        Next
        _SSTab1_TabPage0 = SSTab1.TabPages(0) : _SSTab1_TabPage1 = SSTab1.TabPages(1) : _SSTab1_TabPage2 = SSTab1.TabPages(2)
        _SSTab1_TabPage3 = SSTab1.TabPages(3) : _SSTab1_TabPage4 = SSTab1.TabPages(4) : _SSTab1_TabPage5 = SSTab1.TabPages(5)
        _SSTab1_TabPage6 = SSTab1.TabPages(6) : _SSTab1_TabPage7 = SSTab1.TabPages(7) : _SSTab1_TabPage8 = SSTab1.TabPages(8)
        _SSTab1_TabPage9 = SSTab1.TabPages(9) : _SSTab1_TabPage10 = SSTab1.TabPages(10) : _SSTab1_TabPage11 = SSTab1.TabPages(11)
        SSTab1.Dock = DockStyle.Fill

        Me.Frame2 = New Panel With {.Size = New Size(250, 26)} : Frame2.Controls.AddRange(New Control() {_Sex_0, _Sex_1})
        Me.Frame3 = New Panel With {.Size = New Size(250, 26)} : Frame3.Controls.AddRange(New Control() {_Mariage_0, _Mariage_1})
        _Sex_0.Location = New Point(130, 2) : _Sex_1.Location = New Point(10, 2) : _Mariage_0.Location = New Point(130, 2) : _Mariage_1.Location = New Point(10, 2)
        AddField(pg(0), "نام پدر", Pname) : AddField(pg(0), "شماره شناسنامه", IdNo) : AddField(pg(0), "تاريخ تولد", Bdate)
        AddField(pg(0), "محل تولد", BPlace) : AddField(pg(0), "محل صدور", IdPlace) : AddField(pg(0), "كد ملي", NationalID)
        AddField(pg(0), "كد پستي", NationalZip) : AddField(pg(0), "مليت", Nation) : AddField(pg(0), "دين", Religion)
        AddField(pg(0), "جنسيت", Frame2) : AddField(pg(0), "وضعيت تاهل", Frame3) : AddField(pg(0), "تاريخ ازدواج", MariageDateStr)
        AddField(pg(0), "تعداد فرزند", ChildNo) : AddField(pg(0), "پسر", Boy) : AddField(pg(0), "دختر", Girl)
        AddField(pg(0), "نشاني", Address) : AddField(pg(0), "تلفن", Tell) : AddField(pg(0), "تلفن همراه", txtPhonenumber)
        AddField(pg(0), "تلفن اضطراري", txtEmegencyphone) : AddField(pg(0), "جبهه (ماه)", war) : AddField(pg(0), "اسارت (ماه)", Prison)
        AddField(pg(0), "جانبازي (درصد)", Body) : AddField(pg(0), "شهيد", Shahid) : AddField(pg(0), "نظام وظيفه", dbcSold)
        AddField(pg(0), "مدرك تحصيلي", dbcGrad) : AddField(pg(0), "رشته تحصيلي", GradField)

        Me.Frame1 = New GroupBox With {.Size = New Size(250, 40)} : Frame1.Controls.AddRange(New Control() {_IsAdvance_0, _IsAdvance_1})
        _IsAdvance_0.Location = New Point(130, 14) : _IsAdvance_1.Location = New Point(10, 14)
        AddField(pg(1), "تاريخ استخدام", EmployDate) : AddField(pg(1), "نوع استخدام", EmpType) : AddField(pg(1), "مشمول", EmpKarmand)
        AddField(pg(1), "شغل", JobInit) : AddField(pg(1), "رده استخدامي", GradeCode) : AddField(pg(1), "تاريخ رتبه", rtbDate)
        AddField(pg(1), "ماه مازاد رتبه", rtbOver) : AddField(pg(1), "نرخ اضافه كار", OverRate) : AddField(pg(1), "سابقه قبلي", txtWorkBefore)
        AddField(pg(1), "سازمان", txtStateorg) : AddField(pg(1), "زير واحد", txtSubDepa) : AddField(pg(1), "نوع شيفت", ShiftCode)
        AddField(pg(1), "شيفت", ShiftTemp) : AddField(pg(1), "مسير سرويس", WayCode) : AddField(pg(1), "مساعده", Frame1)

        AddField(pg(2), "نوع بيمه", InsurType) : AddField(pg(2), "شماره بيمه", InsurNo) : AddField(pg(2), "شعبه بيمه", InsurBranch)
        AddField(pg(2), "نوع ماليات", TaxType) : AddField(pg(2), "حوزه مالياتي", TaxBranch) : AddField(pg(2), "بانك", BankCode)
        AddField(pg(2), "شماره حساب", Account) : AddField(pg(2), "شماره كارت", CardNo) : AddField(pg(2), "درآمد قبلي", PayBeforeTax)
        AddField(pg(2), "تاريخ درآمد قبلي", PayBeforeTaxDate) : AddField(pg(2), "درآمد ديگر", InCome) : AddField(pg(2), "كسور ديگر", OutCome)
        Me.GrpTax = New GroupBox With {.Text = "ماليات", .Size = New Size(540, 130)}
        Dim fTax As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        AddField(fTax, "مسكن", CmbTaxMaskan) : AddField(fTax, "وسيله نقليه", CmbTaxVehicle) : AddField(fTax, "نوع پرداخت", CmbTaxPayType) : AddField(fTax, "محل كار", CmbTaxMahaleKar)
        GrpTax.Controls.Add(fTax) : pg(2).Controls.Add(GrpTax)

        AddField(pg(3), "ناهار", Lunch, lblLunch) : AddField(pg(3), "ناهار پيش فرض", DefLunch, lblDefLunch)
        AddField(pg(3), "اياب و ذهاب", Trafic, Lbltrafic) : AddField(pg(3), "شستشو", DefWash, lblDefWash)
        Dim dates As New TableLayoutPanel With {.ColumnCount = 5, .RowCount = 7, .AutoSize = True}
        Dim dcol() As String = {"", "1", "2", "3", "C"}
        For j As Integer = 0 To 4 : dates.Controls.Add(New Label With {.Text = dcol(j), .AutoSize = True}, j, 0) : Next
        Dim drow() As MaskedTextBox = {DA1, DA2, DA3, DAC, DB1, DB2, DB3, DBC, DC1, DC2, DC3, DCC, DD1, DD2, DD3, DDC, DE1, DE2, DE3, DEC, DF1, DF2, DF3, DFC}
        For i As Integer = 0 To 5
            dates.Controls.Add(New Label With {.Text = "ABCDEF".Substring(i, 1), .AutoSize = True}, 0, i + 1)
            For j As Integer = 0 To 3 : drow(i * 4 + j).Width = 90 : dates.Controls.Add(drow(i * 4 + j), j + 1, i + 1) : Next
        Next
        pg(3).Controls.Add(dates)

        ' Column 1 is the row number; the others are named after the fields SaveFlexG writes.
        SetCols(fgDepend, "Roww|رديف", "FName|نام", "LName|نام خانوادگي", "Job|شغل", "BDateStr|تاريخ تولد", "Relation|نسبت", "Position|سمت")
        SetCols(fgEdu, "Roww|رديف", "Doc|مدرك", "EduField|رشته", "InstName|موسسه", "City|شهر", "EDateStr|تاريخ اخذ", "Avg|معدل")
        SetCols(fgTrain, "Roww|رديف", "TrainDesc|دوره", "Trainer|آموزش دهنده", "TrainTime|مدت", "FDateStr|از تاريخ", "TDateStr|تا تاريخ", "Result|نتيجه")
        SetCols(fgWork, "Roww|رديف", "Company|شركت", "Position|سمت", "Manager|مدير", "City|شهر", "Phone|تلفن", "FDateStr|از تاريخ", "TDateStr|تا تاريخ", "Salary|حقوق", "LeaveStr|علت ترك")
        SetCols(fgLang, "Roww|رديف", "Lang|زبان", "Reading|خواندن", "Writing|نوشتن", "Conv|مكالمه")
        SetCols(fgAbility, "Roww|رديف", "Title|عنوان", "Ability|توانايي", "Descr|توضيحات")
        SetCols(fgAward, "Roww|رديف", "Typee|نوع", "DateStr|تاريخ", "Actor|صادر كننده", "Descr|توضيحات")
        Dim grids() As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = {fgDepend, fgEdu, fgTrain, fgWork, fgLang, fgAbility, fgAward}
        For i As Integer = 0 To 6
            grids(i).Dock = DockStyle.Fill
            SSTab1.TabPages(i + 4).Controls.Clear() : SSTab1.TabPages(i + 4).Controls.Add(grids(i))
        Next

        Me.fraEquipments = New GroupBox With {.Size = New Size(600, 110)}
        Dim fEq As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        fEq.Controls.Add(chkShoe) : AddField(fEq, "نوع", ShoeType) : AddField(fEq, "اندازه", ShoeSize) : AddField(fEq, "نحوه تحويل", ShoeDlvType)
        fEq.SetFlowBreak(fEq.Controls(fEq.Controls.Count - 1), True)
        fEq.Controls.Add(chkClothes) : AddField(fEq, "نوع", ClothesType) : AddField(fEq, "اندازه", ClothesSize) : AddField(fEq, "نحوه تحويل", ClothesDlvType)
        fraEquipments.Controls.Add(fEq) : pg(11).Controls.Add(fraEquipments)

        ' Side: the active staff list and its navigator, both on adcPcodeSource.
        Me.BindingNavigatorMoveFirstItem = New ToolStripButton("|<") : Me.BindingNavigatorMovePreviousItem = New ToolStripButton("<")
        Me.BindingNavigatorPositionItem = New ToolStripTextBox With {.Width = 50} : Me.BindingNavigatorCountItem = New ToolStripLabel
        Me.BindingNavigatorMoveNextItem = New ToolStripButton(">") : Me.BindingNavigatorMoveLastItem = New ToolStripButton(">|")
        adcPcodeNav.Items.AddRange(New ToolStripItem() {BindingNavigatorMoveFirstItem, BindingNavigatorMovePreviousItem, BindingNavigatorPositionItem, BindingNavigatorCountItem, BindingNavigatorMoveNextItem, BindingNavigatorMoveLastItem})
        adcPcodeNav.MoveFirstItem = BindingNavigatorMoveFirstItem : adcPcodeNav.MovePreviousItem = BindingNavigatorMovePreviousItem
        adcPcodeNav.PositionItem = BindingNavigatorPositionItem : adcPcodeNav.CountItem = BindingNavigatorCountItem
        adcPcodeNav.MoveNextItem = BindingNavigatorMoveNextItem : adcPcodeNav.MoveLastItem = BindingNavigatorMoveLastItem
        adcPcodeNav.BindingSource = adcPcodeSource : adcPcodeNav.Dock = DockStyle.Top
        Grid.MainView = GV : Grid.Dock = DockStyle.Fill
        SplitMain.Size = Me.ClientSize : SplitMain.SplitterDistance = 260 : SplitMain.Dock = DockStyle.Fill
        SplitMain.Panel1.Controls.Add(Grid) : SplitMain.Panel1.Controls.Add(adcPcodeNav)
        SplitMain.Panel2.Controls.Add(SSTab1) : SplitMain.Panel2.Controls.Add(top)
        Me.Controls.Add(SplitMain)
    End Sub

    ''' <summary>
    ''' Builds a ColumnInfo string with one more column than pairs, for the fixed column 0, so each
    ''' "Name|Caption" pair lands at index i+1; three pairs give "Cols:4;Fixed:1;" followed by
    ''' entries 1 to 3.
    ''' </summary>
    Private Sub SetCols(ByVal g As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal ParamArray cols() As String)
        Dim info As String = "Cols:" & (cols.Length + 1) & ";Fixed:1;"
        For i As Integer = 0 To cols.Length - 1
            info &= (i + 1) & "{Name:""" & cols(i).Split("|"c)(0) & """;Caption:""" & cols(i).Split("|"c)(1) & """;}" & vbTab
        Next
        ' Rows = 1 leaves only the header row.
        g.ColumnInfo = info : g.Rows = 1
    End Sub

    ''' <summary>
    ''' Sets only the value and display column names; no DataSource is assigned here.
    ''' </summary>
    Private Sub SetList(ByVal c As ComboBox, ByVal valueField As String, ByVal textField As String)
        c.ValueMember = valueField : c.DisplayMember = textField
    End Sub

    ' One caption and its box (and an optional note label after it) in a page's flow.
    Private Sub AddField(ByVal page As Control, ByVal caption As String, ByVal box As Control, Optional ByVal note As Label = Nothing)
        Dim p As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        p.Controls.Add(New Label With {.Text = caption, .Width = 100, .TextAlign = ContentAlignment.MiddleRight})
        ' Only text and combo boxes are widened to 150; panels such as Frame2 keep their own size.
        If TypeOf box Is TextBoxBase OrElse TypeOf box Is ComboBox Then box.Width = 150
        p.Controls.Add(box)
        If note IsNot Nothing Then p.Controls.Add(note)
        page.Controls.Add(p)
    End Sub
End Class
