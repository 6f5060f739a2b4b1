Option Strict Off
Option Explicit On

Partial Friend Class frmConfigSetup
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Shared click handler for both logo boxes. The control-array index picks which picture is
    ''' replaced and redrawn.
    ''' </summary>
    Private Sub Arm_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Arm.Click
        Dim Index As Short = Arm.GetIndex(eventSender)

        Dim FileName As String
        With CommonDialog1Open
            .Filter = "Pictures(*.bmp)|*.bmp"
            ' Both logos share this dialog: a cancel kept the last logo's name, and it was stored again in the box clicked.
            .FileName = ""
            .ShowDialog()
            FileName = .FileName
        End With
        ' Index 1 is the first logo. Any other index, which the designer sets to 2, goes to the
        ' second.
        If Index = 1 Then
            InsertPicure1(FileName)
            ShowPicture1()
        Else
            InsertPicure2(FileName)
            ShowPicture2()
        End If

    End Sub

    ''' <summary>
    ''' Runs on every state change, including changes made from code, so setting CheckState
    ''' programmatically also writes Z_Config.
    ''' </summary>
    Private Sub Check1_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check1.CheckStateChanged
        Dim res As Integer

        ' CStr of the CheckState enum gives its number: 0 unchecked, 1 checked. The UPDATE has no
        ' WHERE clause, so every row of Z_Config is set.
        res = JMPUB.SQLLib.ExecuteX("UPDATE Z_Config  SET  InvMaxSerialCheck = " & CStr(Check1.CheckState), False, 200, False, True, 0, Nothing)
        ' A negative result from ExecuteX is treated as a failed update.
        If (res < 0) Then
            MsgBox("error in z_config update")
        End If

    End Sub


    Private Sub Check2_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check2.CheckStateChanged
        Dim res As Integer

        res = JMPUB.SQLLib.ExecuteX("UPDATE Z_Config  SET AutoDocChap = " & CStr(Check2.CheckState), False, 200, False, True, 0, Nothing)

        If (res < 0) Then
            MsgBox("error in z_config update")
        End If
    End Sub

    Private Sub Check3_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check3.CheckStateChanged
        Dim res As Integer

        res = JMPUB.SQLLib.ExecuteX("UPDATE Z_Config  SET InvStockFlag = " & CStr(Check3.CheckState), False, 200, False, True, 0, Nothing)

        If (res < 0) Then
            MsgBox("error in z_config update")
        End If
    End Sub


    Private Sub frmConfigSetup_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        ShowPicture1()
        ShowPicture2()
    End Sub


    ''' <summary>
    ''' Shows the first logo from the Arm1 column of the first Z_Config row.
    ''' </summary>
    Private Sub ShowPicture1()
        On Error Resume Next
        On Error GoTo Err_Show

        Dim dt As DataTable = JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If


        ' No logo saved yet: the box keeps its own picture.
        If IsDBNull(dt.Rows(0).Item("Arm1")) Then
            Exit Sub
        End If

        ' The image column comes whole as a Byte array (a DataRow's value has no ADO ActualSize/GetChunk); it is shown from memory, as
        ' Image.FromFile kept TempImage.tmp open beside the program (the next write to it was a sharing violation).
        Arm.Item(1).Image = System.Drawing.Image.FromStream(New IO.MemoryStream(CType(dt.Rows(0).Item("Arm1"), Byte())))

        ' Keeps normal flow from falling into the error handler.
        Exit Sub
Err_Show:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Stores the chosen bitmap in Arm1 of the first Z_Config row. An empty file name, an empty
    ''' table or a zero-length file leaves it unchanged.
    ''' </summary>
    Private Sub InsertPicure1(ByVal FileName As String)
        On Error GoTo Err_ins

        If FileName = "" Then
            Exit Sub
        End If


        Dim dt As DataTable = JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim nFileNumber As Short
        Dim nFileLength As Integer
        Dim BinaryArray() As Byte

        nFileNumber = FreeFile()

        FileOpen(nFileNumber, FileName, OpenMode.Binary, OpenAccess.Read)

        'Need to find file Length
        nFileLength = LOF(nFileNumber)

        ' The handle is closed here because this path skips the close below.
        If nFileLength = 0 Then
            FileClose(nFileNumber)
            Exit Sub
        End If

        ReDim BinaryArray(nFileLength - 1)
        FileGet(nFileNumber, BinaryArray)
        FileClose(nFileNumber)
        ' The picture goes back to Z_Config as a parameter (a DataRow's value has no ADO AppendChunk, and the table read is not written back).
        Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_Config SET Arm1 = @Arm", JMPUB.Pub1.MyCn)
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@Arm", SqlDbType.Image, Integer.MaxValue)).Value = BinaryArray
        Cmd.ExecuteNonQuery()


        Exit Sub
Err_ins:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Same steps as ShowPicture1, but reads the Arm2 column into the second box.
    ''' </summary>
    Private Sub ShowPicture2()
        On Error GoTo Err_Show


        Dim dt As DataTable = JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If


        ' No logo saved yet: the box keeps its own picture.
        If IsDBNull(dt.Rows(0).Item("Arm2")) Then
            Exit Sub
        End If


        ' The image column comes whole as a Byte array (a DataRow's value has no ADO ActualSize/GetChunk); it is shown from memory, as
        ' Image.FromFile kept TempImage.tmp open beside the program (the next write to it was a sharing violation).
        Arm.Item(2).Image = System.Drawing.Image.FromStream(New IO.MemoryStream(CType(dt.Rows(0).Item("Arm2"), Byte())))

        Exit Sub
Err_Show:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as InsertPicure1, but writes the Arm2 column.
    ''' </summary>
    Private Sub InsertPicure2(ByVal FileName As String)
        On Error GoTo Err_ins

        If FileName = "" Then
            Exit Sub
        End If


        Dim dt As DataTable = JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim nFileNumber As Short
        Dim nFileLength As Integer
        Dim BinaryArray() As Byte

        nFileNumber = FreeFile()

        FileOpen(nFileNumber, FileName, OpenMode.Binary, OpenAccess.Read)

        'Need to find file Length
        nFileLength = LOF(nFileNumber)

        If nFileLength = 0 Then
            FileClose(nFileNumber)
            Exit Sub
        End If

        ReDim BinaryArray(nFileLength - 1)
        FileGet(nFileNumber, BinaryArray)
        FileClose(nFileNumber)
        ' The picture goes back to Z_Config as a parameter (a DataRow's value has no ADO AppendChunk, and the table read is not written back).
        Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_Config SET Arm2 = @Arm", JMPUB.Pub1.MyCn)
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@Arm", SqlDbType.Image, Integer.MaxValue)).Value = BinaryArray
        Cmd.ExecuteNonQuery()


        Exit Sub
Err_ins:
        MsgBox(Err.Description)
    End Sub


End Class
