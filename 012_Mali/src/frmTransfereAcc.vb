' Moves accounting documents between the current database and another database on a chosen SQL
' Server, either sending from the current one or receiving into it. On load the form lists the
' available servers through SQLDMO. Connect logs in and fills the database list. The retrieve
' button builds a grouped query over the source database's document tables, optionally spliced
' into a filter query stored by backCall, and fills the grid. Transfer writes the checked rows
' into the session temp table #TempDocNo on the shared NMyCn connection, runs
' A_spTransAccDocuments, and has Complite_fglist read each row's outcome back from that table
' before dropping it. Because #TempDocNo belongs to one connection session, every one of these
' steps must use the same open NMyCn.
Option Strict Off
Option Explicit On


Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.mduRS

Friend Class frmTransfereAcc
	Inherits DevExpress.XtraEditors.XtraForm
	
	Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Grid column indexes. Column 0 holds the hidden result icon and column 1 is the checkbox that
    ''' the user edits. Columns 8 and 9 keep FinancYear and TempDocNo separate and are hidden on
    ''' load; they are the keys written to and read from #TempDocNo.
    ''' </summary>
    Const Image1 As Short = 0
    Const Selection As Short = 1
    Const DocNo As Short = 2
    Const Date1 As Short = 3
    Const DocDsc As Short = 4
    Const No As Short = 5
    Const Sum As Short = 6
    Const DecError As Short = 7
    Const clFinancYear As Short = 8
    Const clTempDocNo As Short = 9
	
	Dim dbTarg As SqlClient.SqlConnection = New SqlClient.SqlConnection
	Dim cmdTarg As SqlClient.SqlCommand = New SqlClient.SqlCommand
    Const IconOk As Short = 1
    Const IconError As Short = 2
    Const Iconwarning As Short = 3
	''' <summary>
	''' True while this form believes #TempDocNo still exists on NMyCn. A failing CREATE TABLE is
	''' tolerated only when this flag is set; otherwise the failure is reported as a concurrent
	''' transfer.
	''' </summary>
	Dim MyTempTable As Boolean
	Private SqlServers As SQLDMO.Application
	''' <summary>
	''' SQLDMO server object that ConnectToSql sets after a successful login and that FillDB
	''' enumerates.
	''' </summary>
	Private ConnectSql As SQLDMO.SQLServer
	''' <summary>
	''' Server name recorded at the last Connect click. comServers_SelectedIndexChanged resets the
	''' form only when the newly selected name differs from it.
	''' </summary>
	Private SN As String
    ''' <summary>
    ''' Filter query stored by backCall. It is cleared whenever the server or destination text
    ''' changes, so a filter built for one database is not applied to another.
    ''' </summary>
    Dim str_Renamed As String
	''' <summary>
	''' Twips positions of txtSource and comDestination captured on load. The send and receive
	''' options swap them.
	''' </summary>
	Dim l1, l2 As Short
	''' <summary>
	''' Source and Des are set by the retrieve handler and later passed by cmdTransfere_Click to the
	''' stored procedure, so retrieve must run before transfer.
	''' </summary>
	Dim Source As String
	Dim Des As String
	Dim ClearConection As SqlClient.SqlConnection
	''' <summary>
	''' Shared connection used for reading documents, for the temp table and for the stored
	''' procedure call.
	''' </summary>
	Dim NMyCn As SqlClient.SqlConnection = New SqlClient.SqlConnection

	Private Sub chkOverWrite_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOverWrite.CheckStateChanged
        ' Any non-zero state, Checked or Indeterminate, disables the numbering options, because
        ' cmdTransfere_Click forces ovr to 0 whenever overwrite is not Unchecked.
        If chkOverWrite.CheckState Then
            optMyNo.Enabled = False
            optEnd.Enabled = False
        Else
            optMyNo.Enabled = True
            optEnd.Enabled = True
        End If
    End Sub
	
    Private Sub cmdConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnect.Click
        Dim l As String
        Dim strLogin As String
        Dim ps As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        l = Trim(comServers.Text)
        strLogin = Trim(txtLogin.Text)
        ps = Trim(txtPassword.Text)
        ' The database list is filled only when the login succeeds. ps is then reused to carry the
        ' login name, not the password.
        If ConnectToSql(l, strLogin, ps) Then
            ps = Trim(txtLogin.Text)
            FillDB(ps)
        End If
        ' SN is updated even when the connection fails.
        SN = comServers.Text
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Sub FillDB(ByRef strLogin_ As String)
        On Error GoTo LocalErr
        Dim No As Boolean
        No = True
        Dim i As SQLDMO.Database
        comDestination.Items.Clear()
        txtSource.Text = objConnect.DatabaseName

        ' The admin check is server-wide and does not depend on the database. Either every
        ' non-system database is added in this pass, or none is.
        For	Each i In ConnectSql.Databases
            If Not i.SystemObject Then
                If ConnectSql.Issecurityadmin Or ConnectSql.Issysadmin Then
                    comDestination.Items.Add(i.Name)
                    No = False
                End If
            End If
        Next i
        ' No stays True only when the first pass added nothing. In that case the second pass lists
        ' only databases where the login is a user.
        If Not No Then Exit Sub
		
        For	Each i In ConnectSql.Databases
            If Not i.SystemObject Then
                ' From here on, an error from IsUser or from the loop skips to the next statement
                ' without a message.
                On Error Resume Next
                If i.IsUser(Trim(strLogin_)) Then
                    comDestination.Items.Add(i.Name)
                End If
            End If
        Next i

        Exit Sub

