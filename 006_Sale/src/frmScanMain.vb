' Lets a user scan, view, rotate, import, export and store one picture tied to the record id held
' in _idRP. Scanning goes through a TWAIN wrapper: the scan button disables the form and registers
' it as an application message filter, PreFilterMessage hands every window message to the wrapper,
' and once pictures arrive or the source closes, EndingScan unregisters and re-enables the form.
' The stored picture is read from R_RPPhoto by loadPic when the form loads and is cached in _Image
' for export. CmdLoadFrom and CmdSave write through dbo.SaveImageBarcode, choosing insert or
' update by whether a row already exists.
Imports JMPUB
Imports JMPUB.SQLLib
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic


Friend Class frmScanMain
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMessageFilter
    Public _idRP As Long
    Private bmp As Image
    Private _OwnerForm As Form

    ''' <summary>
    ''' Cached bytes of the stored picture as returned by loadPic; CmdRet fetches again only while
    ''' this is Nothing.
    ''' </summary>
    Private _Image As Byte()

    ''' <summary>
    ''' True while the form is registered as a message filter; it stops a repeated scan from adding
    ''' the filter twice and makes EndingScan do nothing when no filter is registered.
    ''' </summary>
    Private msgfilter As Boolean

    ''' <summary>
    ''' Counts completed transfers so child titles stay unique across scans, e.g. a second scan with
    ''' two pages gives "Scan2_Pic1" and "Scan2_Pic2".
    ''' </summary>
    Private picnumber As Integer = 0

    Private tw As Twain

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Initialize TWAIN
        tw = New Twain
        ' The wrapper is bound to this window handle so the TWAIN source posts its messages here,
        ' where PreFilterMessage picks them up.
        tw.Init(Me.Handle)


    End Sub

    'message filter is removed when scan is done.

    Private Sub EndingScan()
        If msgfilter Then
            Application.RemoveMessageFilter(Me)
            msgfilter = False
            Me.Enabled = True
            Me.Activate()
        End If
    End Sub

    Private Sub menuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemExit.Click, cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Id and owner are set before Show because Load runs during Show and calls loadPic, which
    ''' reads _idRP.
    ''' </summary>
    Public Sub Outcall(ByVal F As Form, ByVal idRP As Long)
        _idRP = idRP
        _OwnerForm = F
        Me.Show(F)
    End Sub

    Private Sub menuItemScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemScan.Click, CmdScan.Click
        If Not msgfilter Then
            ' The form stays disabled while the source is acquiring, and EndingScan enables and
            ' activates it again once a transfer or close message arrives.
            Me.Enabled = False
            msgfilter = True
            Application.AddMessageFilter(Me)
        End If
        RecImage.Visible = False
        tw.Acquire()
    End Sub

    ''' <summary>
    ''' Opens the TWAIN source chooser so the next Acquire uses the chosen scanner.
    ''' </summary>
    Private Sub menuItemSelSrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemSelSrc.Click, CmdSelScanner.Click
        tw.Select()
    End Sub

    Private Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements IMessageFilter.PreFilterMessage
        ' PassMessage classifies the message; non-TWAIN messages return False so normal dispatch
        ' continues, while TWAIN messages are consumed by returning True.
        Select Case tw.PassMessage(m)
            Case TwainCommand.TransferReady
                ' All pictures are collected before the filter is removed and the source closed,
                ' then one MDI child is opened per picture, each given its IntPtr handle and the
                ' record id.
                Dim pics As ArrayList = tw.TransferPictures()
                EndingScan()
                tw.CloseSrc()
                picnumber += 1
                Dim i As Integer
                For i = 0 To pics.Count - 1
                    Dim img As IntPtr = CType(pics(i), IntPtr)
                    Dim newpic As frmScanPicForm = New frmScanPicForm(img, _idRP)
                    newpic.MdiParent = Me
                    newpic.Text = "Scan" & picnumber.ToString() & "_Pic" & (i + 1).ToString()
                    newpic.Show()
                Next
            Case TwainCommand.CloseRequest
                EndingScan()
                tw.CloseSrc()
            Case TwainCommand.CloseOk
                EndingScan()
                tw.CloseSrc()
            Case TwainCommand.[Not]
                Return False
        End Select
        Return True
    End Function

    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click

        ' The database is queried again only when nothing is cached; if it still yields nothing, a
        ' message is shown and export stops.
        If _Image Is Nothing Then
            _Image = loadPic()
        End If
        If _Image Is Nothing Then
            MsgBox(" تصویر خالی است دخیره قبل تر انجام شود ")
            Return
        End If

        Dim savefile As New SaveFileDialog
        savefile.FileName = "RecPay Pic"
        savefile.Title = "Save bitmap as..."
        savefile.Filter = "Bitmap file (*.bmp)|*.bmp|" & _
                     "TIFF file (*.tif)|*.tif|" & _
                     "JPEG file (*.jpg)|*.jpg|" & _
                     "PNG file (*.png)|*.png|" & _
                     "GIF file (*.gif)|*.gif|" & _
                     "All files (*.*)|*.*"
        savefile.FilterIndex = 1
        If savefile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return
        End If

        Try

            Dim bmp As System.Drawing.Image = Nothing
            ' The cached bytes are decoded from memory and copied into a new Bitmap, which is
            ' written in JPEG format whichever filter the user picks.
            Using ms As New IO.MemoryStream(_Image)
                bmp = Image.FromStream(ms)

                Dim _bitmap As New Bitmap(bmp)

                _bitmap.Save(savefile.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                _bitmap.Dispose()
            End Using

        Finally

        End Try
    End Sub

    Public Function loadPic() As Byte()
        Dim stream As System.IO.FileStream
        Try


            ' Only the first matching row's Photo column is used; with no rows the picture box is
            ' cleared and Nothing is returned.
            Dim dt As DataTable = UseX("R_RPPhoto", "idRP=" & _idRP, Nothing, "")

            If dt.Rows.Count > 0 Then

                Dim imageData As Byte() = DirectCast(dt.Rows(0).Item("Photo"), Byte())
                loadPic = DirectCast(dt.Rows(0).Item("Photo"), Byte())

                ' The bytes go into a temporary file opened with DeleteOnClose and rewound to the
                ' start so Image.FromStream can decode them; disposing the stream in Finally
                ' removes the file.
                Dim tempFileName As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "RecImageTemp"
                stream = System.IO.File.Create(tempFileName, imageData.Length, IO.FileOptions.DeleteOnClose)
                stream.Write(imageData, 0, imageData.Length)
                stream.Position = 0
                Using loaded As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
                    ' Copying into a new Bitmap lets the displayed picture outlive the decoded
                    ' image and its stream.
                    RecImage.Image = New Bitmap(loaded)
                End Using

            Else
                RecImage.Image = Nothing
                loadPic = Nothing

            End If

        Catch ex As Exception
            ' On any failure the picture box is cleared, Nothing is returned and the message goes
            ' through PushErr and QueryErrors.
            RecImage.Image = Nothing
            loadPic = Nothing

            If Not stream Is Nothing Then
                stream.Dispose()
            End If

            PushErr("Error: " & ex.Message)
            QueryErrors()
        Finally
            If Not stream Is Nothing Then
                stream.Dispose()
            End If
        End Try

    End Function

    Private Sub frmScanMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The cache is filled once here, so export works without another query.
        _Image = loadPic()

    End Sub

    Private Sub CmdLoadFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLoadFrom.Click

        Dim fPath As String

        With CommonDialog1Open
            .Filter = "All files (*.*)|*.*|" & _
                           "Bitmap file (*.bmp)|*.bmp|" & _
                           "TIFF file (*.tif)|*.tif|" & _
                           "JPEG file (*.jpg)|*.jpg|" & _
                           "PNG file (*.png)|*.png|" & _
                           "GIF file (*.gif)|*.gif"
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
            fPath = .FileName
        End With

        If fPath.Trim = "" Then
            Return
        End If

        Try
            ' The file is shown first; if it cannot be read as an image the error is reported and
            ' nothing is stored.
            RecImage.Image = System.Drawing.Image.FromFile(fPath)
        Catch ex As Exception
            PushErr("Error: " & ex.Message)
            QueryErrors()
            Return
        End Try

        If Not _idRP = -1 Then
            Dim dt As DataTable
            Dim cmd As SqlCommand
            Dim fs As IO.FileStream
            Dim br As IO.BinaryReader


            Try

                fs = New IO.FileStream(fPath, IO.FileMode.Open, IO.FileAccess.Read)
                br = New IO.BinaryReader(fs)
                ' The file's raw bytes are stored as they are, not re-encoded, so the stored
                ' format matches the source file.
                Dim bin As Byte() = br.ReadBytes(fs.Length)
                br.Close()
                fs.Close()

                cmd = New System.Data.SqlClient.SqlCommand("dbo.SaveImageBarcode", Pub1.MyCn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add(New SqlParameter("@PCode", SqlDbType.Int, 0))
                cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image, Integer.MaxValue))
                cmd.Parameters.Add(New SqlParameter("@UpdateFlag", SqlDbType.Bit, 0))
                cmd.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 5000))

                cmd.Parameters("@PCode").Value = _idRP
                cmd.Parameters("@Photo").Value = bin
                cmd.Parameters("@TableName").Value = "R_RPPhoto"


                ' An existing row for the id sets UpdateFlag to 1, otherwise 0, so the procedure
                ' either updates or inserts.
                dt = UseX("R_RPPhoto", "idRP=" & _idRP, Nothing, "")
                If dt.Rows.Count = 0 Then
                    cmd.Parameters("@UpdateFlag").Value = 0
                Else
                    cmd.Parameters("@UpdateFlag").Value = 1
                End If

                Dim Count As Integer = cmd.ExecuteNonQuery()


                ' A negative row count is turned into an exception so it is reported through the
                ' same PushErr path as other failures.
                If Count < 0 Then
                    Throw New Exception("An exception has occurred.")
                End If
                MsgBox("بارگداری و دخیره انجام شد")
            Catch ex As Exception
                PushErr("Error: " & ex.Message)
                QueryErrors()
            Finally
                If Not cmd Is Nothing Then cmd.Dispose()
                If Not dt Is Nothing Then dt.Dispose()
                If Not br Is Nothing Then br.Dispose()
                If Not fs Is Nothing Then fs.Dispose()
            End Try
        End If


    End Sub

    Private Sub CmdrotateRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdrotateright.Click

        ' Rotate90FlipNone turns the bitmap clockwise in place; reassigning the same object to the
        ' box makes it repaint.
        Dim originalImage As Image = RecImage.Image

        RecImage.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        RecImage.Image = originalImage

    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Saves whatever is currently displayed, rotations included, so the bytes come from the
        ' picture box rather than from a file.
        If Not _idRP = -1 Then
            Dim dt As DataTable
            Dim cmd As SqlCommand
            Try

                cmd = New System.Data.SqlClient.SqlCommand("dbo.SaveImageBarcode", Pub1.MyCn)
                cmd.CommandType = CommandType.StoredProcedure

                cmd.Parameters.Add(New SqlParameter("@PCode", SqlDbType.Int, 0))
                cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image, Integer.MaxValue))
                cmd.Parameters.Add(New SqlParameter("@UpdateFlag", SqlDbType.Bit, 0))
                cmd.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 5000))

                cmd.Parameters("@PCode").Value = _idRP

                Dim ic As ImageConverter = New ImageConverter
                ' ImageConverter encodes the displayed image into a byte array for the @Photo
                ' parameter.
                Dim _bytes As Byte() = CType(ic.ConvertTo(RecImage.Image, GetType(Byte())), Byte())

                cmd.Parameters("@Photo").Value = _bytes

                cmd.Parameters("@TableName").Value = "R_RPPhoto"

                ' Same existence check as in CmdLoadFrom: 0 inserts a new row, 1 updates the
                ' existing one.
                dt = UseX("R_RPPhoto", "idRP=" & _idRP, Nothing, "")
                If dt.Rows.Count = 0 Then
                    cmd.Parameters("@UpdateFlag").Value = 0
                Else
                    cmd.Parameters("@UpdateFlag").Value = 1
                End If

                Dim Count As Integer = cmd.ExecuteNonQuery()


                If Count < 0 Then
                    Throw New Exception("An exception has occurred.")
                End If
                MsgBox("بارگداری و دخیره انجام شد")
            Catch ex As Exception
                PushErr("Error: " & ex.Message)
                QueryErrors()
            Finally
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Encodes the image in the given format into a memory stream and returns the stream's bytes.
    ''' </summary>
    Private Shared Function ImgToByteArray(ByVal img As Image, ByVal imgFormat As System.Drawing.Imaging.ImageFormat) As Byte()
        Using mstream As New IO.MemoryStream()
            'Save img to mstream stream and its image format
            img.Save(mstream, imgFormat)
            Return mstream.ToArray()
        End Using

    End Function

    Private Sub CmdrotateLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdrotateLeft.Click
        ' Rotate270FlipNone turns the image counter-clockwise. As with the other button, the image is
        ' reassigned only to trigger a repaint.
        Dim originalImage As Image = RecImage.Image
        RecImage.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        RecImage.Image = originalImage
    End Sub
End Class
