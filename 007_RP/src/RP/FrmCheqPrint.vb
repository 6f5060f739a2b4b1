' Prepares and prints a bank cheque from values the caller passes in. OutCall copies the date,
' amount, payee text, description, cheque number and national code into the form, reads font and
' layout settings from setting_tb in the SQLite file, and shows the form modally. While the user
' edits, TextChanged and ValueChanged handlers keep a preview in step: the amount is split into
' fifteen digit boxes and written out in words, and the date into eight digit boxes and words.
' Printing saves the cheque in ChequeList, copies each preview label's text and font into named
' components of the cheque.mrt template, and opens the report preview. The settings are read again
' only in OutCall and after the settings dialog returns OK.
Imports System.Data.SQLite
Imports Telerik.WinControls.UI
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports JMPUB
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Namespace RP
''' <summary>
''' Used by creating an instance and calling OutCall, which fills the controls before ShowDialog;
''' the handlers assume that call has already set _CheqDescription, _CheqHavaleh and _CheqMelliCode.
''' Preview labels la1 to la15 hold the amount's digits from the units upward, and ld1 to ld8 hold
''' the day, month and year digits counted from the right.
''' </summary>
Public Class FrmCheqPrint

    ''' <summary>
    ''' ReleaseCapture and SendMessage are used together by PNL_Header_MouseDown so the user can
    ''' drag the window by its header panel.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 message for a left button press in a window's non-client area,
    ''' and HT_CAPTION is the hit-test code for the title bar; sending both makes Windows start an
    ''' ordinary title-bar move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2


    ''' <summary>
    ''' Loaded from the cTemplate column by GetStyle. GetAmountString writes the amount in words
    ''' only when this is 0, so any other value leaves LBL_StringAmount as it was.
    ''' </summary>
    Private AmountStringType As Integer = 0


    ''' <summary>
    ''' Font family, size offset and bold flag for the text labels (amount and date in words, payee
    ''' text, description), filled by GetStyle and applied by SetFont.
    ''' </summary>
    Dim cFontFamily As String = ""
    Dim cSize As Integer = 0
    Dim cBold As Boolean = False

    ''' <summary>
    ''' The same settings for the digit boxes, filled by GetStyleNumber and applied by
    ''' SetFontNumber; cPrintLatin also decides whether the Latin amount label is shown.
    ''' </summary>
    Dim cFontFamilyNumber As String = ""
    Dim cSizeNumber As Integer = 0
    Dim cBoldNumber As Boolean = False
    Dim cPrintLatin As Boolean = False

    ''' <summary>
    ''' cCharSupport comes from the cslash column and turns on the // wrapping of the payee text.
    ''' CharSupport comes from charSupport and is written into every unused amount digit box.
    ''' </summary>
    Dim cCharSupport As Boolean = False
    Dim CharSupport As String = ""

    Private Const rootUser As String = "HKEY_CURRENT_USER"
    Private Const subkey As String = "System"
    Private Const subkey2 As String = "RootSetting"
    ''' <summary>
    ''' Joins the three constants with backslashes into a registry path under the current user's
    ''' hive.
    ''' </summary>
    Dim keyName As String = rootUser & "\" & subkey & "\" & subkey2

    Friend softkey, state, Version As String
    Friend PrintLAtin As Boolean
    Friend CurrentVersion As Integer
    Friend WebURL As String
    ''' <summary>
    ''' GetStyle, GetStyleNumber and PrintCheque share this one connection; each opens it only when
    ''' it is not already open and closes it when done. The data source is a file named data,
    ''' resolved against the process's working directory.
    ''' </summary>
    Friend Connection As SQLiteConnection = New SQLiteConnection("data source = data ; version = 3 ;")
    ''' <summary>
    ''' Copies of the OutCall arguments. _CheqDescription and _CheqHavaleh are read again whenever
    ''' chkdocdesc or Form1_Load rebuilds the payee label.
    ''' </summary>
    Public _CheqDate As String
    Public _CheqPrice As Long
    Public _CheqHavaleh As String
    Public _CheqDescription As String
    Public _CheqNo As String
    Public _CheqAccount As String

    Public Sub New()
        InitializeComponent()
        ' Setting Text raises TXT_Amount_TextChanged before any settings are read, so la1 shows 0
        ' and la2 to la15 get whatever CharSupport held before GetStyleNumber has run.
        TXT_Amount.Tag = "0"
        TXT_Amount.Text = CStr(TXT_Amount.Tag)
    End Sub

    ''' <summary>
    ''' Fills the form from the caller's cheque and shows it modally over OwnerForm; it returns only
    ''' after the form closes. CheqDate must be year/month/day separated by slashes, with each part
    ''' an integer, or the CType calls throw before the form appears.
    ''' </summary>
    Public Sub OutCall(ByVal OwnerForm As Form, ByVal CheqDate As String, ByVal CheqPrice As Long, ByVal CheqHavaleh As String, ByVal CheqDescription As String, ByVal CheqNo As String, ByVal CheqAccount As String, ByVal PersonMelliCode As String)
        _CheqDate = CheqDate
        _CheqPrice = CheqPrice
        _CheqHavaleh = CheqHavaleh
        _CheqDescription = CheqDescription
        _CheqNo = CheqNo
        _CheqAccount = CheqAccount
        _CheqMelliCode = PersonMelliCode

        ' Setting these values raises the date ValueChanged handlers, but they skip GetDate
        ' because the form is not yet in Application.OpenForms. That is why GetDate is called once
        ' explicitly below.
        NUD_Year.Value = CType(_CheqDate.Split("/")(0), Integer)
        NUD_Month.Value = CType(_CheqDate.Split("/")(1), Integer)
        NUD_Day.Value = CType(_CheqDate.Split("/")(2), Integer)
        ' The raw price has no separators; the TextChanged handler adds grouping commas and
        ' refreshes the words and digit boxes.
        TXT_Amount.Text = _CheqPrice.ToString
        TXT_Vajh.Text = _CheqHavaleh
        TXT_Description.Text = _CheqDescription
        ' For example, number 123 and account 45 give 123-45, while a blank or whitespace-only
        ' account leaves the number alone.
        TXT_chequeNo.Text = _CheqNo + IIf(CType(CheqAccount.Trim, String) <> "", "-" + CheqAccount, "")
        ' A blank national code shows ten x characters in place of the number, the same mask
        ' CH_RemovePeopleID applies.
        If _CheqMelliCode.Trim <> "" Then
            LBL_RemovePeopleID.Text = _CheqMelliCode
        Else
            LBL_RemovePeopleID.Text = "xxxxxxxxxx"
        End If
        GetDate()
        ' Each argument is evaluated before its call, so GetStyleNumber and GetStyle load the
        ' size, bold and other fields before SetFontNumber and SetFont read them.
        SetFontNumber(GetStyleNumber)
        SetFont(GetStyle)
        ' The words are computed again because the TextChanged run raised by setting TXT_Amount
        ' used AmountStringType before GetStyle loaded it from cTemplate; the digit boxes likewise
        ' got CharSupport before GetStyleNumber loaded it.
        GetAmountString()
        SetNumberAmountFieldStyle()
        ' ShowDialog puts the form into Application.OpenForms; from then on the date and
        ' chkdocdesc handlers act on changes.
        Me.ShowDialog(OwnerForm)
    End Sub
    ''' <summary>
    ''' Reports whether frm is among the application's open forms. The handlers pass Me to learn
    ''' whether ShowDialog has started.
    ''' </summary>
    Public Function IsFormOpen(ByVal frm As Form) As Boolean
        If Application.OpenForms.OfType(Of Form)().Contains(frm) Then
            Return True
        End If
        Return False
    End Function
    Private Sub BTN_Preview_Click(sender As Object, e As EventArgs)
        PrintCheque()
    End Sub

    ''' <summary>
    ''' PrintCheque disables the button while it runs and enables it again on success. When any step
    ''' throws, from the insert to building the report, this catch enables the button and shows the
    ''' message.
    ''' </summary>
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        Try
            PrintCheque()
        Catch ex As Exception
            button1.Enabled = True
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the date digit boxes and the date in words together. PrintCheque checks the
    ''' same box to decide whether the date reaches the printed cheque.
    ''' </summary>
    Private Sub CH_ChapDate_CheckedChanged(sender As Object, e As EventArgs) Handles CH_ChapDate.CheckedChanged
        LBL_StringDate.Visible = CH_ChapDate.Checked
        ld1.Visible = CH_ChapDate.Checked
        ld2.Visible = CH_ChapDate.Checked
        ld3.Visible = CH_ChapDate.Checked
        ld4.Visible = CH_ChapDate.Checked
        ld5.Visible = CH_ChapDate.Checked
        ld6.Visible = CH_ChapDate.Checked
        ld7.Visible = CH_ChapDate.Checked
        ld8.Visible = CH_ChapDate.Checked
    End Sub

    ''' <summary>
    ''' SetFontNumber also sets LBL_Latin's visibility from the cPrintLatin setting each time it
    ''' runs.
    ''' </summary>
    Private Sub Ch_LatinNumber_CheckedChanged(sender As Object, e As EventArgs) Handles Ch_LatinNumber.CheckedChanged
        LBL_Latin.Visible = Ch_LatinNumber.Checked
    End Sub

    ''' <summary>
    ''' Only the label's visibility changes here; PrintCheque reads the checkbox itself to enable
    ''' the template's TRemoveHalavle component.
    ''' </summary>
    Private Sub CH_RemoveHavale_CheckedChanged(sender As Object, e As EventArgs) Handles CH_RemoveHavale.CheckedChanged
        LBL_RemoveHavale.Visible = CH_RemoveHavale.Checked
    End Sub

    Public _CheqMelliCode As String
    ''' <summary>
    ''' Checked masks the national code with ten x characters. Unchecked restores the code from
    ''' OutCall, or clears the label when that code is blank. OutCall must already have set
    ''' _CheqMelliCode, since Trim is called on it.
    ''' </summary>
    Private Sub CH_RemovePeopleID_CheckedChanged(sender As Object, e As EventArgs) Handles CH_RemovePeopleID.CheckedChanged
        If CH_RemovePeopleID.Checked Then
            LBL_RemovePeopleID.Text = "xxxxxxxxxx"
        Else
            If _CheqMelliCode.Trim <> "" Then
                LBL_RemovePeopleID.Text = _CheqMelliCode
            Else
                LBL_RemovePeopleID.Text = ""
            End If
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load runs after OutCall has set TXT_Vajh, so this replaces the text TXT_Vajh_TextChanged
        ' put in LBL_Vajh. With the cslash setting on, the value placed here is wrapped in the slashes.
        LBL_Vajh.Text = IIf(chkdocdesc.Checked, _CheqDescription, _CheqHavaleh)
        If cCharSupport Then LBL_Vajh.Text = "//" + LBL_Vajh.Text + "//"
    End Sub

    ''' <summary>
    ''' Maps a month number from 1 to 12 to its month name for the date in words; 0 and any other
    ''' value give Err.
    ''' </summary>
    Public Function cMonth(ByVal s As Short) As String
        Select Case s
            Case 0
                Return "Err"
            Case 1
                Return "فروردين"
            Case 2
                Return "ارديبهشت"
            Case 3
                Return "خرداد"
            Case 4
                Return "تير"
            Case 5
                Return "مرداد"
            Case 6
                Return "شهريور"
            Case 7
                Return "مهر"
            Case 8
                Return "آبان"
            Case 9
                Return "آذر"
            Case 10
                Return "دی"
            Case 11
                Return "بهمن"
            Case 12
                Return "اسفند"
            Case Else
                Return "Err"
        End Select
    End Function

    ''' <summary>
    ''' Writes the amount in words into LBL_StringAmount, followed by the currency word. Text one
    ''' character long, such as 0 or 7, is skipped and leaves the earlier words in place.
    ''' Tools.PriceUnFormat handles the text before it is parsed as an unsigned 64-bit number, so
    ''' text that does not parse makes ULong.Parse throw.
    ''' </summary>
    Private Sub GetAmountString()
        If TXT_Amount.TextLength > 1 Then
            Select Case AmountStringType
                Case 0

                    LBL_StringAmount.Text = NtoS.NTOA(CDbl(ULong.Parse(Tools.PriceUnFormat(TXT_Amount.Text)).ToString())) & " ریال"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Splits the spin controls into single digits for ld1 to ld8 and builds the date in words. The
    ''' 0# format pads day and month to two digits, so day 5 becomes 05, which gives ld1 5 and ld2
    ''' 0. The year is read by position and must have four digits: 2468 gives ld5 8, ld6 6, ld7 4
    ''' and ld8 2, while a shorter year makes Substring throw.
    ''' </summary>
    Private Sub GetDate()
        ld1.Text = NUD_Day.Value.ToString("0#").Substring(1)
        ld2.Text = NUD_Day.Value.ToString("0#").Substring(0, 1)
        ld3.Text = NUD_Month.Value.ToString("0#").Substring(1, 1)
        ld4.Text = NUD_Month.Value.ToString("0#").Substring(0, 1)
        ld5.Text = NUD_Year.Value.ToString.Substring(3, 1)
        ld6.Text = NUD_Year.Value.ToString.Substring(2, 1)
        ld7.Text = NUD_Year.Value.ToString.Substring(1, 1)
        ld8.Text = NUD_Year.Value.ToString.Substring(0, 1)

        ' The day in words comes from ld2 and ld1 joined back into a number (05 gives 5). Then
        ' come the month name from cMonth, the month word, and the year rebuilt from ld8 down to
        ' ld5.
        LBL_StringDate.Text = NtoS.NTOA(CType(ld2.Text & ld1.Text, Double)) & " " & cMonth(Convert.ToInt16(NUD_Month.Value)) & " ماه " & NtoS.NTOA(CType(ld8.Text & ld7.Text & ld6.Text & ld5.Text, Double))
    End Sub

    ''' <summary>
    ''' Reads every row of setting_tb and returns the cFont index for SetFont; along the way it
    ''' stores the size, bold, template and slash settings in fields. With several rows the last one
    ''' read wins. With no rows, 0 is returned and the fields keep their earlier values. The bold
    ''' and slash columns must read back as True or False text for Boolean.Parse, and any column
    ''' that does not parse makes Parse throw.
    ''' </summary>
    Private Function GetStyle() As Integer
        Dim rInt As Integer = 0
        If Connection IsNot Nothing And Connection.State <> ConnectionState.Open Then
            Connection.Open()
        End If
        Dim rrReader = New SQLiteCommand("select * from setting_tb ", Connection).ExecuteReader
        Do While rrReader.Read
            rInt = Integer.Parse(rrReader("cFont").ToString)
            cSize = Integer.Parse(rrReader("cSize").ToString)
            cBold = Boolean.Parse(rrReader("cbold").ToString)
            AmountStringType = Integer.Parse(rrReader("cTemplate").ToString)
            cCharSupport = Boolean.Parse(rrReader("cslash").ToString)
        Loop
        rrReader.Close()
        Connection.Close()
        Return rInt
    End Function

    ''' <summary>
    ''' Works like GetStyle but for the digit boxes: it returns the cFontNumber index and stores the
    ''' size, bold, filler text and Latin-print settings, with the same last-row-wins and parsing
    ''' rules.
    ''' </summary>
    Private Function GetStyleNumber() As Integer
        Dim rInt As Integer = 0
        If Connection IsNot Nothing And Connection.State <> ConnectionState.Open Then
            Connection.Open()
        End If
        Dim rrReader = New SQLiteCommand("select * from setting_tb ", Connection).ExecuteReader
        Do While rrReader.Read
            rInt = Integer.Parse(rrReader("cFontNumber").ToString)
            cSizeNumber = Integer.Parse(rrReader("cSizeNumber").ToString)
            cBoldNumber = Boolean.Parse(rrReader("cboldNumber").ToString)
            CharSupport = rrReader("charSupport").ToString
            cPrintLatin = Boolean.Parse(rrReader("PrintLatin").ToString)
        Loop
        rrReader.Close()
        Connection.Close()
        Return rInt
    End Function

    ''' <summary>
    ''' Opens the cheque.mrt template from the working directory in the report designer; PrintCheque
    ''' loads that same file the next time it runs.
    ''' </summary>
    Private Sub LBL_Edit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LBL_Edit.LinkClicked
        Dim fr As New Stimulsoft.Report.StiReport
        fr.Load("cheque.mrt")
        fr.Design()
    End Sub

    ''' <summary>
    ''' Each of the three date handlers rebuilds the digit boxes and words only once the form is
    ''' shown, so the values OutCall sets do not run GetDate early.
    ''' </summary>
    Private Sub NUD_Day_ValueChanged(sender As Object, e As EventArgs) Handles NUD_Day.ValueChanged
        If IsFormOpen(Me) Then
            GetDate()
        End If
    End Sub

    Private Sub NUD_Month_ValueChanged(sender As Object, e As EventArgs) Handles NUD_Month.ValueChanged
        If IsFormOpen(Me) Then
            GetDate()
        End If
    End Sub

    Private Sub NUD_Year_ValueChanged(sender As Object, e As EventArgs) Handles NUD_Year.ValueChanged
        If IsFormOpen(Me) Then
            GetDate()
        End If
    End Sub

    Private Sub PIC_Exit_Click(sender As Object, e As EventArgs) Handles PIC_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the list of printed cheques modally, without an owner form.
    ''' </summary>
    Private Sub PIC_Report_Click(sender As Object, e As EventArgs) Handles PIC_Report.Click
        Dim C As New frmChequePrintRep
        C.ShowDialog()
    End Sub

    ''' <summary>
    ''' Any result other than OK leaves fonts, words and digit boxes as they were.
    ''' </summary>
    Private Sub PIC_Settings_Click(sender As Object, e As EventArgs) Handles PIC_Settings.Click
        Dim st As New frmCheqSetting
        If st.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SetFontNumber(GetStyleNumber)
            ' After the settings dialog returns OK, fonts, words, the amount digit boxes' filler
            ' and slashes are rebuilt.
            SetFont(GetStyle)
            GetAmountString()
            SetNumberAmountFieldStyle()
            ' VajhCharSupport rebuilds the payee label from TXT_Vajh, so here the payee text
            ' replaces a description chosen through chkdocdesc.
            VajhCharSupport()
        End If
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending a caption press to the form hands the drag to
    ''' Windows, which moves the window as if its title bar were held. Only the left button starts a
    ''' move.
    ''' </summary>
    Private Sub PNL_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles PNL_Header.MouseDown
        If e.Button = MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, Nothing)
        End If
    End Sub

    Private Sub PNL_Header_Paint(sender As Object, e As PaintEventArgs) Handles PNL_Header.Paint

    End Sub

    ''' <summary>
    ''' Records the cheque, then builds and previews the report. The row goes into ChequeList before
    ''' the template is loaded, so a failure while building the report still leaves the row saved.
    ''' Each named component must exist in cheque.mrt as the expected type; a missing one makes
    ''' TryCast return Nothing, and the next member access throws.
    ''' </summary>
    Private Sub PrintCheque()
        button1.Enabled = False
        If Connection IsNot Nothing And Connection.State <> ConnectionState.Open Then
            Connection.Open()
        End If

        ' cmd is declared as Object, so its Parameters and ExecuteNonQuery calls are bound late at
        ' run time.
        Dim cmd As Object = New SQLiteCommand("insert into ChequeList (id,regdate,mablagh,sarresid,havale) values (@id,@regdate,@mablagh,@sarresid,@havale)", Connection)
        ' The id is the date and the time of the print, so the list's state and delete reach this cheque alone.
        cmd.Parameters.AddWithValue("id", JMPUB.Pub1.curDate & " " & Now.ToString("HH:mm:ss.fff"))
        cmd.Parameters.AddWithValue("regdate", JMPUB.Pub1.curDate)
        ' The amount is stored as the grouped text with its commas removed, so 1,250,000 becomes
        ' 1250000; sarresid is year/month/day built from the spin controls' text.
        cmd.Parameters.AddWithValue("mablagh", TXT_Amount.Text.Replace(",", ""))
        cmd.Parameters.AddWithValue("sarresid", NUD_Year.Text + "/" + NUD_Month.Text + "/" + NUD_Day.Text)
        cmd.Parameters.AddWithValue("havale", TXT_Vajh.Text)
        cmd.ExecuteNonQuery()

        Dim Fr = New Stimulsoft.Report.StiReport
        Fr.Load("cheque.mrt")

        ' All fifteen amount components take la1's font and all eight date components take ld1's;
        ' SetFontNumber gives every digit box the same font, so any one box stands for all.
        TryCast(Fr.GetComponentByName("t15"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t14"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t13"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t12"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t11"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t10"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t9"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t8"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t7"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t6"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t5"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t4"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t3"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t2"), Stimulsoft.Report.Components.StiText).Font = la1.Font
        TryCast(Fr.GetComponentByName("t1"), Stimulsoft.Report.Components.StiText).Font = la1.Font

        TryCast(Fr.GetComponentByName("t16"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t17"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t18"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t19"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t20"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t21"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t22"), Stimulsoft.Report.Components.StiText).Font = ld1.Font
        TryCast(Fr.GetComponentByName("t23"), Stimulsoft.Report.Components.StiText).Font = ld1.Font


        TryCast(Fr.GetComponentByName("t24"), Stimulsoft.Report.Components.StiText).Font = LBL_StringDate.Font
        TryCast(Fr.GetComponentByName("t25"), Stimulsoft.Report.Components.StiText).Font = LBL_StringAmount.Font
        TryCast(Fr.GetComponentByName("t26"), Stimulsoft.Report.Components.StiText).Font = LBL_Vajh.Font
        TryCast(Fr.GetComponentByName("t29"), Stimulsoft.Report.Components.StiText).Font = LBL_Description.Font

        ' The order is reversed: t15 gets la1, the units digit, and t1 gets la15, the highest
        ' place. For 12,345, t15 to t11 receive 5, 4, 3, 2, 1 and t10 to t1 receive the filler.
        TryCast(Fr.GetComponentByName("t15"), Stimulsoft.Report.Components.StiText).SetText(la1.Text)
        TryCast(Fr.GetComponentByName("t14"), Stimulsoft.Report.Components.StiText).SetText(la2.Text)
        TryCast(Fr.GetComponentByName("t13"), Stimulsoft.Report.Components.StiText).SetText(la3.Text)
        TryCast(Fr.GetComponentByName("t12"), Stimulsoft.Report.Components.StiText).SetText(la4.Text)
        TryCast(Fr.GetComponentByName("t11"), Stimulsoft.Report.Components.StiText).SetText(la5.Text)
        TryCast(Fr.GetComponentByName("t10"), Stimulsoft.Report.Components.StiText).SetText(la6.Text)
        TryCast(Fr.GetComponentByName("t9"), Stimulsoft.Report.Components.StiText).SetText(la7.Text)
        TryCast(Fr.GetComponentByName("t8"), Stimulsoft.Report.Components.StiText).SetText(la8.Text)
        TryCast(Fr.GetComponentByName("t7"), Stimulsoft.Report.Components.StiText).SetText(la9.Text)
        TryCast(Fr.GetComponentByName("t6"), Stimulsoft.Report.Components.StiText).SetText(la10.Text)
        TryCast(Fr.GetComponentByName("t5"), Stimulsoft.Report.Components.StiText).SetText(la11.Text)
        TryCast(Fr.GetComponentByName("t4"), Stimulsoft.Report.Components.StiText).SetText(la12.Text)
        TryCast(Fr.GetComponentByName("t3"), Stimulsoft.Report.Components.StiText).SetText(la13.Text)
        TryCast(Fr.GetComponentByName("t2"), Stimulsoft.Report.Components.StiText).SetText(la14.Text)
        TryCast(Fr.GetComponentByName("t1"), Stimulsoft.Report.Components.StiText).SetText(la15.Text)

        ' The date components are cleared first so that, with CH_ChapDate unchecked, the template
        ' prints no date at all.
        TryCast(Fr.GetComponentByName("t24"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t16"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t17"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t18"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t19"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t20"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t21"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t22"), Stimulsoft.Report.Components.StiText).SetText("")
        TryCast(Fr.GetComponentByName("t23"), Stimulsoft.Report.Components.StiText).SetText("")
        If CH_ChapDate.Checked Then
            ' t16 to t23 follow ld1 to ld8: day units, day tens, month units, month tens, then the
            ' year from units to thousands.
            TryCast(Fr.GetComponentByName("t16"), Stimulsoft.Report.Components.StiText).SetText(ld1.Text)
            TryCast(Fr.GetComponentByName("t17"), Stimulsoft.Report.Components.StiText).SetText(ld2.Text)
            TryCast(Fr.GetComponentByName("t18"), Stimulsoft.Report.Components.StiText).SetText(ld3.Text)
            TryCast(Fr.GetComponentByName("t19"), Stimulsoft.Report.Components.StiText).SetText(ld4.Text)
            TryCast(Fr.GetComponentByName("t20"), Stimulsoft.Report.Components.StiText).SetText(ld5.Text)
            TryCast(Fr.GetComponentByName("t21"), Stimulsoft.Report.Components.StiText).SetText(ld6.Text)
            TryCast(Fr.GetComponentByName("t22"), Stimulsoft.Report.Components.StiText).SetText(ld7.Text)
            TryCast(Fr.GetComponentByName("t23"), Stimulsoft.Report.Components.StiText).SetText(ld8.Text)
            TryCast(Fr.GetComponentByName("t24"), Stimulsoft.Report.Components.StiText).SetText(LBL_StringDate.Text)
        End If

        ' The payee component takes LBL_Vajh's text whether or not CH_RemoveVajh currently shows
        ' that label.
        TryCast(Fr.GetComponentByName("t25"), Stimulsoft.Report.Components.StiText).SetText(LBL_StringAmount.Text)
        TryCast(Fr.GetComponentByName("t26"), Stimulsoft.Report.Components.StiText).SetText(LBL_Vajh.Text)
        TryCast(Fr.GetComponentByName("t27"), Stimulsoft.Report.Components.StiText).SetText(LBL_Latin.Text)
        TryCast(Fr.GetComponentByName("t27"), Stimulsoft.Report.Components.StiText).Enabled = cPrintLatin
        TryCast(Fr.GetComponentByName("t29"), Stimulsoft.Report.Components.StiText).SetText(LBL_Description.Text)
        ' For TRemoveHalavle and TxRemovePeople only Enabled is set from the checkboxes; their
        ' content is whatever the template holds.
        TryCast(Fr.GetComponentByName("TRemoveHalavle"), Stimulsoft.Report.Components.StiText).Enabled = CH_RemoveHavale.Checked
        TryCast(Fr.GetComponentByName("TxRemovePeople"), Stimulsoft.Report.Components.StiText).Enabled = CH_RemovePeopleID.Checked
        ' t27 ends up enabled by Ch_LatinNumber, since this assignment comes after the one from
        ' cPrintLatin.
        TryCast(Fr.GetComponentByName("t27"), Stimulsoft.Report.Components.StiText).Enabled = Ch_LatinNumber.Checked
        ' Turns off the watermark on the template's Page1 before compiling.
        TryCast(Fr.GetComponentByName("Page1"), Stimulsoft.Report.Components.StiPage).Watermark.Enabled = False
        ' Compile comes after every component has been set, and Show opens the report preview
        ' window.
        Fr.Compile()
        Fr.Show()
        ' The button is enabled again and the connection closed here only when every step
        ' succeeded; button1_Click handles the failure path.
        button1.Enabled = True
        Connection.Close()
    End Sub

    ''' <summary>
    ''' Picks the family from the cFont index 0 to 4; any other index keeps the family the previous
    ''' call chose. The size is the stored value plus 10 points, so cSize 2 gives 12. The bold flag
    ''' is cast to FontStyle, where 1 is Bold and 0 is Regular. A stored size of -10 or less gives a
    ''' size that is not positive, which the Font constructor rejects.
    ''' </summary>
    Private Sub SetFont(ByVal cFont As Integer)

        Select Case cFont
            Case 0
                cFontFamily = "IranNastaliq"
            Case 1
                cFontFamily = "B Nazanin"
            Case 2
                cFontFamily = "B Yekan"
            Case 3
                cFontFamily = "B Traffic"
            Case 4
                cFontFamily = "Tahoma"
        End Select
        LBL_StringAmount.Font = New Font(cFontFamily, cSize + 10, CType(If(cBold = True, 1, 0), FontStyle))
        LBL_StringDate.Font = New Font(cFontFamily, cSize + 10, CType(If(cBold = True, 1, 0), FontStyle))
        LBL_Vajh.Font = New Font(cFontFamily, cSize + 10, CType(If(cBold = True, 1, 0), FontStyle))
        LBL_Description.Font = New Font(cFontFamily, cSize + 10, CType(If(cBold = True, 1, 0), FontStyle))

    End Sub

    ''' <summary>
    ''' Uses the same index table and the same size and bold rules as SetFont, applied to the
    ''' fifteen amount digit boxes and the eight date digit boxes.
    ''' </summary>
    Private Sub SetFontNumber(ByVal cFontNumber As Integer)

        Select Case cFontNumber
            Case 0
                cFontFamilyNumber = "IranNastaliq"
            Case 1
                cFontFamilyNumber = "B Nazanin"
            Case 2
                cFontFamilyNumber = "B Yekan"
            Case 3
                cFontFamilyNumber = "B Traffic"
            Case 4
                cFontFamilyNumber = "Tahoma"
        End Select
        la1.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la2.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la3.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la4.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la5.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la6.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la7.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la8.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la9.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la10.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la11.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la12.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la13.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la14.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        la15.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))

        ld1.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld2.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld3.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld4.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld5.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld6.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld7.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))
        ld8.Font = New Font(cFontFamilyNumber, cSizeNumber + 10, CType(If(cBoldNumber = True, 1, 0), FontStyle))

        ' This overrides whatever Ch_LatinNumber last set, until that box is toggled again.
        LBL_Latin.Visible = cPrintLatin
    End Sub

    ''' <summary>
    ''' Splits the amount into one digit per box, aligned to the right: la1 gets the last digit, la2
    ''' the one before it, and so on, while each box past the number's length gets the CharSupport
    ''' filler. For 12,345 the value parses to 12345, five digits long, so la1 to la5 read 5, 4, 3,
    ''' 2, 1 and la6 to la15 the filler. A value longer than fifteen digits matches no branch and
    ''' leaves every box as it was.
    ''' </summary>
    Private Sub SetNumberAmountFieldStyle()

        ' Only commas are removed, so text that still holds any other non-digit character makes
        ' Long.Parse throw.
        Dim lVal As Long = Long.Parse(TXT_Amount.Text.Replace(",", ""))

        ' The Latin label keeps the grouping commas, for example 12,345 RLS.
        LBL_Latin.Text = TXT_Amount.Text & " RLS"

        If lVal.ToString.Length = 1 Then

            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = CharSupport
            la3.Text = CharSupport
            la4.Text = CharSupport
            la5.Text = CharSupport
            la6.Text = CharSupport
            la7.Text = CharSupport
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 2 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = CharSupport
            la4.Text = CharSupport
            la5.Text = CharSupport
            la6.Text = CharSupport
            la7.Text = CharSupport
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 3 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = CharSupport
            la5.Text = CharSupport
            la6.Text = CharSupport
            la7.Text = CharSupport
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 4 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = CharSupport
            la6.Text = CharSupport
            la7.Text = CharSupport
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 5 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = CharSupport
            la7.Text = CharSupport
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 6 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = CharSupport
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 7 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = CharSupport
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 8 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = CharSupport
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 9 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = CharSupport
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 10 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = lVal.ToString.Substring(lVal.ToString.Length - 10, 1)
            la11.Text = CharSupport
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 11 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = lVal.ToString.Substring(lVal.ToString.Length - 10, 1)
            la11.Text = lVal.ToString.Substring(lVal.ToString.Length - 11, 1)
            la12.Text = CharSupport
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 12 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = lVal.ToString.Substring(lVal.ToString.Length - 10, 1)
            la11.Text = lVal.ToString.Substring(lVal.ToString.Length - 11, 1)
            la12.Text = lVal.ToString.Substring(lVal.ToString.Length - 12, 1)
            la13.Text = CharSupport
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 13 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = lVal.ToString.Substring(lVal.ToString.Length - 10, 1)
            la11.Text = lVal.ToString.Substring(lVal.ToString.Length - 11, 1)
            la12.Text = lVal.ToString.Substring(lVal.ToString.Length - 12, 1)
            la13.Text = lVal.ToString.Substring(lVal.ToString.Length - 13, 1)
            la14.Text = CharSupport
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 14 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = lVal.ToString.Substring(lVal.ToString.Length - 10, 1)
            la11.Text = lVal.ToString.Substring(lVal.ToString.Length - 11, 1)
            la12.Text = lVal.ToString.Substring(lVal.ToString.Length - 12, 1)
            la13.Text = lVal.ToString.Substring(lVal.ToString.Length - 13, 1)
            la14.Text = lVal.ToString.Substring(lVal.ToString.Length - 14, 1)
            la15.Text = CharSupport
        ElseIf lVal.ToString.Length = 15 Then
            la1.Text = lVal.ToString.Substring(lVal.ToString.Length - 1, 1)
            la2.Text = lVal.ToString.Substring(lVal.ToString.Length - 2, 1)
            la3.Text = lVal.ToString.Substring(lVal.ToString.Length - 3, 1)
            la4.Text = lVal.ToString.Substring(lVal.ToString.Length - 4, 1)
            la5.Text = lVal.ToString.Substring(lVal.ToString.Length - 5, 1)
            la6.Text = lVal.ToString.Substring(lVal.ToString.Length - 6, 1)
            la7.Text = lVal.ToString.Substring(lVal.ToString.Length - 7, 1)
            la8.Text = lVal.ToString.Substring(lVal.ToString.Length - 8, 1)
            la9.Text = lVal.ToString.Substring(lVal.ToString.Length - 9, 1)
            la10.Text = lVal.ToString.Substring(lVal.ToString.Length - 10, 1)
            la11.Text = lVal.ToString.Substring(lVal.ToString.Length - 11, 1)
            la12.Text = lVal.ToString.Substring(lVal.ToString.Length - 12, 1)
            la13.Text = lVal.ToString.Substring(lVal.ToString.Length - 13, 1)
            la14.Text = lVal.ToString.Substring(lVal.ToString.Length - 14, 1)
            la15.Text = lVal.ToString.Substring(lVal.ToString.Length - 15, 1)
        End If

    End Sub

    ''' <summary>
    ''' Normalizes the amount text, then refreshes the words and digit boxes. Blank text becomes 0
    ''' with that character selected. Any other number is reformatted with grouping commas and the
    ''' caret moved to the end; writing txt.Text raises this handler again with the new text.
    ''' </summary>
    Private Sub TXT_Amount_TextChanged(sender As Object, e As EventArgs) Handles TXT_Amount.TextChanged
        Dim txt As TextBox
        txt = TryCast(sender, TextBox)
        Select Case (txt.Text.Trim)
            Case String.Empty
                txt.Text = "0"
                txt.Select(0, 1)
            Case "0"
                'do nothing
            Case Else
                ' Text that is not a number makes Convert.ToDecimal throw. Zero written another
                ' way, such as 00, formats with #,# to an empty string, and the next pass turns
                ' that into 0.
                Dim nStartUpValue As Decimal = Convert.ToDecimal(txt.Text)
                txt.Text = nStartUpValue.ToString("#,#")
                txt.Select(txt.Text.Length, 1)
        End Select
        GetAmountString()
        SetNumberAmountFieldStyle()
    End Sub

    ''' <summary>
    ''' The description label mirrors the text box, and PrintCheque sends its text to component t29.
    ''' </summary>
    Private Sub TXT_Description_TextChanged(sender As Object, e As EventArgs) Handles TXT_Description.TextChanged
        LBL_Description.Text = TXT_Description.Text
    End Sub

    Private Sub TXT_Vajh_TextChanged(sender As Object, e As EventArgs) Handles TXT_Vajh.TextChanged
        VajhCharSupport()
    End Sub

    ''' <summary>
    ''' Rebuilds the payee label from TXT_Vajh and, when the cslash setting is on, wraps it in // on
    ''' each side; for example, abc becomes //abc//.
    ''' </summary>
    Private Sub VajhCharSupport()
        If Not cCharSupport Then
            LBL_Vajh.Text = TXT_Vajh.Text
        Else
            LBL_Vajh.Text = "//" + TXT_Vajh.Text + "//"
        End If
    End Sub

    ''' <summary>
    ''' Switches the payee label between the description and the payee text given to OutCall, so
    ''' later edits to TXT_Vajh are not used, then reapplies the slash wrapping. The IsFormOpen
    ''' guard keeps it idle before ShowDialog, when Form1_Load makes the same choice.
    ''' </summary>
    Private Sub chkdocdesc_CheckedChanged(sender As Object, e As EventArgs) Handles chkdocdesc.CheckedChanged
        If IsFormOpen(Me) Then
            LBL_Vajh.Text = IIf(chkdocdesc.Checked, _CheqDescription, _CheqHavaleh)
            If cCharSupport Then LBL_Vajh.Text = "//" + LBL_Vajh.Text + "//"
        End If
    End Sub

    ''' <summary>
    ''' Checked shows the payee label and unchecked hides it; PrintCheque still sets t26 from the
    ''' label's text either way.
    ''' </summary>
    Private Sub CH_RemoveVajh_CheckedChanged(sender As Object, e As EventArgs) Handles CH_RemoveVajh.CheckedChanged
        LBL_Vajh.Visible = CH_RemoveVajh.Checked
    End Sub
End Class
End Namespace