' After showing the message, execution resumes at the next statement, so one failing database does
' not stop the listing.
LocalErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Resume Next
	End Sub
	Public Function ConnectToSql	(ByRef strServerName_ As String, ByRef strLogin_ As String, ByRef strPassword As String) As Boolean
		
		On Error GoTo LocalErr
		
		Dim SqlSrv As SQLDMO.SQLServer
		SqlSrv = New SQLDMO.SQLServer
		ConnectToSql = False
        SqlSrv.LoginTimeout = -1

        SqlSrv.Connect(Trim(strServerName_), Trim(strLogin_), Trim(strPassword))

		' ConnectSql is replaced only after Connect succeeds. On failure the previous server
		' object stays in place.
		ConnectSql = SqlSrv
		ConnectToSql = True
        
LocalExit: 
		Exit Function
		
LocalErr: 
        ' That one error number gets a fixed message about the login. Every other error shows its
        ' own description.
        If Err.Number = -2147203048 Then
            MsgBox("شناسه يا رمز عبور اشتباه است", MsgBoxStyle.Critical, "خطا")

        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
		Resume LocalExit
	End Function
	
    Private Sub cmdMah_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMah.Click
        Dim frmTmp As frmReportGenerator = New frmReportGenerator
        ' Opens the report generator with this form as the caller. backCall is the public method
        ' on this form that stores a query string into str_Renamed.
        frmTmp.outcall(309, True, "انتقال اسناد حسابداري", Me, "", True, "", False)

    End Sub

	Private Sub cmdNoSelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNoSelectAll.Click
		Dim i As Short
		' Row 0 is the header, so the data rows run from 1 to Rows-1.
		For i = 1 To fglist.Rows - 1
            fglist.Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = False
		Next i
		cmdTransfere.Enabled = False
	End Sub
	
    Private Sub cmdRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRet.Click
        On Error GoTo LocalErr
        Dim str1 As String
        Dim dr As SqlClient.SqlDataReader
        Dim i As Short
        Dim strT2 As String
        Dim srcDb As String

        ' In receive mode, documents are read from the selected database and land in the current
        ' one. In send mode the direction is reversed.
        If optRecive.Checked Then
            Source = Trim(comDestination.Text)
            Des = Trim(txtSource.Text)
        Else
            Source = Trim(txtSource.Text)
            Des = Trim(comDestination.Text)
        End If
        ' Bracket-quotes the database name by doubling any closing bracket. For example, a]b
        ' becomes [a]]b].
        srcDb = "[" & Replace(Source, "]", "]]") & "]"
        ' The derived table gives one row per document, with the sum and the count of its items'
        ' debtPrice. The inner joins on Z_Users and A_AccDocItems leave out documents that have no
        ' matching user or no items.
        str1 = "(SELECT  Distinct   "
        str1 = str1 & " AD.FinancYear,AD.DocDesc, AD.AlDocNo, AD.TempDocNo AS DocNo, AD.strDocDate"
        str1 = str1 & " ,AI.IdAutoDoc ,Sum ( DI.debtPrice ) As SumDoc ,Count(DI.debtPrice) As CountDoc, S.SysCode "
        str1 = str1 & " FROM    " & srcDb & ".dbo.A_AccDocuments  AD LEFT    OUTER   JOIN    " & srcDb & ".dbo.Z_Systems   S ON "
        str1 = str1 & " ad.SystemCode = S.SysCode INNER   JOIN    " & srcDb & ".dbo.Z_Users U ON ad.UserCode = U.UserCode Left    Outer   Join    " & srcDb & ".dbo.A_AccAutoDocId  AI "
        str1 = str1 & " On AI.FinancYear = ad.FinancYear And AI.TempDocNo = ad.TempDocNo Inner   Join    " & srcDb & ".dbo.A_AccDocItems   DI"
        str1 = str1 & " On  AD.FinancYear   =   DI.Financyear   And AD.TempDocNo    =   DI.TempDocNo GROUP   BY  U.UserName, S.SysCode, S.SysDesc, AD.TempDocNo, AD.FinancYear, AD.DocDate, AD.TotaldocNo, AD.DocDesc, AD.AlDocNo, AD.AutoFlag, "
        str1 = str1 & " ad.StrDocDate , ad.SystemCode, ad.UserCode, ad.InsertDate, ad.DocStatus, ad.DocOpCode, ad.OKUserCode, AI.idAutoDoc) "

        ' Setting Rows to 1 removes every data row and keeps the header.
        fglist.Rows = 1

        cmdTransfere.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If str_Renamed = "" Then

            strT2 = "Select Distinct AlDocNo , DocNo ,FinancYear , strDocDate , DocDesc , SumDoc,CountDoc From (" & Trim(str1) & ") T "
        Else
            ' Splices str1 in place of the first A_vuAccDoc in the stored filter, compared without
            ' case. The offset +11 skips the 10-character name and the one character after it. For
            ' example, "Select * From A_vuAccDoc Where X" becomes "Select * From " & str1 & " T1
            ' Where X". The filter string must contain that name.
            strT2 = Mid(str_Renamed, 1, InStr(1, str_Renamed, "A_vuAccDoc", vbTextCompare) - 1)
            strT2 = strT2 & str1 & " T1 " & Mid(str_Renamed, InStr(1, str_Renamed, "A_vuAccDoc", vbTextCompare) + 11)
            strT2 = "Select Distinct AlDocNo , DocNo ,FinancYear , strDocDate , DocDesc , SumDoc,CountDoc From (" & Trim(strT2) & ") T "

        End If

        ' Sending reads from the current connection's server, and receiving reads from the server
        ' chosen in comServers. NMyCn is always closed and reopened, so its Initial Catalog
        ' follows Source.
        If optSend.Checked Then
            If NMyCn.State = ConnectionState.Open Then NMyCn.Close()
            If NMyCn.State = ConnectionState.Closed Then
                NMyCn.ConnectionString = "Password=" & SisRepPassword & _
                ";Persist Security Info=True;" & _
                "User ID=jmreports ;Initial Catalog=" & Source & _
                ";Data Source=" & pub1.objConnect.ServerName
                NMyCn.Open()
            End If
            dr = New SqlClient.SqlCommand(strT2, NMyCn).ExecuteReader()
        Else
            If NMyCn.State = ConnectionState.Open Then NMyCn.Close()
            If NMyCn.State = ConnectionState.Closed Then
                NMyCn.ConnectionString = "Password=" & SisRepPassword & _
                ";Persist Security Info=True;" & _
                "User ID=jmreports ;Initial Catalog=" & Source & _
                ";Data Source=" & comServers.Text
                NMyCn.Open()
            End If
            dr = New SqlClient.SqlCommand(strT2, NMyCn).ExecuteReader()
        End If
        If dr Is Nothing Then
            MsgBox("View موجود نيست")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Else
            If dr.HasRows() = False Then
                dr.Close()

                ' When nothing is found, the grid keeps one blank row.
                fglist.Rows = 2
                MsgBox("با شرط انتخابي هيچ سندي موجود نمي باشد")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            Else
                ' Starts with one empty data row. Each record fills row i and then adds a row,
                ' leaving a trailing blank that is removed after the loop. With 3 records, Rows
                ' goes from 2 to 5 and then ends at 4, the header plus 3 rows.
                fglist.Rows = 2
                i = 1
                Do While dr.Read()
                    fglist.Row = i
                    ' The visible number is DocNo and FinancYear joined by a backslash. The hidden
                    ' columns 8 and 9 keep the two parts apart for the transfer.
                    fglist.Cell(CellPropertySettings.flexcpText, i, DocNo, i, DocNo) = CStr(dr("DocNo")) & "\" & CStr(dr("FinancYear"))
                    fglist.Cell(CellPropertySettings.flexcpText, i, Date1, i, Date1) = CStr(dr("strDocDate"))
                    fglist.Cell(CellPropertySettings.flexcpText, i, DocDsc, i, DocDsc) = CStr(dr("DocDesc"))
                    fglist.Cell(CellPropertySettings.flexcpText, i, No, i, No) = CStr(dr("CountDoc"))
                    fglist.Cell(CellPropertySettings.flexcpText, i, Sum, i, Sum) = CStr(dr("SumDoc"))
                    fglist.Cell(CellPropertySettings.flexcpText, i, clFinancYear, i, clFinancYear) = CStr(dr("FinancYear"))
                    fglist.Cell(CellPropertySettings.flexcpText, i, clTempDocNo, i, clTempDocNo) = CStr(dr("DocNo"))
                    fglist.Rows = fglist.Rows + 1
                    i = i + 1

                Loop
                dr.Close()
                fglist.Rows = fglist.Rows - 1

            End If
        End If

        

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

