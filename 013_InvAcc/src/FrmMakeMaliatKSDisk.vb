' Copies tax-report rows for a chosen date range from the accounting database into a ttms.mdb Jet
' file that the user picks, one table per button: purchases go to Kharid_Detail, sales to
' Foroush_Detail and Emtenae rows to Emtenae_Detail. Each of the three button handlers checks
' write permission and both dates, asks for a folder, requires ttms.mdb to exist there, stores its
' path in DSKpath and then calls its Fill method. The Fill methods read DSKpath, so it must be set
' before they run. Each Fill method runs a stored procedure, empties its target table and inserts
' the result rows by matching column names. Errors raised inside a Fill method surface in the
' calling handler's RRR label, which re-enables the buttons and reports the error.
Imports JMPUB

#Const DEBUG = -1
Friend Class frmMakeMaliatKSDisk
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' DSKpath is the full path of the chosen ttms.mdb. Each button handler sets it before calling
    ''' its Fill method, and every Fill method builds its connection string from it.
    ''' </summary>
    Dim DSKpath, DSWpath As String
    Dim TxtLine As String
    Dim MaxWork As Double
    Dim InsRecNo As Integer
    ''' <summary>
    ''' Shown as the month on the result dialog. No code in this form assigns it, so its value comes
    ''' from whoever opens the form.
    ''' </summary>
    Public txtMoonth As String
    ''' <summary>
    ''' Loaded once in Load. A zero IsWrite makes each of the three export handlers stop with a
    ''' no-permission message before anything else happens.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Rebuilt by each Fill call; it keeps the string from the most recent call.
    ''' </summary>
    Dim cnStr As String
    Dim rsFish As DataTable
    Dim rsQ91 As DataTable
    Dim rs6001 As DataTable
    Dim DelayTestRS As DataTable
    ''' <summary>
    ''' One-based row counter for the progress bars, shared by all three Fill methods; each one
    ''' resets it to 1 before its loop.
    ''' </summary>
    Dim cnt1 As Integer
    Dim DD, Num1, Rooz, Mah, Mash, Bime As Double
    Dim TDD, TNum, TRooz, TMah, TMash, TBime As Double
    Private Sub frmMakeInsDisk_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    End Sub
    ''' <summary>
    ''' Forwards the key code of each KeyDown on the form to DevTools.MoveHandleKey.
    ''' </summary>
    Private Sub frmMakeMaliatKSDisk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyAscii As Short = CShort(e.KeyCode)
        Dim KeyShift As Short = CShort(e.KeyData \ &H10000)
        DevTools.MoveHandleKey(KeyAscii)
    End Sub
    Private Sub frmMakeInsDisk_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Fetched once for the current user and system. The three export handlers check only this
        ' cached value, so rights changed elsewhere take effect when the form is next loaded.
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 871)
        Tools.CntFrm(Me)
        ' Defaults to the current financial year. Every stored-procedure call reads this box
        ' through Val, so text that is not numeric is sent as 0.
        TxtYeeaar.Text = Pub1.objYear.Financyear

        ' Both the folder dialog and the path box start at a TTMS folder under the directory given
        ' by the programfiles environment variable.
        FolderBrowserDialogTextMDB.SelectedPath = My.Application.GetEnvironmentVariable("programfiles") & "\TTMS"
        Text1.Text = My.Application.GetEnvironmentVariable("programfiles") & "\TTMS"
    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports purchases. It checks rights and dates, asks for the folder that holds ttms.mdb, runs
    ''' FillKharid and then shows a summary dialog. Once the buttons are disabled, every exit path
    ''' re-enables them, including cancel, a missing file and the error handler.
    ''' </summary>
    Private Sub m_SaveKharid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_SaveKharid.Click
        Err.Clear()
        ' From here on, any runtime error jumps to RRR, including errors raised inside FillKharid,
        ' which has no handler of its own.
        On Error GoTo RRR
        Dim temp As String
        Dim oFrmDiskinf As FrmDiskinf

        'checked permision-----------------------
        Dim mssgcode As Message.enmMssg
        Dim MsgBoxStyle As Microsoft.VisualBasic.MsgBoxStyle
        If UserAcR.IsWrite = 0 Then
            mssgcode = Message.enmMssg.HasNotPermision
            MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.eMsg(mssgcode, MsgBoxStyle)
            Exit Sub
        End If
        Dim msg As String

        ' DtoN returns a negative number for date text it cannot convert, and that is treated as
        ' invalid. Both dates must pass before any folder is asked for.
        If DateConvert.DtoN(FromDate.Text) < 0 Or _
            DateConvert.DtoN(ToDate.Text) < 0 Then
            msg = "تاريخ ابتدا یا انتها صحیح نمی باشد"
            MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, MsgBoxStyle)
            Exit Sub
        End If
        'checked permision-----------------------
        m_SaveKharid.Enabled = False
        ' All three buttons are disabled before the dialog because the DoEvents calls below let
        ' queued clicks run, which could otherwise start a second export during this one.
        m_SaveForosh.Enabled = False
        m_SaveEmtenae.Enabled = False
        ' Cancelling the dialog skips the export, and only the buttons are re-enabled.
        If (FolderBrowserDialogTextMDB.ShowDialog() = DialogResult.OK) Then

            Text1.Text = FolderBrowserDialogTextMDB.SelectedPath
            ' The file name is fixed. The chosen folder must already contain ttms.mdb with its
            ' tables, because the Fill methods only replace table rows and never create the file.
            DSKpath = Text1.Text & "\ttms.mdb"
            If My.Computer.FileSystem.FileExists(DSKpath) Then
            Else
                MsgBox("   وجود ندارد  " & (DSKpath) & vbCr & vbCr & _
                       " لطفا فایل اکسس مالیاتی را در این مسیر قراردهید ", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
                m_SaveKharid.Enabled = True
                m_SaveForosh.Enabled = True
                m_SaveEmtenae.Enabled = True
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
            ' Lets the window repaint after the dialog closes, before the long query and copy
            ' block the UI thread.
            System.Windows.Forms.Application.DoEvents()
            FillKharid()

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
            ' The message tells the user that the data was written, gives the file's path and says
            ' which program to run next to print a summary and send the file to the tax office.
            temp = "اطلاعات ماليات منتقل شد براي ساخت فايل فصلی وگرفتن گزارش به مسير" & vbCrLf & _
                      Me.DSKpath & vbCrLf & _
                      "رفته وبرنامه TTMS_OFLINE.exe رااجراکرده پس از گرفتن پرينت ازخلاصه ليست براي ايجادوارسال فايل به واحدمالياتي اقدام فرماييد "
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.Default
            m_exit.Focus()
            Err.Clear()
            ' The dialog shows the year, txtMoonth and the message, with its Command2 button
            ' hidden. ShowDialog blocks until the user closes it, and only after that are the
            ' buttons re-enabled.
            oFrmDiskinf = New FrmDiskinf
            oFrmDiskinf.lblMonth.Text = txtMoonth
            oFrmDiskinf.lblYear.Text = TxtYeeaar.Text
            oFrmDiskinf.Text = "اطلاعات فايل ماليات"
            oFrmDiskinf.Command2.Visible = False
            oFrmDiskinf.Txtinfo.Text = temp
            oFrmDiskinf.ShowDialog()

            m_SaveKharid.Enabled = True
            m_SaveForosh.Enabled = True
            m_SaveEmtenae.Enabled = True
            m_exit.Focus()
            Exit Sub
        End If
        m_SaveKharid.Enabled = True
        m_SaveForosh.Enabled = True
        m_SaveEmtenae.Enabled = True
        Exit Sub

' Errors 53 and 70 are the Visual Basic file-not-found and permission-denied errors. For those, a
' message naming the chosen folder is shown and the handler returns at once, before the progress
' bars are hidden and the cursor reset. Any other error hides the bars, restores the cursor and
' shows its number and description.
RRR:
        labeldelay.Visible = False
        m_SaveKharid.Enabled = True
        m_SaveForosh.Enabled = True
        m_SaveEmtenae.Enabled = True
        If Err.Number = 70 Or Err.Number = 53 Then
            MsgBox(Err.Description & _
                      "         " & Err.Number & vbCr & vbCr & _
                      "اشكال در خواندن فایل مالیاتی : " & _
                      "فايل هايTTMS.mdb در شاخه" & _
                      FolderBrowserDialogTextMDB.SelectedPath & " ایراد دارد.   " _
                    , MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
            Err.Clear()
            Exit Sub
        End If

        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
        ProgressBar3.Visible = False

        Me.Cursor = Cursors.Default
        MsgBox(Err.Number & "  " & Err.Description)
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Replaces each Arabic comma and each ASCII comma with a hyphen, then converts the text
    ''' through ToIranSys.Win2Dos. If the result is empty, one space is returned instead. For
    ''' example, "a,b" reaches Win2Dos as "a-b". S is only read, although it is passed ByRef.
    ''' </summary>
    Function Win2Dos_local(ByRef S As String) As String
        Dim I As Integer
        Dim TempStr As String
        TempStr = ""
        For I = 1 To Len(S)
            If Mid(S, I, 1) <> "،" And Mid(S, I, 1) <> "," Then
                TempStr = TempStr & Mid(S, I, 1)
            Else
                TempStr = TempStr & "-"
            End If
        Next
        Win2Dos_local = ToIranSys.Win2Dos(TempStr)
        If Win2Dos_local = "" Then
            Win2Dos_local = " "
        End If
    End Function

    ''' <summary>
    ''' Opens Fname for sequential input as file number 1 and returns True. On failure it shows the
    ''' file name with the error text, closes number 1 and returns False. After a success, number 1
    ''' stays open, so the caller must read from it and close it, and nothing else may be using that
    ''' number.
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
        End If
        OpenFile = True

    End Function

    ''' <summary>
    ''' Only shows a message when DSKpath does not exist; it neither changes DSKpath nor reports a
    ''' result to the caller.
    ''' </summary>
    Public Sub SetMDBPath(Optional ByRef ISDelay As Boolean = False, Optional ByRef DelayMonth As Short = 0)
        If My.Computer.FileSystem.FileExists(DSKpath) Then
        Else
            MsgBox("   وجود ندارد  " & (DSKpath) & vbCr & vbCr & _
                   " لطفا DSKKAR_.dbf بدون ركورد را در اين شاخه كپي كنيد", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
        End If
    End Sub
    ''' <summary>
    ''' Replaces every row of Kharid_Detail in ttms.mdb with the rows that A_MakeMaliatKharid
    ''' returns for the year and date range. DSKpath must be set before the call. Failures propagate
    ''' to the caller's handler, and a failure can come after the old rows have already been
    ''' deleted.
    ''' </summary>
    Public Sub FillKharid()
        Dim rs86 As New DataTable
        Dim rsM As New DataTable

        Dim sysconnection As System.Data.OleDb.OleDbConnection
        Dim SQLCommand As String
        Dim sysccommand As System.Data.OleDb.OleDbCommand
        Dim sysAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim sysPrimaryBuilder As System.Data.OleDb.OleDbCommandBuilder
        Dim sysdeletecommand As System.Data.OleDb.OleDbCommand

        ' The call text is the procedure name, then Val of the year and the two DtoN date numbers,
        ' separated by commas. The query runs before ttms.mdb is opened, so if it fails the file
        ' stays unchanged.
        rsM = SQLLib.SelectX("A_MakeMaliatKharid " & Val(TxtYeeaar.Text) & " , " & DateConvert.DtoN(FromDate.Text) & " , " & _
        DateConvert.DtoN(ToDate.Text), Nothing, "", True, 0, 0, False, False, 3600)

        ' The connection is never opened explicitly. Fill and Update on the adapter open a closed
        ' connection and close it again themselves.
        cnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Me.DSKpath & _
                           ";User Id=admin;Password=;"
        ' Because this file defines DEBUG, this call is compiled in and writes the connection
        ' string to any attached debug listeners.
        Debug.Print(cnStr)
        sysconnection = New System.Data.OleDb.OleDbConnection
        sysconnection.ConnectionString = cnStr

        SQLCommand = "Select * From Kharid_Detail"
        sysccommand = New System.Data.OleDb.OleDbCommand
        sysccommand.CommandText = SQLCommand
        sysccommand.Connection = sysconnection
        sysAdapter = New System.Data.OleDb.OleDbDataAdapter
        sysAdapter.SelectCommand = sysccommand

        ' Only the INSERT is generated from the select's columns. Deletes use the fixed command
        ' below, and no UPDATE is ever needed, because rows are only deleted or added.
        sysPrimaryBuilder = New System.Data.OleDb.OleDbCommandBuilder
        sysPrimaryBuilder.DataAdapter = sysAdapter
        sysAdapter.InsertCommand = sysPrimaryBuilder.GetInsertCommand

        ' The delete has no WHERE clause, so running it for the first deleted row empties the
        ' whole table.
        sysdeletecommand = New System.Data.OleDb.OleDbCommand("Delete From Kharid_Detail ")
        sysdeletecommand.Connection = sysconnection
        sysAdapter.DeleteCommand = sysdeletecommand
        ' The existing rows are loaded only so they can be marked deleted. rs86 also provides the
        ' target column set that the new rows are built from.
        sysAdapter.Fill(rs86)

        Cursor = Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ' Value is set from cnt1 before each row, so with 3 result rows the bar shows 1, 2 and 3
        ' and ends at Maximum. With no rows, Maximum is 0 and the loop never runs.
        ProgressBar1.Maximum = rsM.Rows.Count
        ProgressBar1.Value = 0
        cnt1 = 1
        If rs86.Rows.Count > 0 Then
            For Each dr As DataRow In rs86.Rows
                dr.Delete()
            Next
            ' With two or more existing rows, a later delete affects zero rows, and Update raises
            ' DBConcurrencyException for that. Resuming lets the copy carry on. The setting is
            ' turned off again after the deletes, so insert errors reach the caller's RRR handler
            ' whether or not the table started empty.
            On Error Resume Next
            sysAdapter.Update(rs86)
            ' AcceptChanges removes the rows marked deleted even when Update stopped early.
            ' Without it, the final Update would send those deletes again, in the same batch as
            ' the inserts.
            rs86.AcceptChanges()
            On Error GoTo 0
        End If
        For Each rs As DataRow In rsM.Rows 'loop item
            ProgressBar1.Value = cnt1
            ' A new row gets only the columns whose caption matches a column name in the query
            ' result. Other target columns keep their defaults, and result columns with no match
            ' are dropped.
            Dim smp As DataRow = rs86.NewRow()

            For Each dc As DataColumn In rs86.Columns
                If rs.Table.Columns.IndexOf(dc.Caption) >= 0 Then
                    ' Nulls become empty strings for text columns and stay null for other columns.
                    ' Every other value is trimmed and passed as text; the target column's type
                    ' does the conversion.
                    If IsDBNull(rs(dc.Caption)) AndAlso dc.DataType IsNot GetType(String) Then
                        smp(dc.Caption) = DBNull.Value
                    Else
                        smp(dc.Caption) = Trim(Tools.NullCheck(rs(dc.Caption), ""))
                    End If
                End If
            Next
            rs86.Rows.Add(smp)
            cnt1 = cnt1 + 1
        Next
        ' Sends every added row as an INSERT. A failure here reaches the caller's RRR handler, and
        ' the rows inserted before the failing one stay in the file.
        sysAdapter.Update(rs86)
        rs86.AcceptChanges()
        rsM.Dispose()
        sysconnection.Close()


    End Sub
    ''' <summary>
    ''' Same steps as FillKharid, but for sales: the rows of A_MakeMaliatForosh replace
    ''' Foroush_Detail, and progress shows on ProgressBar2. It also needs DSKpath to be set first.
    ''' </summary>
    Public Sub FillDSKForosh()
        Dim rs86 As New DataTable
        Dim rsM As New DataTable

        Dim sysconnection As System.Data.OleDb.OleDbConnection
        Dim SQLCommand As String
        Dim sysccommand As System.Data.OleDb.OleDbCommand
        Dim sysAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim sysPrimaryBuilder As System.Data.OleDb.OleDbCommandBuilder
        Dim sysdeletecommand As System.Data.OleDb.OleDbCommand

        rsM = SQLLib.SelectX("A_MakeMaliatForosh " & Val(TxtYeeaar.Text) & " , " & DateConvert.DtoN(FromDate.Text) & " , " & _
        DateConvert.DtoN(ToDate.Text), Nothing, "", True, 0, 200, False, False, 3600)


        cnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Me.DSKpath & _
                           ";User Id=admin;Password=;"
        Debug.Print(cnStr)
        sysconnection = New System.Data.OleDb.OleDbConnection
        sysconnection.ConnectionString = cnStr

        SQLCommand = "Select * From Foroush_Detail"
        sysccommand = New System.Data.OleDb.OleDbCommand
        sysccommand.CommandText = SQLCommand
        sysccommand.Connection = sysconnection
        sysAdapter = New System.Data.OleDb.OleDbDataAdapter
        sysAdapter.SelectCommand = sysccommand

        sysPrimaryBuilder = New System.Data.OleDb.OleDbCommandBuilder
        sysPrimaryBuilder.DataAdapter = sysAdapter
        sysAdapter.InsertCommand = sysPrimaryBuilder.GetInsertCommand

        sysdeletecommand = New System.Data.OleDb.OleDbCommand("Delete From Foroush_Detail ")
        sysdeletecommand.Connection = sysconnection
        sysAdapter.DeleteCommand = sysdeletecommand
        sysAdapter.Fill(rs86)

        Cursor = Cursors.WaitCursor
        ProgressBar2.Visible = True
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = rsM.Rows.Count
        ProgressBar2.Value = 0
        cnt1 = 1
        If rs86.Rows.Count > 0 Then
            For Each dr As DataRow In rs86.Rows
                dr.Delete()
            Next
            ' As in FillKharid, errors from repeating the table-wide delete are ignored, and
            ' AcceptChanges clears the deleted rows so that only inserts follow.
            On Error Resume Next
            sysAdapter.Update(rs86)
            rs86.AcceptChanges()
            On Error GoTo 0
        End If
        For Each rs As DataRow In rsM.Rows 'loop item
            ProgressBar2.Value = cnt1
            Dim smp As DataRow = rs86.NewRow()

            For Each dc As DataColumn In rs86.Columns
                If rs.Table.Columns.IndexOf(dc.Caption) >= 0 Then
                    ' Same mapping as FillKharid. A null going into a numeric column stays null, a
                    ' null going into a text column becomes an empty string, and " 5 " is stored
                    ' as "5" and converted by the column.
                    If IsDBNull(rs(dc.Caption)) AndAlso dc.DataType IsNot GetType(String) Then
                        smp(dc.Caption) = DBNull.Value
                    Else
                        smp(dc.Caption) = Trim(Tools.NullCheck(rs(dc.Caption), ""))
                    End If
                End If
            Next
            rs86.Rows.Add(smp)
            cnt1 = cnt1 + 1
        Next
        sysAdapter.Update(rs86)
        rs86.AcceptChanges()
        rsM.Dispose()
        sysconnection.Close()

    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry means typing replaces the old date instead of being
    ''' inserted into it.
    ''' </summary>
    Private Sub ToDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDate.Enter
        ToDate.SelectAll()
    End Sub

    Private Sub FromDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDate.Enter
        FromDate.SelectAll()
    End Sub

    ''' <summary>
    ''' Exports sales. Unlike the other two exports, it first runs A_MakeMaliatForoshDiskDataValid
    ''' and stops before the folder dialog if any buyer is returned with incomplete details.
    ''' </summary>
    Private Sub m_SaveForosh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_SaveForosh.Click
        Err.Clear()
        On Error GoTo RRR
        Dim temp As String
        Dim oFrmDiskinf As FrmDiskinf

        'checked permision-----------------------
        Dim mssgcode As Message.enmMssg
        Dim MsgBoxStyle As Microsoft.VisualBasic.MsgBoxStyle
        If UserAcR.IsWrite = 0 Then
            mssgcode = Message.enmMssg.HasNotPermision
            MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.eMsg(mssgcode, MsgBoxStyle)
            Exit Sub
        End If
        Dim msg As String

        If DateConvert.DtoN(FromDate.Text) < 0 Or _
            DateConvert.DtoN(ToDate.Text) < 0 Then
            msg = "تاريخ ابتدا یا انتها صحیح نمی باشد"
            MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, MsgBoxStyle)
            Exit Sub
        End If

        ' Any row returned marks a buyer whose details are incomplete. An empty result lets the
        ' export go ahead.
        rs6001 = SQLLib.UseX("A_MakeMaliatForoshDiskDataValid (" & Val(TxtYeeaar.Text) & " , " & DateConvert.DtoN(FromDate.Text) & " , " & _
        DateConvert.DtoN(ToDate.Text) & ")", "", Nothing, "", 0, 0, False, 3600)
        If rs6001.Rows.Count > 0 Then
            ' The advice text asks the user to complete the buyers' details in the detail
            ' supplementary-information form, chiefly the address. It adds that a national code is
            ' optional, but having one keeps Emtenae entries to a minimum.
            MsgBox("نقص اطلاعاتی خریدار...")
            Dim msgg As String
            msgg = "راه حل :" + vbCrLf
            msgg += "اطلاعات شرکتها و اشخاص فوق در فرم اطلاعات تکمیلی تفصیل کامل گردد" + vbCrLf
            msgg += "1-آدرس خریدار وارد گردد" + vbCrLf
            msgg += "نکته- کد ملی خریدار حتما مورد نیاز نیست ولی در صورت وجود اطلاعات امتناع به حداقل می رسد" + vbCrLf

            Dim fm As New frmRequestMaliat
            ' Outcal receives the same year and dates, a title, the advice text and the query text
            ' sorted by InvCode, InvName and DetailAccCode.
            fm.Outcal(2, TxtYeeaar.Text, DateConvert.DtoN(FromDate.Text), DateConvert.DtoN(ToDate.Text), "مشخصات ناقص خریداران", msgg, _
                      "dbo.A_MakeMaliatForoshDiskDataValid (" & Val(TxtYeeaar.Text) & " , " & DateConvert.DtoN(FromDate.Text) & " , " & _
                      DateConvert.DtoN(ToDate.Text) & " ) " + "Order by InvCode,InvName,DetailAccCode")

            ' The buttons are still enabled at this point, because they are disabled only after
            ' this check.
            Exit Sub
        End If

        'checked permision-----------------------
        m_SaveKharid.Enabled = False
        m_SaveForosh.Enabled = False
        m_SaveEmtenae.Enabled = False
        If (FolderBrowserDialogTextMDB.ShowDialog() = DialogResult.OK) Then

            Text1.Text = FolderBrowserDialogTextMDB.SelectedPath
            DSKpath = Text1.Text & "\ttms.mdb"
            If My.Computer.FileSystem.FileExists(DSKpath) Then
            Else
                MsgBox("   وجود ندارد  " & (DSKpath) & vbCr & vbCr & _
                       " لطفا فایل اکسس مالیاتی را در این مسیر قراردهید ", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
                m_SaveKharid.Enabled = True
                m_SaveForosh.Enabled = True
                m_SaveEmtenae.Enabled = True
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

            System.Windows.Forms.Application.DoEvents()
            FillDSKForosh()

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
            temp = "اطلاعات ماليات منتقل شد براي ساخت فايل فصلی وگرفتن گزارش به مسير" & vbCrLf & _
                      Me.DSKpath & vbCrLf & _
                      "رفته وبرنامه TTMS_OFLINE.exe رااجراکرده پس از گرفتن پرينت ازخلاصه ليست براي ايجادوارسال فايل به واحدمالياتي اقدام فرماييد "
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.Default
            m_exit.Focus()
            Err.Clear()
            oFrmDiskinf = New FrmDiskinf
            oFrmDiskinf.lblMonth.Text = txtMoonth
            oFrmDiskinf.lblYear.Text = TxtYeeaar.Text
            oFrmDiskinf.Text = "اطلاعات فايل ماليات"
            oFrmDiskinf.Command2.Visible = False
            oFrmDiskinf.Txtinfo.Text = temp
            oFrmDiskinf.ShowDialog()

            m_SaveKharid.Enabled = True
            m_SaveForosh.Enabled = True
            m_SaveEmtenae.Enabled = True
            m_exit.Focus()
            Exit Sub
        End If
        m_SaveKharid.Enabled = True
        m_SaveForosh.Enabled = True
        m_SaveEmtenae.Enabled = True
        Exit Sub
RRR:
        labeldelay.Visible = False

        ' Here the specific message replaces the generic one, and the buttons are re-enabled
        ' in both cases.
        If Err.Number = 70 Or Err.Number = 53 Then
            MsgBox(Err.Description & _
                      "         " & Err.Number & vbCr & vbCr & _
                      "اشكال در خواندن فایل مالیاتی : " & _
                      "فايل هايTTMS.mdb در شاخه" & _
                      FolderBrowserDialogTextMDB.SelectedPath & " ایراد دارد.   " _
                    , MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
            Err.Clear()

        End If
        m_SaveKharid.Enabled = True
        m_SaveForosh.Enabled = True
        m_SaveEmtenae.Enabled = True
        ' Unlike the other two handlers, this one hides the progress bars and resets the cursor
        ' for every error, including 53 and 70.
        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
        ProgressBar3.Visible = False

        Me.Cursor = Cursors.Default
        If Err.Number <> 0 Then MsgBox(Err.Number & "  " & Err.Description)
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Same flow as the purchase export, but it calls FillDSKEmtenae and checks no buyer data
    ''' before the folder dialog.
    ''' </summary>
    Private Sub m_SaveEmtenae_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_SaveEmtenae.Click
        Err.Clear()
        On Error GoTo RRR
        Dim temp As String
        Dim oFrmDiskinf As FrmDiskinf

        'checked permision-----------------------
        Dim mssgcode As Message.enmMssg
        Dim MsgBoxStyle As Microsoft.VisualBasic.MsgBoxStyle
        If UserAcR.IsWrite = 0 Then
            mssgcode = Message.enmMssg.HasNotPermision
            MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.eMsg(mssgcode, MsgBoxStyle)
            Exit Sub
        End If
        Dim msg As String

        If DateConvert.DtoN(FromDate.Text) < 0 Or _
            DateConvert.DtoN(ToDate.Text) < 0 Then
            msg = "تاريخ ابتدا یا انتها صحیح نمی باشد"
            MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, MsgBoxStyle)
            Exit Sub
        End If

        m_SaveKharid.Enabled = False
        m_SaveForosh.Enabled = False
        m_SaveEmtenae.Enabled = False
        If (FolderBrowserDialogTextMDB.ShowDialog() = DialogResult.OK) Then

            Text1.Text = FolderBrowserDialogTextMDB.SelectedPath
            DSKpath = Text1.Text & "\ttms.mdb"
            If My.Computer.FileSystem.FileExists(DSKpath) Then
            Else
                MsgBox("   وجود ندارد  " & (DSKpath) & vbCr & vbCr & _
                       " لطفا فایل اکسس مالیاتی را در این مسیر قراردهید ", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
                m_SaveKharid.Enabled = True
                m_SaveForosh.Enabled = True
                m_SaveEmtenae.Enabled = True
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

            System.Windows.Forms.Application.DoEvents()
            FillDSKEmtenae()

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
            temp = "اطلاعات ماليات منتقل شد براي ساخت فايل فصلی وگرفتن گزارش به مسير" & vbCrLf & _
                      Me.DSKpath & vbCrLf & _
                      "رفته وبرنامه TTMS_OFLINE.exe رااجراکرده پس از گرفتن پرينت ازخلاصه ليست براي ايجادوارسال فايل به واحدمالياتي اقدام فرماييد "
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.Default
            m_exit.Focus()
            Err.Clear()
            oFrmDiskinf = New FrmDiskinf
            oFrmDiskinf.lblMonth.Text = txtMoonth
            oFrmDiskinf.lblYear.Text = TxtYeeaar.Text
            oFrmDiskinf.Text = "اطلاعات فايل ماليات"
            oFrmDiskinf.Command2.Visible = False
            oFrmDiskinf.Txtinfo.Text = temp
            oFrmDiskinf.ShowDialog()

            m_SaveKharid.Enabled = True
            m_SaveForosh.Enabled = True
            m_SaveEmtenae.Enabled = True
            m_exit.Focus()
            Exit Sub
        End If
        m_SaveKharid.Enabled = True
        m_SaveForosh.Enabled = True
        m_SaveEmtenae.Enabled = True
        Exit Sub
' Handled the same way as in the purchase export: errors 53 and 70 return right after their
' message, and other errors also hide the bars and reset the cursor.
RRR:
        labeldelay.Visible = False
        m_SaveKharid.Enabled = True
        m_SaveForosh.Enabled = True
        m_SaveEmtenae.Enabled = True

        If Err.Number = 70 Or Err.Number = 53 Then
            MsgBox(Err.Description & _
                      "         " & Err.Number & vbCr & vbCr & _
                      "اشكال در خواندن فایل مالیاتی : " & _
                      "فايل هايTTMS.mdb در شاخه" & _
                      FolderBrowserDialogTextMDB.SelectedPath & " ایراد دارد.   " _
                    , MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.Question)
            Err.Clear()
            Exit Sub
        End If

        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
        ProgressBar3.Visible = False

        Me.Cursor = Cursors.Default
        MsgBox(Err.Number & "  " & Err.Description)
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Replaces Emtenae_Detail with the rows of A_MakeMaliatForoshDiskDataEmtenae for the year and
    ''' dates, showing progress on ProgressBar3. The query runs through UseX before ttms.mdb is
    ''' touched, so if the query fails the file stays unchanged.
    ''' </summary>
    Public Sub FillDSKEmtenae()
        Dim rs86 As New DataTable
        Dim rsM As New DataTable
        rsM = SQLLib.UseX("A_MakeMaliatForoshDiskDataEmtenae (" & Val(TxtYeeaar.Text) & " , " & DateConvert.DtoN(FromDate.Text) & " , " & _
                          DateConvert.DtoN(ToDate.Text) & ")", "", Nothing, "", 0, 0, False, 3600)
        Dim sysconnection As System.Data.OleDb.OleDbConnection
        Dim SQLCommand As String
        Dim sysccommand As System.Data.OleDb.OleDbCommand
        Dim sysAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim sysPrimaryBuilder As System.Data.OleDb.OleDbCommandBuilder
        Dim sysdeletecommand As System.Data.OleDb.OleDbCommand

        ' Unlike the other two Fill methods, this connection string gives no user id or password.
        cnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Me.DSKpath & _
                           ";Persist Security Info=False;"
        Debug.Print(cnStr)
        sysconnection = New System.Data.OleDb.OleDbConnection
        sysconnection.ConnectionString = cnStr

        SQLCommand = "Select * From Emtenae_Detail"
        sysccommand = New System.Data.OleDb.OleDbCommand
        sysccommand.CommandText = SQLCommand
        sysccommand.Connection = sysconnection
        sysAdapter = New System.Data.OleDb.OleDbDataAdapter
        sysAdapter.SelectCommand = sysccommand

        sysPrimaryBuilder = New System.Data.OleDb.OleDbCommandBuilder
        sysPrimaryBuilder.DataAdapter = sysAdapter
        sysAdapter.InsertCommand = sysPrimaryBuilder.GetInsertCommand

        sysdeletecommand = New System.Data.OleDb.OleDbCommand("Delete From Emtenae_Detail ")
        sysdeletecommand.Connection = sysconnection
        sysAdapter.DeleteCommand = sysdeletecommand
        sysAdapter.Fill(rs86)

        Cursor = Cursors.WaitCursor
        ProgressBar3.Visible = True
        ProgressBar3.Minimum = 0
        ProgressBar3.Maximum = rsM.Rows.Count
        ProgressBar3.Value = 0
        cnt1 = 1
        ' With an empty table no delete is sent, so the resume-on-error block below applies only
        ' when old rows exist.
        If rs86.Rows.Count > 0 Then
            For Each dr As DataRow In rs86.Rows
                dr.Delete()
            Next
            ' As in FillKharid, errors from repeating the table-wide delete are ignored, and
            ' AcceptChanges clears the deleted rows.
            On Error Resume Next
            sysAdapter.Update(rs86)
            rs86.AcceptChanges()
            On Error GoTo 0
        End If
        For Each rs As DataRow In rsM.Rows 'loop item
            ProgressBar3.Value = cnt1
            Dim smp As DataRow = rs86.NewRow()

            For Each dc As DataColumn In rs86.Columns
                If rs.Table.Columns.IndexOf(dc.Caption) >= 0 Then
                    If IsDBNull(rs(dc.Caption)) AndAlso dc.DataType IsNot GetType(String) Then
                        smp(dc.Caption) = DBNull.Value
                    Else
                        smp(dc.Caption) = Trim(Tools.NullCheck(rs(dc.Caption), ""))
                    End If
                End If
            Next
            rs86.Rows.Add(smp)
            cnt1 = cnt1 + 1
        Next
        ' Inserts all new rows. Errors here reach m_SaveEmtenae_Click's RRR handler.
        sysAdapter.Update(rs86)
        rs86.AcceptChanges()
        rsM.Dispose()
        sysconnection.Close()


    End Sub
End Class
