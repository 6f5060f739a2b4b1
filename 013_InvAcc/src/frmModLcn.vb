' Adds or edits one storage location row in the I_Location table, with a modal dialog opened from
' a location tree node. The caller uses outcall, which sets cNode_ and State_ (2 is add, 3 is
' edit) before ShowDialog, because Load and the first Activated read them. On first activation,
' add mode fills in a default code and name built from the node's "code ● name" text, with a "..."
' placeholder that the Enter handlers select. Edit mode loads the row instead. OK checks the
' fields and writes an INSERT or UPDATE, while the code's uniqueness is checked as focus leaves
' its box. The barcode buttons render "code ● name" through BrCodeControl at the centimetre sizes
' in the two size boxes, and either store it through a stored procedure or print it.
Imports C1.Framework
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Data
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting.BarCode
Imports JMPUB

Friend Class frmModLcn
    Inherits DevExpress.XtraEditors.XtraForm

    Public LcnCode_ As Short
    ''' <summary>
    ''' Node the dialog works on: the parent in add mode, the edited row in edit mode. Its Name
    ''' holds the LcnID as text ("0" means the root), and its Text has the form "code ● name".
    ''' </summary>
    Public cNode_ As TreeNode
    Public pNode_ As TreeNode ' is used to hold the parent node of selected node
    Public State_ As Short 'Used at form load to decide whether the form is in add mode or edit mode
    Dim first As Boolean 'used in form activate event
    ''' <summary>
    ''' Type whose letter and word are appended to the parent's code and name when a child's
    ''' defaults are built in add mode.
    ''' </summary>
    Dim _pLcnType As LcnType

    ''' <summary>
    ''' Nodes deeper than level 2 cannot change inventory. In add mode, Activated copies the
    ''' inventory from the node's Tag. ShowDialog blocks until the form closes.
    ''' </summary>
    Public Sub outcall(ByVal cNode As TreeNode, ByVal S As Short, ByVal pLcnType As DevTools.LcnType, ByVal OwnedForm As System.Windows.Forms.Form)

        Me.ClearAll()
        Me.cNode_ = cNode
        State_ = S
        ' Non-positive types are stored as 0, so -1 becomes 0.
        _pLcnType = IIf(pLcnType > 0, pLcnType, 0)

        If cNode_.Level > 2 Then
            CmbInvCode.Enabled = False
        Else
            CmbInvCode.Enabled = True
        End If

        ' The owner is made visible first because the modal dialog is shown on top of it.
        OwnedForm.Visible = True
        Me.ShowDialog(OwnedForm)

    End Sub

    Sub ClearAll()  'Purpose : To initialize the screen
        ImgBarcode.Image = Nothing
        CmbInvCode.SelectedIndex = -1
        LcnCode.Text = ""
        LcnName.Text = ""
        CmbLcnType.SelectedIndex = -1
        LcnCode.Text = ""


    End Sub

    ''' <summary>
    ''' Shows a message and returns False on failure. LcnCode_Validating uses the result to cancel
    ''' leaving the box.
    ''' </summary>
    Public Function LcnCode_Valid() As Boolean
        ' Purpose : To check whether the entered row is existing,
        '           if so to display errmsg

        LcnCode_Valid = False

        If Len(Me.LcnCode.Text) = 0 Then
            Dim strMsg = "كد را وارد كنيد"
            Message.Msg(strMsg)
            Exit Function
        End If

        ' State_ 2 is add and 3 is edit. In edit mode the row being edited is left out of the
        ' duplicate check, so it can keep its own code. Apostrophes are doubled for the SQL literal.
        If State_ = 2 Or State_ = 3 Then 'Add or Edit Mode

            ' For example, code A'1 while editing LcnID 15 gives "... LcnCode='A''1' and
            ' LcnID<>15".
            Dim strSelect = " select * from dbo.I_Location where LcnCode='" & Replace(Me.LcnCode.Text, "'", "''") & "'" & IIf(State_ = 3, " and LcnID<>" & cNode_.Name, "")

            Dim rs As DataTable
            rs = SQLLib.SelectX(strSelect)
            ' The query has no parent filter, so a code must be unique across the whole table.
            If rs.Rows.Count > 0 Then
                Dim strMsg = "اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد"
                Message.Msg(strMsg)
                Exit Function
            End If
        End If

        LcnCode_Valid = True

    End Function
    ''' <summary>
    ''' Fills the controls from the row with this LcnID. It expects the row to exist, since it reads
    ''' Rows(0) directly.
    ''' </summary>
    Sub LoadData(ByVal LcnID As String)
        Dim rs As DataTable
        rs = SQLLib.UseX("I_Location", "LcnID=" & IIf(LcnID = "", "NULL", LcnID))
        Me.LcnName.Text = rs.Rows(0)("LcnName")
        Me.LcnCode.Text = Tools.NullCheck(rs.Rows(0)("LcnCode"), "")
        Me.CmbInvCode.SelectedValue = Tools.NullCheck(rs.Rows(0)("InvCode"), -1)
        ' The stored type is a position in CmbLcnType's list, because cmdOK writes SelectedIndex
        ' back.
        Me.CmbLcnType.SelectedIndex = Tools.NullCheck(rs.Rows(0)("LcnType"), -1)
        Me.txtWidth.Text = Tools.NullCheck(rs.Rows(0)("LcnWidth"), "")
        Me.txtLength.Text = Tools.NullCheck(rs.Rows(0)("LcnLength"), "")
        Me.txtHeight.Text = Tools.NullCheck(rs.Rows(0)("LcnHeight"), "")
        ' A LcnActive of 0 or null leaves the box unchecked. Any other value checks it.
        ChkActive.CheckState = IIf(Tools.NullCheck(rs.Rows(0)("LcnActive"), 0) = 0, CheckState.Unchecked, CheckState.Checked)
        ' The barcode column holds the image bytes that InsertPicure writes with ImageConverter.
        If Tools.NullCheck(rs.Rows(0)("LcnBarCode"), Nothing) IsNot Nothing Then
            Dim arrImage() As Byte = New Byte() {}
            arrImage = CType(rs.Rows(0)("LcnBarCode"), Byte())
            Dim mst As New MemoryStream(arrImage)
            ' A GDI+ image from FromStream needs its stream kept open. Copying it into a new
            ' Bitmap lets the stream be closed right after.
            Using tmp As Image = Image.FromStream(mst)
                ImgBarcode.Image = New Bitmap(tmp)
            End Using
            mst.Close()
            mst.Dispose()
        End If

    End Sub
    Private Function validate_qty(ByVal qty As String) As Boolean
        Dim exp As New System.Text.RegularExpressions.Regex("^\d+$")
        Return exp.Match(qty).Success
    End Function
    ''' <summary>
    ''' Letter added to the parent's code for a child of this type. Unknown types add nothing.
    ''' </summary>
    Public Function ShowLetterCodeFromType(ByVal lcnTypee As LcnType) As String
        Select Case lcnTypee
            Case LcnType.LcnComp
                Return "W"
            Case LcnType.LcnZone
                Return "S"
            Case LcnType.LcnSection
                Return "R"
            Case LcnType.LcnCell
                Return "X"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' For LcnComp, no word is added when the selected inventory's text already contains the same
    ''' word, so it doesn't appear twice.
    ''' </summary>
    Public Function ShowLetterNameFromType(ByVal lcnTypee As LcnType) As String
        Select Case lcnTypee
            Case LcnType.LcnComp
                Return IIf(CmbInvCode.Text.Contains("انبار"), "", "انبار ")
            Case LcnType.LcnZone
                Return " سوله "
            Case LcnType.LcnSection
                Return " رک "
            Case LcnType.LcnCell
                Return " طبقه "

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Activated fires each time the form regains focus. The first flag limits the prefill to the
    ''' first time, so later activations don't overwrite the user's edits.
    ''' </summary>
    Private Sub frmGoodGrpEdit_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If first Then
            first = False
            Select Case State_
                Case 2
                    ' At the root, the code is W, the inventory value, then "R...". Inventory
                    ' value 3 gives "W3R...".
                    If cNode_.Level = 0 Then
                        LcnCode.Text = Me.ShowLetterCodeFromType(LcnType.LcnComp) & CmbInvCode.SelectedValue.ToString() & "R..."
                        LcnName.Text = Me.ShowLetterNameFromType(LcnType.LcnComp) & CmbInvCode.Text + " قسمت ..."
                    Else
                        ' The node text must contain ●. For node "W3R1 ● Store A" with LcnZone,
                        ' the code becomes "W3R1S..." and the name becomes "Store A", then the
                        ' zone word, then "...".
                        LcnCode.Text = cNode_.Text.Split("●")(0).Trim & Me.ShowLetterCodeFromType(_pLcnType) & "..."
                        LcnName.Text = cNode_.Text.Split("●")(1).Trim() + Me.ShowLetterNameFromType(_pLcnType) + "..."
                    End If

                    txtParent.Text = Trim(cNode_.Text())
                    If cNode_.Tag IsNot Nothing Then
                        CmbInvCode.SelectedValue = cNode_.Tag
                    End If
                    ' The type index follows the node's depth: a level-1 parent gives index 1, and
                    ' the root gives 0.
                    If cNode_.Level <> 0 Then
                        CmbLcnType.SelectedIndex = cNode_.Level
                    Else
                        CmbLcnType.SelectedIndex = 0
                    End If
                Case 3
                    LoadData(cNode_.Name)
            End Select
        End If
        ' Raises Enter by hand so the "..." placeholder is selected and typing replaces it.
        Me.LcnCode_Enter(LcnCode, New System.EventArgs())
    End Sub

    Private Sub frmGoodGrpEdit_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ 65536
        Tools.MoveHandle(KeyCode)

    End Sub

    ''' <summary>
    ''' Set here so the next Activated runs the one-time prefill.
    ''' </summary>
    Private Sub frmGoodGrpEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        first = True

        Dim rs As New DataTable
        ' A copy is bound, so selection and sorting in the combo never touch Pub1.ABranch itself.
        rs = Pub1.ABranch.Copy()

        CmbInvCode.DataSource = rs
        '--------------------------------------
        Tools.CntFrm(Me)
        ' LcnBarcodeSize is read as "height*width" in centimetres, with 20 for any blank part.
        ' "3*5" gives height 3 and width 5, and "3" gives height 3 and width 20.
        txtBarcodeHeigth.Text = IIf(Pub1.rsConfig(0)("LcnBarcodeSize").ToString.Split("*")(0) = "", "20", Pub1.rsConfig(0)("LcnBarcodeSize").ToString.Split("*")(0))

        If Pub1.rsConfig(0)("LcnBarcodeSize").ToString.Split("*").Length > 1 Then
            txtBarcodeWidths.Text = IIf(Pub1.rsConfig(0)("LcnBarcodeSize").ToString.Split("*")(1) = "", "20", Pub1.rsConfig(0)("LcnBarcodeSize").ToString.Split("*")(1))
        Else
            txtBarcodeWidths.Text = "20"
        End If
        ' Width then height of the label paper come from the two size boxes through
        ' CentimeterToPixel.
        PrintDocument1.DefaultPageSettings.PaperSize = New PaperSize("BarCodePaper", CentimeterToPixel(Me, CDbl(txtBarcodeWidths.Text)), CentimeterToPixel(Me, CDbl(txtBarcodeHeigth.Text)))

    End Sub
    '
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim proc_name As Integer
        Dim rsParent As DataTableReader
        Dim ErrId As Integer
        Dim strSql As String
        Dim fd As frmLocationTree

        ' The code is trimmed before the empty check, but the name is not, so a name of only
        ' spaces passes.
        If Len(Trim(LcnCode.Text)) = 0 Then
            Dim strMsg = "كد وارد نشده"
            Message.Msg(strMsg)
            LcnCode.Focus()
            Exit Sub
        End If
        If Len(LcnName.Text) = 0 Then
            Dim strMsg = "شرح وارد نشده"
            Message.Msg(strMsg)
            LcnName.Focus()
            Exit Sub
        End If
        ' Looks up the row for cNode_.Name: the parent in add mode, the edited row itself in edit
        ' mode. The root "0" is allowed to be missing.
        rsParent = New DataTableReader(SQLLib.UseX("I_Location", "LcnID=" & cNode_.Name))


        If Not rsParent.HasRows And cNode_.Name <> "0" Then
            Dim strMsg = "Internal Error, Parent record not found "
            Message.Msg(strMsg)
            cmdOk.Enabled = False
            Exit Sub
        End If

        fd = New frmLocationTree()

        ' Begin saving the record
        Me.Cursor = Cursors.WaitCursor


        Select Case State_
            Case 2 'Add Mode
                ' Non-numeric size boxes become NULL. Str always writes a period as the decimal
                ' mark, so "2.5" becomes " 2.5" whatever the locale. LcnBarCode starts as NULL,
                ' and LcnPID is NULL under the root.
                strSql = "INSERT INTO I_Location " & "(LcnCode,LcnName,InvCode,LcnType,LcnLength,LcnWidth,LcnHeight,LcnBarCode,LcnPID,LcnActive) " & "VALUES ('" & Replace(Me.LcnCode.Text, "'", "''") & "','" & Replace(Me.LcnName.Text, "'", "''") & "'," & CmbInvCode.SelectedValue & "," & Str(Me.CmbLcnType.SelectedIndex) & "," & If(Not IsNumeric(txtLength.Text), "NULL", Str(CDbl(txtLength.Text))) & "," & If(Not IsNumeric(txtWidth.Text), "NULL", Str(CDbl(txtWidth.Text))) & "," & If(Not IsNumeric(txtHeight.Text), "NULL", Str(CDbl(Me.txtHeight.Text))) & ",NULL," & IIf(cNode_.Name = "0", "NULL", cNode_.Name) & "," & IIf(ChkActive.Checked, "1", "0") & ")"

                proc_name = SQLLib.ExecuteX(strSql)
                ' A negative result from ExecuteX counts as failure and goes to the error handler.
                If proc_name < 0 Then GoTo RowErrHandler
                fd.FindNode(cNode_)
            Case 3 'Edit Mode
                ' The UPDATE leaves LcnPID and LcnBarCode alone, so editing neither moves the node
                ' nor clears its barcode. Unlike the insert, the size boxes are trimmed here.
                strSql = "UPDATE I_Location SET LcnCode='" & Replace(Me.LcnCode.Text, "'", "''") & "',LcnName='" & Replace(Me.LcnName.Text, "'", "''") & "' ,InvCode ="

                strSql = strSql & CmbInvCode.SelectedValue & ",LcnType =" & Str(Me.CmbLcnType.SelectedIndex) & ",LcnLength=" & If(Not IsNumeric(Trim(txtLength.Text)), "NULL", Str(CDbl(Trim(txtLength.Text))))

                strSql = strSql & ",LcnWidth=" & If(Not IsNumeric(Trim(txtWidth.Text)), "NULL", Str(CDbl(Trim(txtWidth.Text)))) & ",LcnHeight=" & If(Not IsNumeric(Trim(txtHeight.Text)), "NULL", Str(CDbl(Trim(txtHeight.Text)))) & ",LcnActive=" & IIf(ChkActive.Checked, "1", "0") & " WHERE LcnID=" & cNode_.Name

                proc_name = SQLLib.ExecuteX(strSql)
                If proc_name < 0 Then GoTo RowErrHandler
                ' Keeps the node text in the "code ● name" form that Activated splits for
                ' children.
                cNode_.Text = LcnCode.Text & " ● " & LcnName.Text
                fd.TreeView1.Refresh()
        End Select
        cmdOk.Focus()


        ' -------------------------------------
        ' Finished saving the record, Remove cursor.

        Me.Cursor = Cursors.Default
        ' The code is saved: closing checks it no more (Mono validates every box on Close).
        LcnCode.CausesValidation = False
        Me.Close()
        Exit Sub

