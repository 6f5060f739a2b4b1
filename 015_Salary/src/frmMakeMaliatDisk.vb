' Builds the monthly tax and insurance text files from payroll data. The form offers two export
' paths. m_Save_Click checks the inputs and the database, then writes three comma-separated files
' into a chosen folder by calling FillKarkonan, FillDSKWOR and Fillkholaselist in turn, with
' CreateCSVFile doing the writing for each. m_SaveText_Click writes two branch-specific files
' through VB file numbers 1 and 2, and passes listed text columns through Win2Dos_local. The
' helpers depend on form state set by the handlers: txtMoonth, rsQ91 and the folder in Text1 must
' be filled first.
Imports System.IO
Imports System.Text
Friend Class frmMakeMaliatDisk
    Inherits DevExpress.XtraEditors.XtraForm
    Dim DSKpath As String
    Dim DSWpath As String
    Dim TxtLine As String
    Dim MaxWork As Double
    Dim InsRecNo As Integer
    ''' <summary>
    ''' Holds the one-based month number as text. Both handlers set it before they build queries and
    ''' file names, and the Fill helpers read it.
    ''' </summary>
    Public txtMoonth As String
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim cnStr As String
    Dim rsFish As DataTable
    ''' <summary>
    ''' Holds the main result set of m_Save_Click. It is shared with FillDSKWOR, which writes it
    ''' out, and it sizes the progress bars in all three Fill helpers.
    ''' </summary>
    Dim rsQ91 As DataTable
    Dim rs6001 As DataTable
    Private DelayTestRS As DataTable
    Private cnt1 As Integer
    Dim DD, Num1, Rooz, Mah, Mash, Bime, TDD, TNum, TRooz, TMah, TMash, TBime As Double
    Private Sub frmMakeInsDisk_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub frmMakeInsDisk_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Fetches the access rights for entry 871. Both export handlers refuse to run unless
        ' IsWrite is set.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 871)
        JMPUB.Tools.CntFrm(Me)

        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("خرداد")
        Moonth.Items.Add("تير")
        Moonth.Items.Add("مرداد")
        Moonth.Items.Add("شهريور")
        Moonth.Items.Add("مهر")
        Moonth.Items.Add("آبان")
        Moonth.Items.Add("آذر")
        Moonth.Items.Add("دي")
        Moonth.Items.Add("بهمن")
        Moonth.Items.Add("اسفند")
        TxtYeeaar.Text = JMPUB.Pub1.CurYear

        CmbType.SelectedIndex = 0

        Dim rsT As DataTable
        rsT = JMPUB.SQLLib.UseX("P_Constant", "")
        If rsT.Rows.Count > 0 Then
            ' LastMonth is one-based and the list index is zero-based, so month 5 selects index 4.
            Moonth.SelectedIndex = rsT.Rows(0)("LastMonth") - 1
        Else
            ' When there is no constants row, the month comes from characters 6-7 of curDate. For
            ' a yyyy/mm/dd value, mm=05 gives index 4.
            Moonth.SelectedIndex = Val(Mid(JMPUB.Pub1.curDate, 6, 2)) - 1
        End If

        ' Falls back to the first month when the stored value is out of range, for example
        ' LastMonth 0 or 13.
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then Moonth.SelectedIndex = 0


        DocDate.Text = JMPUB.Pub1.curDate

        ' Starts with no bank selected, so m_Save_Click makes the user choose one.
        cmbTaxBank.SelectedIndex = -1
        ' Both the dialog and Text1 start at the user's Documents folder. Text1 later holds the
        ' output folder that the Fill helpers write into.
        FolderBrowserDialogTextDBF.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Text1.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal)


    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click
        Err.Clear()
        On Error GoTo LocalError


        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NAccesFor_Write)
            Exit Sub
        End If
        ' Str puts a leading space before positive numbers and Trim removes it. Index 4 therefore
        ' becomes "5".
        txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))

        If Not IsNumeric(TxtYeeaar.Text) Then
            JMPUB.Message.Msg("سال صحیح وارد گردد")
            TxtYeeaar.Focus()
            Exit Sub
        End If

        If cmbTaxBank.SelectedIndex = -1 Then
            JMPUB.Message.Msg("بانک مشخص گردد")
            cmbTaxBank.Focus()
            Exit Sub
        End If
        ' Branch, cheque serial, account and cheque date are required only when CmbTaxPayType is
        ' at index 0 or 4. Other payment types skip these four checks.
        If txtshobeh.Text.Trim = "" And (CmbTaxPayType.SelectedIndex = 0 Or CmbTaxPayType.SelectedIndex = 4) Then
            JMPUB.Message.Msg("شعبه بانک مشخص گردد")
            txtshobeh.Focus()
            Exit Sub
        End If

        If txtCheqSerial.Text.Trim = "" And (CmbTaxPayType.SelectedIndex = 0 Or CmbTaxPayType.SelectedIndex = 4) Then
            JMPUB.Message.Msg("سریال چک مشخص گردد")
            txtCheqSerial.Focus()
            Exit Sub
        End If
        If txtaccount.Text.Trim = "" And (CmbTaxPayType.SelectedIndex = 0 Or CmbTaxPayType.SelectedIndex = 4) Then
            JMPUB.Message.Msg("شماره حساب صحیح واردگردد")
            txtaccount.Focus()
            Exit Sub
        End If

        If txtcheqDate.Text.Trim = "" And (CmbTaxPayType.SelectedIndex = 0 Or CmbTaxPayType.SelectedIndex = 4) Then
            JMPUB.Message.Msg("تاریخ چک صحیح واردگردد")
            txtcheqDate.Focus()
            Exit Sub
        End If


        ' A negative DtoN result is taken as an invalid document date.
        If JMPUB.DateConvert.DtoN(DocDate.Text) < 0 Then
            JMPUB.Message.Msg("تاریخ صحیح وارد گردد")
            DocDate.Focus()
            Exit Sub
        End If

        ' CmbType index 0 selects the salary tables and any other index selects the gift tables.
        ' Every later query branches the same way. The year goes into the SQL text as typed, after
        ' the IsNumeric check above.
        If CmbType.SelectedIndex = 0 Then
            rsFish = JMPUB.SQLLib.UseX("P_fish", " Yeeaar = " & TxtYeeaar.Text & " and  moonth  = " & txtMoonth)
        Else
            rsFish = JMPUB.SQLLib.UseX("P_PGift", " Yeeaar = " & TxtYeeaar.Text & " and  Moonth  = " & txtMoonth)
        End If

        If rsFish.Rows.Count = 0 Then
            JMPUB.Message.Msg("حقوق یا عیدی اين ماه محاسبه نشده است")
            Exit Sub
        End If


        ' Both export buttons stay disabled while the export runs. Each early exit below turns
        ' them back on.
        m_saveText.Enabled = False
        m_Save.Enabled = False
        If CmbType.SelectedIndex = 0 Then
            ' The stored query takes year and month as positional arguments. Its rows become
            ' rsQ91, which the Fill helpers use later.
            rsQ91 = JMPUB.SQLLib.SelectX("QR91_02 " & TxtYeeaar.Text & " , " & txtMoonth)
        Else
            rsQ91 = JMPUB.SQLLib.SelectX("QR91_Gift " & TxtYeeaar.Text & " , " & txtMoonth)
        End If

        If rsQ91.Rows.Count = 0 Then
            MsgBox("اطلاعاتي براي ساخت فايل موجود نيست يا حقوق   یا عیدی محاسبه نشده است ")
            m_Save.Enabled = True
            m_saveText.Enabled = True
            Exit Sub
        End If
        ' Any row from QR91_03 blocks the export. The same filter is passed to frmOrderTest so it
        ' can list the affected personnel codes and names.
        rs6001 = JMPUB.SQLLib.UseX("QR91_03", " Year = " & TxtYeeaar.Text & " And Month = " & txtMoonth)

        If rs6001.Rows.Count > 0 Then
            MsgBox("کدملی یا محل تولد یامحل صدور یا تاریخ تولد یا نام پدر یامدرک تحصیلی یا تاریخ استخدام  بعضي از پرسنل غلط مي باشد(کدملي 10 عدد مي باشد)")
            Dim xx As String = "راه حل :" & vbCrLf
            xx = xx + "در فرم اطلاعات پرسنل کدملی یا محل تولد یامحل صدور یا تاریخ تولد یا نام پدر یامدرک تحصیلی یا تاریخ استخدام صحیح وارد گردد"
            Dim frmCalEdit As New frmOrderTest
            frmCalEdit.Outcal(3, "", "", "افراد فاقد کدملی", xx, "Select Pcode,Pname from QR91_03  where Year = " & TxtYeeaar.Text & " And Month = " & txtMoonth)
            m_Save.Enabled = True
            m_saveText.Enabled = True
            Exit Sub
        End If

        If FolderBrowserDialogTextDBF.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            m_Save.Enabled = True
            m_saveText.Enabled = True
            Exit Sub
        End If
        Text1.Text = FolderBrowserDialogTextDBF.SelectedPath

        ' The empty Then branch means only a missing folder triggers the message.
        If My.Computer.FileSystem.DirectoryExists(Text1.Text) Then
        Else
            MsgBox("   وجود ندارد  " & Text1.Text & vbCr & vbCr & " فولدر ", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRtlReading)
            m_Save.Enabled = True
            m_saveText.Enabled = True
            Exit Sub
        End If


        TRooz = 0 : Rooz = 0
        TMah = 0 : Mah = 0
        TNum = 0 : Num1 = 0
        TDD = 0 : DD = 0
        TMash = 0 : Mash = 0
        TBime = 0 : Bime = 0

        Application.DoEvents()


        ' Writes WP.TXT first, then WH<year><mm>.TXT from rsQ91, then WK<year><mm>.TXT. All three
        ' go into the folder in Text1.
        FillKarkonan()
        FillDSKWOR()

        Fillkholaselist()

        TRooz = 0 : Rooz = 0
        TMah = 0 : Mah = 0
        TNum = 0 : Num1 = 0
        TDD = 0 : DD = 0
        TMash = 0 : Mash = 0
        TBime = 0 : Bime = 0
        Dim Dispstr As String = "اطلاعات ماليات منتقل شد براي ساخت فايل ماهانه وگرفتن گزارش به مسير" & vbCrLf & Text1.Text & vbCrLf & "رفته وبرنامه PTSClient.EXE رااجراکرده پس از گرفتن پرينت ازخلاصه ليست حقوق براي ايجادوارسال فايل به واحدمالياتي اقدام فرماييد "
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        m_exit.Focus()

        Err.Clear()

        ' Shows a closing dialog with the month, the year and the output folder.
        Dim FrmDiskinformation As New FrmDiskinf
        FrmDiskinformation.lblMonth.Text = txtMoonth
        FrmDiskinformation.lblYear.Text = TxtYeeaar.Text
        FrmDiskinformation.Text = "اطلاعات فايل ماليات"
        FrmDiskinformation.Command2.Visible = False
        FrmDiskinformation.Txtinfo.Text = Dispstr
        FrmDiskinformation.ShowDialog()
        m_exit.Focus()
        m_saveText.Enabled = True
        m_Save.Enabled = True
        Exit Sub
