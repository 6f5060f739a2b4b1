' Creates a SQL Server login and database user from this dialog, and also restores data files from
' backups. outcall stores administrator credentials and shows the form modally. The OK handler
' reads the server and database names from Config.mdb through SQLLib.SqlConDB and connects to
' master with those credentials. It then runs a fixed sequence: first it sets up the jmreports
' login and database user, then the login and user typed in the form. The password box handlers
' share the CapsLockOn flag with a timer that shows the Picture1 warning for a few ticks.
Imports System.Data.SqlClient
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Friend Class frmLoginCreate
    Inherits System.Windows.Forms.Form

    Dim DefaultUser As String
    ''' <summary>
    ''' Set and cleared by the password box's Click, Enter and KeyDown handlers. While it is True,
    ''' the next Click or Enter, or a CapsLock keypress, only clears it and leaves the warning as it
    ''' is.
    ''' </summary>
    Dim CapsLockOn As Boolean
    ''' <summary>
    ''' Administrator credentials used only for the connection to master. They must be supplied
    ''' through outcall before OK is clicked.
    ''' </summary>
    Dim PUser, PPass As String

    ''' <summary>
    ''' Stores the credentials before ShowDialog, because the OK handler reads them while the modal
    ''' form is open. The call returns only after the form closes.
    ''' </summary>
    Public Sub outcall(ByVal StrUser As String, ByVal StrPass As String)
        PUser = StrUser
        PPass = StrPass
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a T-SQL string literal; for example O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Doubles closing brackets so the value can sit inside a bracket-delimited identifier; for
    ''' example a]b is written as [a]]b].
    ''' </summary>
    Private Function SqlName(ByVal Value As String) As String
        Return Replace(Value, "]", "]]")
    End Function

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim ConSql As New SqlConnection
        Dim CmdSql As New SqlCommand
        Dim CnnStr As String = ""
        Dim SBSer As String = ""
        Dim SBDB As String = ""
        Dim SBDev As String = ""
        Dim SBUser As String = ""
        Dim SBPass As String = ""
        Dim AuID As String = ""
        Dim Msg As String
        Dim AsPath As String = ""

        ' The mismatch check runs before the empty check. A password of only spaces passes the
        ' first test but fails the second, because of Trim.
        If PassWrd.Text <> ConPassWrd.Text Then
            MsgBox("رمزینه با تایید رمزینه یکی نیست  اصلاح و دوباره سعی کنید")
            Exit Sub
        End If
        If Trim(Me.PassWrd.Text) = "" Then
            MsgBox("رمزینه خالی است اصلاح و دوباره سعی کنید")
            Exit Sub
        End If
        ' From here on, any runtime error, including a failed Open, jumps to errHandler, which
        ' disposes the objects and shows Err.Description.
        On Error GoTo errHandler

        ' The application folder is searched first and then its parent. If neither holds
        ' Config.mdb, nothing is executed.
        AsPath = My.Application.Info.DirectoryPath & "\..\Config.mdb"
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Config.mdb") Then
            SQLLib.SqlConDB(My.Application.Info.DirectoryPath & "\Config.mdb", CnnStr, SBSer, SBDB, SBDev, SBUser, SBPass, AuID, Msg)
        Else
            If My.Computer.FileSystem.FileExists(AsPath) Then
                SQLLib.SqlConDB(AsPath, CnnStr, SBSer, SBDB, SBDev, SBUser, SBPass, AuID, Msg)
            Else
                MsgBox("Config.mdb NOT FOUND")
                Err.Clear()
                Exit Sub
            End If
        End If

        ' Keeps the text after the first "=", so "Data Source=SRV1" becomes "SRV1". With no "=",
        ' InStr returns 0 and Mid starts at 1, which keeps the whole string.
        SBSer = Mid(SBSer, InStr(1, SBSer, "=") + 1)
        SBDB = Mid(SBDB, InStr(1, SBDB, "=") + 1)
        CnnStr = Mid(CnnStr, InStr(1, CnnStr, "=") + 1)

        ' Uses PUser and PPass from outcall, not SBUser and SBPass from the config file.
        ConSql.ConnectionString = "Data Source=" & Trim(SBSer) & "; " & _
        "INITIAL CATALOG=master; " & _
        "uid=" & PUser & " ; " & "pwd=" & PPass
        ConSql.Open()

        CmdSql.Connection = ConSql

        ' The login is created and added to sysadmin only when it is absent. An existing jmreports
        ' login keeps its password and roles.
        CmdSql.CommandText = "IF NOT EXISTS(SELECT name FROM [master].[sys].[syslogins] WHERE NAME = 'jmreports') " & _
        "BEGIN CREATE LOGIN [jmreports] WITH PASSWORD = '<REPORTS_LOGIN_PASSWORD>', " & _
        "DEFAULT_DATABASE=[master],CHECK_EXPIRATION=OFF, CHECK_POLICY=OFF EXEC master..sp_addsrvrolemember @loginame = N'jmreports', @rolename = N'sysadmin' end"

        CmdSql.ExecuteNonQuery()

        ' The user is dropped first so that sp_adduser below does not fail on an existing name. It
        ' is then re-added with db_owner and mapped to the current login.
        CmdSql.CommandText = "IF  EXISTS(SELECT name FROM  [" & Trim(SBDB) & "].[sys].[sysusers] WHERE NAME = 'jmreports') " & _
                            "BEGIN EXEC " & Trim(SBDB) & "..sp_dropuser   @name_in_db  = N'jmreports' end"

        CmdSql.ExecuteNonQuery()

        CmdSql.CommandText = "EXEC " & Trim(SBDB) & "..sp_adduser   @loginame  = N'jmreports' , @name_in_db  = N'jmreports', @grpname = N'db_owner' "
        CmdSql.ExecuteNonQuery()

        ' Same pattern for the typed name. If that login already exists, it keeps its old password
        ' and the password typed here is not applied.
        CmdSql.CommandText = "IF NOT EXISTS(SELECT name FROM [master].[sys].[syslogins] WHERE NAME = '" & SqlText(Trim(txtUserId.Text)) & "') " & _
        "BEGIN  CREATE LOGIN [" & SqlName(Trim(txtUserId.Text)) & "] WITH PASSWORD = '" & SqlText(Trim(PassWrd.Text)) & "', " & _
        "DEFAULT_DATABASE=[master],CHECK_EXPIRATION=OFF, CHECK_POLICY=OFF  end"
        CmdSql.ExecuteNonQuery()

        ' The user is dropped and re-added in the configured database, so it always ends up in the
        ' public group.
        CmdSql.CommandText = "IF  EXISTS(SELECT name FROM  [" & Trim(SBDB) & "].[sys].[sysusers] WHERE NAME = '" & _
                             SqlText(Trim(txtUserId.Text)) & "') BEGIN EXEC " & Trim(SBDB) & "..sp_dropuser   @name_in_db  = N'" & SqlText(Trim(txtUserId.Text)) & "' end"
        CmdSql.ExecuteNonQuery()

        CmdSql.CommandText = "EXEC " & Trim(SBDB) & "..sp_adduser   @loginame  = N'" & SqlText(Trim(txtUserId.Text)) & "' , @name_in_db  = N'" & SqlText(Trim(txtUserId.Text)) & "', @grpname = N'public' "
        CmdSql.ExecuteNonQuery()
        CmdSql.Dispose()
        ConSql.Close()
        ConSql.Dispose()
        MsgBox(" کاربری ایجاد گردیداز برنامه خارج وبا کاربری جدید وارد شوید")
        Exit Sub
' Reached from any failed statement, so some earlier statements may already have been committed.
' Closing a connection that never opened raises no error.
errHandler:
        CmdSql.Dispose()
        ConSql.Close()
        ConSql.Dispose()
        MsgBox(" خطا" & Err.Description)
        Exit Sub
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_Initialize_Renamed()

    End Sub

    Private Sub frmPassWord_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Every key the form receives is passed on to MoveHandle.
        Call MoveHandle(KeyCode)
    End Sub

    Private Sub frmPassWord_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo errHandler
        ' Concatenating with "" turns a Nothing DefaultUser into an empty string before Trim.
        Me.txtUserId.Text = Trim(DefaultUser & "")
        Exit Sub
errHandler:
        Me.txtUserId.Text = ""
    End Sub

    ''' <summary>
    ''' If the flag is already set, this click only clears it, and any visible warning stays until
    ''' the timer hides it. Otherwise isCapsLockON decides whether to show the picture and start the
    ''' timer, or to hide both.
    ''' </summary>
    Private Sub PassWrd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PassWrd.Click
