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
    ''' Rebuilds the first logo from the Arm1 column of the first Z_Config row by writing it to a
    ''' temporary file and loading that file.
    ''' </summary>
    Private Sub ShowPicture1()
        Dim ShowDefaultImage As Byte
        On Error Resume Next
        On Error GoTo Err_Show

        Dim dt As DataTable = JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If


        If IsDBNull(dt.Rows(0).Item("Arm1")) And ShowDefaultImage = 1 Then
            Exit Sub
        End If

        Dim FileNumber As Short
        Dim nFileLength As Integer
        Dim BinaryArray() As Byte
        Dim i As Short
        Dim BufferSize As Short
        Dim culZero As Short


        ' TempImage.tmp is a relative path shared with ShowPicture2, so the two must run one after
        ' the other.
        FileNumber = FreeFile()
        FileOpen(FileNumber, "TempImage.tmp", OpenMode.Binary, OpenAccess.Write)

        nFileLength = dt.Rows(0).Item("Arm1").ActualSize

        ' The column is copied in 16384-byte blocks with the remainder first. A 40000-byte picture
        ' gives 7232 bytes, then two full blocks.
        BufferSize = (nFileLength \ 16384)

        culZero = nFileLength Mod 16384

        ReDim BinaryArray(culZero)

        BinaryArray = dt.Rows(0).Item("Arm1").GetChunk(culZero)

        FilePut(FileNumber, BinaryArray)

        For i = 1 To BufferSize
            Dim ChankArray(16384) As Object
            BinaryArray = dt.Rows(0).Item("Arm1").GetChunk(CShort(16384))
            FilePut(FileNumber, BinaryArray)
        Next

        ' The file must be closed before Image.FromFile opens it.
        FileClose(FileNumber) 'close the  file

        Arm.Item(1).Image = System.Drawing.Image.FromFile("TempImage.tmp")
        Kill("TempImage.tmp")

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
        Dim BufferSize As Short
        Dim BinaryArray() As Byte
        Dim i As Short
        Dim culZero As Short

        nFileNumber = FreeFile()

        FileOpen(nFileNumber, FileName, OpenMode.Binary, OpenAccess.Read)

        'Need to find file Length
        nFileLength = LOF(nFileNumber)

        ' The handle is closed here because this path skips the close below.
        If nFileLength = 0 Then
            FileClose(nFileNumber)
            Exit Sub
        End If

        ' Same split as ShowPicture1, remainder first, so blocks are read back in the order they
        ' were written.
        BufferSize = (nFileLength \ 16384)

        culZero = nFileLength Mod 16384

        dt.Rows(0).Item("Arm1").AppendChunk(DBNull.Value)

        ReDim BinaryArray(culZero)

        FileGet(nFileNumber, BinaryArray)

        dt.Rows(0).Item("Arm1").AppendChunk(BinaryArray)

        ReDim BinaryArray(16384)

        For i = 1 To BufferSize
            FileGet(nFileNumber, BinaryArray)
            dt.Rows(0).Item("Arm1").AppendChunk(BinaryArray)
        Next

        FileClose(nFileNumber)

        dt.Dispose()

        Exit Sub
Err_ins:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Same steps as ShowPicture1, but reads the Arm2 column into the second box.
    ''' </summary>
    Private Sub ShowPicture2()
        Dim ShowDefaultImage As Byte
        On Error GoTo Err_Show


        Dim dt As DataTable = JMPUB.SQLLib.UseX("Z_Config", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If


        If IsDBNull(dt.Rows(0).Item("Arm2")) And ShowDefaultImage = 1 Then
            Exit Sub
        End If


        Dim FileNumber As Short
        Dim nFileLength As Integer
        Dim BinaryArray() As Byte
        Dim i As Short
        Dim BufferSize As Short
        Dim culZero As Short


        FileNumber = FreeFile()
        FileOpen(FileNumber, "TempImage.tmp", OpenMode.Binary, OpenAccess.Write)

        nFileLength = dt.Rows(0).Item("Arm2").ActualSize

        BufferSize = (nFileLength \ 16384)

        culZero = nFileLength Mod 16384

        ReDim BinaryArray(culZero)

        BinaryArray = dt.Rows(0).Item("Arm2").GetChunk(culZero)

        FilePut(FileNumber, BinaryArray)

        For i = 1 To BufferSize
            Dim ChankArray(16384) As Object
            BinaryArray = dt.Rows(0).Item("Arm2").GetChunk(CShort(16384))
            FilePut(FileNumber, BinaryArray)
        Next

        FileClose(FileNumber) 'close the  file

        Arm.Item(2).Image = System.Drawing.Image.FromFile("TempImage.tmp")
        Kill("TempImage.tmp")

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
        Dim BufferSize As Short
        Dim BinaryArray() As Byte
        Dim i As Short
        Dim culZero As Short

        nFileNumber = FreeFile()

        FileOpen(nFileNumber, FileName, OpenMode.Binary, OpenAccess.Read)

        'Need to find file Length
        nFileLength = LOF(nFileNumber)

        If nFileLength = 0 Then
            FileClose(nFileNumber)
            Exit Sub
        End If

        BufferSize = (nFileLength \ 16384)

        culZero = nFileLength Mod 16384

        dt.Rows(0).Item("Arm2").AppendChunk(DBNull.Value)

        ReDim BinaryArray(culZero)

        FileGet(nFileNumber, BinaryArray)

        dt.Rows(0).Item("Arm2").AppendChunk(BinaryArray)

        ReDim BinaryArray(16384)

        For i = 1 To BufferSize
            FileGet(nFileNumber, BinaryArray)
            dt.Rows(0).Item("Arm2").AppendChunk(BinaryArray)
        Next

        FileClose(nFileNumber)

        dt = Nothing

        Exit Sub
Err_ins:
        MsgBox(Err.Description)
    End Sub


End Class
