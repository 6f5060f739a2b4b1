' Exports the goods grid to an Excel workbook, colours the system-code cell of goods whose system
' code differs from their entered code, and stores and shows one JPG picture per good. Adding a
' picture runs CmdAddPic_Click, then InsertPicure, then ShowPicture. InsertPicure reads the chosen
' file and passes its bytes to the stored procedure dbo.SaveImageGood. ShowPicture then reloads
' the stored row and displays it. Both picture methods key on GoodCode.Text, so it must hold the
' current good's code. Their errors go to a message box and are not raised.
Imports JMPUB
Imports JMPUB.Pub1
Imports System.IO
Imports System.Data.SqlClient


Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Cursor is reset whether ExportToXlsx returns normally or throws; a failure is shown in a
    ''' message box.
    ''' </summary>
    Private Sub CmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExportExcel.Click
        Dim objFd As New SaveFileDialog
        Dim FileName As String = ""


        With objFd
            .Filter = "Excel files (*.xlsx)|*.xlsx"
            .Title = "ذخیره فایل اکسل"
            .DefaultExt = "xlsx"
            .OverwritePrompt = True
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing here does not change relative paths used elsewhere.
            .RestoreDirectory = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileName = .FileName
                Cursor = Cursors.WaitCursor
                Try
                    Me.GridGood.ExportToXlsx(FileName)
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    Cursor = Cursors.Default
                End Try
            End If
        End With
        objFd.Dispose()
    End Sub

    Private Sub VGood_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles VGood.RowCellStyle
        ' Only data rows, whose handles are zero or more, are styled; negative handles such as
        ' group rows keep their default look.
        If e.RowHandle >= 0 Then

            Dim oldCode As Object = VGood.GetRowCellValue(e.RowHandle, "GoodCodeSys")

            ' Only the GoodCodeSys cell is coloured. A null system code is turned into an empty
            ' string before it is compared with GoodCode. For example, GoodCodeSys "A12" against
            ' GoodCode "A13" makes that cell tomato.
            If (Tools.NullCheck(oldCode, "") <> VGood.GetRowCellValue(e.RowHandle, "GoodCode")) And e.Column.FieldName = "GoodCodeSys" Then

                ' A blank system code stays black even though it differs from GoodCode, so only a
                ' real mismatching code is highlighted.
                If e.CellValue.ToString().Trim() <> "" Then
                    e.Appearance.ForeColor = Color.Tomato
                Else
                    e.Appearance.ForeColor = Color.Black
                End If

            Else
                e.Appearance.ForeColor = Color.Black
            End If

        End If
    End Sub

    Private Sub CmdAddPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAddPic.Click
        Dim FileInsert As String
        ' Users without write permission get a message, and no dialog opens.
        If Not UserAcR.IsWrite Then
            Message.eMsg(Message.enmMssg.messNoHasWritePermis, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A good must be named and loaded in the binding source; otherwise the click does nothing.
        If GoodName.Text <> "" And Me.adcGoodBNDSource.Count > 0 Then
            With Me.CommonDialog1Open
                .Filter = "Pictures(*.JPG)|*.JPG"
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                FileInsert = .FileName
            End With
            ' The picture is saved before it is shown, so the image box reflects what is actually
            ' stored.
            InsertPicure(FileInsert)
            ShowPicture()
        End If
    End Sub

    Private Sub ShowPicture()
        Dim cmdAdd As New SqlCommand("dbo.SaveImageGood", MyCn)
        Dim Ds As DataTable
        Dim tmpStream As FileStream
        Dim PicBuffer As Byte()
        Dim srcImage As System.Drawing.Image

        On Error GoTo HandlErr

        ' Single quotes in the code are doubled to keep the filter a valid SQL literal. Only the
        ' first matching row is used.
        Ds = SQLLib.UseX("GoodPicture", "GoodCode='" & Replace(Me.GoodCode.Text, "'", "''") & "'", Nothing, "", 0, 200, False, 3600)
        If Ds.Rows.Count > 0 Then
            PicBuffer = Ds.Rows(0).Item("PicData")

            ' DeleteOnClose removes the temp file as soon as the stream is closed.
            tmpStream = File.Create(My.Computer.FileSystem.SpecialDirectories.Temp & "\PerImageTemp", PicBuffer.Length, FileOptions.DeleteOnClose)
            tmpStream.Write(PicBuffer, 0, PicBuffer.Length)
            tmpStream.Position = 0
            srcImage = System.Drawing.Image.FromStream(tmpStream)
            ' Image.FromStream needs its stream to stay open for the image's lifetime. Copying
            ' into a new Bitmap lets both the stream and the source image be released.
            Me.GoodImage.Image = New Bitmap(srcImage)
            srcImage.Dispose()
            tmpStream.Close()
        Else
            ' A good with no stored row gets an empty image box rather than the previous good's
            ' picture.
            Me.GoodImage.Image = Nothing
        End If

        Exit Sub
HandlErr:
        MsgBox(Err.Description)
        If tmpStream IsNot Nothing Then tmpStream.Close()
    End Sub



    Private Sub InsertPicure(ByVal FileName As String)
        Dim Ds As DataTable
        Dim MyFileBinary As FileStream
        Dim MyFileReader As BinaryReader
        Dim AllBytes() As Byte
        Dim cmdAdd As New SqlCommand("dbo.SaveImageGood", MyCn)

        ' An empty file name returns before anything is read or sent.
        If FileName = "" Then Exit Sub

        On Error GoTo HandlErr

        MyFileBinary = New FileStream(FileName, FileMode.Open, FileAccess.Read)
        MyFileReader = New BinaryReader(MyFileBinary)
        ' The whole file is loaded into memory and sent as a single value.
        AllBytes = MyFileReader.ReadBytes(MyFileBinary.Length)
        MyFileReader.Close()
        MyFileBinary.Close()

        ' Indicate that this is a stored procedure call.
        cmdAdd.CommandType = CommandType.StoredProcedure
        ' Add parameters needed by the stored procedure.
        cmdAdd.Parameters.Add(New SqlParameter("@GoodCode", SqlDbType.VarChar, 20))
        cmdAdd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image, Integer.MaxValue))
        cmdAdd.Parameters.Add(New SqlParameter("@UpdateFlag", SqlDbType.Bit, 0))

        cmdAdd.Parameters("@GoodCode").Value = Me.GoodCode.Text
        cmdAdd.Parameters("@Photo").Value = AllBytes

        ' The flag tells the procedure whether a GoodPicture row already exists for this code: 0
        ' when none is found, 1 otherwise.
        Ds = SQLLib.UseX("GoodPicture", "GoodCode='" & Replace(Me.GoodCode.Text, "'", "''") & "'", Nothing, "", 0, 200, False, 3600)
        If Ds.Rows.Count = 0 Then
            cmdAdd.Parameters("@UpdateFlag").Value = 0
        Else
            cmdAdd.Parameters("@UpdateFlag").Value = 1
        End If

        ' ExecuteNonQuery does not open MyCn itself, so the connection must already be open.
        cmdAdd.ExecuteNonQuery()

        Ds.Dispose()

        Exit Sub
HandlErr:
        MsgBox(Err.Description)
    End Sub

End Class
