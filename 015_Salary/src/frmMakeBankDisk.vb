Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Imports C1.C1Excel
Imports C1.Framework
Imports C1.Win.C1FlexGrid.Classic
Friend Class frmMakeBankDisk
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' DSKpath and DSWpath first hold the template file paths inside CopyBlankDBF, then are
    ''' overwritten with the output folder, which FillDSKKAR and FillDSKWOR use as the provider's
    ''' Data Source; CopyBlankDBF must therefore run before either fill method.
    ''' </summary>
    Dim DSKpath As String
    Dim DSWpath As String
    ''' <summary>
    ''' DskSuffix is empty for the regular month and holds the late month number, for example "3",
    ''' for late files, so it picks both the output file name and the table name the fill methods
    ''' query.
    ''' </summary>
    Dim DskSuffix As String
    Dim TxtLine As String
    Dim MaxWork As Double
    Dim InsRecNo As Integer
    ''' <summary>
    ''' Holds the selected month as text, "1" to "12"; each save handler rebuilds it from the combo
    ''' index and splices it into its SQL filters.
    ''' </summary>
    Public txtMoonth As String
    ''' <summary>
    ''' Filled once in the Load handler; every save handler refuses to run unless its IsWrite flag
    ''' is set.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim cnStr As String
    ''' <summary>
    ''' Only tested for rows, to confirm that salaries exist for the chosen year and month.
    ''' </summary>
    Dim rsFish As DataTable
    ''' <summary>
    ''' rsQ80 feeds the worker rows to FillDSKWOR and rsQ81 the workshop rows to FillDSKKAR;
    ''' m_Save_Click replaces both for each late month.
    ''' </summary>
    Dim rsQ80 As DataTable
    Dim rsQ81 As DataTable
    Dim rs6001 As DataTable
    Dim DelayTestRS As DataTable
    ''' <summary>
    ''' Progress counter shared by the two fill methods: FillDSKKAR starts it at 1 and FillDSKWOR
    ''' restarts it at 0.
    ''' </summary>
    Dim cnt1 As Integer
    '-OP Table------------------------------
    Dim DD As Double
    ''' <summary>
    ''' DD, Rooz, Mah, Mash and Bime are sums over the worker rows built in FillDSKWOR, and Num1
    ''' counts those rows; m_Save_Click compares each with its T-prefixed counterpart below.
    ''' </summary>
    Dim Num1 As Double
    Dim Rooz As Double
    Dim Mah As Double
    Dim Mash As Double
    Dim Bime As Double
    '-OP Total table--------------------------
    Dim TDD As Double
    ''' <summary>
    ''' The T-prefixed values are set from the workshop rows in FillDSKKAR by assignment, not
    ''' addition, so with several rsQ81 rows only the last row's values remain.
    ''' </summary>
    Dim TNum As Double
    Dim TRooz As Double
    Dim TMah As Double
    Dim TMash As Double
    Dim TBime As Double
    ''' <summary>
    ''' TypeAdvance and TypeGift share the value 2, so any Select Case branch on TypeAdvance also
    ''' matches a TypeGift value.
    ''' </summary>
    Enum OutCallType
        TypeAdvance = 2
        TypeGift = 2
        TypeSalary = 1
    End Enum
    ''' <summary>
    ''' In outcal the bank only decides which export button is visible: Tejarat gets the Excel
    ''' export, while Melli and Mellat get the text export.
    ''' </summary>
    Enum BankType
        Melli = 1
        Tejarat = 2
        Mellat = 3
    End Enum
    ''' <summary>
    ''' Set only by outcal; all three save handlers branch on it, so the form is meant to be opened
    ''' through outcal rather than shown directly.
    ''' </summary>
    Dim CallType_ As OutCallType
    Private Sub frmMakeInsDisk_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmMakeInsDisk_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Access right 871 is read once here and reused by all three save handlers.
        UserAcR = JMPUB.UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 871)
        CntFrm(Me)
        ' The twelve month names are added in calendar order, so SelectedIndex + 1 is the month
        ' number used everywhere else.
        Moonth.Items.Add(("فروردين"))
        Moonth.Items.Add(("ارديبهشت"))
        Moonth.Items.Add(("خرداد"))
        Moonth.Items.Add(("تير"))
        Moonth.Items.Add(("مرداد"))
        Moonth.Items.Add(("شهريور"))
        Moonth.Items.Add(("مهر"))
        Moonth.Items.Add(("آبان"))
        Moonth.Items.Add(("آذر"))
        Moonth.Items.Add(("دي"))
        Moonth.Items.Add(("بهمن"))
        Moonth.Items.Add(("اسفند"))
        TxtYeeaar.Text = CurYear
        Dim rstmp As DataTable
        ' The last processed month stored in P_Constant wins; for example, LastMonth 7 selects
        ' index 6. Without a P_Constant row, the month comes from characters 6 and 7 of curDate.
        rstmp = UseX("P_Constant")
        If rstmp.Rows.Count > 0 Then
            Moonth.SelectedIndex = rstmp.Rows(0)("LastMonth") - 1
        Else
            Moonth.SelectedIndex = Val(Mid(curDate, 6, 2)) - 1
        End If

        ' Catches an index of -1, as produced by a LastMonth of 0, so the save handlers always see
        ' a month between 1 and 12.
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then Moonth.SelectedIndex = 0
        ' The branch list comes from P_Base rows of BaseType 9, bound through adcBranchSource; its
        ' SelectedValue is the branch code the save handlers validate and filter on.
        adcBranchSource.DataSource = SelectX(" Select idbase , BaseDesc from P_Base where BaseType=9 ")
        BranchCode.DataSource = adcBranchSource
    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds DSKKAR.dbf and DSKWOR.dbf for the chosen month and branch in a folder the user picks.
    ''' It then cross-checks the workshop totals against the summed worker rows, repeats this for
    ''' each late month listed in Qr8insurancedelay, and finally shows a summary in FrmDiskinf. Any
    ''' runtime error, including one from CopyBlankDBF or a fill method, jumps to L0.
    ''' </summary>
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click
        Err.Clear()
        On Error GoTo L0
        Dim x As String, DDD As String
        Dim F As FrmDiskinf
        If Not UserAcR.IsWrite Then Message.eMsg(Message.enmMssg.AccessDenied) : Exit Sub
        ' Turns the zero-based combo index into month text; for example, index 0 gives "1".
        txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))
        txtBranch.Text = BranchCode.SelectedValue
        ' Val of an empty or non-numeric SelectedValue gives 0, so a missing branch is rejected
        ' here, along with codes above 9999.
        If Val(txtBranch.Text) < 1 Or Val(txtBranch.Text) > 9999 Then
            Msg("بانک را انتخاب كنيد.")
            Exit Sub
        End If

        Select Case CallType_
            Case OutCallType.TypeSalary
                rsFish = UseX("P_fish", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth)
                If rsFish.Rows.Count = 0 Then
                    Msg("حقوق اين ماه محاسبه نشده است")
                    Exit Sub
                End If

            Case OutCallType.TypeAdvance
                rsFish = UseX("P_fish", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth)
                If rsFish.Rows.Count = 0 Then
                    Msg("حقوق اين ماه محاسبه نشده است")
                    Exit Sub
                End If
        End Select
        ' Both save buttons stay disabled while files are built; each later exit path, including a
        ' cancelled folder dialog, an empty late-month query and the L0 handler, turns them back
        ' on.
        m_saveText.Enabled = False
        m_Save.Enabled = False
        If FolderBrowserDialogTextDBF.ShowDialog() <> Windows.Forms.DialogResult.OK Then m_saveText.Enabled = True : m_Save.Enabled = True : Exit Sub
        Text1.Text = FolderBrowserDialogTextDBF.SelectedPath
        '-OP Total table--------------------------------------
        TRooz = 0
        Rooz = 0
        TMah = 0
        Mah = 0
        TNum = 0
        Num1 = 0
        TDD = 0
        DD = 0
        TMash = 0
        Mash = 0
        TBime = 0
        Bime = 0
        Application.DoEvents()
        ' Called without arguments, CopyBlankDBF writes the plain DSKKAR.dbf and DSKWOR.dbf into
        ' the folder in Text1 and leaves DskSuffix empty.
        CopyBlankDBF()
        ' FillDSKKAR takes its rows from rsQ81 and FillDSKWOR from rsQ80. FillDSKWOR uses the
        ' progress bar that FillDSKKAR shows, so this order matters.
        rsQ80 = DevTools.ParamSelect("EXEC QR80_01 @p0, @p1, @p2", Nothing, Val(TxtYeeaar.Text), Val(txtMoonth), Val(txtBranch.Text))
        rsQ81 = DevTools.ParamSelect("EXEC QR81_01 @p0, @p1, @p2", Nothing, Val(TxtYeeaar.Text), Val(txtMoonth), Val(txtBranch.Text))
        FillDSKKAR()
        FillDSKWOR()
        ' Example: a workshop row with dsk_num 3 and dsk_tdd 90, checked against three worker rows
        ' with dsw_dd of 30 each, leaves Num1 at 3 and DD at 90, so no warning appears; if any
        ' pair differs, all six pairs are shown side by side.
        If TRooz <> Rooz Or TMah <> Mah Or TNum <> Num1 Or TDD <> DD _
            Or TMash <> Mash Or TBime <> Bime Then
            MsgBox(" TDD = " & Str(TDD) & "===" & Str(DD) & vbCr & _
                   " TNUM = " & Str(TNum) & "===" & Str(Num1) & vbCr & _
                   " TROOZ = " & Str(TRooz) & "===" & Str(Rooz) & vbCr & _
                   " TMAH = " & Str(TMah) & "===" & Str(Mah) & vbCr & _
                   " TMash = " & Str(TMash) & "===" & Str(Mash) & vbCr & _
                   " TBIME = " & Str(TBime) & "===" & Str(Bime) & vbCr & _
                   "", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, " عدم تطابق فايل كارگاه و بيمه شدگان")
        End If
        ' The totals are zeroed again after the check; each late-month pass below also resets them
        ' before filling.
        TRooz = 0
        Rooz = 0
        TMah = 0
        Mah = 0
        TNum = 0
        Num1 = 0
        TDD = 0
        DD = 0
        TMash = 0
        Mash = 0
        TBime = 0
        Bime = 0
        '----------------------------------------------------------
        x = "ساخته شد      >>>>  مربوط به شعبه :  " & BranchCode.Text & "   " & DSKpath & "    در مسير    DSKKAR.dbf  و  DSKWOR.dbf   فايلهاي" & ControlChars.CrLf & ControlChars.CrLf
        Application.DoEvents()
        ' Each distinct formonth/foryear pair for this year, month and branch in Qr8insurancedelay
        ' produces one extra pair of late-month files.
        DelayTestRS = SelectX("select distinct formonth,foryear from Qr8insurancedelay where yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And branchcode = " & txtBranch.Text)
        If DelayTestRS.Rows.Count > 0 Then
            Application.DoEvents()
            labeldelay.Visible = True
            For Each dr As DataRow In DelayTestRS.Rows
                ' The late-month procedures take year, month, branch, late month and late year, in
                ' that order, as literal values inside the command text.
                rsQ80 = SelectX("QR80_01Delay " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text & "" & " , " & Trim(Str(dr("Formonth"))) & " , " & Trim(Str(dr("Foryear"))))
                ' An empty result for any late month ends the whole handler, skipping the
                ' remaining late months; files already written stay in the folder.
                If rsQ80.Rows.Count = 0 Then
                    MsgBox("اطلاعاتي براي ساخت فايل معوقه موجود نيست يا معوقه محاسبه نشده است ")
                    labeldelay.Visible = False
                    m_saveText.Enabled = True : m_Save.Enabled = True
                    Exit Sub
                End If

                rsQ81 = SelectX("QR81_01Delay " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text & "" & " , " & Trim(Str(dr("Formonth"))) & " , " & Trim(Str(dr("Foryear"))))
                If rsQ81.Rows.Count = 0 Then
                    MsgBox("اطلاعاتي براي ساخت فايل معوقه موجود نيست يا معوقه محاسبه نشده است ")
                    labeldelay.Visible = False
                    m_saveText.Enabled = True : m_Save.Enabled = True
                    Exit Sub
                End If
                '-OP Total table--------------------------------------
                TRooz = 0
                Rooz = 0
                TMah = 0
                Mah = 0
                TNum = 0
                Num1 = 0
                TDD = 0
                DD = 0
                TMash = 0
                Mash = 0
                TBime = 0
                Bime = 0
                '----------------------------------------------------------
                CopyBlankDBF(True, Val(dr("Formonth")))
                FillDSKKAR()
                FillDSKWOR()
                x = x & "  ساخته شد      >>>>  مربوط به شعبه :  " & BranchCode.Text & "   " & DSKpath & "   مربوط به ماه   " & Trim(Str(dr("Foryear"))) & " / " & Trim(Str(dr("Formonth"))) & "   در مسير   DSKKAR.dbf" _
                & "  و  DSKWOR.dbf   فايلهاي معوقه" & ControlChars.CrLf & ControlChars.CrLf
                ' The same cross-check as for the regular month, limited to this late month's
                ' totals.
                If TRooz <> Rooz Or TMah <> Mah Or TNum <> Num1 Or TDD <> DD _
    Or TMash <> Mash Or TBime <> Bime Then
                    MsgBox(" TDD = " & Str(TDD) & "===" & Str(DD) & vbCr & _
                           " TNUM = " & Str(TNum) & "===" & Str(Num1) & vbCr & _
                           " TROOZ = " & Str(TRooz) & "===" & Str(Rooz) & vbCr & _
                           " TMAH = " & Str(TMah) & "===" & Str(Mah) & vbCr & _
                           " TMash = " & Str(TMash) & "===" & Str(Mash) & vbCr & _
                           " TBIME = " & Str(TBime) & "===" & Str(Bime) & vbCr & _
                           "", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, " عدم تطابق فايل معوقه كارگاه و بيمه شدگان")
                End If
            Next dr
            labeldelay.Visible = False
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_saveText.Enabled = True
        m_Save.Enabled = True
        m_exit.Focus()
        Err.Clear()
        ' FrmDiskinf is shown modally with the month, the year and the accumulated summary text.
        F = New FrmDiskinf
        F.lblMonth.Text = txtMoonth
        F.lblYear.Text = TxtYeeaar.Text
        F.Txtinfo.Text = x
        F.ShowDialog()
        m_exit.Focus()
        Exit Sub
