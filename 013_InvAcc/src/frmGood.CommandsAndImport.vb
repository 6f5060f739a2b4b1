' Maintains goods master records and imports goods in bulk from Excel. The single-record handlers
' switch the form between browsing bound records and typing a new code, delete a good, reformat
' fields, look up detail accounts and ask the database function dbo.GoodCodeGen for a new code.
' The import path runs in order: CmdLoadExcel reads the first sheet, maps its columns through the
' GoodImport table and binds the result to VGood. ChkGoodCodeSys can then fill the added
' GoodCodeSys column, and CmdListSave writes each grid row to Good and GoodCompInfo. Form-level
' state ties the handlers together: the cmdIns caption, OpenAdodcFlag, RepositionFlag and
' RecCount.
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.Message
Imports C1.Win.C1FlexGrid.Classic
Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The button caption acts as the mode flag. With the first caption, the handler clears the
    ''' entry fields, hides the navigator and unlocks GoodCode for a new code. With the other
    ''' caption, it restores the navigator and rebinds when chkBound is checked. Any code that sets
    ''' the caption, including OpenAdoDc, therefore decides which branch the next click takes.
    ''' </summary>
    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
        Dim i As Short

        If cmdIns.Text = "بازيابي" Then

            ' Saves the code shown before the fields are blanked, into the form-level
            ' TempGoodCode.
            TempGoodCode = GoodCode.Text
            cmdIns.Text = "انصراف"
            txtPlaceDsc.Text = ""
            GoodName.Text = ""
            dcmGoodSource.SelectedIndex = -1


            Ratio.Text = ""
            txtmarj1.Text = ""
            AvgFee.Text = ""
            Txtmarj2.Text = ""
            txtmarj3.Text = ""
            txtmarj4.Text = ""
            txtcredit1.Text = ""
            txtcredit2.Text = ""
            txtcredit3.Text = ""
            txtcredit4.Text = ""
            StandardFee.Text = ""
            txtDetailCode.Text = ""
            txtDetailName.Text = ""
            MinStock.Text = ""
            txtMinStock2.Text = ""
            txtMinStock3.Text = ""
            OrderAmount.Text = ""
            ' Lead time goes back to "0" rather than blank. This matches txtLeadTime_Leave, which
            ' turns any non-numeric text into "0".
            txtLeadTime.Text = "0"
            If OriginalHeight = Me.Height Then
            End If
            ' CloseAdoDc subtracts the navigator height only when OpenAdodcFlag says it was added,
            ' so repeated calls shrink the form once.
            CloseAdoDc()
            adcGood.Visible = False
            cmdSave.Enabled = False

            GoodCode.IsReadOnly = False
            GrpCode.Enabled = True
            cmdDel.Enabled = False
            Command1.Enabled = True
            GoodCode.Focus()
            ' dcmSpec is filled by InitArrayControls; until that has run this loop has nothing to
            ' clear.
            For Each dcm_spec1 As ComboBox In dcmSpec
                dcm_spec1.Text = ""
            Next

        Else
            cmdIns.Text = "بازيابي"
            cmbCatCode.Enabled = True

            ' The height is restored only when the form is shorter than OriginalHeight. For
            ' example, OriginalHeight 600, navigator 40 and current height 560 give 600.
            If OriginalHeight > Me.Height Then Me.Height = Me.Height + adcGood.Height
            If chkBound.CheckState = CheckState.Checked Then OpenAdoDc()
            adcGood.Visible = True
            cmdSave.Enabled = False
            Command1.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Removes the GoodCompInfo row before the Good row. It then clears the form by calling
    ''' cmdIns_Click, which takes whichever branch the current caption selects.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim PosFlag As Boolean
        Dim i As Integer
        Dim Msg_Renamed As String

        ' Permission is checked before the confirmation prompt, so a user without delete rights is
        ' never asked to confirm.
        If UserAcR.IsDel = False Then JMPUB.Message.Msg("اجازه حذف نداريد", MsgBoxStyle.OkOnly) : Exit Sub

        If JMPUB.Message.Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        PosFlag = True
        ' Only errors raised from this point on are routed to Err_Handler.
        On Error GoTo Err_Handler
        Msg_Renamed = "Delete From GoodCompInfo Where GoodCode = '" & QuoteSqlText(GoodCode.Text) & "' "
        i = ExecuteX(Msg_Renamed, False, 200, False, True, 0, Nothing)

        ' A negative result from ExecuteX ends the handler without a message, before the Good
        ' delete is sent.
        If i < 0 Then Exit Sub

        Msg_Renamed = "Delete From Good Where GoodCode = '" & QuoteSqlText(GoodCode.Text) & "' "
        i = ExecuteX(Msg_Renamed, False, 200, False, True, 0, Nothing)

        If i < 0 Then Exit Sub
        MsgBox("حذف انجام شد")
        ' RepositionFlag stays False while the form is reset and ResetSpecFlags runs, and it is
        ' set back to True afterwards.
        RepositionFlag = False
        cmdIns_Click(cmdIns, New System.EventArgs())

        ResetSpecFlags()

        RepositionFlag = True
        Exit Sub
Err_Handler:
        Select Case Err.Number
            ' Handle the foreign key error.
            Case -2147217900, 3200
                PosFlag = False
                JMPUB.Message.Msg("اين كد در سيستم استفاده شده است", MsgBoxStyle.OkOnly)
                RepositionFlag = False
                ' If the bound source sits on its first record, it is moved to the last one.
                ' RepositionFlag is held False around the move.
                If adcGoodBNDSource.Position = 0 Then adcGoodBNDSource.MoveLast()
                RepositionFlag = True
                ' RecCount is kept as text: Val parses it, 1 is added and Str converts it back
                ' with a leading space. For example, "12" becomes " 13".
                RecCount = Str(Val(RecCount) + 1)
                ' Resume Next continues at the statement after the one that raised the error.
                Resume Next

            ' This case does nothing itself, so control reaches the Resume Next after the Select.
            Case 3426

            Case Else
                JMPUB.Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
                Resume Next
        End Select
        Resume Next
    End Sub

    ''' <summary>
    ''' A False ModFlag cancels a pending edit when the source disallows edits and then asks for
    ''' confirmation. A True ModFlag closes the form with no prompt.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        If ModFlag = False Then
            If Not adcGoodBNDSource.AllowEdit Then adcGoodBNDSource.CancelEdit()
            If JMPUB.Message.Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        Me.Dispose()
    End Sub

    Private Sub cmdhelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ' Opens the identity search, which fills GoodCode and GoodName.
        Dsc_Srch.DscSrch(enmSearchCode.SearchByIdent, [GoodCode], GoodName, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
    End Sub

    ''' <summary>
    ''' save becomes -1 only for Action 6 or 7 and 0 for every other value. The method has no
    ''' Handles clause, so it runs only when called.
    ''' </summary>
    Private Sub adcGood_Validate(ByRef Action As Short, ByRef save As Short)
        Select Case Action
            Case 6, 7
                save = -1
            Case Else
                save = 0
        End Select
    End Sub

    Private Sub adcGood_Reposition()
        ' The caption is padding, RecCount, a fixed separator and the 1-based position. Position 0
        ' is shown as " 1" because Str adds a leading space.
        adcGood.Text = "                                                      " & RecCount & "ý از ý" & Str(adcGoodBNDSource.Position + 1)
        Format_()
        Exit Sub
Catch1:
        Select Case Err.Number
            Case 94
            Case Else
                MsgBox("Error" & Str(Err.Number) & "Occured")
        End Select
        Resume Next
    End Sub
    ''' <summary>
    ''' Each margin box is reformatted through AmountFormat when focus leaves it. The credit boxes
    ''' further down undo this with AmountUnFormat on entry, so the bare number is what gets edited.
    ''' </summary>
    Private Sub Fee2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txtmarj2.Leave
        Txtmarj2.Text = AmountFormat(Txtmarj2.Text)
    End Sub
    Private Sub Fee3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtmarj3.Leave
        txtmarj3.Text = AmountFormat(txtmarj3.Text)
    End Sub

    Private Sub SaleFee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtmarj1.Leave
        txtmarj1.Text = AmountFormat(txtmarj1.Text)
    End Sub


    Private Sub txtDetailCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDetailCode.KeyDown
        ' The modifier bits sit above bit 16 of KeyData, so dividing by &H10000 gives Shift 1,
        ' Control 2 and Alt 4.
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 opens the detail-account search, which fills both the code and name boxes.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Dsc_Srch.DscSrch(enmSearchCode.SearchByDetail, txtDetailCode, txtDetailName, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub txtDetailCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDetailCode.Leave
        Dim X As DataTable


        ' Any error in the lookup below is ignored and execution moves to the next statement.
        On Error Resume Next
        ' Only numeric text is looked up, and it goes unquoted into the filter. Empty or
        ' non-numeric text leaves both boxes as they are.
        If IsNumeric(txtDetailCode.Text) Then
            X = UseX("A_DetailAccIdent", "DetailAccCode = " & txtDetailCode.Text, Nothing, "", 0, 200, False, 3600)
            ' No matching row means the account is unknown, so both code and name are cleared
            ' after the message.
            If X.Rows.Count = 0 Then
                JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
                txtDetailCode.Text = ""
                txtDetailName.Text = ""
            Else

                txtDetailName.Text = X.Rows(0).Item("DetailAccDesc")
            End If
            X.Dispose()
        End If
    End Sub

    Private Sub txtLeadTime_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeadTime.Leave
        ' Any text IsNumeric rejects, including an empty box, becomes "0".
        If Not IsNumeric(txtLeadTime.Text) Then
            txtLeadTime.Text = "0"
        End If
    End Sub

    Private Sub txtStdRate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStdRate.Leave
        ' A non-numeric rate such as "abc" falls back to "1".
        If Not IsNumeric(txtStdRate.Text) Then
            txtStdRate.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' When Conitinues_ is True, the source is rebound to GoodV filtered by the unquoted category
    ''' code. Otherwise the binding is cleared, but only while a current record exists. Errors are
    ''' swallowed, so a failed query leaves the previous binding in place.
    ''' </summary>
    Public Sub ChangeContinues(ByRef CatCode_ As String, ByRef Conitinues_ As Boolean)
        On Error Resume Next
        If Conitinues_ = True Then
            adcGoodBNDSource.DataSource = UseX("GoodV", "CatCode = " & CatCode_, Nothing, "", 0, 200, False, 3600)
        Else
            If Not adcGoodBNDSource.Current Is Nothing Then adcGoodBNDSource.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' OpenAdoDc and CloseAdoDc use OpenAdodcFlag to record whether the navigator height has been
    ''' added. With height 500 and a 40-high navigator, Open gives 540, a second Open stays at 540
    ''' and Close returns to 500.
    ''' </summary>
    Public Sub OpenAdoDc()
        cmdIns.Text = "بازيابي"
        adcGood.Visible = True
        If OpenAdodcFlag = False Then
            Me.Height = Me.Height + adcGood.Height
        End If
        OpenAdodcFlag = True
    End Sub

    Public Sub CloseAdoDc()
        adcGood.Visible = False
        If OpenAdodcFlag = True Then
            Me.Height = Me.Height - adcGood.Height
        End If
        OpenAdodcFlag = False
    End Sub

    ''' <summary>
    ''' Adds the controls in numeric order, _dcmSpec_1 through _dcmSpec_15, so each control's place
    ''' in dcmSpec follows its number. This must run before any loop over dcmSpec.
    ''' </summary>
    Public Sub InitArrayControls()
        dcmCountunit.Add(_dcmCountunit_1)
        dcmCountunit.Add(_dcmCountunit_2)


        dcmLatinCountUnit.Add(_dcmLatinCountUnit_1)
        dcmLatinCountUnit.Add(_dcmLatinCountUnit_2)


        dcmSpec.Add((_dcmSpec_1))
        dcmSpec.Add((_dcmSpec_2))
        dcmSpec.Add((_dcmSpec_3))
        dcmSpec.Add((_dcmSpec_4))
        dcmSpec.Add((_dcmSpec_5))
        dcmSpec.Add((_dcmSpec_6))
        dcmSpec.Add((_dcmSpec_7))
        dcmSpec.Add((_dcmSpec_8))
        dcmSpec.Add((_dcmSpec_9))
        dcmSpec.Add((_dcmSpec_10))
        dcmSpec.Add((_dcmSpec_11))
        dcmSpec.Add((_dcmSpec_12))
        dcmSpec.Add((_dcmSpec_13))
        dcmSpec.Add((_dcmSpec_14))
        dcmSpec.Add((_dcmSpec_15))

    End Sub

    ''' <summary>
    ''' Removes the amount formatting on entry and selects the text, so typing replaces the whole
    ''' value.
    ''' </summary>
    Private Sub txtcredit1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtcredit1.Enter
        txtcredit1.Text = AmountUnFormat(txtcredit1.Text)
        txtcredit1.SelectAll()
    End Sub
    Private Sub txtcredit2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtcredit2.Enter
        txtcredit2.Text = AmountUnFormat(txtcredit2.Text)
        txtcredit2.SelectAll()
    End Sub
    Private Sub txtcredit3_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtcredit3.Enter
        txtcredit3.Text = AmountUnFormat(txtcredit3.Text)
        txtcredit3.SelectAll()
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Cursor = Cursors.WaitCursor
        ' CheckState converts to the Boolean parameter: Unchecked (0) gives False, while Checked
        ' (1) and Indeterminate (2) give True.
        ChangeContinues(CType(cmbCatCode.SelectedValue, String), chkBound.CheckState)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Passes nine texts, taken from spec boxes and _OtherT_8, to dbo.GoodCodeGen. Their order must
    ''' match the function's parameters. The first cell of the first result row becomes GoodCode; no
    ''' rows leaves GoodCode unchanged and shows a message.
    ''' </summary>
    Private Sub CmdNewGoodCode_Click(sender As Object, e As EventArgs) Handles CmdNewGoodCode.Click
        Dim X As DataTable
        Dim S As String = ""

        S = String.Format("Select  dbo.GoodCodeGen('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}')", QuoteSqlText(_dcmSpec_1.Text), QuoteSqlText(_OtherT_8.Text), QuoteSqlText(_dcmSpec_6.Text), QuoteSqlText(_dcmSpec_7.Text), QuoteSqlText(_dcmSpec_8.Text), QuoteSqlText(_dcmSpec_9.Text), QuoteSqlText(_dcmSpec_10.Text), QuoteSqlText(_dcmSpec_15.Text), QuoteSqlText(_dcmSpec_14.Text))
        X = SelectX(S, Nothing, "", True, 0, 200, False, False, 3600)
        If X.Rows.Count > 0 Then
            GoodCode.Text = X.Rows(0)(0)
        Else
            JMPUB.Message.Msg("اين کد قابل تعریف نیست.", MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub CmdLoadExcel_Click(sender As Object, e As EventArgs) Handles CmdLoadExcel.Click
        Dim stFileName As String = ""
        Dim stChk As String = ""
        Dim err_ As String = "", s As String
        Dim lng As Integer ' counter
        Err.Clear()
        If (MsgBox("از شیت اول طبق فرمت ساخته شده توسط سیستم اطلاعات استخراج می گردد  آیا انتقال شروع شود ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No) Then Exit Sub
        ' Exit if cancel clicked
        If Not OpenFileDialogExcel.ShowDialog() = Windows.Forms.DialogResult.OK Then Exit Sub
        stFileName = OpenFileDialogExcel.FileName
        ' Set cursor to hourglass
        Cursor = Cursors.WaitCursor
        Dim n As Integer
        Dim FirstRow As Integer
        Dim ColumnNumber As Integer

        With New C1FlexGridClassic
            ' Every sheet name is enumerated, but data is loaded only when n = 1, so only the
            ' first sheet is read.
            Dim fgNames() As String = .LoadExcelSheetNames(stFileName)
            n = 0
            For Each fgName As String In fgNames
                n = n + 1
                .FixedCols = 0
                .FixedRows = 0
                If n = 1 Then .LoadExcel(stFileName, fgName)

            Next fgName

            ' check whether headers were specifically requested for this sheet
            If ChkHeader.Checked Then

                FirstRow = 0
            Else
                FirstRow = 1
            End If
            .AllowFiltering = True
            Dim gridTo As New C1FlexGridClassic
            ' Drawing stays off while cells are filled and is switched back on before gridTo is
            ' disposed.
            gridTo.Redraw = RedrawSettings.flexRDNone
            gridTo.Rows = .Rows + FirstRow
            gridTo.Cols = .Cols
            For r = FirstRow To .Rows - 1
                For c = 0 To .Cols - 1
                    gridTo.TextMatrix(r, c) = CStr(.Item(r, c))
                Next
            Next
            .Dispose()
            Dim X As DataTable
            ' In GoodImport, row 0 supplies the column names and row 1 the captions, both read at
            ' I+1, so the table's first column is skipped. An empty table binds nothing and leaves
            ' CmdListSave untouched.
            X = UseX("GoodImport", "", Nothing, "", 0, 200, False, 3600)
            If X.Rows.Count = 0 Then
                MsgBox("جدول نگاشت تنطیم نیست ")
            Else
                For I As Integer = 0 To gridTo.ColumnCollection.Count - 1
                    If Not IsDBNull(X.Rows(0)(I)) And I <= X.Columns.Count Then
                        gridTo.ColumnCollection(I).Caption = X.Rows(1)(I + 1)
                        gridTo.ColumnCollection(I).Name = X.Rows(0)(I + 1)
                    End If
                Next
                ' Appends the GoodCodeSys column and moves it to index 2, making it the third
                ' column. ChkGoodCodeSys later fills it.
                gridTo.ColumnCollection.Add()
                gridTo.ColumnCollection(gridTo.Cols - 1).Caption = "کد سیستم"
                gridTo.ColumnCollection(gridTo.Cols - 1).Name = "GoodCodeSys"
                gridTo.ColumnCollection(gridTo.Cols - 1).Move(2)
                gridTo.FixedCols = 0
                ' After the DataTable is bound, captions are copied only where the grid column at
                ' the same index has the same field name.
                Dim dt As DataTable = DevTools.FlxCreateDataTable(gridTo)
                GridGood.DataSource = dt
                VGood.PopulateColumns()
                For i As Integer = 0 To gridTo.ColumnCollection.Count - 1
                    If VGood.Columns(i).FieldName = gridTo.ColumnCollection(i).Name Then
                        VGood.Columns(i).Caption = gridTo.ColumnCollection(i).Caption
                    End If
                Next
                VGood.BestFitColumns()
                gridTo.Redraw = RedrawSettings.flexRDDirect
                gridTo.Dispose()
                CmdListSave.Enabled = True
                Cursor = Cursors.Default
            End If
        End With
    End Sub

    ''' <summary>
    ''' Switches the form between its two stored widths and collapses or expands Panel1 to match.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckStateChanged
        If CheckBox1.Checked Then
            Me.Width = originalFormwidth
            SplitMain.Panel1Collapsed = False
        Else
            Me.Width = originalFormCollapsed
            SplitMain.Panel1Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' For each grid row from index 1, sends one dbo.GoodCodeGen query built from that row's spec
    ''' cells and writes the result into GoodCodeSys. Unchecking the box does nothing, so values
    ''' already computed remain.
    ''' </summary>
    Private Sub ChkGoodCodeSys_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGoodCodeSys.CheckedChanged
        Dim X As DataTable
        Dim S As String
        If ChkGoodCodeSys.Checked Then
            Cursor = Cursors.WaitCursor
            For i As Integer = 1 To VGood.RowCount - 1
                S = String.Format("Select  dbo.GoodCodeGen('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}')", QuoteSqlText(VGood.GetRowCellValue(i, "spec1")), QuoteSqlText(VGood.GetRowCellValue(i, "spec14")), QuoteSqlText(VGood.GetRowCellValue(i, "spec6")), QuoteSqlText(VGood.GetRowCellValue(i, "spec7")), QuoteSqlText(VGood.GetRowCellValue(i, "spec8")), QuoteSqlText(VGood.GetRowCellValue(i, "spec9")), QuoteSqlText(VGood.GetRowCellValue(i, "spec10")), QuoteSqlText(VGood.GetRowCellValue(i, "spec15")), QuoteSqlText(VGood.GetRowCellValue(i, "Spec4")))
                X = SelectX(S, Nothing, "", True, 0, 200, False, False, 3600)
                VGood.SetRowCellValue(i, "GoodCodeSys", X.Rows(0)(0))

            Next
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Needs write permission and a GoodImport row. For each grid row it looks up GoodCode in Good
    ''' and either updates the existing Good and GoodCompInfo rows or inserts new ones. A negative
    ''' ExecuteX result jumps to the error handler and ends the loop, and rows already written stay
    ''' written.
    ''' </summary>
    Private Sub CmdListSave_Click(sender As Object, e As EventArgs) Handles CmdListSave.Click
        Dim FldIndex As Integer = 0
        Dim X As DataTable
        If UserAcR.IsWrite = False Then JMPUB.Message.Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly) : Exit Sub
        X = UseX("GoodImport", "", Nothing, "", 0, 200, False, 3600)
        If X.Rows.Count = 0 Then
            MsgBox("جدول نگاشت تنطیم نیست ")
            Exit Sub
        Else

            Dim T As DataTable

            Dim S As String
            Dim M As Integer
            For I As Integer = 0 To VGood.RowCount - 1
                S = String.Format("Select * from Good G where G.GoodCode ='{0}'", QuoteSqlText(VGood.GetRowCellValue(I, "GoodCode")))
                T = SelectX(S, Nothing, "", True, 0, 200, False, False, 3600)


                If T.Rows.Count > 0 Then

                    S = String.Format("Update Good Set  GoodName ='{1}', CountUnit ='{2}', SecondUnit ='{3}', UnitsRatio ={4}, GID={5} ,Catcode ={6} where GoodCode ='{0}'", QuoteSqlText(VGood.GetRowCellValue(I, "GoodCode")), QuoteSqlText(VGood.GetRowCellValue(I, "GoodName")), QuoteSqlText(VGood.GetRowCellValue(I, "CountUnit")), QuoteSqlText(VGood.GetRowCellValue(I, "SecondUnit")), SqlNumber(VGood.GetRowCellValue(I, "UnitsRatio")), SqlNumber(VGood.GetRowCellValue(I, "GID")), SqlNumber(VGood.GetRowCellValue(I, "CatCode")))
                    M = JMPUB.SQLLib.ExecuteX(S, False, 200, False, True, 0, Nothing)
                    If M < 0 Then GoTo CmdSave_ErrHandlerInsert
                    S = "Update  GoodCompInfo Set "
                    ' J runs from 1 to Count-2, so the first and last grid columns are never
                    ' included. Contains is case-sensitive, so only names containing "Spec" or
                    ' "OtherT" with exactly that casing qualify.
                    For J As Integer = 1 To VGood.Columns.Count - 2
                        If Not VGood.Columns(J).FieldName = "" And (VGood.Columns(J).FieldName.Contains("Spec") Or VGood.Columns(J).FieldName.Contains("OtherT")) Then

                            S = S & String.Format("{0} ='{1}' ,", VGood.Columns(J).FieldName, QuoteSqlText(VGood.GetRowCellValue(I, VGood.Columns(J))))

                        End If

                    Next
                    ' Removes the final comma, so "Spec1 ='A' ," becomes "Spec1 ='A' " before the
                    ' where clause is added.
                    S = S.Remove(S.Length - 1)
                    S = S + String.Format(" where GoodCode ='{0}'", QuoteSqlText(VGood.GetRowCellValue(I, "GoodCode")))
                    M = JMPUB.SQLLib.ExecuteX(S, False, 200, False, True, 0, Nothing)
                    If M < 0 Then GoTo CmdSave_ErrHandlerInsert
                Else
                    S = String.Format("Insert Into Good(GoodCode,GoodName,CountUnit,SecondUnit,UnitsRatio,GID,CatCode) Values ('{0}','{1}','{2}','{3}',{4},{5},{6})", QuoteSqlText(VGood.GetRowCellValue(I, "GoodCode")), QuoteSqlText(VGood.GetRowCellValue(I, "GoodName")), QuoteSqlText(VGood.GetRowCellValue(I, "CountUnit")), QuoteSqlText(VGood.GetRowCellValue(I, "SecondUnit")), SqlNumber(VGood.GetRowCellValue(I, "UnitsRatio")), SqlNumber(VGood.GetRowCellValue(I, "GID")), SqlNumber(VGood.GetRowCellValue(I, "CatCode")))
                    M = JMPUB.SQLLib.ExecuteX(S, False, 200, False, True, 0, Nothing)
                    If M < 0 Then GoTo CmdSave_ErrHandlerInsert
                    S = "Insert Into   GoodCompInfo (GoodCode, "
                    Dim T1, T2 As String
                    T1 = ""
                    T2 = ""
                    For J As Integer = 1 To VGood.Columns.Count - 2
                        If Not VGood.Columns(J).FieldName = "" And (VGood.Columns(J).FieldName.Contains("Spec") Or VGood.Columns(J).FieldName.Contains("OtherT")) Then
                            T1 = T1 & VGood.Columns(J).FieldName & ","
                            T2 = T2 & "'" & QuoteSqlText(VGood.GetRowCellValue(I, VGood.Columns(J))) & "' " & ","
                        End If

                    Next
                    ' T1 and T2 are built in the same loop, so the nth column name pairs with the
                    ' nth value. "Spec1,Spec2," becomes "Spec1,Spec2".
                    T1 = T1.Remove(T1.Length - 1)
                    T2 = T2.Remove(T2.Length - 1)
                    S = S & T1 & " ) Values ('" & QuoteSqlText(VGood.GetRowCellValue(I, "GoodCode")) & "', " & T2 & ")"
                    M = JMPUB.SQLLib.ExecuteX(S, False, 200, False, True, 0, Nothing)
                    If M < 0 Then GoTo CmdSave_ErrHandlerInsert
                End If

            Next
            MsgBox("ثبت با موفقیت انجام شد")

            Exit Sub

CmdSave_ErrHandlerInsert:
            'Figure out what the problem is.
            Dim YN As Boolean
            ' The ADO check runs first, then the VB check, and only when both return False is a
            ' generic message pushed. QueryErrors then shows the collected errors.
            YN = JMPUB.SQLLib.CheckAdoErr(Err, FldIndex, False)
            If YN = False Then
                YN = JMPUB.SQLLib.CheckVBErr(FldIndex)
                If YN = False Then JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", FldIndex)
            End If
            ' Handle the error.
            DevTools.QueryErrors(False)
            Cursor = Cursors.Default
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Convert.ToString returns "" for Nothing and DBNull. Each single quote is then doubled, so
    ''' it's becomes it''s, which stays inside a quoted SQL literal.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal Value As Object) As String
        Return Convert.ToString(Value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the word NULL for Nothing, DBNull or text that fails to parse in the current
    ''' culture, with float and thousands styles allowed. Otherwise it returns invariant-culture
    ''' text, for example "1,500" under en-US becomes 1500, and "1,5" under a comma-decimal culture
    ''' becomes 1.5.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal Value As Object) As String
        Dim d As Decimal
        If Value Is Nothing OrElse IsDBNull(Value) OrElse Not Decimal.TryParse(Convert.ToString(Value).Trim(), Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.CurrentCulture, d) Then Return "NULL"
        Return d.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