10:     On Error Resume Next
20:     System.Windows.Forms.Application.DoEvents()

        If CapsLockOn Then
160:        CapsLockOn = False
180:        Exit Sub

        ElseIf isCapsLockON() Then
220:        System.Windows.Forms.Application.DoEvents()

240:        CapsLockOn = True
720:        Me.Picture1.Visible = True
740:        Me.Timer1.Enabled = True

920:    Else
940:        System.Windows.Forms.Application.DoEvents()

960:        CapsLockOn = False
980:        Me.Timer1.Enabled = False
1000:        Me.Picture1.Visible = False
1020:        Exit Sub

        End If

    End Sub

    Private Sub PassWrd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PassWrd.Enter

10:     On Error Resume Next
20:     System.Windows.Forms.Application.DoEvents()

        ' Same toggle as the Click handler, run when focus enters the password box.
        If CapsLockOn Then
160:        CapsLockOn = False
180:        Exit Sub
        ElseIf isCapsLockON() Then
220:        System.Windows.Forms.Application.DoEvents()


240:        CapsLockOn = True
720:        Me.Picture1.Visible = True
740:        Me.Timer1.Enabled = True
920:    Else
940:        System.Windows.Forms.Application.DoEvents()

960:        CapsLockOn = False
980:        Me.Timer1.Enabled = False
1000:        Me.Picture1.Visible = False
1020:        Exit Sub

        End If
    End Sub

    Private Sub PassWrd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PassWrd.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