' Shows the error number and description, then resumes at the statement after the one that failed.
LocalErr:
        MsgBox(Err.Number & " : " & Err.Description, vbCritical)
        Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

	Private Sub cmdReverseSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReverseSelect.Click
		Dim i As Short
		
		' The button ends up enabled only if at least one row becomes checked.
		cmdTransfere.Enabled = False
		For i = 1 To fglist.Rows - 1
			If fglist.Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = CellCheckedSettings.flexChecked Then
                fglist.Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = False
			Else
                fglist.Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = True
                cmdTransfere.Enabled = True
			End If
		Next i
	End Sub
	
    Private Sub cmdSelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectAll.Click
        Dim i As Short
        For i = 1 To fglist.Rows - 1
            fglist.Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = True
        Next i
        cmdTransfere.Enabled = True
    End Sub

    Private Sub cmdTransfere_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTransfere.Click
        Dim ovr As Short
        Dim i As Short
        Dim str1 As String
        Dim s1 As String
        Dim s2 As String
        Err.Clear()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' In receive mode, NMyCn is pointed at the current database on the current server. In send
        ' mode it is left as cmdRet_Click opened it, with Source as the current database. Either
        ' way, the temp table and the stored procedure run in the current database.
        If Not optSend.Checked Then
            If NMyCn.State = ConnectionState.Open Then NMyCn.Close()
            If NMyCn.State = ConnectionState.Closed Then
                NMyCn.ConnectionString = "Password=" & SisRepPassword & _
                ";Persist Security Info=True;" & _
                "User ID=jmreports ;Initial Catalog=" & txtSource.Text & _
                ";Data Source=" & pub1.objConnect.ServerName
            End If
        End If
        ' From here on, errors do not jump anywhere. Each step checks for a negative Err.Number
        ' after it runs.
        On Error Resume Next
        If NMyCn.State = ConnectionState.Closed Then NMyCn.Open()

        ' #TempDocNo lives as long as this connection session. When it already exists, CREATE
        ' fails; the failure is accepted only if MyTempTable says this form created the table
        ' earlier.
        cmdTarg = New SqlClient.SqlCommand("Create Table #TempDocNo" & _
         "(FinancYear char(4),TempDocNo int, [Desc] varchar(250), Operation int)", NMyCn)
        cmdTarg.ExecuteNonQuery()
        If Err.Number < 0 Then
            If Not MyTempTable Then
                MsgBox("انتقال همزمان توسط چند کاربر ممکن نميباشد")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If
        MyTempTable = True

        With fglist

            ' Each checked row goes in with Operation 0 and a null Desc. The procedure runs on the
            ' same session, and Complite_fglist later reads Operation and Desc back from these
            ' rows.
            For i = 1 To .Rows - 1
                If .Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = CellCheckedSettings.flexChecked Then
                    Err.Clear()
                    s1 = Trim(.TextMatrix(i, clFinancYear))
                    s2 = Trim(.TextMatrix(i, clTempDocNo))
                    str1 = "Insert Into #TempDocNo(FinancYear,TempDocNo , [Desc] , Operation )"
                    str1 = str1 & " Values (@FinancYear, @TempDocNo , Null ,0)"
                    cmdTarg = New SqlClient.SqlCommand(str1, NMyCn)
                    cmdTarg.Parameters.AddWithValue("@FinancYear", s1)
                    cmdTarg.Parameters.AddWithValue("@TempDocNo", s2)
                    cmdTarg.ExecuteNonQuery()
                    ' When an insert fails, the table is dropped. MyTempTable then records whether
                    ' that drop also failed, meaning the table may still exist.
                    If Err.Number < 0 Then
                        MsgBox(Err.Description, vbOKOnly)
                        cmdTarg = New SqlClient.SqlCommand(" Drop Table #TempDocNo ", NMyCn)
                        cmdTarg.ExecuteNonQuery()
                        If Err.Number < 0 Then
                            MyTempTable = True
                        Else
                            MyTempTable = False
                        End If
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            Next i
        End With
        ' ovr is 1 only when overwrite is Unchecked and optEnd is selected. In every other case it
        ' is 0, including when neither option is selected, since a Short starts at 0.
        If chkOverWrite.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            If optEnd.Checked Then
                ovr = 1
            ElseIf optMyNo.Checked Then 
                ovr = 0
            End If
        Else
            ovr = 0
        End If
        Err.Clear()
        cmdTarg = New SqlClient.SqlCommand("EXEC A_spTransAccDocuments @Des, @Source, @OverWrite, @Ovr, @UserCode, @SystemCode", NMyCn)
        ' If() sends an empty string when retrieve never set Des or Source.
        cmdTarg.Parameters.AddWithValue("@Des", If(Des, ""))
        cmdTarg.Parameters.AddWithValue("@Source", If(Source, ""))
        ' CheckState as an integer: 0 for Unchecked, 1 for Checked, 2 for Indeterminate.
        cmdTarg.Parameters.AddWithValue("@OverWrite", CInt(chkOverWrite.CheckState))
        cmdTarg.Parameters.AddWithValue("@Ovr", CInt(ovr))
        cmdTarg.Parameters.AddWithValue("@UserCode", pub1.MyUserCode)
        cmdTarg.Parameters.AddWithValue("@SystemCode", CInt(pub1.objConnect.SystemCode))
        cmdTarg.ExecuteNonQuery()
        ' When the procedure fails, the error is queued and shown and the table is dropped.
        ' MyTempTable is left unchanged on this path.
        If Err.Number < 0 Then
            PushErr(Err.Description, 1)
            DevTools.QueryErrors(False)
            cmdTarg = New SqlClient.SqlCommand(" Drop Table #TempDocNo ", NMyCn)
            cmdTarg.ExecuteNonQuery()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            ' The per-row results must be read before the drop that follows, because they live
            ' only in #TempDocNo.
            Complite_fglist()

            cmdTarg = New SqlClient.SqlCommand(" Drop Table #TempDocNo ", NMyCn)
            cmdTarg.ExecuteNonQuery()
            If Err.Number < 0 Then
                MyTempTable = True
            Else
                MyTempTable = False
            End If
            ' Row 0 and column 0 skip the colouring branches and force a full scan of the
            ' checkboxes. Complite_fglist set the Selection text to "-1" only on error rows, so
            ' the button stays enabled only while such rows remain checked.
            fglist_AfterEdit(Me.fglist, New C1.Win.C1FlexGrid.RowColEventArgs(0, 0))

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
    End Sub
	
    ''' <summary>
    ''' Clears the stored filter.
    ''' </summary>
    Private Sub comDestination_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comDestination.TextChanged
        str_Renamed = ""
    End Sub

	Private Sub comDestination_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles comDestination.KeyPress
		' The key code, possibly changed by PrgKeyPress in Farsi mode, is written back. A result
		' of 0 cancels the key.
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii, KeyMode.Farsi)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub
    ''' <summary>
    ''' Stores a query string that cmdRet_Click later uses as a filter around the document query.
    ''' </summary>
    Public Sub backCall(ByRef sqlstr As String)
        str_Renamed = sqlstr
    End Sub
	
	Private Sub comServers_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comServers.TextChanged
        str_Renamed = ""
    End Sub
	
	Private Sub comServers_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comServers.SelectedIndexChanged
		' The reset happens only when a server other than the last connected one is selected.
		If Not SN = comServers.Text Then
			comDestination.Items.Clear()
			txtSource.Text = ""
			' Clearing to 1 row and then setting 2 leaves the header and one empty row.
			fglist.Rows = 1
			fglist.Rows = 2
            str_Renamed = ""
		End If
	End Sub
	
	Private Sub comServers_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles comServers.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii, KeyMode.Farsi)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    Private Sub fglist_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.AfterEdit
        Dim i As Integer
        With fglist

            ' Column 1 is Selection and column 7 is DecError. Checking a row strikes through its
            ' error text and paints the row white. Unchecking it removes the strikethrough and
            ' restores the colour from the RowData set by Complite_fglist: 1 error, 2 yellow, 3
            ' green, 0 white.
            If eventArgs.Col = 1 And .Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 1, eventArgs.Row, 1) = CellCheckedSettings.flexChecked Then
                If .TextMatrix(eventArgs.Row, 7) <> "" Then
                    .Cell(CellPropertySettings.flexcpFontStrikethru, eventArgs.Row, 7, eventArgs.Row, 7) = True
                End If

                .Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, .Cols - 1) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

            ElseIf eventArgs.Col = 1 And .Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 1, eventArgs.Row, 1) = CellCheckedSettings.flexUnchecked Then
                If .TextMatrix(eventArgs.Row, 7) <> "" Then
                    .Cell(CellPropertySettings.flexcpFontStrikethru, eventArgs.Row, 7, eventArgs.Row, 7) = False
                End If

                Select Case .RowData(eventArgs.Row)
                    Case 1	'خطا دار
                        .Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, .Cols - 1) = &HC0C0FF
                    Case 2	'آماده شده
                        .Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, .Cols - 1) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Yellow) 'زرد
                    Case 0
                        .Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, .Cols - 1) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                    Case 3
                        .Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, .Cols - 1) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime) 'سبز
                End Select
            End If

            ' The button stays enabled while any row remains checked.
            If eventArgs.Row > 0 AndAlso .Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 1, eventArgs.Row, 1) = CellCheckedSettings.flexChecked Then
                ' The edited row is checked, so the scan of the other rows is not needed.
                cmdTransfere.Enabled = True
            Else
                cmdTransfere.Enabled = False
                For i = 1 To .Rows - 1
                    If .Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = CellCheckedSettings.flexChecked Then
                        cmdTransfere.Enabled = True
                        Exit For
                    End If
                Next i
            End If
        End With
    End Sub

	Private Sub fglist_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.BeforeEdit
		' Only the Selection checkbox column can be edited. Edits in every other column are
		' cancelled.
		If Not e.Col = Selection Then
			e.Cancel = True
		Else
			e.Cancel = False
		End If
	End Sub
	
	Private Sub frmTransfereAcc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		CFP(Me)
		fglist.ColHidden(Image1) = True
		' The result icons (IconOk, IconError, Iconwarning) that Complite_fglist shows; the designer's image stream is not in the .resx.
		imgCalculateStep.Images.AddRange({SystemIcons.Information.ToBitmap(), SystemIcons.Error.ToBitmap(), SystemIcons.Warning.ToBitmap()})

        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 920002)

		cmdTransfere.Enabled = False

		FillServers()

        txtLogin.Text = objConnect.SetUserId
		cmdTransfere.Enabled = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Saves the starting positions. optSend_CheckedChanged swaps the two controls and
        ' optRecive_CheckedChanged puts them back.
        l1 = PixelsToTwipsX(txtSource.Left)
        l2 = PixelsToTwipsX(comDestination.Left)

        MyTempTable = False
        With fglist
            ' Hides the key columns clFinancYear and clTempDocNo.
            .ColHidden(8) = True
            .ColHidden(9) = True
        End With

    End Sub
    Private Sub FillServers()
        On Error GoTo LocalErr
        Dim ni As SQLDMO.NameList
        Dim i As Short
        SqlServers = New SQLDMO.Application
        ' The SQLDMO NameList is 1-based, which is why the loop starts at 1.
        ni = SqlServers.ListAvailableSQLServers
        For i = 1 To ni.Count
            comServers.Items.Add(ni.Item(i))
        Next i
        ' When no server was found, this raises an error. LocalErr reports it and continues.
        comServers.SelectedIndex = 0
        Exit Sub
