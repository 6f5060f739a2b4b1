' One scanned page (a TWAIN DIB handle) shown as a child of frmScanMain; Save stores it for the record idRP in R_RPPhoto through SaveImageBarcode.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Friend Class frmScanPicForm
    Inherits System.Windows.Forms.Form
    Private Declare Function GlobalLock Lib "kernel32.dll" (ByVal handle As IntPtr) As IntPtr
    Private Declare Function GlobalUnlock Lib "kernel32.dll" (ByVal handle As IntPtr) As Integer
    Private Declare Function GlobalFree Lib "kernel32.dll" (ByVal handle As IntPtr) As IntPtr
    Private Declare Function GlobalSize Lib "kernel32.dll" (ByVal handle As IntPtr) As IntPtr
    Private WithEvents picScan As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
    Private WithEvents cmdSave As New Button With {.Text = "ذخيره", .Dock = DockStyle.Bottom}
    ''' <summary>
    ''' _idRP is the record the image is saved for; a value of -1 disables the save button.
    ''' </summary>
    Private _idRP As Long

    Public Sub New(ByVal dibhand As IntPtr, ByVal idRP As Long)
        _idRP = idRP
        Controls.Add(picScan)
        Controls.Add(cmdSave)
        cmdSave.Enabled = idRP <> -1
        ' A DIB has no file header: put one in front (14 bytes, bits after the header and palette) and read it as a .bmp.
        Dim p As IntPtr = GlobalLock(dibhand)
        ' The constructor copies the whole global block and then frees it, so the caller must not
        ' use dibhand afterwards.
        Dim size As Integer = GlobalSize(dibhand).ToInt32
        Dim dib(size - 1) As Byte
        Marshal.Copy(p, dib, 0, size)
        GlobalUnlock(dibhand)
        GlobalFree(dibhand)
        ' Reads the info-header size, bit count and palette count. For an 8-bit image with a
        ' palette count of 0, used becomes 256, so with a 40-byte header the pixel data starts at
        ' 14 + 40 + 1024 = 1078.
        Dim hdr As Integer = BitConverter.ToInt32(dib, 0), bits As Short = BitConverter.ToInt16(dib, 14), used As Integer = BitConverter.ToInt32(dib, 32)
        If used = 0 AndAlso bits <= 8 Then used = 1 << bits
        Dim ms As New IO.MemoryStream
        Dim bw As New IO.BinaryWriter(ms)
        ' Writes the BM signature, total file size, zero reserved fields and the pixel-data
        ' offset, then the DIB bytes.
        bw.Write(CShort(&H4D42)) : bw.Write(14 + size) : bw.Write(0) : bw.Write(14 + hdr + used * 4) : bw.Write(dib)
        ms.Position = 0
        ' Copying into a new Bitmap lets the image stay valid without keeping the stream.
        picScan.Image = New Bitmap(Image.FromStream(ms))
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Dim ms As New IO.MemoryStream
        picScan.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
        Try
            Using cmd As New SqlCommand("dbo.SaveImageBarcode", JMPUB.Pub1.MyCn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@PCode", SqlDbType.Int).Value = _idRP
                cmd.Parameters.Add("@Photo", SqlDbType.Image).Value = ms.ToArray
                ' UpdateFlag is 1 when R_RPPhoto already has a row for this idRP and 0 otherwise;
                ' the photo is sent as JPEG bytes.
                cmd.Parameters.Add("@UpdateFlag", SqlDbType.Bit).Value = IIf(JMPUB.SQLLib.UseX("R_RPPhoto", "idRP=" & _idRP, Nothing, "").Rows.Count = 0, 0, 1)
                cmd.Parameters.Add("@TableName", SqlDbType.VarChar, 5000).Value = "R_RPPhoto"
                cmd.ExecuteNonQuery()
            End Using
            MsgBox("بارگداری و دخیره انجام شد")
        Catch ex As Exception
            JMPUB.SQLLib.PushErr("Error: " & ex.Message)
            QueryErrors()
        End Try
    End Sub
End Class