' Receives every runtime error raised after On Error was set, since neither CopyBlankDBF nor the
' fill methods handle their own errors.
L0:
        labeldelay.Visible = False
        m_saveText.Enabled = True
        m_Save.Enabled = True
        ' Errors 53 (file not found) and 70 (permission denied) get the message about the .dbf
        ' files in the application folder; other errors also hide the progress bar and reset the
        ' cursor.
        If Err.Number = 70 Or Err.Number = 53 Then
            MsgBox(Err.Description & Space(9) & Err.Number & vbCr & vbCr & "اشكال در خواندن فايل هاي بيمه : فايل هاي DSKKAR.dbf و DSKWOR.dbf در شاخه" & My.Application.Info.DirectoryPath & " وجود ندارند.   ", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRtlReading)
            Err.Clear()
        Else
            ProgressBar1.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(Err.Number & "  " & Err.Description)
            Err.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Writes a fixed-width text file named FL plus date digits plus .PAY: one header line with the
    ''' record count and the total, then one line per account with the account number and the
    ''' amount. Salary amounts come from prs_grFish.NetPay; for TypeAdvance they come from
    ''' P_NCPayDef.InAmount for the payment kind chosen in cmbUsualtype.
    ''' </summary>
    Private Sub m_SaveText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_saveText.Click
        Dim KarRs, CRs As DataTable
        Dim SumCRs As DataTable, BankNotest As DataTable, DTPath As String
        Dim x As String, DSKpath As String, DSWpath As String
        If Not UserAcR.IsWrite Then Message.eMsg(Message.enmMssg.AccessDenied) : Exit Sub
        txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))
        txtBranch.Text = BranchCode.SelectedValue
        If Val(txtBranch.Text) < 1 Or Val(txtBranch.Text) > 9999 Then
            Msg("كد شعبه صحيح را انتخاب كنيد.")
            Exit Sub
        End If
        Select Case CallType_
            Case OutCallType.TypeSalary
                ' For TypeAdvance, the existence check uses P_NCPayDef filtered by the PDCode
                ' selected in cmbUsualtype instead of P_fish.
                KarRs = UseX("P_fish", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth)
                If KarRs.Rows.Count = 0 Then
                    Msg("حقوق اين ماه محاسبه نشده است")
                    Exit Sub
                End If
            Case OutCallType.TypeAdvance
                KarRs = UseX("P_NCPayDef", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth & " And PDCode =" & cmbUsualtype.SelectedValue)
                If KarRs.Rows.Count = 0 Then
                    Msg("اطلاعاتي جهت ثبت موجود نميباشد")
                    Exit Sub
                End If
        End Select
        ' Cancelling here exits before the button is disabled, so nothing needs restoring.
        If FolderBrowserDialogTextDBF.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Text1.Text = FolderBrowserDialogTextDBF.SelectedPath
        ' Adds a trailing backslash only when it is missing, so the file name can be appended
        ' directly.
        If Microsoft.VisualBasic.Right(FolderBrowserDialogTextDBF.SelectedPath, 1) <> ("\") Then
            DTPath = FolderBrowserDialogTextDBF.SelectedPath & "\"
        Else
            DTPath = FolderBrowserDialogTextDBF.SelectedPath
        End If
        ' The name is "FL", then curDate from its third character with every "/" removed, then
        ' ".PAY"; FileOpen in Output mode below overwrites a file of the same name.
        DSKpath = DTPath & "FL" & Replace(Mid(curDate, 3), "/", "", 1, -1, 0) & ".PAY"
        sdate()
        m_saveText.Enabled = False
        ' Personnel with NetPay above 0 whose trimmed Account is shorter than 2 characters block
        ' the export: they are listed through frmOrderTest, and the handler exits with the button
        ' re-enabled.
        x = "SELECT     F.Yeeaar, F.Moonth, P.Pcode, P.Account " & _
                    " FROM   dbo.P_Personel P INNER JOIN  dbo.P_Fish F ON P.Pcode = F.Pcode " & _
                    "WHERE      (LEN(LTRIM(RTRIM(P.Account))) < 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue
        BankNotest = SelectX(x)
        If BankNotest.Rows.Count > 0 Then
            MsgBox("شماره حساب بعضي از پرسنل وارد نشده است")
            Dim F As New FABankNoTest : F.Yeeaar = TxtYeeaar.Text : F.Moonth = Moonth.SelectedIndex + 1 : F.IdBank = BranchCode.SelectedValue
            Dim sMssg As String = "راه حل :" & vbCrLf : sMssg = sMssg & "در فرم اطلاعات پرسنل شماره حساب وارد گردد"
            Dim mf As New frmOrderTest
            mf.Outcal(2, "", "", "پرسنل فاقد حساب بانکی", sMssg, "SELECT P.Pcode,(P.Fname+' '+P.Lname) as PName " & _
                    " FROM  dbo.P_Personel P INNER JOIN  dbo.P_Fish F ON P.Pcode = F.Pcode " & _
                    "WHERE      (LEN(LTRIM(RTRIM(P.Account))) < 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue)
            m_saveText.Enabled = True
            Exit Sub
        End If
        Select Case CallType_
            Case OutCallType.TypeSalary
                ' Only rows with a trimmed Account longer than 2 characters and a positive amount
                ' are exported, and the SUM query uses the same filter so the header total matches
                ' the detail lines. SUM over a BIGINT cast returns BIGINT, so a large total does
                ' not overflow a smaller integer result.
                x = "SELECT     Account,NetPay " & _
                            " FROM   dbo.prs_grFish " & _
                            " WHERE      (LEN(LTRIM(RTRIM(Account))) > 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue
                CRs = SelectX(x)
                x = "SELECT     SUM(CAST(NetPay AS BIGINT)) AS SumNetPay " & _
                           " FROM   dbo.prs_grFish " & _
                           " WHERE      (LEN(LTRIM(RTRIM(Account))) > 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue
                SumCRs = SelectX(x)
            Case OutCallType.TypeAdvance
                ' Because the filter tests P.Account, the left join still drops entries that have
                ' no matching personnel row: their Account is NULL, so the LEN comparison is not
                ' true.
                x = "SELECT     P.Account,N.InAmount " & _
                           " FROM   dbo.P_NCPayDef N left outer join dbo.P_personel P ON N.Pcode = P.Pcode " & _
                           "   WHERE      (LEN(LTRIM(RTRIM(P.Account))) > 2) AND N.InAmount > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And PDCode =" & cmbUsualtype.SelectedValue & " And idBankCode = " & BranchCode.SelectedValue
                CRs = SelectX(x)
                x = "SELECT     SUM(cast(N.InAmount AS BIGINT)) AS SumNetPay " & _
                           " FROM   dbo.P_NCPayDef N left outer join dbo.P_personel P ON N.Pcode = P.Pcode " & _
                           "   WHERE      (LEN(LTRIM(RTRIM(P.Account))) > 2) AND N.InAmount > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And PDCode =" & cmbUsualtype.SelectedValue & " And idBankCode = " & BranchCode.SelectedValue
                SumCRs = SelectX(x)
        End Select
        ' With no exportable rows, the handler stops before FileOpen, so no file is created.
        If CRs.Rows.Count = 0 Then
            MsgBox("هیچ اطلاعاتی برای انتقال وجود ندارد")
            m_saveText.Enabled = True
            Exit Sub
        End If
        Dim RowsNo, ColsNo As Int16, x2 As String
        On Error GoTo L0
        Dim InLine As String
        Dim Line1Count As Integer
        ' Uses file number 1, the same number OpenFile uses; if that number is already open, the
        ' error lands in L0.
        FileOpen(1, DSKpath, OpenMode.Output)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = SumCRs.Rows.Count + CRs.Rows.Count
        ProgressBar1.Value = 0
        Line1Count = 0
        '---------------------------------------TEXT 1 ROW------------------------------------------------
        Application.DoEvents()
        InLine = ""
        ' The header holds the record count padded to 10 digits, followed by the total padded to
        ' 15; 3 rows summing 4500000 give "0000000003000000004500000".
        InLine = CRs.Rows.Count.ToString("0000000000") & Val(SumCRs.Rows(0)("SumNetPay")).ToString("000000000000000")
        PrintLine(1, InLine)
        Line1Count = Line1Count + 1
        '------------------------------------TEXT SallGift IN--------------------------------------------
        For Each rw As DataRow In CRs.Rows
            Application.DoEvents()
            ProgressBar1.Value = Line1Count
            InLine = ""
            For ColsNo = 0 To CRs.Columns.Count - 1
                If CRs.Columns(ColsNo).ColumnName = "Account" Then
                    ' Val keeps only the leading numeric part of the text, and DBNull becomes ""
                    ' and so 0; an account with more than 10 digits is written in full, which
                    ' lengthens that line.
                    InLine = Val(IIf(IsDBNull(rw(ColsNo)) = True, "", rw(ColsNo))).ToString("0000000000")
                Else
                    InLine = InLine & Val(IIf(IsDBNull(rw(ColsNo)) = True, "", rw(ColsNo))).ToString("000000000000000")
                End If
            Next
            PrintLine(1, InLine)
            Line1Count = Line1Count + 1

        Next
        MsgBox("دراين مسير انجام شد TEXT  ثبت فايل ها به صورت " & Chr(13) & DSKpath & Chr(13) & DSWpath & Chr(13))
        ProgressBar1.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_saveText.Enabled = True
        FileClose(1)
        Exit Sub
' Errors from opening or writing the file land here; the cursor, the progress bar and the button
' are restored.
L0:
        MsgBox(Err.Number & "  " & Err.Description)
        ProgressBar1.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        FileClose(1)
        FileClose(2)
        m_saveText.Enabled = True
    End Sub
    ''' <summary>
    ''' Replaces every Arabic comma "،" and ASCII comma with "-", passes the result to
    ''' ToIranSys.Win2Dos, and returns a single space if that result is empty. For example, "a،b,c"
    ''' becomes "a-b-c" before conversion. Both fill methods use it for their trimmed text columns.
    ''' </summary>
    Public Function Win2Dos_local(ByRef S As String) As String
        Dim S2 As String, SS As String, I As Integer
        S2 = ""
        For I = 1 To Len(S)
            If Mid(S, I, 1) <> "،" And Mid(S, I, 1) <> Chr(44) Then '  Chr(44) = "," outSide of Iran
                S2 = S2 & Mid(S, I, 1)
            Else
                S2 = S2 & "-"
            End If
        Next
        SS = ToIranSys.Win2Dos(S2)
        If SS = "" Then SS = " "
        Win2Dos_local = SS
    End Function

    ''' <summary>
    ''' Opens Fname for input on file number 1 and returns True on success; on failure it shows the
    ''' file name with the error text, closes number 1 and returns False. After a True result the
    ''' caller owns file number 1 and must close it.
    ''' </summary>
    Public Function OpenFile(ByRef Fname As String) As Boolean
        OpenFile = False
        Err.Clear()
        On Error Resume Next
        FileOpen(1, Fname, OpenMode.Input)
        If Err.Number > 0 Then
            MsgBox(Fname & Err.Description)
            FileClose(1)
        Else
            OpenFile = True
        End If

    End Function

    ''' <summary>
    ''' DSKKAR_.dbf and DSKWOR_.dbf must exist, with no records, in the application folder. They are
    ''' copied over DSKKAR.dbf and DSKWOR.dbf (with the month number added for late payments) in
    ''' the folder in Text1.
    ''' </summary>
    Sub CopyBlankDBF(Optional ByRef ISDelay As Boolean = False, Optional ByRef DelayMonth As Int16 = 0)

        ' For a late month such as 3 the suffix is "3"; for the regular month it is empty. The
        ' suffix is set before the template checks below.
        DskSuffix = IIf(ISDelay, Trim(Str(DelayMonth)), "")
        DSKpath = My.Application.Info.DirectoryPath & "\DSKKAR_.dbf"
        DSWpath = My.Application.Info.DirectoryPath & "\DSKWOR_.dbf"
        ' If a template is missing, a message is shown and the method returns while DSKpath and
        ' DSWpath still name the template files.
        If My.Computer.FileSystem.FileExists(DSKpath) Then
        Else
            MsgBox("   وجود ندارد  " & DSKpath & ControlChars.Cr & ControlChars.Cr & " لطفا DSKKAR_.dbf بدون ركورد را در اين شاخه كپي كنيد", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRtlReading)
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(DSWpath) Then
        Else
            MsgBox("  وجود ندارد  " & DSWpath & ControlChars.Cr & ControlChars.Cr & "لطفا DSKWOR_.dbf بدون ركورد را در اين شاخه كپي كنيد", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRtlReading)
            Exit Sub
        End If
        ' An existing output table with the same name is sent to the Recycle Bin before the copy,
        ' so a previous run's file can still be recovered from there.
        If My.Computer.FileSystem.FileExists(Text1.Text & IIf(Microsoft.VisualBasic.Right(Text1.Text, 1) = ("\"), "", "\") & "DSKKAR" & IIf(ISDelay, Trim(Str(DelayMonth)), "") & ".dbf") = True Then
            My.Computer.FileSystem.DeleteFile(Text1.Text & IIf(Microsoft.VisualBasic.Right(Text1.Text, 1) = ("\"), "", "\") & "DSKKAR" & IIf(ISDelay, Trim(Str(DelayMonth)), "") & ".dbf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
        End If
        If My.Computer.FileSystem.FileExists(Text1.Text & IIf(Microsoft.VisualBasic.Right(Text1.Text, 1) = ("\"), "", "\") & "DSKWOR" & IIf(ISDelay, Trim(Str(DelayMonth)), "") & ".dbf") = True Then
            My.Computer.FileSystem.DeleteFile(Text1.Text & IIf(Microsoft.VisualBasic.Right(Text1.Text, 1) = ("\"), "", "\") & "DSKWOR" & IIf(ISDelay, Trim(Str(DelayMonth)), "") & ".dbf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
        End If
        My.Computer.FileSystem.CopyFile(DSKpath, Text1.Text & IIf(Microsoft.VisualBasic.Right(Text1.Text, 1) = ("\"), "", "\") & "DSKKAR" & DskSuffix & ".dbf", True)
        My.Computer.FileSystem.CopyFile(DSWpath, Text1.Text & IIf(Microsoft.VisualBasic.Right(Text1.Text, 1) = ("\"), "", "\") & "DSKWOR" & DskSuffix & ".dbf", True)
        ' From here on, both paths name the output folder, not a file: the Visual FoxPro provider
        ' treats that folder as a set of free tables, which is why the fill methods select from
        ' dskkar or dskwor plus DskSuffix.
        DSKpath = Text1.Text
        DSWpath = Text1.Text


    End Sub

    ''' <summary>
    ''' Opens frmDocTashim non-modally, but only when MenuAccess(0, 0, 880) returns True.
    ''' </summary>
    Private Sub saz1__Click()
        Dim F As frmDocTashim
        If MenuAccess(0, 0, 880) = False Then Exit Sub
        F = New frmDocTashim
        F.Show()
    End Sub
    ''' <summary>
    ''' Appends one row to the dskkar table in DSKpath for each rsQ81 row, copying every table
    ''' column by name, and stores the workshop totals into TDD, TNum, TRooz, TMah, TMash and TBime.
    ''' It relies on CopyBlankDBF having already set DSKpath and DskSuffix.
    ''' </summary>
    Sub FillDSKKAR()
        Dim dt As New DataTable, i As Integer, da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(), cnB As OleDbConnection = New OleDbConnection()
        ' DELETED=True makes the provider hide rows marked as deleted in the .dbf.
        cnStr = "Provider=vfpoledb.1;" _
            & "Data Source=" & DSKpath & ";" _
            & "Collating Sequence=Machine;" & "DELETED=True"
        Debug.Print(cnStr)
        cnB.ConnectionString = cnStr
        ' The mappings are identity mappings, so column names pass through unchanged.
        Dim tableMappings() As System.Data.Common.DataTableMapping = {New System.Data.Common.DataTableMapping("Table", "Table", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("dsk_id", "dsk_id"), _
                    New System.Data.Common.DataColumnMapping("dsk_name", "dsk_name"), New System.Data.Common.DataColumnMapping("dsk_kind", "dsk_kind"), _
                    New System.Data.Common.DataColumnMapping("dsk_yy", "dsk_yy"), New System.Data.Common.DataColumnMapping("dsk_mm", "dsk_mm"), _
                    New System.Data.Common.DataColumnMapping("dsk_listno", "dsk_listno"), New System.Data.Common.DataColumnMapping("dsk_num", "dsk_num"), _
                    New System.Data.Common.DataColumnMapping("dsk_tdd", "dsk_tdd"), New System.Data.Common.DataColumnMapping("dsk_trooz", "dsk_trooz"), _
                    New System.Data.Common.DataColumnMapping("dsk_tmah", "dsk_tmah"), New System.Data.Common.DataColumnMapping("dsk_tmaz", "dsk_tmaz"), _
                    New System.Data.Common.DataColumnMapping("dsk_tmash", "dsk_tmash"), New System.Data.Common.DataColumnMapping("dsk_ttotl", "dsk_ttotl"), _
                    New System.Data.Common.DataColumnMapping("dsk_tbime", "dsk_tbime"), New System.Data.Common.DataColumnMapping("dsk_tkoso", "dsk_tkoso"), _
                    New System.Data.Common.DataColumnMapping("dsk_bic", "dsk_bic"), New System.Data.Common.DataColumnMapping("dsk_rate", "dsk_rate"), _
                    New System.Data.Common.DataColumnMapping("dsk_prate", "dsk_prate")})}
        da.TableMappings.AddRange(tableMappings)
        '******* Change your query here *********
        da.SelectCommand = New System.Data.OleDb.OleDbCommand("SELECT     dskkar" & DskSuffix & ".*" & vbCrLf & "FROM         dskkar" & DskSuffix, cnB)
        ' The command builder derives the INSERT from the SELECT schema; Fill then loads the
        ' columns of the freshly copied, empty template. Update later inserts only the rows added
        ' in the loop.
        da.InsertCommand = New OleDb.OleDbCommandBuilder(da).GetInsertCommand()
        da.Fill(dt)
        '***************************************************************************************************
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ' The minimum, maximum and visibility set here stay in effect when FillDSKWOR runs next.
        ProgressBar1.Maximum = rsQ81.Rows.Count
        ProgressBar1.Value = 0
        ' cnt1 starts at 1 so the bar reaches Maximum on the last row.
        cnt1 = 1
        For Each rw As DataRow In rsQ81.Rows
            Application.DoEvents()
            ProgressBar1.Value = cnt1
            Dim mNewRow As DataRow = dt.NewRow()
            ' Every column of the .dbf table is read from rw under the same name, so rsQ81 must
            ' return a column for each one, or the lookup raises an error that m_Save_Click's
            ' handler reports; the backward loop order does not change the result.
            For i = (dt.Columns.Count - 1) To 0 Step -1
                ' These text columns pass through Trim and Win2Dos_local; a DBNull in one of them
                ' cannot be converted to String and also raises an error.
                If UCase(dt.Columns(i).ColumnName) = "DSK_NAME" Or UCase(dt.Columns(i).ColumnName) = "DSK_FARM" Or UCase(dt.Columns(i).ColumnName) = "DSK_ADRS" Or UCase(dt.Columns(i).ColumnName) = "DSK_DISC" Then
                    mNewRow(dt.Columns(i).ColumnName) = Win2Dos_local(Trim(rw(dt.Columns(i).ColumnName)))
                Else
                    mNewRow(dt.Columns(i).ColumnName) = rw(dt.Columns(i).ColumnName)
                End If
                '-OP Total table--------------------------------------
                If UCase(dt.Columns(i).ColumnName) = "DSK_TDD" Then
                    TDD = rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSK_NUM" Then
                    TNum = rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSK_TROOZ" Then
                    TRooz = rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSK_TMAH" Then
                    TMah = rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSK_TMASH" Then
                    TMash = rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSK_TBIME" Then
                    TBime = rw(dt.Columns(i).ColumnName)
                End If
            Next i
            dt.Rows.Add(mNewRow)
            cnt1 = cnt1 + 1
        Next
        ' Update writes the added rows through the generated INSERT; cnB is never opened here, so
        ' the adapter opens and closes the connection itself.
        da.Update(dt)
    End Sub
    ''' <summary>
    ''' Appends one row to the dskwor table in DSWpath for each rsQ80 row, copying columns by name
    ''' as FillDSKKAR does, while summing the per-worker values into DD, Rooz, Mah, Mash and Bime
    ''' and counting rows in Num1. It hides the shared progress bar when done.
    ''' </summary>
    Sub FillDSKWOR()
        Dim dt As New DataTable, i As Integer, da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(), cnB As OleDbConnection = New OleDbConnection()
        ' cnt1 restarts at 0 here, so the bar shows the number of rows already written.
        cnt1 = 0
        cnStr = "Provider=vfpoledb.1;" _
            & "Data Source=" & DSWpath & ";" _
            & "Collating Sequence=Machine;" & "DELETED=True"
        cnB.ConnectionString = cnStr
        Dim tableMappings() As System.Data.Common.DataTableMapping = {New System.Data.Common.DataTableMapping("Table", "Table", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("dsw_id", "dsw_id"), _
                    New System.Data.Common.DataColumnMapping("dsw_yy", "dsw_yy"), New System.Data.Common.DataColumnMapping("dsw_mm", "dsw_mm"), _
                    New System.Data.Common.DataColumnMapping("dsw_listno", "dsw_listno"), New System.Data.Common.DataColumnMapping("dsw_id1", "dsw_id1"), _
                    New System.Data.Common.DataColumnMapping("dsw_fname", "dsw_fname"), New System.Data.Common.DataColumnMapping("dsw_lname", "dsw_lname"), _
                    New System.Data.Common.DataColumnMapping("dsw_dname", "dsw_dname"), New System.Data.Common.DataColumnMapping("dsw_idno", "dsw_idno"), _
                    New System.Data.Common.DataColumnMapping("dsw_idplc", "dsw_idplc"), New System.Data.Common.DataColumnMapping("dsw_idate", "dsw_idate"), _
                    New System.Data.Common.DataColumnMapping("dsw_bdate", "dsw_bdate"), New System.Data.Common.DataColumnMapping("dsw_sex", "dsw_sex"), _
                    New System.Data.Common.DataColumnMapping("dsw_nat", "dsw_nat"), New System.Data.Common.DataColumnMapping("dsw_ocp", "dsw_ocp"), _
                    New System.Data.Common.DataColumnMapping("dsw_sdate", "dsw_sdate"), New System.Data.Common.DataColumnMapping("dsw_edate", "dsw_edate"), _
                    New System.Data.Common.DataColumnMapping("dsw_dd", "dsw_dd"), New System.Data.Common.DataColumnMapping("dsw_rooz", "dsw_rooz"), _
                    New System.Data.Common.DataColumnMapping("dsw_mah", "dsw_mah"), New System.Data.Common.DataColumnMapping("dsw_maz", "dsw_maz"), _
                    New System.Data.Common.DataColumnMapping("dsw_mash", "dsw_mash"), New System.Data.Common.DataColumnMapping("dsw_totl", "dsw_totl"), _
                    New System.Data.Common.DataColumnMapping("dsw_bime", "dsw_bime"), New System.Data.Common.DataColumnMapping("dsw_prate", "dsw_prate")})}
        da.TableMappings.AddRange(tableMappings)
        '******* Change your query here *********
        da.SelectCommand = New System.Data.OleDb.OleDbCommand("SELECT     Dskwor" & DskSuffix & ".*" & vbCrLf & "FROM         Dskwor" & DskSuffix, cnB)
        da.InsertCommand = New OleDb.OleDbCommandBuilder(da).GetInsertCommand()
        da.Fill(dt)
        ' Only the maximum changes; visibility and minimum carry over from FillDSKKAR.
        ProgressBar1.Maximum = rsQ80.Rows.Count
        For Each rw As DataRow In rsQ80.Rows
            Application.DoEvents()
            ProgressBar1.Value = cnt1
            Dim mNewRow As DataRow = dt.NewRow()

            For i = (dt.Columns.Count - 1) To 0 Step -1
                Application.DoEvents()
                ' The seven listed text columns go through Trim and Win2Dos_local; every other
                ' column is copied as is.
                If UCase(dt.Columns(i).ColumnName) = "DSW_FNAME" Or UCase(dt.Columns(i).ColumnName) = "DSW_LNAME" Or UCase(dt.Columns(i).ColumnName) = "DSW_DNAME" Or UCase(dt.Columns(i).ColumnName) = "DSW_IDPLC" Or UCase(dt.Columns(i).ColumnName) = "DSW_SEX" Or UCase(dt.Columns(i).ColumnName) = "DSW_NAT" Or UCase(dt.Columns(i).ColumnName) = "DSW_OCP" Then
                    mNewRow(dt.Columns(i).ColumnName) = Win2Dos_local(Trim(rw(dt.Columns(i).ColumnName)))
                Else
                    mNewRow(dt.Columns(i).ColumnName) = rw(dt.Columns(i).ColumnName)
                End If
                '------------------------------------JAMe ZARAB-----------------------------------
                If UCase(dt.Columns(i).ColumnName) = "DSW_DD" Then
                    DD = DD + rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSW_ROOZ" Then
                    Rooz = Rooz + rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSW_MAH" Then
                    Mah = Mah + rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSW_MASH" Then
                    Mash = Mash + rw(dt.Columns(i).ColumnName)
                End If
                If UCase(dt.Columns(i).ColumnName) = "DSW_BIME" Then
                    Bime = Bime + rw(dt.Columns(i).ColumnName)
                End If
                '--------------------------------------------------------------------------------
            Next i
            dt.Rows.Add(mNewRow)
            cnt1 = cnt1 + 1
            ' Num1 counts the rows written, for comparison with TNum from the workshop row's
            ' dsk_num.
            Num1 = Num1 + 1
        Next
        da.Update(dt)
        ProgressBar1.Visible = False
    End Sub


    ''' <summary>
    ''' Entry point for opening the form. It records CallType, adjusts the title and the
    ''' payment-kind combo, and shows the form non-modally. It then picks the visible export button
    ''' by bank.
    ''' </summary>
    Sub outcal(ByVal CallType As OutCallType, ByVal BankType As BankType)
        CallType_ = CallType
        Select Case CallType_
            Case OutCallType.TypeSalary
                Me.Text = Me.Text & " حقوق "
                LabelType.Visible = False
                cmbUsualtype.Visible = False
                Me.Show()
            Case OutCallType.TypeAdvance
                ' For TypeAdvance, the combo lists P_NCPayDefId rows with PayType 2, displaying
                ' PDDesc and returning PDCode; the save handlers splice that code into their
                ' P_NCPayDef filters.
                cmbUsualtype.DataSource = SelectX("SELECT * FROM P_NCPayDefId WHERE  PayType = 2 ", , , False)
                cmbUsualtype.DisplayMember = "PDDesc"
                cmbUsualtype.ValueMember = "PDCode"
                LabelType.Visible = True
                cmbUsualtype.Visible = True
                Me.Text = Me.Text & " مزايا وکسور غير مستمر "
                Me.Show()
        End Select

        ' Only the text and Excel buttons depend on the bank; m_Save is not touched here.
        Select Case BankType
            Case BankType.Melli
                Me.Text = Me.Text & " -  " & "ملی"
                m_saveText.Visible = True
                m_saveExcel.Visible = False
            Case BankType.Tejarat
                Me.Text = Me.Text & " -  " & "تجارت "
                m_saveText.Visible = False
                m_saveExcel.Visible = True
            Case BankType.Mellat
                Me.Text = Me.Text & " -  " & "ملت"
                m_saveText.Visible = True
                m_saveExcel.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Exports the same account and amount rows as the text export, plus each person's name, into
    ''' GridExcel. The grid is saved as the Excel file picked in the file dialog, with a title row,
    ''' a header row, one row per account and two footer rows for the total and the account count.
    ''' </summary>
    Private Sub m_saveExcel_Click(sender As System.Object, e As System.EventArgs) Handles m_saveExcel.Click
        Dim KarRs As DataTable : Dim FileName, BankAccountFile, BankAccountTitle As String
        Dim BankNotest As DataTable, BankAccountData As DataTable, BankAccountSum As DataTable, x As String
        If Not UserAcR.IsWrite Then Message.eMsg(Message.enmMssg.AccessDenied) : Exit Sub
        txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))
        txtBranch.Text = BranchCode.SelectedValue
        If Val(txtBranch.Text) < 1 Or Val(txtBranch.Text) > 9999 Then
            Msg("كد شعبه صحيح را انتخاب كنيد.")
            Exit Sub
        End If
        Select Case CallType_
            Case OutCallType.TypeSalary
                KarRs = UseX("P_fish", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth)
                If KarRs.Rows.Count = 0 Then
                    Msg("حقوق اين ماه محاسبه نشده است")
                    Exit Sub
                End If
            Case OutCallType.TypeAdvance
                KarRs = UseX("P_NCPayDef", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth & " And PDCode =" & cmbUsualtype.SelectedValue)
                If KarRs.Rows.Count = 0 Then
                    Msg("اطلاعاتي جهت ثبت موجود نميباشد")
                    Exit Sub
                End If
        End Select
        FileName = ""
        BankAccountFile = ""
        BankAccountTitle = ""
        Err.Clear()
        ' Cancelling returns before the button is disabled.
        If OpenFileDialogExcel.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileName = OpenFileDialogExcel.FileName

        '------------------------------------------------------------------
        sdate()
        m_saveExcel.Enabled = False
        ' The same missing-account check as in m_SaveText_Click; it blocks the export and lists
        ' the affected personnel.
        x = "SELECT     F.Yeeaar, F.Moonth, P.Pcode, P.Account " & _
                    " FROM   dbo.P_Personel P INNER JOIN  dbo.P_Fish F ON P.Pcode = F.Pcode " & _
                    "WHERE      (LEN(LTRIM(RTRIM(P.Account))) < 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue
        BankNotest = SelectX(x)
        If BankNotest.Rows.Count > 0 Then
            MsgBox("شماره حساب بعضي از پرسنل وارد نشده است")
            Dim F As New FABankNoTest : F.Yeeaar = TxtYeeaar.Text : F.Moonth = Moonth.SelectedIndex + 1 : F.IdBank = BranchCode.SelectedValue
            Dim sMssg As String = "راه حل :" & vbCrLf : sMssg = sMssg & "در فرم اطلاعات پرسنل شماره حساب وارد گردد"
            Dim mf As New frmOrderTest
            mf.Outcal(2, "", "", "پرسنل فاقد حساب بانکی", sMssg, "SELECT P.Pcode,(P.Fname+' '+P.Lname) as PName " & _
                    " FROM  dbo.P_Personel P INNER JOIN  dbo.P_Fish F ON P.Pcode = F.Pcode " & _
                    "WHERE      (LEN(LTRIM(RTRIM(P.Account))) < 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue)
            m_saveExcel.Enabled = True
            Exit Sub
        End If
        Select Case CallType_
            Case OutCallType.TypeSalary
                BankAccountFile = "SELECT     Account,NetPay,(Fname + ' ' + Lname) As Family " & _
                            " FROM   dbo.prs_grFish " & _
                            " WHERE      (LEN(LTRIM(RTRIM(Account))) > 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue
                BankAccountData = SelectX(BankAccountFile)
                BankAccountTitle = "SELECT     SUM(CAST(NetPay AS BIGINT)) AS SumNetPay " & _
                           " FROM   dbo.prs_grFish " & _
                           " WHERE      (LEN(LTRIM(RTRIM(Account))) > 2) AND NetPay > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And idBankCode = " & BranchCode.SelectedValue
                BankAccountSum = SelectX(BankAccountTitle)
            Case OutCallType.TypeAdvance
                ' InAmount is aliased NetPay so the grid loop below treats both call types the
                ' same way.
                BankAccountFile = "SELECT      P.Account,N.InAmount As NetPay,(Fname + ' ' + Lname) As Family  " & _
                           "  FROM   dbo.P_NCPayDef N left outer join dbo.P_personel P ON N.Pcode = P.Pcode " & _
                           "   WHERE      (LEN(LTRIM(RTRIM(P.Account))) > 2) AND N.InAmount > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And PDCode =" & cmbUsualtype.SelectedValue & " And idBankCode = " & BranchCode.SelectedValue
                BankAccountData = SelectX(BankAccountFile)
                BankAccountTitle = "SELECT     SUM(cast(N.InAmount AS BIGINT)) AS SumNetPay " & _
                           " FROM   dbo.P_NCPayDef N left outer join dbo.P_personel P ON N.Pcode = P.Pcode " & _
                           "   WHERE      (LEN(LTRIM(RTRIM(P.Account))) > 2) AND N.InAmount > 0 AND  Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And PDCode =" & cmbUsualtype.SelectedValue & " And idBankCode = " & BranchCode.SelectedValue
                BankAccountSum = SelectX(BankAccountTitle)
        End Select
        ' With no matching accounts, nothing is written to the grid or saved.
        If BankAccountData.Rows.Count = 0 Then
            MsgBox("هیچ اطلاعاتی برای انتقال در این بانک   وجود ندارد")
            m_saveExcel.Enabled = True
            Exit Sub
        End If
        '---------------------------------------------------------------------------
        Dim RowsNo, ColsNo As Int16, X2 As Integer
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ' The maximum covers the two header rows plus the data rows, matching X2, which starts at
        ' 2.
        ProgressBar1.Maximum = BankAccountData.Rows.Count + 2
        ProgressBar1.Value = 0
        X2 = 2
        Application.DoEvents()
        ProgressBar1.Value = X2
        '---------------------------------------------------------------------------------------
        GridExcel.Rows = BankAccountData.Rows.Count + 4
        '----------------------------------------------------------------------------------------
        GridExcel.TextMatrix(0, 0) = ""
        GridExcel.TextMatrix(0, 1) = "لیست حقوق پرسنل شرکت " & rsConfig(0)("CompanyName")
        GridExcel.TextMatrix(0, 2) = rsConfig(0)("CompanyName")
        GridExcel.TextMatrix(0, 3) = "درتاریخ " & Replace(Mid(curDate, 3), "/", "", 1, -1, 0)
        GridExcel.TextMatrix(0, 4) = ""
        GridExcel.TextMatrix(1, 0) = "ردیف"
        GridExcel.TextMatrix(1, 1) = "نام و نام خانوادگی"
        GridExcel.TextMatrix(1, 2) = "شماره حساب"
        GridExcel.TextMatrix(1, 3) = "مبلغ واریزی"
        GridExcel.TextMatrix(1, 4) = "توضیحات"
        ' Cells are placed by column name, so the query's column order does not matter here;
        ' column 0 gets X2 - 1, so the first data row is numbered 1.
        For Each rw As DataRow In BankAccountData.Rows
            Application.DoEvents()
            ProgressBar1.Value = X2
            For ColsNo = 0 To BankAccountData.Columns.Count - 1
                If BankAccountData.Columns(ColsNo).ColumnName = "Account" Then
                    ' A DBNull account is written as "0"; a null amount or name is written as
                    ' empty text.
                    GridExcel.TextMatrix(X2, 2) = IIf(IsDBNull(rw(ColsNo)) = True, "0", rw(ColsNo))
                ElseIf BankAccountData.Columns(ColsNo).ColumnName = "NetPay" Then
                    GridExcel.TextMatrix(X2, 3) = IIf(IsDBNull(rw(ColsNo)) = True, "", rw(ColsNo))
                ElseIf BankAccountData.Columns(ColsNo).ColumnName = "Family" Then
                    GridExcel.TextMatrix(X2, 1) = IIf(IsDBNull(rw(ColsNo)) = True, "", rw(ColsNo))
                End If
                GridExcel.TextMatrix(X2, 0) = X2 - 1
            Next
            X2 = X2 + 1
        Next
        GridExcel.TextMatrix(X2, 0) = ""
        GridExcel.TextMatrix(X2, 1) = "جمع مبلغ واریزی"
        GridExcel.TextMatrix(X2, 2) = ""
        ' The total comes from the separate SUM query, which uses the same filter as the rows,
        ' followed by the currency suffix.
        GridExcel.TextMatrix(X2, 3) = BankAccountSum.Rows(0)("SumNetPay") & " ریال "
        GridExcel.TextMatrix(X2, 4) = ""

        GridExcel.TextMatrix(X2 + 1, 0) = ""
        GridExcel.TextMatrix(X2 + 1, 1) = "تعداد حسابهای صحیح"
        GridExcel.TextMatrix(X2 + 1, 2) = BankAccountData.Rows.Count.ToString
        ' The sheet name uses the same digits as the text file name: curDate from its third
        ' character with the slashes removed.
        GridExcel.SaveExcel(FileName, Replace(Mid(curDate, 3), "/", "", 1, -1, 0), C1.Win.C1FlexGrid.FileFlags.None)
        MsgBox("دراين مسير انجام شد Excel  ثبت فايل ها به صورت " & Chr(13) & FileName & Chr(13))
        ProgressBar1.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_saveExcel.Enabled = True
    End Sub
End Class