LocalErr:
        MsgBox(Err.Description)
        Resume Next
    End Sub
	
	Private Sub frmTransfereAcc_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Closes both connections when the form closes. Any #TempDocNo still on NMyCn goes away
		' with its session.
		If dbTarg.State = ConnectionState.Open Then dbTarg.Close()
		dbTarg = Nothing
		If NMyCn.State <> ConnectionState.Closed Then NMyCn.Close()
	End Sub
	
	Private Sub optRecive_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRecive.CheckedChanged
		' eventSender is late-bound under Option Strict Off, so Checked is read at run time.
		If eventSender.Checked Then
			comDestination.Left = VB6.TwipsToPixelsX(l2)
			txtSource.Left = VB6.TwipsToPixelsX(l1)
			fglist.Rows = 1
			fglist.Rows = 2
		End If
	End Sub
	
	Private Sub optSend_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSend.CheckedChanged
		If eventSender.Checked Then
			txtSource.Left = VB6.TwipsToPixelsX(l2)
			comDestination.Left = VB6.TwipsToPixelsX(l1)
			fglist.Rows = 1
			fglist.Rows = 2
		End If
	End Sub
	
	Private Sub txtLogin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLogin.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii, KeyMode.Farsi)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtPassword_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Farsi)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub txtSource_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSource.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii, KeyMode.Farsi)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

    ''' <summary>
    ''' Fills in the result of the transfer for each checked row by reading its #TempDocNo record
    ''' through NMyCn, so the temp table must still exist. Operation 0 gives a green row with
    ''' RowData 3, 1 gives a pink row that stays checked with RowData 1, and 2 gives a yellow row
    ''' with RowData 2. The image index equals Operation.
    ''' </summary>
    Sub Complite_fglist()
        On Error GoTo LocalErr
        Dim ExecErrBool As Boolean
        Dim dr As SqlClient.SqlDataReader = Nothing
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        With fglist
            Dim i As Integer
            Dim s1 As String
            Dim s2 As Short
            Dim cmdSel As SqlClient.SqlCommand
            Dim tmpVar As Object

            For i = 1 To .Rows - 1
                If .Cell(CellPropertySettings.flexcpChecked, i, Selection, i, Selection) = CellCheckedSettings.flexChecked Then
                    .Row = i
                    s1 = Trim(.TextMatrix(i, clFinancYear))
                    ' TempDocNo is held in a Short, so a value above 32767 raises an overflow,
                    ' which is handled at LocalErr.
                    s2 = Trim(.TextMatrix(i, clTempDocNo))
                    cmdSel = New SqlClient.SqlCommand("select * from #TempDocNo where financyear = @FinancYear and  TempDocNo = @TempDocNo", NMyCn)
                    cmdSel.Parameters.AddWithValue("@FinancYear", s1)
                    cmdSel.Parameters.AddWithValue("@TempDocNo", s2)
                    dr = cmdSel.ExecuteReader()
                    ' The code expects exactly one matching record. When none matches, reading
                    ' Operation raises an error and processing stops at LocalErr.
                    dr.Read()

                    ' tmpVar is an Object, so the comparisons that follow are late-bound.
                    tmpVar = dr("Operation")
                    If tmpVar = 0 Then
                        ' Image index is Operation: the images of IconOk, IconError and
                        ' Iconwarning in that order.
                        .Cell(CellPropertySettings.flexcpPicture, i, Image1, i, Image1) = imgCalculateStep.Images(dr("Operation"))
                        .Cell(CellPropertySettings.flexcpBackColor, i, Selection, i, .Cols - 1) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime) 'سبز
                        .TextMatrix(i, Selection) = "0"
                        .RowData(i) = 3
                    ElseIf tmpVar = 1 Then
                        .Cell(CellPropertySettings.flexcpPicture, i, Image1, i, Image1) = imgCalculateStep.Images(dr("Operation"))
                        .Cell(CellPropertySettings.flexcpBackColor, i, Selection, i, .Cols - 1) = &HC0C0FF
                        .TextMatrix(i, Selection) = "-1"
                        .RowData(i) = 1
                    ElseIf tmpVar = 2 Then
                        .Cell(CellPropertySettings.flexcpPicture, i, Image1, i, Image1) = imgCalculateStep.Images(dr("Operation"))
                        .Cell(CellPropertySettings.flexcpBackColor, i, Selection, i, .Cols - 1) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Yellow) 'زرد
                        .TextMatrix(i, Selection) = "0"
                        .RowData(i) = 2
                    End If
                    ' The Desc text, or an empty string when it is null, goes into the DecError
                    ' column.
                    .TextMatrix(i, DecError) = NullCheck(dr("Desc"), "")
                    dr.Close()
                    ' Unchecks every row that did not end in error, so only failed rows stay
                    ' selected for another attempt.
                    If tmpVar <> 1 Then .TextMatrix(i, Selection) = "0"

                End If
            Next i
            ' Resizes every column to fit the new icons and messages.
            .AutoSize(0, .Cols - 1, False, 0)

        End With
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
' Closes any open reader so that the caller can still drop #TempDocNo on the same connection. The
' error is classified through CheckAdoErr and then CheckVBErr, and both messages are queued and
' shown. Rows after the failing one are not updated.
LocalErr:
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        Dim err_no As Short

        Dim e As ErrObject
        e = Err()

        If Not CheckAdoErr(e, err_no, False) Then
            If Not CheckVBErr(err_no) Then
                PushErr("CmdSave: Unknown Error! ", err_no)
            End If

        End If

        If ExecErrBool Then
            ExecErrBool = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", err_no)

        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

End Class