' Reports the failure through the ADO, VB or generic error paths, then re-enables OK and restores
' the cursor. The form stays open so the user can retry.
RowErrHandler:
        If Not SQLLib.CheckAdoErr(Err, ErrId) Then
            If Not SQLLib.CheckVBErr(ErrId) Then
                Dim strMsg = "CmdSave: Unknown Error! "
                SQLLib.PushErr(strMsg, ErrId)
            End If
        End If
        Dim NotDisplay As Boolean = False
        QueryErrors(NotDisplay)
        cmdOk.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the stored procedure runs, and False with a message box on any error.
    ''' In edit mode the row always exists, so UpdateFlag is normally 1.
    ''' </summary>
    Private Function InsertPicure(ByVal BarCodeImage As Image) As Boolean
        Dim insertImage As New SqlClient.SqlCommand("dbo.SaveImageBarcode", Pub1.MyCn)
        Dim rs As DataTable
        InsertPicure = True
        On Error GoTo ErrHandler
        ' In add mode cNode_ is the parent and the new row has no LcnID yet.
        If State_ = 2 Then
            InsertPicure = False
            Exit Function
        End If
        insertImage.CommandType = CommandType.StoredProcedure
        insertImage.Parameters.Add(New SqlClient.SqlParameter("@PCode", SqlDbType.Int, 0))
        insertImage.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image, Integer.MaxValue))
        insertImage.Parameters.Add(New SqlClient.SqlParameter("@UpdateFlag", SqlDbType.Bit, 0))
        insertImage.Parameters.Add(New SqlClient.SqlParameter("@TableName", SqlDbType.VarChar, 500))
        insertImage.Parameters("@PCode").Value = cNode_.Name
        Dim imgConverter As New ImageConverter
        ' ImageConverter turns the image into encoded bytes, which LoadData later turns back into
        ' an image with Image.FromStream.
        Dim ReImage As Byte() = DirectCast(imgConverter.ConvertTo(BarCodeImage, GetType(Byte())), Byte())
        insertImage.Parameters("@Photo").Value = ReImage
        insertImage.Parameters("@TableName").Value = "I_Location"


        rs = SQLLib.UseX("I_Location", "LcnID=" & cNode_.Name)
        If rs.Rows.Count = 0 Then
            insertImage.Parameters("@UpdateFlag").Value = 0
        Else
            insertImage.Parameters("@UpdateFlag").Value = 1
        End If
        insertImage.ExecuteNonQuery()
        ' Shows the image that was just stored.
        ImgBarcode.Image = BarCodeImage
        rs.Dispose()

        Exit Function