' Errors are classified as ADO errors first and then as VB errors, with "Unknown Error" pushed
' only if neither matches. A generic failure message is always pushed, and then the buttons,
' progress bars and cursor are reset.
LocalError:
        Dim ErrEl As Integer

        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrEl) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrEl) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrEl)
            End If
        End If
        JMPUB.SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", ErrEl)
        DevTools.QueryErrors(False)
        labeldelay.Visible = False
        m_Save.Enabled = True
        m_exit.Enabled = True
        m_saveText.Enabled = True
        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Exports two comma-separated text files for a single branch code. This path reads only the
    ''' salary table P_fish and never the gift table.
    ''' </summary>
    Private Sub m_SaveText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_saveText.Click


        ' This local variable hides the rsFish field, so this handler leaves the field unchanged.
        Dim rsFish As DataTable

        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NAccesFor_Write)
            Exit Sub
        End If

        txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))

        If Not IsNumeric(TxtYeeaar.Text) Then
            JMPUB.Message.Msg("سال صحیح وارد گردد")
            TxtYeeaar.Focus()
            Exit Sub
        End If

        ' Val of an empty or non-numeric value is 0. A missing selection therefore fails the
        ' 1-9999 range check.
        txtBranch.Text = BranchCode.SelectedValue

        If Val(txtBranch.Text) < 1 Or Val(txtBranch.Text) > 9999 Then
            JMPUB.Message.Msg("كد شعبه صحيح را انتخاب كنيد.")
            Exit Sub

        End If

        rsFish = JMPUB.SQLLib.UseX("P_fish", " Yeeaar = " & TxtYeeaar.Text & " and  moonth  = " & txtMoonth)

        If rsFish.Rows.Count = 0 Then
            JMPUB.Message.Msg("حقوق اين ماه محاسبه نشده است")
            Exit Sub

        End If
        If Not FolderBrowserDialogTextDBF.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Text1.Text = FolderBrowserDialogTextDBF.SelectedPath

        Dim strDSKpath, DSKWOR0, DSKKAR0 As String
        ' Adds a trailing backslash only when one is missing, then upper-cases the whole path.
        ' Branch 12 gives ...\DSKWOR012.TXT and ...\DSKKAR012.TXT.
        If Strings.Right(FolderBrowserDialogTextDBF.SelectedPath, 1) <> "\" Then
            strDSKpath = FolderBrowserDialogTextDBF.SelectedPath & "\"
        Else
            strDSKpath = FolderBrowserDialogTextDBF.SelectedPath
        End If

        strDSKpath = UCase(strDSKpath)
        DSKWOR0 = strDSKpath & "DSKWOR0" & Trim(txtBranch.Text) & ".TXT"
        DSKKAR0 = strDSKpath & "DSKKAR0" & Trim(txtBranch.Text) & ".TXT"

        m_saveText.Enabled = False
        ' Any row returned by QR60_01 stops the export and opens frmInsNoTest.
        Dim rs60001 As DataTable = JMPUB.SQLLib.UseX("QR60_01", " Yeeaar = " & TxtYeeaar.Text & " And Moonth = " & txtMoonth & " And InsurBranch = " & txtBranch.Text)

        If rs60001.Rows.Count > 0 Then
            MsgBox("شماره بيمه بعضي از پرسنل وارد نشده است")

            Dim fro As New frmInsNoTest
            fro.ShowDialog()
            m_saveText.Enabled = True
            Exit Sub
        End If
        Dim rsQ801, rsQ811 As DataTable

        ' rsQ801 supplies file 1 (DSKWOR0) and rsQ811 supplies file 2 (DSKKAR0). Only rsQ801 must
        ' contain rows.
        rsQ801 = JMPUB.SQLLib.SelectX("QR80_01 " & TxtYeeaar.Text & " , " & txtMoonth & " , " & txtBranch.Text)
        If rsQ801.Rows.Count = 0 Then
            MsgBox("اطلاعاتي براي ساخت فايل موجود نيست يا حقوق محاسبه نشده است ")
            m_saveText.Enabled = True
            Exit Sub
        End If
        rsQ811 = JMPUB.SQLLib.SelectX("QR81_01 " & TxtYeeaar.Text & " , " & txtMoonth & " , " & txtBranch.Text)

        ' The Finally block closes file numbers 1 and 2 and restores the controls on success or
        ' failure. With no Catch, the exception still reaches the caller.
        Try
        FileOpen(1, DSKWOR0, OpenMode.Output)
        FileOpen(2, DSKKAR0, OpenMode.Output)

        Me.Cursor = Cursors.WaitCursor

        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = rsQ811.Rows.Count

        ProgressBar1.Value = 0
        ' cnt starts at 1, so the bar takes the values 1 to N against a Maximum of N.
        Dim cnt As Integer = 1
        Dim strLine As String
        For Each dr As DataRow In rsQ811.Rows
            Application.DoEvents()
            ProgressBar1.Value = cnt
            strLine = ""
            For i As Int16 = 0 To rsQ811.Columns.Count - 1

                ' The four listed text columns go through Win2Dos_local. Other columns are
                ' trimmed, and nulls become empty fields.
                If rsQ811.Columns(i).ColumnName = "DSK_NAME" Or rsQ811.Columns(i).ColumnName = "DSK_FARM" Or rsQ811.Columns(i).ColumnName = "DSK_ADRS" Or rsQ811.Columns(i).ColumnName = "DSK_DISC" Then
                    strLine = strLine & Win2Dos_local(Trim(IIf(IsDBNull(dr(i)) = True, "", dr(i))))
                    strLine = strLine & ","
                Else
                    If Type.GetTypeCode(rsQ811.Columns(i).DataType) = TypeCode.String And Type.GetTypeCode(rsQ811.Columns(i).DataType) = TypeCode.Char Then
                        strLine = strLine & Trim(Str(dr(i)))
                    Else
                        strLine = strLine & Trim(IIf(IsDBNull(dr(i)) = True, "", dr(i)))
                    End If
                    strLine = strLine & ","
                End If

            Next
            ' Removes the trailing comma, so "a,b," becomes "a,b".
            strLine = Mid(strLine, 1, Len(strLine) - 1)
            PrintLine(2, strLine)
            cnt = cnt + 1
        Next
        ProgressBar2.Visible = True
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = rsQ801.Rows.Count
        ProgressBar2.Value = 0
        ' In this loop cnt starts at 0, so the second bar runs from 0 to N-1.
        cnt = 0
        For Each dr As DataRow In rsQ801.Rows
            Application.DoEvents()
            ProgressBar2.Value = cnt
            strLine = ""
            For i As Int16 = 0 To rsQ801.Columns.Count - 1
                ' Seven name and text columns are converted through Win2Dos_local.
                If rsQ801.Columns(i).ColumnName = "DSW_FNAME" Or rsQ801.Columns(i).ColumnName = "DSW_LNAME" Or rsQ801.Columns(i).ColumnName = "DSW_DNAME" Or rsQ801.Columns(i).ColumnName = "DSW_IDPLC" Or rsQ801.Columns(i).ColumnName = "DSW_SEX" Or rsQ801.Columns(i).ColumnName = "DSW_NAT" Or rsQ801.Columns(i).ColumnName = "DSW_OCP" Then
                    strLine = strLine & Win2Dos_local(Trim(IIf(IsDBNull(dr(i)) = True, "", dr(i))))
                    strLine = strLine & ","
                Else
                    If Type.GetTypeCode(rsQ801.Columns(i).DataType) = TypeCode.String And Type.GetTypeCode(rsQ801.Columns(i).DataType) = TypeCode.Char Then
                        strLine = strLine & Trim(Str(dr(i)))
                    Else
                        ' Non-blank values are trimmed. Null or blank values are appended without
                        ' change.
                        If Not IsDBNull(dr(i)) AndAlso Trim(dr(i)) <> "" Then
                            strLine = strLine & Trim(dr(i))
                        Else
                            strLine = strLine + dr(i)
                        End If
                    End If
                    strLine = strLine & ","
                End If

            Next
            strLine = Mid(strLine, 1, Len(strLine) - 1)
            PrintLine(1, strLine)
            cnt = cnt + 1
        Next

        MsgBox("دراين مسير انجام شد TEXT  ثبت فايل ها به صورت " & vbCr & DSKKAR0 & vbCr & DSKWOR0 & vbCr)
        Finally
        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
        Me.Cursor = Cursors.Default
        m_saveText.Enabled = True
        FileClose(1)
        FileClose(2)
        End Try

    End Sub
    ''' <summary>
    ''' Prepares one text field for the comma-joined line before it is converted. S is only read.
    ''' </summary>
    Public Function Win2Dos_local(ByRef S As String) As String

        Dim Tmp, Result As String
        Tmp = ""
        Dim x As Integer
        For x = 1 To Len(S)
            ' Both character code 1548 and a plain comma become "-". A comma left in place would
            ' split the field, so "a,b" is written as "a-b".
            If Mid(S, x, 1) <> ChrW(1548) And Mid(S, x, 1) <> (",") Then
                Tmp = Tmp & Mid(S, x, 1)
            Else
                Tmp = Tmp + "-"
            End If
        Next x


        Result = ToIranSys.Win2Dos(Tmp)
        ' An empty conversion result becomes a single space, so the field still has content
        ' between its commas.
        If Result = "" Then
            Win2Dos_local = " "
        Else
            Win2Dos_local = Result
        End If

    End Function

    ''' <summary>
    ''' Opens Fname for input on file number 1 and returns True on success. On failure it shows the
    ''' file name with the error text, closes number 1 and returns False. m_SaveText_Click uses the
    ''' same file number for output.
    ''' </summary>
    Public Function OpenFile(ByRef Fname As String) As Boolean
        OpenFile = False
        Err.Clear()
        On Error Resume Next
        FileOpen(1, Fname, OpenMode.Input)
        If Err.Number > 0 Then
            MsgBox(Fname & Err.Description)
            FileClose(1)

            Exit Function
        Else
            OpenFile = True
        End If

    End Function

    ''' <summary>
    ''' Shows a critical message when no file exists at DSKpath and otherwise does nothing.
    ''' </summary>
    Public Sub SetMDBPath(Optional ByRef ISDelay As Boolean = False, Optional ByRef DelayMonth As Short = 0)


        If My.Computer.FileSystem.FileExists(DSKpath) Then
        Else
            MsgBox("   وجود ندارد  " & DSKpath & vbCr & vbCr & " لطفا DSKKAR_.dbf بدون ركورد را در اين شاخه كپي كنيد", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRtlReading)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Runs QR94_01, or QR94_Gift for the gift type, and writes the result to WP.TXT with no header
    ''' row. The bar is sized from rsQ91 but is not advanced here.
    ''' </summary>
    Public Sub FillKarkonan()

        Dim Dt1, DTYear As DataTable
        Dt1 = New DataTable
        DTYear = New DataTable
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = rsQ91.Rows.Count

        ProgressBar1.Value = 0
        cnt1 = 0

        Dim dd As String
        Dim dirc As String = Text1.Text
        ' Text1 receives a backslash before Path.Combine, so the file lands inside the selected
        ' folder.
        dirc = dirc & "\"

        dd = "WP.TXT"

        If CmbType.SelectedIndex = 0 Then
            Dt1 = JMPUB.SQLLib.SelectX("QR94_01  " & TxtYeeaar.Text & " , " & txtMoonth)
        Else
            Dt1 = JMPUB.SQLLib.SelectX("QR94_Gift  " & TxtYeeaar.Text & " , " & txtMoonth)
        End If

        CreateCSVFile(Dt1, IO.Path.Combine(dirc, dd), False)


        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
    End Sub

    ''' <summary>
    ''' Writes dt as comma-separated text, overwriting strFilePath. Values are written with ToString
    ''' and no quoting, and nulls become empty fields. A row of 5, null and "x" becomes "5,,x".
    ''' </summary>
    Public Sub CreateCSVFile(dt As DataTable, strFilePath As String, Header As Boolean)
        ' Encoding.UTF8 writes a byte-order mark at the start of the file.
        Dim strs As New StreamWriter(strFilePath, False, Encoding.UTF8)

        Dim columnsNo = dt.Columns.Count
        For i As Integer = 0 To columnsNo - 1
            If Header = True Then
                strs.Write(dt.Columns(i))
            End If
            If i < columnsNo - 1 Then
                If Header = True Then
                    strs.Write(","c)
                End If
            End If
        Next
        ' The column-name line and its line break are written only when Header is True. All three
        ' callers pass False.
        If Header = True Then
            strs.Write(strs.NewLine)
        End If
        For Each dr As DataRow In dt.Rows
            For i As Integer = 0 To columnsNo - 1
                If Not Convert.IsDBNull(dr(i)) Then
                    strs.Write(dr(i).ToString())
                End If
                If i < columnsNo - 1 Then
                    strs.Write(","c)
                End If
            Next
            strs.Write(strs.NewLine)
        Next
        strs.Close()
    End Sub
    ''' <summary>
    ''' Writes rsQ91 as it stands to WH plus the year plus the two-digit month. Year 1400 and month
    ''' "5" give WH140005.TXT.
    ''' </summary>
    Public Sub FillDSKWOR()

        Dim Dt1 As DataTable
        Dt1 = New DataTable
        ProgressBar2.Visible = True
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = rsQ91.Rows.Count

        ProgressBar2.Value = 0
        cnt1 = 0


        Dim dd As String
        Dim dirc As String = Text1.Text
        dirc = dirc & "\"

        ' PadLeft zero-fills a one-digit month, so months sort and match as two characters.
        dd = "WH" & TxtYeeaar.Text & txtMoonth.PadLeft(2, "0"c) & ".TXT"
        CreateCSVFile(rsQ91, IO.Path.Combine(dirc, dd), False)

        ProgressBar2.Visible = False
        ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Runs the summary query with the payment details from the form and writes its result to
    ''' WK&lt;year&gt;&lt;mm&gt;.TXT.
    ''' </summary>
    Public Sub Fillkholaselist()

        Dim Dt1 As DataTable
        Dt1 = New DataTable
        ProgressBar2.Visible = True
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = rsQ91.Rows.Count

        ProgressBar2.Value = 0
        cnt1 = 0
        Dim dd As String
        Dim dirc As String = Text1.Text
        dirc = dirc & "\"

        dd = "WK" & TxtYeeaar.Text & txtMoonth.PadLeft(2, "0"c) & ".TXT"
        Dim DT2 As New DataTable

        If CmbType.SelectedIndex = 0 Then
            ' Arguments are positional: year, month, bank index+1, document date, account, branch,
            ' cheque serial, cheque date, CmbTaxPay index+1 and CmbTaxPayType index+1. Single
            ' quotes in free text are doubled, so ab'c is sent as ab''c.
            DT2 = JMPUB.SQLLib.SelectX("QR91_05  " & TxtYeeaar.Text & " , " & txtMoonth & " , " & (cmbTaxBank.SelectedIndex + 1).ToString & " , '" & DocDate.Text & "' , '" & Replace(txtaccount.Text, "'", "''") & "' , '" & Replace(txtshobeh.Text, "'", "''") & "' ,'" & Replace(txtCheqSerial.Text, "'", "''") & "' ,'" & Replace(txtcheqDate.Text, "'", "''") & "'," & (CmbTaxPay.SelectedIndex + 1).ToString & "," & (CmbTaxPayType.SelectedIndex + 1).ToString)
        Else
            DT2 = JMPUB.SQLLib.SelectX("QR91_Gift_Sum  " & TxtYeeaar.Text & " , " & txtMoonth & " , " & (cmbTaxBank.SelectedIndex + 1).ToString & " , '" & DocDate.Text & "' , '" & Replace(txtaccount.Text, "'", "''") & "' , '" & Replace(txtshobeh.Text, "'", "''") & "' ,'" & Replace(txtCheqSerial.Text, "'", "''") & "' ,'" & Replace(txtcheqDate.Text, "'", "''") & "'," & (CmbTaxPay.SelectedIndex + 1).ToString & "," & (CmbTaxPayType.SelectedIndex + 1).ToString)
        End If

        CreateCSVFile(DT2, IO.Path.Combine(dirc, dd), False)

        ProgressBar2.Visible = False
        ProgressBar1.Visible = False
    End Sub


End Class
