' Handles editing on a personnel form split across partial files: moving through personnel codes,
' enabling the shoe and clothes fields, line editing in seven grids, storing or deleting a photo,
' and checking a date field. Every grid uses column 1 as a row-number marker: a row whose column 1
' is empty is the spare blank row at the bottom. A row gets its number in StartEdit and is removed
' in KeyDown. PcodeValidFlag must be True before any grid accepts an edit. Each grid's own flag
' (AbilityFlag, AwardFlag, DependFlag, EduFlag, LangFlag, TrainFlag, WorkFlag) is set whenever its
' rows change, which marks that grid as having unsaved changes.
Option Explicit On
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports JMPUB
Imports System.IO

Partial Friend Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Masked date input checked in rtbDate_Validating; an untouched mask is allowed to pass.
    ''' </summary>
    Public WithEvents rtbDate As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Reloads the whole form when the binding source moves to another personnel record, by
    ''' replaying the same steps a user would take by hand.
    ''' </summary>
    Private Sub adcPcodeSource_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcPcodeSource.CurrentItemChanged
        ' All three guards must hold: the form is shown, the source has rows, and PcodeMove allows
        ' navigation. Otherwise setting the position while loading or filling would clear and
        ' reload the form.
        If Me.Visible = False Then Exit Sub
        If adcPcodeSource.Count = 0 Then Exit Sub
        If PcodeMove = False Then Exit Sub
        ' Lets pending UI messages run before the form is reset, so the reset does not race with
        ' events still queued.
        Application.DoEvents()
        ' Clears the form through the "new" handler first, so grids and fields from the previous
        ' person do not carry over.
        m_new_Click(m_new, New System.EventArgs)
        Pcode.Text = adcPcodeSource.Current("Pcode")
        ' Str pads non-negative numbers with a leading space. For example, Position 0 and Count 5
        ' display as "       " & " 1" & "   Of  " & " 5".
        adcPcodeNav.Text = "       " & Str(adcPcodeSource.Position + 1) & "   Of  " & Str(adcPcodeSource.Count)
        ' A synthetic Enter key on Pcode starts the same lookup that typing a code and pressing
        ' Enter would start.
        Pcode_KeyDown(Pcode, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
    End Sub
    ''' <summary>
    ''' Unchecking clears the three shoe fields as well as disabling them, so no stale shoe values
    ''' remain once the option is off.
    ''' </summary>
    Private Sub chkShoe_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkShoe.CheckStateChanged
        If chkShoe.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ShoeDlvType.Enabled = False
            ShoeDlvType.Text = ""
            ShoeSize.Enabled = False
            ShoeSize.Text = ""
            ShoeType.Enabled = False
            ShoeType.Text = ""
        Else
            ShoeDlvType.Enabled = True
            ShoeSize.Enabled = True
            ShoeType.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same rule as chkShoe for the three clothes fields.
    ''' </summary>
    Private Sub chkClothes_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkClothes.CheckStateChanged
        If chkClothes.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ClothesDlvType.Enabled = False
            ClothesDlvType.Text = ""
            ClothesSize.Enabled = False
            ClothesSize.Text = ""
            ClothesType.Enabled = False
            ClothesType.Text = ""
        Else
            ClothesDlvType.Enabled = True
            ClothesSize.Enabled = True
            ClothesType.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' KeyPreview is switched off while this combo has focus, so the form-level key handling does
    ''' not take Enter away from it. dbcGrad_Leave turns it back on.
    ''' </summary>
    Private Sub dbcGrad_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbcGrad.Enter
        Me.KeyPreview = False
    End Sub
    Private Sub dbcGrad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dbcGrad.KeyDown
        ' Enter is passed to MoveHandle directly because form-level preview is off while focus is
        ' here.
        If e.KeyCode = Keys.Enter Then Call MoveHandle(e.KeyCode)
    End Sub
    Private Sub dbcGrad_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbcGrad.Leave
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Same KeyPreview switching as dbcGrad, applied to dbcSold.
    ''' </summary>
    Private Sub dbcSold_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbcSold.Enter
        Me.KeyPreview = False
    End Sub
    Private Sub dbcSold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dbcSold.KeyDown
        If e.KeyCode = Keys.Enter Then Call MoveHandle(e.KeyCode)
    End Sub
    Private Sub dbcSold_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dbcSold.Leave
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Delete removes the current row after confirmation, but only for a numbered row. The blank
    ''' bottom row, with an empty column 1, is ignored.
    ''' </summary>
    Private Sub fgAbility_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgAbility.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgAbility.TextMatrix(fgAbility.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgAbility.Focus()
                Exit Sub
            End If
            ' The flag is set before the row changes, so the grid counts as modified even when
            ' only the last row is cleared.
            AbilityFlag = True
            ' With Rows = 2 there is only one data row. Shrinking to 1 and growing back to 2
            ' empties it instead of removing it, so one blank row always remains under row 0.
            If fgAbility.Rows = 2 Then
                fgAbility.Rows = 1
                fgAbility.Rows = 2
            ElseIf fgAbility.Rows > 2 Then
                fgAbility.RemoveItem()
                fgAbility.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs before a cell edit. It blocks the edit until a valid personnel code is loaded, and it
    ''' numbers the row on its first edit.
    ''' </summary>
    Private Sub fgAbility_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAbility.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            ' Sending Escape cancels the edit that has already started, because StartEdit has no
            ' cancel flag here.
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        ' Column 1 holds the row number, so an edit there is cancelled. The code below still runs
        ' and may number the row.
        If eventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        ' First edit of the blank row: one new blank row is added below, and this row gets its
        ' index as its number. For example, with Rows = 2, editing row 1 makes Rows = 3, puts "1"
        ' in column 1, and leaves row 2 blank.
        If fgAbility.TextMatrix(eventArgs.Row, 1) = "" Then
            fgAbility.Rows = fgAbility.Rows + 1
            fgAbility.TextMatrix(eventArgs.Row, 1) = eventArgs.Row
        End If
        AbilityFlag = True
    End Sub
    ''' <summary>
    ''' Same confirm-and-delete rule as fgAbility_KeyDown, recorded in AwardFlag.
    ''' </summary>
    Private Sub fgAward_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgAward.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgAward.TextMatrix(fgAward.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgAward.Focus()
                Exit Sub
            End If
            AwardFlag = True
            If fgAward.Rows = 2 Then
                fgAward.Rows = 1
                fgAward.Rows = 2
            ElseIf fgAward.Rows > 2 Then
                fgAward.RemoveItem()
                fgAward.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same edit gate and row numbering as fgAbility_StartEdit, recorded in AwardFlag.
    ''' </summary>
    Private Sub fgAward_StartEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAward.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        If EventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        If fgAward.TextMatrix(EventArgs.Row, 1) = "" Then
            fgAward.Rows = fgAward.Rows + 1
            fgAward.TextMatrix(EventArgs.Row, 1) = EventArgs.Row
        End If
        AwardFlag = True
    End Sub
    ''' <summary>
    ''' Same delete rule as fgAbility_KeyDown, recorded in DependFlag.
    ''' </summary>
    Private Sub fgDepend_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgDepend.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgDepend.TextMatrix(fgDepend.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgDepend.Focus()
                Exit Sub
            End If
            DependFlag = True
            If fgDepend.Rows = 2 Then
                fgDepend.Rows = 1
                fgDepend.Rows = 2
            ElseIf fgDepend.Rows > 2 Then
                fgDepend.RemoveItem()
                fgDepend.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same edit gate and row numbering as fgAbility_StartEdit, recorded in DependFlag.
    ''' </summary>
    Private Sub fgDepend_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgDepend.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        If eventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        If fgDepend.TextMatrix(eventArgs.Row, 1) = "" Then
            fgDepend.Rows = fgDepend.Rows + 1
            fgDepend.TextMatrix(eventArgs.Row, 1) = eventArgs.Row
        End If
        DependFlag = True
    End Sub
    ''' <summary>
    ''' Columns 2 and 3 edit through combo-box editors. After each edit the cell gets the combo's
    ''' SelectedValue in place of its display text.
    ''' </summary>
    Private Sub fgEdu_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgEdu.AfterEdit
        Dim Cmb As System.Windows.Forms.ComboBox = New System.Windows.Forms.ComboBox
        Select Case e.Col
            Case 2
                Cmb = CType(fgEdu.ColumnCollection.Item(2).Editor, ComboBox)
                fgEdu.Item(e.Row, e.Col) = Cmb.SelectedValue
            Case 3
                Cmb = CType(fgEdu.ColumnCollection.Item(3).Editor, ComboBox)
                fgEdu.Item(e.Row, e.Col) = Cmb.SelectedValue
        End Select
    End Sub
    ''' <summary>
    ''' Same delete rule as fgAbility_KeyDown, recorded in EduFlag.
    ''' </summary>
    Private Sub fgEdu_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgEdu.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgEdu.TextMatrix(fgEdu.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgEdu.Focus()
                Exit Sub
            End If
            EduFlag = True
            If fgEdu.Rows = 2 Then
                fgEdu.Rows = 1
                fgEdu.Rows = 2
            ElseIf fgEdu.Rows > 2 Then
                fgEdu.RemoveItem()
                fgEdu.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same edit gate and row numbering as fgAbility_StartEdit, recorded in EduFlag.
    ''' </summary>
    Private Sub fgEdu_StartEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgEdu.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        If EventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        If fgEdu.TextMatrix(EventArgs.Row, 1) = "" Then
            fgEdu.Rows = fgEdu.Rows + 1
            fgEdu.TextMatrix(EventArgs.Row, 1) = EventArgs.Row
        End If
        EduFlag = True
    End Sub
    ''' <summary>
    ''' Same delete rule as fgAbility_KeyDown, recorded in LangFlag.
    ''' </summary>
    Private Sub fgLang_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgLang.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgLang.TextMatrix(fgLang.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgLang.Focus()
                Exit Sub
            End If
            LangFlag = True
            If fgLang.Rows = 2 Then
                fgLang.Rows = 1
                fgLang.Rows = 2
            ElseIf fgLang.Rows > 2 Then
                fgLang.RemoveItem()
                fgLang.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same edit gate and row numbering as fgAbility_StartEdit, recorded in LangFlag.
    ''' </summary>
    Private Sub fgLang_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgLang.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        If eventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        If fgLang.TextMatrix(eventArgs.Row, 1) = "" Then
            fgLang.Rows = fgLang.Rows + 1
            fgLang.TextMatrix(eventArgs.Row, 1) = eventArgs.Row
        End If
        LangFlag = True
    End Sub
    ''' <summary>
    ''' Same delete rule as fgAbility_KeyDown, recorded in TrainFlag.
    ''' </summary>
    Private Sub fgTrain_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgTrain.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgTrain.TextMatrix(fgTrain.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgTrain.Focus()
                Exit Sub
            End If
            TrainFlag = True
            If fgTrain.Rows = 2 Then
                fgTrain.Rows = 1
                fgTrain.Rows = 2
            ElseIf fgTrain.Rows > 2 Then
                fgTrain.RemoveItem()
                fgTrain.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same edit gate and row numbering as fgAbility_StartEdit, recorded in TrainFlag.
    ''' </summary>
    Private Sub fgTrain_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgTrain.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        If eventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        If fgTrain.TextMatrix(eventArgs.Row, 1) = "" Then
            fgTrain.Rows = fgTrain.Rows + 1
            fgTrain.TextMatrix(eventArgs.Row, 1) = eventArgs.Row
        End If
        TrainFlag = True
    End Sub
    ''' <summary>
    ''' Same delete rule as fgAbility_KeyDown, recorded in WorkFlag.
    ''' </summary>
    Private Sub fgWork_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgWork.KeyDown
        If eventArgs.KeyCode = Keys.Delete And fgWork.TextMatrix(fgWork.Row, 1) <> "" Then
            If MsgBox("اين سطر حذف شود؟        ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fgWork.Focus()
                Exit Sub
            End If
            WorkFlag = True
            If fgWork.Rows = 2 Then
                fgWork.Rows = 1
                fgWork.Rows = 2
            ElseIf fgWork.Rows > 2 Then
                fgWork.RemoveItem()
                fgWork.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same edit gate and row numbering as fgAbility_StartEdit, recorded in WorkFlag.
    ''' </summary>
    Private Sub fgWork_StartEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgWork.StartEdit
        If PcodeValidFlag = False Then
            MsgBox("ابتدا بايد كد پرسنلي معتبر را وارد كنيد!")
            SendKeys.Send("{Escape}")
            Exit Sub
        End If
        If EventArgs.Col = 1 Then SendKeys.Send("{Escape}")
        If fgWork.TextMatrix(EventArgs.Row, 1) = "" Then
            fgWork.Rows = fgWork.Rows + 1
            fgWork.TextMatrix(EventArgs.Row, 1) = EventArgs.Row
        End If
        WorkFlag = True
    End Sub
    ''' <summary>
    ''' Reads a whole image file into memory and passes it to the dbo.SaveImage stored procedure on
    ''' MyCn for the current Pcode. MyCn must already be open for ExecuteNonQuery to succeed.
    ''' </summary>
    Private Sub InsertPicure(ByVal FileName As String)
        Dim tb As DataTable
        Dim fs As FileStream
        Dim br As BinaryReader
        Dim Args() As Byte
        Dim cmd As New SqlCommand("dbo.SaveImage", MyCn)
        ' An empty file name returns quietly; this check runs before the error handler is set up.
        If FileName = "" Then Exit Sub
        ' From here on, any failure (missing file, read error, conversion or SQL error) shows its
        ' description in a message box and nothing is saved.
        On Error GoTo L0
        fs = New FileStream(FileName, FileMode.Open, FileAccess.Read)
        br = New BinaryReader(fs)
        ' The length is converted to Integer, so a file longer than Integer.MaxValue bytes raises
        ' an overflow and goes to L0.
        Args = br.ReadBytes(CInt(fs.Length))
        br.Close()
        fs.Close()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add(New SqlParameter("@PCode", SqlDbType.Int, 0))
        cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image, Integer.MaxValue))
        cmd.Parameters.Add(New SqlParameter("@UpdateFlag", SqlDbType.Bit, 0))
        ' The Int parameter gets the raw text, but the lookup below uses CLng(Val(...)). A code
        ' typed as "12" is used as 12 in both places.
        cmd.Parameters.Item("@PCode").Value = Pcode.Text
        cmd.Parameters.Item("@Photo").Value = Args
        ' UpdateFlag tells the procedure whether a photo row already exists for this Pcode: 0 when
        ' the lookup returns no rows, 1 otherwise.
        tb = UseX("P_PerPhoto", "Pcode=" & CLng(Val(Pcode.Text)))
        If tb.Rows.Count = 0 Then
            cmd.Parameters.Item("@UpdateFlag").Value = 0
        Else
            cmd.Parameters.Item("@UpdateFlag").Value = 1
        End If
        cmd.ExecuteNonQuery()
        tb.Dispose()
        Exit Sub
L0:     MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Deletes the stored photo row for the current Pcode when one exists. Any error, or a failure
    ''' reported by ExecuteX, is shown as a message.
    ''' </summary>
    Private Sub RemovePicure()
        Dim Sqltext As String = String.Empty
        Dim tb As DataTable
        On Error GoTo L1
        tb = UseX("P_PerPhoto", "Pcode=" & CLng(Val(Pcode.Text)))

        ' The DELETE runs only when a row was found, so removing a photo for someone who has none
        ' does nothing.
        If tb.Rows.Count > 0 Then
            Sqltext = "Delete From P_PerPhoto where Pcode =" & CLng(Val(Pcode.Text))
            ' A negative result from ExecuteX is treated as failure and sent to the same message
            ' handler used for runtime errors.
            If ExecuteX(Sqltext) < 0 Then GoTo L1
        End If
        Exit Sub
L1:     MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Rejects a typed date that DtoN cannot convert, and keeps focus on the field until it is
    ''' fixed or emptied.
    ''' </summary>
    Private Sub rtbDate_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles rtbDate.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' "____/__/__" is the untouched mask and always passes. Any other text passes only when
        ' DtoN returns 0 or more.
        If rtbDate.Text <> "____/__/__" And DtoN(rtbDate.Text) < 0 Then
            Cancel = True
            MsgBox("!!!.اشکال در ورود تاريخ اعمال مازاد", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information)
        End If
        ' The local copy starts from the incoming Cancel value, so a cancel already set by an
        ' earlier handler is kept.
        eventArgs.Cancel = Cancel
    End Sub
End Class