ErrHandler:
        InsertPicure = False
        MsgBox(Err.Description)
    End Function
    ''' <summary>
    ''' Selects the trailing "..." so typing replaces it. For "W3R1S..." the selection starts at 5
    ''' with length 3.
    ''' </summary>
    Private Sub LcnCode_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LcnCode.Enter
        If LcnCode.Text.Contains("...") Then
            LcnCode.Select(LcnCode.Text.LastIndexOf("..."), "...".Length)
        End If
    End Sub
    ''' <summary>
    ''' A blank code is left to cmdOK's own check. Setting Cancel keeps focus in the box until the
    ''' code is unique.
    ''' </summary>
    Private Sub LcnCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LcnCode.Validating
        If Trim(Me.LcnCode.Text) = "" Then Exit Sub
        If Not Me.LcnCode_Valid() Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub
    Private Sub LcnName_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LcnName.Enter
        If LcnName.Text.Contains("...") Then
            LcnName.Select(LcnName.Text.LastIndexOf("..."), "...".Length)
        End If
    End Sub
    Private Sub LcnName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LcnName.Validating


    End Sub
    ''' <summary>
    ''' Both size boxes must be numeric because CreateQrCode converts them with CDbl. The encoded
    ''' text matches the tree node's "code ● name" form.
    ''' </summary>
    Private Sub CmdBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBarCode.Click
        If Not IsNumeric(txtBarcodeWidths.Text) Or Not IsNumeric(txtBarcodeHeigth.Text) Then
            MsgBox("خطا بارکد تولید نشد")
            Exit Sub
        End If
        If InsertPicure(CreateQrCode(Me.LcnCode.Text + " ● " + Me.LcnName.Text)) Then
            MsgBox("بارکد تولید و ذخیره گردید")
        Else
            MsgBox("خطا بارکد تولید نشد")
        End If
    End Sub
    ''' <summary>
    ''' Sizes the barcode control from the centimetre boxes and draws its client area into a bitmap
    ''' of the same size.
    ''' </summary>
    Public Function CreateQrCode(ByVal BarCodeText As String) As Image
        Dim img As Image = Nothing

        BrCodeControl.Text = BarCodeText
        BrCodeControl.Width = CentimeterToPixel(Me, CDbl(txtBarcodeWidths.Text))
        BrCodeControl.Height = CentimeterToPixel(Me, CDbl(txtBarcodeHeigth.Text))
        Dim j As Bitmap = New Bitmap(BrCodeControl.Width, BrCodeControl.Height)


        BrCodeControl.DrawToBitmap(j, BrCodeControl.ClientRectangle)
        img = j

        Return img
    End Function
    ''' <summary>
    ''' Print runs only after the preview dialog returns OK, using the page settings from the page
    ''' setup dialog.
    ''' </summary>
    Private Sub CmdBarcodePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBarcodePrint.Click
        AddHandler PrintDocument1.PrintPage, AddressOf OnPrintPage


        With PageSetupDialog1
            .Document = PrintDocument1
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        PrintDialog1.UseEXDialog = True
        PrintDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Document = PrintDocument1


        If PrintPreviewDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            PrintDocument1.Print()
        End If
    End Sub
    ''' <summary>
    ''' Redraws the barcode from the current code and name instead of the stored image. It centres
    ''' it on a page-sized bitmap at 300 dpi, draws it over the page bounds, and always prints a
    ''' single page.
    ''' </summary>
    Private Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim BCImage As Image

        BCImage = ImgBarcode.Image


        BrCodeControl.Text = LcnCode.Text & " ● " & LcnName.Text
        BrCodeControl.Width = CentimeterToPixel(Me, CDbl(txtBarcodeWidths.Text))
        BrCodeControl.Height = CentimeterToPixel(Me, CDbl(txtBarcodeHeigth.Text))

        Dim j As Bitmap = New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
        j.SetResolution(300, 300)
        Me.BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.HorizontalAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BrCodeControl.HorizontalTextAlignment = DevExpress.Utils.HorzAlignment.Center
        BrCodeControl.DrawToBitmap(j, e.PageBounds)

        e.Graphics.DrawImage(j, e.PageBounds)
        j.Dispose()
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Changes made here go straight into PrintDocument1's settings, which the print button passes
    ''' to the setup dialog.
    ''' </summary>
    Private Sub CmdPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPageSetup.Click
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub CmbInvCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbInvCode.SelectedIndexChanged

    End Sub
End Class
