' Lets the user copy a query text, open a report file, and choose the folder that report files
' come from, storing that folder as the ReportDirPath row of the ConnectionInfo table in a Jet
' database. On load the form reads every ConnectionInfo row through LoadData and shows the
' ReportDirPath value. Choosing a folder or leaving the folder box runs ChangeRepCon, which
' rebuilds the report file path and saves the folder through SaveInMDB and SetConnectionValue.
' Writes go through Writedata, which first runs TestDatabase: a missing Config.mdb makes the
' application exit, and a table lacking an expected key is completed with default rows by
' CreateValidSqlConDB.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports JMPUB.Tools
Imports JMPUB.ComFunc

Imports JMPUB.Pub1

Friend Class frmQuery
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared, so one value serves every instance; ChangeRepCon places it between the report folder
    ''' and the report file name when it rebuilds lblRPName.
    ''' </summary>
    Friend Shared JRepPath As String
    ''' <summary>
    ''' Both folders are taken from the process's current directory when the form is created, and
    ''' each ends in a backslash.
    ''' </summary>
    Dim AppFolder As String = Environment.CurrentDirectory & "\"
    Dim UpdateFolder As String = Environment.CurrentDirectory & "\Update\"

    Private Sub cmdClip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClip.Click


        ' DoEvents lets pending window messages be handled before the clipboard is touched.
        System.Windows.Forms.Application.DoEvents()

        My.Computer.Clipboard.Clear()
        ' Clipboard.SetText throws on an empty string, so an empty query only leaves the clipboard
        ' cleared.
        If Me.txtQuery.Text <> "" Then My.Computer.Clipboard.SetText(Me.txtQuery.Text)
        cmdexit.Focus()

    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexit.Click
        Me.Close()
    End Sub
    Private Sub frmQuery_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String
        Dim sKey As String

        Dim dtConnection As DataTable
        Dim sRepPath As String

        CFP(Me)

        sSQL = "SELECT Id, ConType, ConValue FROM ConnectionInfo"
        sKey = "Report"
        ' LoadData runs the query directly and does not go through TestDatabase, so loading the
        ' form neither checks nor completes Config.mdb; on a query error it shows the message and
        ' returns an empty table, and the lookup below then yields an empty string.
        dtConnection = LoadData(sSQL)
        ' Example: the default ReportDirPath row inserted by CreateValidSqlConDB holds a single
        ' space, which is trimmed to an empty string, so the folder box stays blank.
        sRepPath = GetConectionValue(dtConnection, "ReportDirPath")

        If sRepPath.Trim <> "" Then
            TxtFolder.Text = sRepPath
        Else
            TxtFolder.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed, lowercased value of the first row whose ConType equals Key, ignoring
    ''' case; "D:\Reports " comes back as "d:\reports". A null ConValue gives an empty string, since
    ''' DBNull converts to empty text, and no match gives String.Empty.
    ''' </summary>
    Public Shared Function GetConectionValue(dtConnectionInfo As DataTable, Key As String) As String
        For Each r As DataRow In dtConnectionInfo.Rows
            Dim s1 As String = r("ConType").ToString
            If r("ConType").ToString.ToLower = Key.ToLower Then
                Return r("ConValue").ToString.Trim.ToLower
            End If
        Next
        Return String.Empty
    End Function


    Private Sub CmdRptDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRptDesign.Click
        Dim vwXLReport As System.Diagnostics.Process
        Dim FileName As String

        FileName = lblRPName.Text


        ' GetFullPath resolves a relative name against the current directory; Process.Start opens
        ' the file with the program the shell associates with its type.
        If System.IO.File.Exists(System.IO.Path.GetFullPath(FileName)) Then
            System.Diagnostics.Process.Start(FileName)
        Else
            ' The message asks the user to correct the path beside it and press the set-path
            ' button so the new path is stored.
            MsgBox("فایل در مسیر وجود ندارد می توانید مسیر روبرو را به مکان صحیح تغییر داده و دکمه تعیین مسیر را بزنید تا مسیر جدید ثبت گردد")
            lblRPName.Focus()
        End If
    End Sub
    Private Sub SaveInMDB()

        ' A blank box is refused with a message and focus moves to lblRPName, so nothing is
        ' written.
        If TxtFolder.Text.Trim = String.Empty Then
            MessageBox.Show("لطفا آدرس جدید گزارشات را مشخص نمایید", "اطلاعیه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            lblRPName.Focus()
            Exit Sub
        End If

        ' SetConnectionValue returns the number of rows updated, so 0 means no row matched, the
        ' command failed, or TestDatabase stopped the write.
        If SetConnectionValue("ReportDirPath", TxtFolder.Text) < 1 Then
            MessageBox.Show("مسیر جدید ثبت نشد", "اطلاعیه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Saves the box text as typed, without rebuilding lblRPName as ChangeRepCon does.
    ''' </summary>
    Private Sub CmdSetPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSetPath.Click
        SaveInMDB()
    End Sub

    ''' <summary>
    ''' Updates the row whose lowercased ConType matches Key and returns the affected row count from
    ''' Writedata. Single quotes are doubled in both strings, so a folder such as D:\Men's Reports
    ''' is stored as typed.
    ''' </summary>
    Public Shared Function SetConnectionValue(Key As String, Value As String) As Integer
        Dim sSQL As String = "Update ConnectionInfo SET ConValue='" & Value.Replace("'", "''") & "' where LCase(ConType)='" & Key.Replace("'", "''") & "'"
        ' A blank or whitespace-only Value stores NULL, which GetConectionValue later reads back
        ' as an empty string.
        If Value.Trim = String.Empty Then
            sSQL = "Update ConnectionInfo SET ConValue=null where LCase(ConType)='" & Key.Replace("'", "''") & "'"
        End If
        Dim i As Integer = Writedata(sSQL)
        Return i
    End Function

    ''' <summary>
    ''' Used by Writedata, ReadData and LoadData; ValidSqlConDB and CreateValidSqlConDB build their
    ''' own strings from the path they receive.
    ''' </summary>
    Private Shared Constr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Config.mdb"
    ''' <summary>
    ''' Runs a non-query command on a new connection and returns the affected row count. It returns
    ''' 0 when TestDatabase fails or the command throws, after showing the exception text. The
    ''' connection is new and closed, so the open test passes and the command runs once.
    ''' </summary>
    Private Shared Function Writedata(cmdText As String) As Integer
        Dim i As Integer = 0
        If TestDatabase() Then

            Dim cmd As New OleDbCommand(cmdText)
            cmd.CommandTimeout = 120
            Dim Con As New OleDbConnection(Constr)

            Try
                cmd.Connection = Con
                If Con.State <> ConnectionState.Open Then
                    Con.Open()
                    i = cmd.ExecuteNonQuery
                End If
                Con.Close()
            Catch ex As Exception
                Con.Close()
                MessageBox.Show(ex.Message)
            End Try
        End If
        Return i

    End Function

    ''' <summary>
    ''' Returns True only when Config.mdb exists in the current directory and its ConnectionInfo
    ''' table holds every key that ValidSqlConDB checks, possibly after CreateValidSqlConDB has
    ''' added them. Application.Exit only asks the message loops to close once handlers return, so
    ''' callers still receive False and must skip their work.
    ''' </summary>
    Private Shared Function TestDatabase() As Boolean
        If Not IO.File.Exists(Environment.CurrentDirectory & "\Config.mdb") Then
            MessageBox.Show("فایل تنظیمات برنامه یافت نشد لطفا با مدیر سیستم هماهنگ شود", "اطلاعیه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Application.ExitThread()
            Application.Exit()
            Return False
        Else
            ' An incomplete table is repaired rather than rejected; only a failed repair ends the
            ' application.
            If Not ValidSqlConDB(Environment.CurrentDirectory & "\Config.mdb") Then
                If Not CreateValidSqlConDB(Environment.CurrentDirectory & "\Config.mdb") Then
                    MessageBox.Show(" فرمت فایل تنظینات آخرین نسخه نمی باشد لطفا با مدیر سیستم هماهنگ شود", "اطلاعیه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Application.ExitThread()
                    Application.Exit()
                    Return False
                End If
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' Checks that ConnectionInfo in the given file has rows and contains all 21 ConType keys that
    ''' CreateValidSqlConDB can insert. Fill opens and closes the connection itself.
    ''' </summary>
    Private Shared Function ValidSqlConDB(DSKpath As String) As Boolean

        Dim ConstrIX As String
        '(2) create connection
        ConstrIX = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DSKpath & ";User Id=admin;Password=;"
        Dim myConnection As New OleDbConnection
        myConnection.ConnectionString = ConstrIX
        Dim sSQL As String = "Select ConType From ConnectionInfo"

        Dim myAccessCommand As New OleDbCommand

        myAccessCommand.CommandText = sSQL
        myAccessCommand.Connection = myConnection

        Dim myDataAdapter As New OleDbDataAdapter
        myDataAdapter.SelectCommand = myAccessCommand
        Dim myAccessCommandBuilder As New OleDbCommandBuilder()
        myAccessCommandBuilder.DataAdapter = myDataAdapter

        Dim dtConnectionInfo As New DataTable
        myDataAdapter.Fill(dtConnectionInfo)

        ' An empty table counts as invalid, so TestDatabase goes on to CreateValidSqlConDB, which
        ' then inserts all 21 default rows.
        If dtConnectionInfo.Rows.Count = 0 Then

            myDataAdapter.Dispose()
            myAccessCommand.Dispose()
            myConnection.Close()
            myConnection.Dispose()
            Return False

        End If

        Dim dv As DataView = dtConnectionInfo.DefaultView
        ' Find searches the sort column, so the sort must be set first; it returns -1 for a
        ' missing key and ignores case because DataTable.CaseSensitive defaults to false. Because
        ' Or is used instead of OrElse, every Find runs even after one has failed.
        dv.Sort = "ConType"
        If dv.Find("ProxyAddress") < 0 Or dv.Find("ProxyPort") < 0 Or dv.Find("ProxyUser") < 0 Or dv.Find("ProxyPass") < 0 Or dv.Find("SysType") < 0 Or dv.Find("ReportDirPath") < 0 Or
            dv.Find("ODBC32DSN") < 0 Or dv.Find("databasename") < 0 Or dv.Find("servername") < 0 Or dv.Find("remoteservername") < 0 Or dv.Find("remotedatabasename") < 0 Or dv.Find("SMCNT") < 0 Or dv.Find("InternetSpeed") < 0 Or dv.Find("FtpType") < 0 Or dv.Find("FtpAddress") < 0 Or dv.Find("NewDownloadOcuured") < 0 Or dv.Find("ExtractFinished") < 0 Or dv.Find("FileCopyied") < 0 Or dv.Find("ApplicationFolder") < 0 Or dv.Find("username") < 0 Or dv.Find("canupdate") < 0 Then
            Return False
        End If
        dv.Dispose()
        myConnection.Close()
        myConnection.Dispose()
        myDataAdapter.Dispose()
        myAccessCommand.Dispose()
        myDataAdapter.Dispose()
        dtConnectionInfo.Dispose()
        myAccessCommand.Dispose()
        myConnection.Close()
        myConnection.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Reads the existing keys and inserts a row for each of the 21 keys that is missing, leaving
    ''' existing rows unchanged. It returns True when all inserts succeed; any exception shows its
    ''' message and returns False, and the Finally block disposes the objects in both cases. No
    ''' transaction is used, so rows inserted before a failure stay in the file.
    ''' </summary>
    Private Shared Function CreateValidSqlConDB(DSKpath As String) As Boolean

        Dim ConstrIX As String
        '(2) create connection
        ConstrIX = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DSKpath & ";Persist Security Info=False;"
        Dim myConnection As New OleDbConnection
        myConnection.ConnectionString = ConstrIX
        Dim sSQL As String = "Select ConType From ConnectionInfo"
        Dim sCommand As String
        Dim myAccessCommand As New OleDbCommand

        myAccessCommand.CommandText = sSQL
        myAccessCommand.Connection = myConnection

        Dim dtConnectionInfo As New DataTable
        Dim myCommand As New OleDbCommand
        Dim dv As New DataView
        Dim myDataAdapter As New OleDbDataAdapter
        Dim myAccessCommandBuilder As New OleDbCommandBuilder()

        Try
            If myConnection.State <> ConnectionState.Open Then myConnection.Open()


            myDataAdapter.SelectCommand = myAccessCommand
            myAccessCommandBuilder.DataAdapter = myDataAdapter

            myDataAdapter.Fill(dtConnectionInfo)

            myCommand.Connection = myConnection

            ' The view holds only the rows read before any insert, so each key is checked against
            ' the original rows and never against rows added here.
            dv = dtConnectionInfo.DefaultView
            dv.Sort = "ConType"

            If dv.Find("ProxyAddress") < 0 Then
                ' Most defaults are a single space, which GetConectionValue trims to an empty
                ' string; a few keys instead start with a literal value such as '0' or '1'.
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ProxyAddress',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("ProxyPort") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ProxyPort',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("ProxyUser") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ProxyUser',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("ProxyPass") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ProxyPass',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("SysType") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('SysType','pakhsh')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("ReportDirPath") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ReportDirPath',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If


            If dv.Find("ODBC32DSN") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ODBC32DSN',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("databasename") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('databasename',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("servername") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('servername',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("remoteservername") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('remoteservername',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("remotedatabasename") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('remotedatabasename',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("SMCNT") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('SMCNT',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("InternetSpeed") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('InternetSpeed','0')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("FtpType") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('FtpType','داخلی')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("FtpAddress") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('FtpAddress',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("NewDownloadOcuured") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('NewDownloadOcuured','1')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("ExtractFinished") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ExtractFinished','0')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("FileCopyied") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('FileCopyied','0')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("ApplicationFolder") < 0 Then
                ' The default is the folder holding the entry assembly, with single quotes doubled
                ' so the SQL literal stays intact.
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('ApplicationFolder','" & System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location).Replace("'", "''") & "')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            If dv.Find("username") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('username',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If
            If dv.Find("canupdate") < 0 Then
                sCommand = "INSERT INTO ConnectionInfo ( ConType, ConValue ) Values ('canupdate',' ')"
                myCommand.CommandText = sCommand
                myCommand.ExecuteNonQuery()
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            dv.Dispose()
            myConnection.Close()
            myConnection.Dispose()
            myDataAdapter.Dispose()
            myAccessCommand.Dispose()
            myCommand.Dispose()
            myDataAdapter.Dispose()
            dtConnectionInfo.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns the first column of the first row as text, or an empty string when no row comes
    ''' back, the value is null, or TestDatabase fails. An exception shows its message and asks the
    ''' application to exit, and the empty string is still returned.
    ''' </summary>
    Private Shared Function ReadData(cmdText As String) As String
        Dim sValue As String = String.Empty
        If TestDatabase() Then

            Dim cmd As New OleDbCommand(cmdText)
            cmd.CommandTimeout = 120
            Dim Con As New OleDbConnection(Constr)

            Try
                cmd.Connection = Con

                If Con.State <> ConnectionState.Open Then
                    Con.Open()
                End If
                Dim o As Object = cmd.ExecuteScalar
                Con.Close()

                If Not o Is Nothing Then
                    sValue = o.ToString
                End If

            Catch ex As Exception
                Con.Close()
                MessageBox.Show(ex.Message)
                System.Windows.Forms.Application.Exit()
            End Try
        End If
        Return sValue
    End Function

    ''' <summary>
    ''' Always returns a table and never Nothing: on error the message is shown and the empty table
    ''' is returned. The adapter opens and closes the connection itself, and its command timeout is
    ''' 3000 seconds.
    ''' </summary>
    Private Shared Function LoadData(cmdText As String) As DataTable
        Dim dt As DataTable = Nothing
        dt = New DataTable()
        Try
            Dim dt1 As New OleDbDataAdapter(cmdText, Constr)
            dt1.SelectCommand.CommandTimeout = 3000
            dt1.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return dt
    End Function

    Private Sub CmdFilePath_Click(sender As System.Object, e As System.EventArgs) Handles CmdFilePath.Click

        Dim RepFName As String

        FldReports.Description = "تعیین مسیر فایل گزارش"
        ' The dialog starts in the folder currently shown in the box.
        FldReports.SelectedPath = TxtFolder.Text

        RepFName = System.IO.Path.GetFileName(lblRPName.Text)

        ' Cancel leaves everything unchanged; OK passes the chosen folder to ChangeRepCon, which
        ' also saves it.
        If FldReports.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ChangeRepCon(FldReports.SelectedPath)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds lblRPName from the given folder and keeps the current report file name. It then
    ''' shows the folder in TxtFolder and saves it with SaveInMDB. It is called from the folder
    ''' dialog and each time TxtFolder loses focus.
    ''' </summary>
    Public Sub ChangeRepCon(FldPath As String)
        Dim RepFName As String
        Dim i As Short
        Dim RepPart As String

        RepFName = System.IO.Path.GetFileName(lblRPName.Text)

        ' The added backslash separates the folder from the next piece of the path; an empty
        ' folder is left empty so that the IIf below takes the default branch.
        If FldPath <> "" AndAlso Not FldPath.EndsWith("\") Then FldPath = FldPath & "\"

        i = 1

        RepPart = My.Application.Info.DirectoryPath
        ' After the loop, i is the position of the last backslash in the application directory.
        ' Example: for C:\App\Bin, searching from 2 finds 3, from 4 finds 7, and from 8 finds
        ' nothing, so i is 7 and Mid(RepPart, 7) is "\Bin". A backslash in position 1 is never
        ' counted; with no other backslash, i stays 1 and Mid returns the whole path.
        While InStr(i + 1, RepPart, "\", CompareMethod.Text) > 0
            i = InStr(i + 1, My.Application.Info.DirectoryPath, "\", CompareMethod.Text)

        End While

        ' A non-empty FldPath has just been given a trailing backslash, so the report path is the chosen
        ' folder followed by the application's last folder name from the loop above.
        objConnect.RepPath = IIf(FldPath = "", My.Application.Info.DirectoryPath & "\Reports\~\", FldPath & Mid(RepPart, i))

        ' The file name was taken from the label before it is overwritten here, so only the folder
        ' part of the report path changes.
        lblRPName.Text = objConnect.RepPath & JRepPath & RepFName
        ' TxtFolder receives the folder with its added backslash; an empty folder stays empty, and
        ' SaveInMDB then shows its message and stores nothing.
        TxtFolder.Text = FldPath

        SaveInMDB()

    End Sub

    ''' <summary>
    ''' Each time focus leaves the box, the path is rebuilt and saved, so typing a folder and
    ''' tabbing away writes it to the database without pressing CmdSetPath.
    ''' </summary>
    Private Sub TxtFolder_Leave(sender As System.Object, e As System.EventArgs) Handles TxtFolder.Leave
        ChangeRepCon(TxtFolder.Text)
    End Sub
End Class