10:     On Error Resume Next

        ' Pressing CapsLock while the flag is set clears it and exits. Any other key, or CapsLock
        ' with the flag clear, queries isCapsLockON again.
        If KeyCode = System.Windows.Forms.Keys.CapsLock And CapsLockOn Then
160:        CapsLockOn = False
180:        Exit Sub
        ElseIf isCapsLockON() Then
220:        System.Windows.Forms.Application.DoEvents()
240:        CapsLockOn = True
720:        Me.Picture1.Visible = True
740:        Me.Timer1.Enabled = True
920:    Else
940:        System.Windows.Forms.Application.DoEvents()
960:        CapsLockOn = False
1000:        Me.Picture1.Visible = False
1010:        Me.Timer1.Enabled = False
1020:        Exit Sub

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Static, so the count survives between ticks. The picture stays visible for three ticks;
        ' the fourth hides it, stops the timer and resets u to 0, so the next warning gets three
        ' ticks again.
        Static u As Short
30:    System.Windows.Forms.Application.DoEvents()

40:    If u < 3 Then
60:        System.Windows.Forms.Application.DoEvents()

80:        u = u + 1
100:        Picture1.Visible = True
120:    Else
140:        System.Windows.Forms.Application.DoEvents()

160:        Picture1.Visible = False
180:        Timer1.Enabled = False
200:        u = 0
220:    End If

        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub txtUserId_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUserId.Enter
        ' Selecting the prefilled name lets typing replace it rather than append to it.
        txtUserId.SelectAll()
    End Sub

    Private Sub CmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBackup.Click
        Dim BakFiles(), DatFiles() As String
        Dim kk As Integer
        Try
            If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\Data") Then
                ' Bak is expected beside Data. If Bak is missing, GetFiles throws and the Catch
                ' reports it.
                BakFiles = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath + "\Bak\")
                DatFiles = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath + "\Data")
            ElseIf My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\..\Data") Then
                BakFiles = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath + "\..\Bak\")
                DatFiles = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath + "\..\Data")
            Else
                MsgBox("ِFolder Data is not exists")
                Exit Sub
            End If

            ' Backup and data files are paired by file name, and each copy overwrites its
            ' target. A backup with no data file of the same name is skipped.
            For kk = 0 To UBound(BakFiles)
                For Each DatFile As String In DatFiles
                    ' The comparison ignores case, so Bak\Main.MDF overwrites Data\main.mdf. If a
                    ' copy fails, for example on a locked file, the Catch ends the loop and the
                    ' remaining files are not restored.
                    If String.Compare(System.IO.Path.GetFileName(DatFile), System.IO.Path.GetFileName(BakFiles(kk)), True) = 0 Then
                        System.IO.File.Copy(BakFiles(kk), DatFile, True)
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox("خطا" & ex.Message)
        End Try


    End Sub
End Class
