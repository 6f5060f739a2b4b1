' Builds the monthly insurance submission for one branch in two forms. The first form is a pair of
' FoxPro DBF tables: a workplace summary filled from the QR81_01 result and a per-worker list
' filled from QR80_01. The second is a pair of comma-separated text files built from the same two
' queries. On the DBF path, m_Save_Click checks access, salary data and missing personnel data,
' then calls CopyBlankDBF to place empty template tables in the chosen folder, and FillDSKKAR and
' FillDSKWOR to insert rows into them. These three methods share state through form fields:
' CopyBlankDBF sets DskSuffix and repoints DSKpath and DSWpath at the output folder, and the Fill
' methods read rsQ81, rsQ80 and the running totals, so the queries must be loaded and the calls
' made in that order. After the current month, the same sequence repeats for each delayed month
' listed for the period, with month-suffixed file names.
Imports System.Data.OleDb
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.UserAccess
Imports JMPUB.SQLLib
Imports JMPUB.Message

Friend Class frmMakeInsDisk
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Folder of the DSKKAR and DSKWOR tables. CopyBlankDBF first sets these to the template files
    ''' in the application directory, then to the output folder, which FillDSKKAR and FillDSKWOR use
    ''' as the provider's Data Source.
    ''' </summary>
    Dim DSKpath As String
	Dim DSWpath As String
	''' <summary>
	''' Table name suffix: "00" for the current month, or the delayed month number, so the Fill
	''' methods open dskkar00 or, for example, dskkar7.
	''' </summary>
	Dim DskSuffix As String
	Dim TxtLine As String
    Dim MaxWork As Double
    Dim InsRecNo As Integer
    ''' <summary>
    ''' Selected month as text, from SelectedIndex + 1, so index 6 gives "7"; it is concatenated
    ''' into SQL filters and procedure arguments.
    ''' </summary>
    Public txtMoonth As String
    ''' <summary>
    ''' Access rights for this form, read once on load; both export buttons require IsWrite.
    ''' </summary>
    Dim UserAcR As typAccess
	Private cnStr As String
	''' <summary>
	''' Only checked for rows, to confirm that salary has been calculated for the month.
	''' </summary>
	Private rsFish As DataTable
	''' <summary>
	''' rsQ80 holds the worker rows and rsQ81 the workplace rows for the period being written; the
	''' delay loop reloads both before each FillDSKKAR and FillDSKWOR pair.
	''' </summary>
	Private rsQ80 As DataTable
	Private rsQ81 As DataTable
	Private rs6001 As DataTable
	''' <summary>
	''' Distinct delayed (formonth, foryear) pairs found for the period being exported.
	''' </summary>
	Private DelayTestRS As DataTable
	
	''' <summary>
	''' Progress counter shared by the two Fill methods; FillDSKKAR starts it at 1 and FillDSKWOR at
	''' 0.
	''' </summary>
	Dim cnt1 As Integer
	''' <summary>
	''' Running totals of the worker file: FillDSKWOR adds each row's DSW_DD, DSW_ROOZ, DSW_MAH,
	''' DSW_MASH and DSW_BIME into these and counts rows in Num1.
	''' </summary>
	Dim DD As Double
	Dim Num1 As Double
	Dim Rooz As Double
	Dim Mah As Double
	Dim Mash As Double
	Dim Bime As Double

	
	''' <summary>
	''' Totals declared by the workplace file. FillDSKKAR assigns them from the DSK_ columns of the
	''' rows it copies, so they end up holding the last rsQ81 row's values; m_Save_Click compares
	''' each with its counterpart above.
	''' </summary>
	Dim TDD As Double
	Dim TNum As Double
	Dim TRooz As Double
	Dim TMah As Double
	Dim TMash As Double
	Dim TBime As Double
	
    Private Sub frmMakeInsDisk_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
    End Sub

    Private Sub frmMakeInsDisk_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
		' Permission code 871 for this system; the result gates both save handlers.
		UserAcR = accessright(MyUserCode,objConnect.SystemCode, 871)
        Tools.CntFrm(Me)
        ' Twelve month names in calendar order, so SelectedIndex + 1 is the month number used in
        ' the queries.
        Me.Moonth.Items.Add("فروردين")
        Me.Moonth.Items.Add("ارديبهشت")
        Me.Moonth.Items.Add("خرداد")
        Me.Moonth.Items.Add("تير")
        Me.Moonth.Items.Add("مرداد")
        Me.Moonth.Items.Add("شهريور")
        Me.Moonth.Items.Add("مهر")
        Me.Moonth.Items.Add("آبان")
        Me.Moonth.Items.Add("آذر")
        Me.Moonth.Items.Add("دي")
        Me.Moonth.Items.Add("بهمن")
        Me.Moonth.Items.Add("اسفند")
        TxtYeeaar.Text = Pub1.CurYear
        Dim Dt As DataTable = UseX("P_Constant", "")
        ' The default month is the LastMonth stored in P_Constant. With no row there, characters 6
        ' and 7 of Pub1.curDate are used instead, so "07" in that position selects index 6.
        If (Dt.Rows.Count > 0) Then Moonth.SelectedIndex = Dt.Rows(0)("LastMonth") - 1 Else Moonth.SelectedIndex = Val(Mid(Pub1.curDate, 6, 2)) - 1

        ' Guards against an out-of-range LastMonth or an unparsable date; Val of a non-number
        ' gives 0, which becomes index -1 and is reset to the first month.
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then
			Moonth.SelectedIndex = 0
		End If
        ' The branch list is bound to P_InsurBranch, so BranchCode.SelectedValue is a branchCode.
        adcBranchSource.DataSource = SelectX(" select branchCode , BranchDesc from P_InsurBranch ")
        BranchCode.DataSource = adcBranchSource
    End Sub
	
	Private Sub m_exit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_exit.Click
		Me.Close()
	End Sub
	Private Sub m_Save_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_Save.Click
        ' Any run-time error here, or inside the called CopyBlankDBF, FillDSKKAR and FillDSKWOR,
        ' jumps to L0, which restores the controls and reports it.
        Err.Clear()
        On Error GoTo L0
		If UserAcR.IsWrite = False Then
			Call eMsg(enmMssg.ErrAccess)
			Exit Sub
		End If

		txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))
        txtBranch.Text = BranchCode.SelectedValue

        ' The branch code must be between 1 and 9999; an empty selection gives Val 0 and stops
        ' here.
        If Val(txtBranch.Text) < 1 Or Val(txtBranch.Text) > 9999 Then
			Msg("كد شعبه صحيح را انتخاب كنيد.")
			Exit Sub
		End If
		' A period with no P_fish rows has no computed salary, so there is nothing to export.
		rsFish = UseX("P_fish", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth)

		If rsFish.Rows.Count = 0 Then
			Msg("حقوق اين ماه محاسبه نشده است")
			Exit Sub
		End If

		' Both buttons are disabled while the export runs, because the Application.DoEvents calls
		' below let the form take further clicks; each exit path below re-enables them.
		m_saveText.Enabled = False
		m_Save.Enabled = False

		' Any row from QR60_01 for this year, month and branch blocks the export, and frmInsNoTest
		' is opened for the same period so those personnel records can be completed first.
		rs6001 = UseX("QR60_01", " Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And InsurBranch = " & txtBranch.Text)

		If rs6001.Rows.Count > 0 Then
			MsgBox("شماره بیمه یا کد شغل بیمه یاکدملی بعضی ازپرسنل وارد نشده", MsgBoxStyle.OkOnly)

            Dim rsf As New frmInsNoTest
            rsf.Yeeaar = TxtYeeaar.Text
            rsf.Moonth = Moonth.SelectedIndex + 1
            rsf.IdBbranch = BranchCode.SelectedValue
            rsf.ShowDialog()
            m_Save.Enabled = True
            m_saveText.Enabled = True
            Exit Sub
		
			
		End If


        ' Worker rows for the DSKWOR table. The command text is the procedure name followed by
        ' year, month and branch, for example QR80_01 Y , 7 , 12.
        rsQ80 = SelectX("QR80_01 " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text, Nothing, "", True, 5)
		If rsQ80.Rows.Count = 0 Then
			MsgBox("اطلاعاتي براي ساخت فايل موجود نيست يا حقوق محاسبه نشده است ", MsgBoxStyle.OkOnly)

			m_Save.Enabled = True
			m_saveText.Enabled = True
			Exit Sub
		End If
		'RQ81

        rsQ81 = SelectX("QR81_01 " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text, Nothing, "", True, 5)
		' Workplace rows for the DSKKAR table; an empty result stops the export before any file is
		' touched.
		If rsQ81.Rows.Count = 0 Then
			MsgBox("اطلاعاتي براي ساخت فايل موجود نيست يا حقوق محاسبه نشده است ", MsgBoxStyle.OkOnly)

            m_Save.Enabled = True
			m_saveText.Enabled = True
            Exit Sub
		End If


        ' The chosen folder is kept in Text1, which CopyBlankDBF reads to decide where the copies
        ' go.
        If FolderBrowserDialogTextDBF.ShowDialog() <> Windows.Forms.DialogResult.OK Then
			m_Save.Enabled = True
			m_saveText.Enabled = True
            Exit Sub
		End If


        Text1.Text = FolderBrowserDialogTextDBF.SelectedPath

        ' Totals are zeroed before each file pair because FillDSKWOR adds into them rather than
        ' assigning.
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

        ' Lets the form repaint before the long copy starts.
        Application.DoEvents()

        ' Order matters: CopyBlankDBF sets DskSuffix and the folder that FillDSKKAR and FillDSKWOR
        ' then open.
        CopyBlankDBF()

        FillDSKKAR()

        FillDSKWOR()

        ' A mismatch between the worker sums and the workplace totals is only reported, and the
        ' files stay written. Example: two worker rows with DSW_BIME 100 and 150 give Bime 250,
        ' which must equal the value copied into TBime.
        If (TRooz <> Rooz) Or (TMah <> Mah) Or (TNum <> Num1) _
        Or (TDD <> DD) Or (TMash <> Mash) Or (TBime <> Bime) Then

            MsgBox(" TDD = " & Str(TDD) & "===" & Str(DD) & "" & Chr(13) & _
         " TNUM = " & Str(TNum) & "===" & Str(Num1) & "" & Chr(13) & _
      " TROOZ = " & Str(TRooz) & "===" & Str(Rooz) & "" & Chr(13) & _
      " TMAH = " & Str(TMah) & "===" & Str(Mah) & "" & Chr(13) & _
      " TMash = " & Str(TMash) & "===" & Str(Mash) & "" & Chr(13) & _
      " TBIME = " & Str(TBime) & "===" & Str(Bime) & "" & Chr(13), MsgBoxStyle.Exclamation, " عدم تطابق فايل كارگاه و بيمه شدگان")
        End If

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


        ' Collects one line per file pair written, shown in FrmDiskinf at the end; DSKpath here
        ' already holds the output folder set by CopyBlankDBF.
        Dim info As String = "ساخته شد      >>>>  مربوط به شعبه :  " & BranchCode.Text & "   " & DSKpath & "    در مسير    DSKKAR00.dbf  و  DSKWOR00.dbf   فايلهاي" & Chr(13) & Chr(10) & Chr(13) & Chr(10)

        Application.DoEvents()


        ' Each distinct (formonth, foryear) pair in Qr8insurancedelay for this period gets its own
        ' file pair, built from the Delay variants of the two procedures with those two values
        ' appended as extra arguments.
        DelayTestRS = SelectX("select distinct formonth,foryear from Qr8insurancedelay where yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And branchcode = " & txtBranch.Text)

        If DelayTestRS.Rows.Count > 0 Then
            Application.DoEvents()
            labeldelay.Visible = True
            For Each dr As DataRow In DelayTestRS.Rows
                rsQ80 = SelectX("QR80_01Delay " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text & " , " & Trim(Str(dr("Formonth"))) & " , " & Trim(Str(dr("Foryear"))))
                ' An empty delayed result stops the loop; files already written for the current
                ' month and for earlier delayed months stay in the folder.
                If rsQ80.Rows.Count = 0 Then
                    MsgBox("اطلاعاتي براي ساخت فايل معوقه موجود نيست يا معوقه محاسبه نشده است ", MsgBoxStyle.OkOnly)

                    labeldelay.Visible = False
                    m_Save.Enabled = True
                    m_saveText.Enabled = True
                    Exit Sub
                End If

                rsQ81 = SelectX("QR81_01Delay " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text & " , " & Trim(Str(dr("Formonth"))) & " , " & Trim(Str(dr("Foryear"))))
                If rsQ81.Rows.Count = 0 Then
                    MsgBox("اطلاعاتي براي ساخت فايل معوقه موجود نيست يا معوقه محاسبه نشده است ", MsgBoxStyle.OkOnly)

                    labeldelay.Visible = False
                    m_Save.Enabled = True
                    m_saveText.Enabled = True
                    Exit Sub
                End If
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

                ' Formonth names the month-specific files CopyBlankDBF makes.
                CopyBlankDBF(True, Val(dr("Formonth")))

                FillDSKKAR()
                FillDSKWOR()

                info = info & "  ساخته شد      >>>>  مربوط به شعبه :  " & BranchCode.Text & "   " & DSKpath & "   مربوط به ماه   " & Trim(Str(dr("Foryear"))) & " / " & Trim(Str(dr("Formonth"))) & "   در مسير   DSKKAR00.dbf  و  DSKWOR.dbf   فايلهاي معوقه" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                ' Same reconciliation as for the current month, reported separately for each
                ' delayed month.
                If (TRooz <> Rooz) Or (TMah <> Mah) Or (TNum <> Num1) _
                Or (TDD <> DD) Or (TMash <> Mash) Or (TBime <> Bime) Then

                    MsgBox(" TDD = " & Str(TDD) & "===" & Str(DD) & "" & Chr(13) & _
                    " TNUM = " & Str(TNum) & "===" & Str(Num1) & "" & Chr(13) & _
                    " TROOZ = " & Str(TRooz) & "===" & Str(Rooz) & "" & Chr(13) & _
                    " TMAH = " & Str(TMah) & "===" & Str(Mah) & "" & Chr(13) & _
                    " TMash = " & Str(TMash) & "===" & Str(Mash) & "" & Chr(13) & _
                    " TBIME = " & Str(TBime) & "===" & Str(Bime) & "" & Chr(13), MsgBoxStyle.Exclamation, " عدم تطابق فايل معوقه كارگاه و بيمه شدگان")

                End If
            Next dr
            labeldelay.Visible = False
        End If


        m_Save.Enabled = True
            m_saveText.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_exit.Focus()
            Err.Clear()

            ' The summary form shows the accumulated info text together with the month and year.
            Dim rsf1 As New FrmDiskinf
            rsf1.lblMonth.Text = txtMoonth
            rsf1.lblYear.Text = TxtYeeaar.Text
            rsf1.Txtinfo.Text = info
            rsf1.ShowDialog()
            
            m_exit.Focus()
            Exit Sub
' Error path: hides the progress indicators, re-enables both buttons and restores the cursor
' before reporting.
L0:         labeldelay.Visible = False
            ProgressBar1.Visible = False
            ProgressBar2.Visible = False
            m_Save.Enabled = True
            m_saveText.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Errors 70 (permission denied) and 53 (file not found) are reported as a problem with
            ' the template files in the application directory; any other error shows its number
            ' and text.
            If Err.Number = 70 Or Err.Number = 53 Then
                MsgBox(Err.Description & "         " & Err.Number & vbCr & vbCr _
    & "اشكال در خواندن فايل هاي بيمه : فايل هاي DSKKAR_.dbf و DSKWOR_.dbf در شاخه" _
    & My.Application.Info.DirectoryPath & " وجود ندارند.   ", _
    MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxRtlReading)
                Err.Clear()
            Else
                MsgBox(Err.Number & "  " & Err.Description)
                Err.Clear()
            End If


    End Sub
    ''' <summary>
    ''' Writes the same two query results as comma-separated text files instead of DBF tables,
    ''' without the delayed-month pass or the reconciliation of totals.
    ''' </summary>
    Private Sub m_SaveText_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_saveText.Click
        With Me
            If UserAcR.IsWrite = False Then
                Call eMsg(enmMssg.ErrAccess)
                Exit Sub
            End If

            txtMoonth = Trim(Str(.Moonth.SelectedIndex + 1))
            txtBranch.Text = BranchCode.SelectedValue
            If Val(.txtBranch.Text) < 1 Or Val(.txtBranch.Text) > 9999 Then
                Msg("كد شعبه صحيح را انتخاب كنيد.")
                Exit Sub
            End If

            Dim rsFish As DataTable = UseX("P_fish", " Yeeaar = " & Val(TxtYeeaar.Text) & " and  moonth  = " & txtMoonth)
            If rsFish.Rows.Count = 0 Then
                Msg("حقوق اين ماه محاسبه نشده است")
                Exit Sub
            End If

            If FolderBrowserDialogTextDBF.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Text1.Text = FolderBrowserDialogTextDBF.SelectedPath

            Dim path2 As String
            ' Example: C:\out becomes C:\OUT\, and with branch 12 the files are
            ' C:\OUT\DSKWOR012.TXT and C:\OUT\DSKKAR012.TXT.
            If Strings.Right(FolderBrowserDialogTextDBF.SelectedPath, 1) <> "\" Then

                path2 = FolderBrowserDialogTextDBF.SelectedPath & "\"
            Else
                path2 = FolderBrowserDialogTextDBF.SelectedPath
            End If
            path2 = UCase(path2)


            Dim DSWTXT As String
            Dim DSKTXT As String
            DSWTXT = path2 & "DSKWOR0" & Trim(.txtBranch.Text) & ".TXT"
            DSKTXT = path2 & "DSKKAR0" & Trim(.txtBranch.Text) & ".TXT"

            m_saveText.Enabled = False

            ' Unlike in m_Save_Click, frmInsNoTest is opened here without the year, month and
            ' branch.
            Dim Rs328 As DataTable = UseX("QR60_01", " Yeeaar = " & Val(TxtYeeaar.Text) & " And Moonth = " & txtMoonth & " And InsurBranch = " & txtBranch.Text)

            If Rs328.Rows.Count > 0 Then
                MsgBox("شماره بيمه بعضي از پرسنل وارد نشده است", MsgBoxStyle.OkOnly)
                Dim rsf As New frmInsNoTest
                rsf.ShowDialog()
                m_saveText.Enabled = True
                Exit Sub
            End If
            Dim rs80 As DataTable = SelectX("QR80_01 " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text)

            If rs80.Rows.Count = 0 Then
                MsgBox("اطلاعاتي براي ساخت فايل موجود نيست يا حقوق محاسبه نشده است ", MsgBoxStyle.OkOnly)
                m_saveText.Enabled = True
                Exit Sub
            End If
            'RQ81

            Dim rs81 As DataTable = SelectX("QR81_01 " & Val(TxtYeeaar.Text) & " , " & txtMoonth & " , " & txtBranch.Text)

            Dim Tslh As Short

            Try
            ' File 1 receives the worker rows from rs80 and file 2 the workplace rows from rs81;
            ' both are closed on the success path and in Catch.
            FileOpen(1, DSWTXT, OpenMode.Output)
            FileOpen(2, DSKTXT, OpenMode.Output)
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim fld As String
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ' j starts at 1, so the bar reaches Maximum on the last workplace row.
            ProgressBar1.Maximum = rs81.Rows.Count
            ProgressBar1.Value = 0
            Dim j As Integer = 1
            For Each dr As DataRow In rs81.Rows
                Application.DoEvents()

                ProgressBar1.Value = j
                fld = ""
                ' Columns are written in the query's column order. The four listed text columns go
                ' through Win2Dos_local, which also turns any comma in them into "-" so the number
                ' of fields per line is kept.
                For Tslh = 0 To rs81.Columns.Count - 1
                    If rs81.Columns(Tslh).ColumnName = "DSK_NAME" _
                    Or rs81.Columns(Tslh).ColumnName = "DSK_FARM" _
                    Or rs81.Columns(Tslh).ColumnName = "DSK_ADRS" _
                    Or rs81.Columns(Tslh).ColumnName = "DSK_DISC" Then

                        fld = fld & Win2Dos_local(Trim(IIf(IsDBNull(dr(Tslh)), "", dr(Tslh)))) & ","

                    Else

                        If Type.GetTypeCode(rs81.Columns(Tslh).DataType) = TypeCode.String And
                             Type.GetTypeCode(rs81.Columns(Tslh).DataType) = TypeCode.Char Then
                            fld = fld & Trim(Str(dr(Tslh))) & ","
                        Else
                            fld = fld & Trim(IIf(IsDBNull(dr(Tslh)), "", dr(Tslh))) & ","
                        End If
                    End If
                Next
                ' Drops the trailing comma, so "A,B," becomes "A,B".
                fld = Mid(fld, 1, Len(fld) - 1)
                PrintLine(2, fld)

                j = j + 1

            Next dr

            ProgressBar2.Visible = True
            ProgressBar2.Minimum = 0
            ProgressBar2.Maximum = rs80.Rows.Count
            ProgressBar2.Value = 0

            ' Restarted at 0 for the second bar, which therefore shows rows - 1 on the last worker
            ' row.
            j = 0
            For Each dr As DataRow In rs80.Rows
                Application.DoEvents()
                ProgressBar2.Value = j
                fld = ""
                For Tslh = 0 To rs80.Columns.Count - 1
                    If rs80.Columns(Tslh).ColumnName = "DSW_FNAME" Or
                        rs80.Columns(Tslh).ColumnName = "DSW_LNAME" Or
                        rs80.Columns(Tslh).ColumnName = "DSW_DNAME" Or
                        rs80.Columns(Tslh).ColumnName = "DSW_IDPLC" Or
                        rs80.Columns(Tslh).ColumnName = "DSW_SEX" Or
                        rs80.Columns(Tslh).ColumnName = "DSW_NAT" Or
                        rs80.Columns(Tslh).ColumnName = "DSW_OCP" Then

                        fld = fld & Win2Dos_local(Trim(IIf(IsDBNull(dr(Tslh)), "", dr(Tslh)))) & ","

                    Else
                        If Type.GetTypeCode(rs80.Columns(Tslh).DataType) = TypeCode.String And
                             Type.GetTypeCode(rs80.Columns(Tslh).DataType) = TypeCode.Char Then
                            fld = fld & Trim(Str(dr(Tslh))) & ","
                        Else
                            If Not IsDBNull(dr(Tslh)) AndAlso Trim(dr(Tslh)) <> "" Then
                                fld = fld & Trim(dr(Tslh)) & ","
                            Else
                                fld = fld & dr(Tslh) & ","
                            End If
                        End If
                    End If
                Next
                fld = Mid(fld, 1, Len(fld) - 1)
                PrintLine(1, fld)
                j = j + 1
            Next dr

            MsgBox("دراين مسير انجام شد TEXT  ثبت فايل ها به صورت " & vbCr & DSKTXT & vbCr & DSWTXT & vbCr)
            ProgressBar1.Visible = False
            ProgressBar2.Visible = False
            Cursor = System.Windows.Forms.Cursors.Default
            m_saveText.Enabled = True
            FileClose(1)
            FileClose(2)
            Catch ex As Exception
                FileClose(1)
                FileClose(2)
                ProgressBar1.Visible = False
                ProgressBar2.Visible = False
                Cursor = System.Windows.Forms.Cursors.Default
                m_saveText.Enabled = True
                MsgBox(ex.Message)
            End Try


        End With
    End Sub


    ''' <summary>
    ''' Opens Fname for input as file number 1 and returns True on success. On failure it shows the
    ''' file name with the error text, closes file 1 and returns False; after a success the caller
    ''' must close file 1.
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
    ''' Places empty copies of the templates DSKKAR_.dbf and DSKWOR_.dbf from the application
    ''' directory into the folder in Text1, then repoints DSKpath and DSWpath at that folder for the
    ''' Fill methods. If a template is missing, it only shows a message and returns, leaving DSKpath
    ''' and DSWpath on the template file paths.
    ''' </summary>
    Public Sub CopyBlankDBF(Optional ByRef ISDelay As Boolean = False, Optional ByRef DelayMonth As Short = 0)

        ' DelayMonth is used only when ISDelay is True; otherwise the suffix is "00".
        DskSuffix = IIf(ISDelay, Trim(Str(DelayMonth)), "00")
        DSKpath = My.Application.Info.DirectoryPath + "\DSKKAR_.dbf"
        DSWpath = My.Application.Info.DirectoryPath + "\DSKWOR_.dbf"

        If My.Computer.FileSystem.FileExists(DSKpath) Then

        Else
            MsgBox("   وجود ندارد  " + DSKpath + vbCr & vbCr + " لطفا DSKKAR_.dbf بدون ركورد را در اين شاخه كپي كنيد", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxRtlReading)
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(DSWpath) Then
        Else
            MsgBox("  وجود ندارد  " + DSWpath + vbCr & vbCr + "لطفا DSKWOR_.dbf بدون ركورد را در اين شاخه كپي كنيد", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxRtlReading)
            Exit Sub
        End If

        ' An existing DSKKAR.dbf, or DSKKAR<month>.dbf for a delay run, is sent to the recycle
        ' bin; a "\" is inserted only when Text1 does not already end with one.
        If My.Computer.FileSystem.FileExists(Text1.Text + IIf(Strings.Right(Text1.Text, 1) = "\", "", "\") + "DSKKAR" + IIf(ISDelay, Trim(Str(DelayMonth)), "") + ".dbf") Then

            My.Computer.FileSystem.DeleteFile(Text1.Text + IIf(Strings.Right(Text1.Text, 1) = "\", "", "\") + "DSKKAR" + IIf(ISDelay, Trim(Str(DelayMonth)), "") + ".dbf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

        End If


        If My.Computer.FileSystem.FileExists(Text1.Text + IIf(Strings.Right(Text1.Text, 1) = "\", "", "\") + "DSKWOR" + IIf(ISDelay, Trim(Str(DelayMonth)), "") + ".dbf") Then

            My.Computer.FileSystem.DeleteFile(Text1.Text + IIf(Strings.Right(Text1.Text, 1) = "\", "", "\") + "DSKWOR" + IIf(ISDelay, Trim(Str(DelayMonth)), "") + ".dbf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

        End If


        ' The copies are named DSKKAR00.dbf and DSKWOR00.dbf, with the month for a delayed month
        ' (DSKKAR7.dbf), and any existing file with that name is overwritten.
        My.Computer.FileSystem.CopyFile(DSKpath, Text1.Text + IIf(Strings.Right(Text1.Text, 1) = "\", "", "\") + "DSKKAR" + DskSuffix + ".dbf", True)
        My.Computer.FileSystem.CopyFile(DSWpath, Text1.Text + IIf(Strings.Right(Text1.Text, 1) = "\", "", "\") + "DSKWOR" + DskSuffix + ".dbf", True)
        ' From here, both fields name the output folder, which is the Data Source the Fill methods
        ' open.
        DSKpath = Text1.Text
        DSWpath = Text1.Text


    End Sub
    ''' <summary>
    ''' Reads table dskkar&lt;DskSuffix&gt; from the output folder to obtain its columns, adds one
    ''' row per rsQ81 row by copying each same-named column, and inserts them all with a single
    ''' Update. Every DBF column must exist in rsQ81 under the same name, or the copy raises an
    ''' error.
    ''' </summary>
    Public Sub FillDSKKAR()
        Dim i As Integer

        Dim da As New OleDb.OleDbDataAdapter

        Dim dt As New DataTable
        Dim dr As DataRow
        Dim cnF As New OleDb.OleDbConnection

        ' With the Visual FoxPro OLE DB provider, the Data Source is a folder and each .dbf file
        ' in it is a table, which is why the SELECT names its table from DskSuffix.
        cnStr = "Provider=vfpoledb.1;" _
        & "Data Source=" & DSKpath & ";" _
        & "Collating Sequence=Machine;" _
        & "DELETED=True" 'Machine   General

        Debug.Print(cnStr)

        cnF.ConnectionString = cnStr

        ' Identity mappings from source columns to DataTable columns, under the default table name
        ' "Table".
        da.TableMappings.AddRange(New System.Data.Common.DataTableMapping() _
        {New System.Data.Common.DataTableMapping("Table", "Table", New System.Data.Common.DataColumnMapping() _
        {New System.Data.Common.DataColumnMapping("dsk_id", "dsk_id"),
        New System.Data.Common.DataColumnMapping("dsk_name", "dsk_name"),
        New System.Data.Common.DataColumnMapping("dsk_kind", "dsk_kind"),
        New System.Data.Common.DataColumnMapping("dsk_yy", "dsk_yy"),
        New System.Data.Common.DataColumnMapping("dsk_mm", "dsk_mm"),
        New System.Data.Common.DataColumnMapping("dsk_listno", "dsk_listno"),
        New System.Data.Common.DataColumnMapping("dsk_num", "dsk_num"),
        New System.Data.Common.DataColumnMapping("dsk_tdd", "dsk_tdd"),
        New System.Data.Common.DataColumnMapping("dsk_trooz", "dsk_trooz"),
        New System.Data.Common.DataColumnMapping("dsk_tmah", "dsk_tmah"),
        New System.Data.Common.DataColumnMapping("dsk_tmaz", "dsk_tmaz"),
        New System.Data.Common.DataColumnMapping("dsk_tmash", "dsk_tmash"),
        New System.Data.Common.DataColumnMapping("dsk_ttotl", "dsk_ttotl"),
        New System.Data.Common.DataColumnMapping("dsk_tbime", "dsk_tbime"),
        New System.Data.Common.DataColumnMapping("dsk_tkoso", "dsk_tkoso"),
        New System.Data.Common.DataColumnMapping("dsk_bic", "dsk_bic"),
        New System.Data.Common.DataColumnMapping("dsk_rate", "dsk_rate"),
        New System.Data.Common.DataColumnMapping("dsk_prate", "dsk_prate"),
        New System.Data.Common.DataColumnMapping("dsk_inc", "dsk_inc"),
        New System.Data.Common.DataColumnMapping("dsk_spouse", "dsk_spouse")})})

        da.SelectCommand = New System.Data.OleDb.OleDbCommand _
          ("SELECT     dskkar" & DskSuffix & ".*" & vbCrLf _
          & "FROM         dskkar" & DskSuffix, cnF)

        ' The command builder derives the INSERT from the SELECT; rows added to dt are in the
        ' Added state, so Update issues only inserts.
        da.InsertCommand = New System.Data.OleDb.OleDbCommandBuilder(da) _
                .GetInsertCommand()

        ' Fill brings the table's column schema into dt, which drives the copy loop below; any
        ' rows already in the table are loaded unchanged and are not written back.
        da.Fill(dt)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = rsQ81.Rows.Count
        ' Value starts at 0 while cnt1 starts at 1, so the bar reaches Maximum on the last row.
        ProgressBar1.Value = 0
        cnt1 = 1
        For Each dr In rsQ81.Rows
            Application.DoEvents()
            ProgressBar1.Value = cnt1
            Dim Drow2 As DataRow
            Drow2 = dt.NewRow()
            ' Columns are visited from last to first. Both DSK_TBIME and MON_PYM assign TBime, so
            ' whichever has the lower column index is applied last and wins.
            For i = dt.Columns.Count - 1 To 0 Step -1
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_NAME" _
                Or UCase(dt.Columns.Item(i).ColumnName) = "DSK_FARM" _
                Or UCase(dt.Columns.Item(i).ColumnName) = "DSK_ADRS" _
                Or UCase(dt.Columns.Item(i).ColumnName) = "DSK_DISC" Then

                    ' The four text columns are trimmed and converted; all other values are copied
                    ' unchanged.
                    Drow2(dt.Columns.Item(i).ColumnName) = Win2Dos_local(Trim(dr(dt.Columns.Item(i).ColumnName)))

                Else

                    Drow2(dt.Columns.Item(i).ColumnName) = dr(dt.Columns.Item(i).ColumnName)

                End If
                ' These are assignments, not sums, so after the loop the T totals hold the values
                ' of the last rsQ81 row.
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_TDD" Then TDD = CDbl(dr(dt.Columns.Item(i).ColumnName))
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_NUM" Then TNum = CDbl(dr(dt.Columns.Item(i).ColumnName))
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_TROOZ" Then TRooz = CDbl(dr(dt.Columns.Item(i).ColumnName))
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_TMAH" Then TMah = CDbl(dr(dt.Columns.Item(i).ColumnName))
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_TMASH" Then TMash = CDbl(dr(dt.Columns.Item(i).ColumnName))
                If UCase(dt.Columns.Item(i).ColumnName) = "DSK_TBIME" Then TBime = CDbl(dr(dt.Columns.Item(i).ColumnName))
                If UCase(dt.Columns.Item(i).ColumnName) = "MON_PYM" Then TBime = CDbl(dr(dt.Columns.Item(i).ColumnName))
            Next i
            dt.Rows.Add(Drow2)

            cnt1 = cnt1 + 1

        Next dr
        da.Update(dt)

    End Sub
    ''' <summary>
    ''' Follows the same pattern as FillDSKKAR, for table dskwor&lt;DskSuffix&gt; and rsQ80, with
    ''' seven converted text columns. It also adds each row's five amount columns into the shared
    ''' totals and counts rows in Num1; m_Save_Click checks these against the workplace totals.
    ''' </summary>
    Public Sub FillDSKWOR()
		Dim i As Integer

        Dim da As New OleDb.OleDbDataAdapter
        Dim dt As New DataTable

        Dim cnF As New OleDb.OleDbConnection

		ProgressBar2.Visible = True
		ProgressBar2.Minimum = 0
		ProgressBar2.Maximum = rsQ80.Rows.Count
		ProgressBar2.Value = 0
        cnt1 = 0
        cnStr = "Provider=vfpoledb.1;" _
& "Data Source=" & DSWpath & ";" _
& "Collating Sequence=Machine;" _
& "DELETED=True"

        cnF.ConnectionString = cnStr

        da.TableMappings.AddRange(New System.Data.Common.DataTableMapping() _
        {New System.Data.Common.DataTableMapping("Table", "Table", New System.Data.Common.DataColumnMapping() _
            {New System.Data.Common.DataColumnMapping("dsw_id", "dsw_id"),
            New System.Data.Common.DataColumnMapping("dsw_yy", "dsw_yy"),
            New System.Data.Common.DataColumnMapping("dsw_mm", "dsw_mm"),
            New System.Data.Common.DataColumnMapping("dsw_listno", "dsw_listno"),
            New System.Data.Common.DataColumnMapping("dsw_id1", "dsw_id1"),
            New System.Data.Common.DataColumnMapping("dsw_fname", "dsw_fname"),
            New System.Data.Common.DataColumnMapping("dsw_lname", "dsw_lname"),
            New System.Data.Common.DataColumnMapping("dsw_dname", "dsw_dname"),
            New System.Data.Common.DataColumnMapping("dsw_idno", "dsw_idno"),
            New System.Data.Common.DataColumnMapping("dsw_idplc", "dsw_idplc"),
            New System.Data.Common.DataColumnMapping("dsw_idate", "dsw_idate"),
            New System.Data.Common.DataColumnMapping("dsw_bdate", "dsw_bdate"),
            New System.Data.Common.DataColumnMapping("dsw_sex", "dsw_sex"),
            New System.Data.Common.DataColumnMapping("dsw_nat", "dsw_nat"),
            New System.Data.Common.DataColumnMapping("dsw_ocp", "dsw_ocp"),
            New System.Data.Common.DataColumnMapping("dsw_sdate", "dsw_sdate"),
            New System.Data.Common.DataColumnMapping("dsw_edate", "dsw_edate"),
            New System.Data.Common.DataColumnMapping("dsw_dd", "dsw_dd"),
            New System.Data.Common.DataColumnMapping("dsw_rooz", "dsw_rooz"),
            New System.Data.Common.DataColumnMapping("dsw_mah", "dsw_mah"),
            New System.Data.Common.DataColumnMapping("dsw_maz", "dsw_maz"),
            New System.Data.Common.DataColumnMapping("dsw_mash", "dsw_mash"),
            New System.Data.Common.DataColumnMapping("dsw_totl", "dsw_totl"),
            New System.Data.Common.DataColumnMapping("dsw_bime", "dsw_bime"),
            New System.Data.Common.DataColumnMapping("dsw_prate", "dsw_prate")})})

        da.SelectCommand = New System.Data.OleDb.OleDbCommand _
          ("SELECT     Dskwor" & DskSuffix & ".*" & vbCrLf _
          & "FROM         Dskwor" & DskSuffix, cnF)

        da.InsertCommand = New System.Data.OleDb.OleDbCommandBuilder(da) _
                .GetInsertCommand()

        da.Fill(dt)


        For Each dr As DataRow In rsQ80.Rows
            Application.DoEvents()
            ProgressBar2.Value = cnt1
            Dim Drow2 As DataRow
            Drow2 = dt.NewRow()
            For i = dt.Columns.Count - 1 To 0 Step -1
                Application.DoEvents()
                If UCase(dt.Columns.Item(i).ColumnName) = "DSW_FNAME" Or
                    UCase(dt.Columns.Item(i).ColumnName) = "DSW_LNAME" Or
                    UCase(dt.Columns.Item(i).ColumnName) = "DSW_DNAME" Or
                    UCase(dt.Columns.Item(i).ColumnName) = "DSW_IDPLC" Or
                    UCase(dt.Columns.Item(i).ColumnName) = "DSW_SEX" Or
                    UCase(dt.Columns.Item(i).ColumnName) = "DSW_NAT" Or
                    UCase(dt.Columns.Item(i).ColumnName) = "DSW_OCP" Then

                    Drow2(dt.Columns.Item(i).ColumnName) = Win2Dos_local(Trim(dr(dt.Columns.Item(i).ColumnName)))

                Else

                    Drow2(dt.Columns.Item(i).ColumnName) = dr(dt.Columns.Item(i).ColumnName)

                End If

                ' The row value is added directly, so each of these five columns must hold a
                ' number for the sum to work.
                If UCase(dt.Columns.Item(i).ColumnName) = "DSW_DD" Then DD = DD + dr(dt.Columns.Item(i).ColumnName)
                If UCase(dt.Columns.Item(i).ColumnName) = "DSW_ROOZ" Then Rooz = Rooz + dr(dt.Columns.Item(i).ColumnName)
                If UCase(dt.Columns.Item(i).ColumnName) = "DSW_MAH" Then Mah = Mah + dr(dt.Columns.Item(i).ColumnName)
                If UCase(dt.Columns.Item(i).ColumnName) = "DSW_MASH" Then Mash = Mash + dr(dt.Columns.Item(i).ColumnName)
                If UCase(dt.Columns.Item(i).ColumnName) = "DSW_BIME" Then Bime = Bime + dr(dt.Columns.Item(i).ColumnName)
            Next i
            dt.Rows.Add(Drow2)
            cnt1 = cnt1 + 1
            Num1 = Num1 + 1
        Next dr
        ' Inserts every added worker row in one call, then hides both bars, including
        ' ProgressBar1, which FillDSKKAR left visible.
        da.Update(dt)
        ProgressBar2.Visible = False
        ProgressBar1.Visible = False

    End Sub
    ''' <summary>
    ''' Replaces the Arabic comma and the ASCII comma with "-", then sends the text to the database
    ''' function fnUnicodeToIranSystem and returns its result. For example, "a,b" is sent as "a-b".
    ''' </summary>
    Public Function Win2Dos_local(ByRef S As String) As String
        Dim Ch As String = ""
        Dim i As Integer

        For i = 1 To Len(S)
            If Mid(S, i, 1) <> "،" And Mid(S, i, 1) <> "," Then
                Ch = Ch & Mid(S, i, 1)
            Else
                Ch = Ch & "-"
            End If
        Next

        ' Single quotes are doubled so the whole text stays one SQL string literal.
        Dim Res As String = SelectX("select dbo.fnUnicodeToIranSystem ('" & Replace(Ch, "'", "''") & "')").Rows(0)(0)
        ' An empty result is returned as a single space.
        If Res = "" Then Res = " "
        Return Res


    End Function

End Class
