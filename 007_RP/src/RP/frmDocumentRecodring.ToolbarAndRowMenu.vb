' Handles the document-entry form's toolbar, the fgList grid's right-click menu and keyboard
' shortcuts, and the drop-down account lookups. It also checks detail codes against account
' permissions. Toolbar clicks are routed by item name to command handlers. Row editing (insert,
' paste, cut, delete) is allowed only while Cstate is add, edit or duplicate. Copy and paste share
' the CopyData list and the clipboard as tab-separated text, and AddNrowEmpty makes room before
' PastRows fills rows and blanks any account the database rejects. Handlers that change the row
' count call insertRowNumberOLE afterwards.
Option Strict Off
Option Explicit On


Imports JMPUB
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports C1.Win.C1FlexGrid.Classic
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports System.Text
Imports DevExpress.XtraCharts
Imports DevExpress.Utils.Menu
Namespace RP
Partial Friend Class frmDocumentRecodring
	Inherits DevExpress.XtraEditors.XtraForm
	
    ''' <summary>
    ''' The confirmation is asked only when saving is enabled, the document is marked modified and
    ''' the form has no owner; any answer other than Yes keeps the form open.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		
		If cmdSave.Enabled And DocModFlag And Me.Owner Is Nothing Then
			If Message.Msg(0012, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal) <> MsgBoxResult.Yes Then
				Exit Sub
			End If
		End If
		Me.Close()
	End Sub
	
    Private Sub TempDocNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TempDocNo.Leave
		
		' Leaving the temporary document number box clears the status bar message.
		stbMsg("")
	End Sub
	
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		txtWaitMsg.Visible = False ' reset
	End Sub
	
    ''' <summary>
    ''' One handler serves every toolbar item and dispatches on the ToolStripItem Name, so renaming
    ''' an item in the designer sends it to Case Else, which does nothing; sep, Seperate1, dsd and
    ''' the two _Toolbar1_Button items already land there.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles sep.Click, TExit.Click, Seperate1.Click, Issu.Click, TLoad.Click, Del.Click, _Toolbar1_Button6.Click, _Toolbar1_Button7.Click, PreSave.Click, SaveAs.Click, MyIssu.Click, dsd.Click, MultiSaveAs.Click, TlbPreDocMan.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		
		Select Case Button.Name
			
			Case "TExit"
				' Reusing cmdExit_Click means the toolbar exit gets the same unsaved-changes
				' prompt as the button.
				cmdExit_Click(cmdExit, New System.EventArgs())
			Case "Issu"
				cmdDetailExp_Click()
			Case "MyIssu"
				cmdDetailMyExp_Click()
			Case "Del"
                cmdDelete_Click()
            Case "TLoad"
                cmdTempRet_Click()
			Case "PreSave"
                cmdTempSave_Click()
			Case "SaveAs"
                cmdLikeDoc_Click()
            Case "MultiSaveAs"
                cmdLikeDocMultiSelect_Click()
            Case "TlbPreDocMan"
                cmdPreDocMan_Click()
			Case Else
		End Select
	End Sub
	
    ''' <summary>
    ''' Only the columns between LeftCol and RightCol of the given row are coloured, so columns
    ''' outside that range keep their back colour.
    ''' </summary>
    Sub PaintC(ByRef flx_ As C1FlexGridClassic, ByRef Row_ As Integer, ByRef color_ As Color)
		flx_.Cell(CellPropertySettings.flexcpBackColor, Row_, flx_.LeftCol, Row_, flx_.RightCol) = color_
	End Sub
	
    ''' <summary>
    ''' Checks the detail code in the column chosen by DetailMode_ against the account code in
    ''' column 1 through the A_AstDetAllow and A_DetailAccIdent join. On failure it clears that cell
    ''' and returns False. The first detail mode must also have AllowFlag set; for the other modes a
    ''' matching row is enough.
    ''' </summary>
    Public Function IsDetailValid(ByRef Row_ As Integer, ByRef DetailMode_ As mduParameter.enmDocumentDetails) As Boolean
		Dim MySql As String
		Dim rsDetail As DataView
		Dim DetailCol As String
		Dim flxList As C1FlexGridClassic
		
		IsDetailValid = False
		flxList = fgList
		
		' Mode 1 reads column 4, mode 2 column 3 and mode 3 column 5; DetailCol is a String used
		' as a column index through Option Strict Off conversion.
		Select Case DetailMode_
			Case mduParameter.enmDocumentDetails.enm_1_Detaile1
				DetailCol = 4
			Case mduParameter.enmDocumentDetails.enm_2_Detaile2
				DetailCol = 3
			Case mduParameter.enmDocumentDetails.enm_3_Detaile3
                DetailCol = 5
			Case Else
				DetailCol = "-50"
		End Select
		
		MySql = "SELECT AD.DetailClass AS DetailClass,AD.DetailAccCode,AA.AstAccCode,AA.AllowFlag"
		MySql = MySql & " as AllowFlag FROM A_AstDetAllow AA INNER JOIN A_DetailAccIdent AD ON"
		MySql = MySql & " AD.detailClass = AA.ClassCode"
		' A blank cell is sent as 0, so an empty code is looked up as code 0 rather than skipped.
		MySql = MySql & " WHERE AD.DetailAccCode = " & IIf(Trim(flxList.TextMatrix(Row_, DetailCol)) = "", "0", SqlNumber(Trim(flxList.TextMatrix(Row_, DetailCol))))
		MySql = MySql & " AND AA.AstAccCode = " & IIf(flxList.TextMatrix(Row_, 1) = "", "0", SqlNumber(flxList.TextMatrix(Row_, 1)))
		rsDetail = New DataView(SQLLib.SelectX(MySql, Nothing, "", True, 0, 200, False, False, 3600))
		If rsDetail.Count = 0 Then  ' درصورت ختیار کردن تفصیل موهومی
			MsgBox("اين تفصيل وجود ندارد")
			' Clearing the cell makes the user enter the code again; the function still returns
			' False.
			flxList.TextMatrix(Row_, DetailCol) = Nothing
			Exit Function
		End If
		
		' Only the first returned row's AllowFlag is tested.
		If Not rsDetail.Item(0).Item("AllowFlag") And DetailMode_ = mduParameter.enmDocumentDetails.enm_1_Detaile1 Then
            MsgBox("اين تفصيل به اين معين دسترسي ندارد")
			flxList.TextMatrix(Row_, DetailCol) = Nothing
		Else
			
			rsDetail.Dispose()
			flxList = Nothing
			IsDetailValid = True
			
		End If
	End Function
	
    ''' <summary>
    ''' Copies the drop-down's Value into column 1 of the current row whenever its text is
    ''' non-blank; blank text leaves the cell as it was.
    ''' </summary>
    Private Sub Astdropdown_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Astdropdown.TextChanged
        If Trim(Astdropdown.Text) <> "" Then
            fgList.Item(fgList.Row, 1) = Astdropdown.Value
        End If
    End Sub

    Private Sub LblKol_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblKol.MouseDoubleClick
        ' Both branches select the same pop-up form class.
        If Pub1.objConnect.SystemCode = Pub1.enmSystemCode.ds_Financial Then
            LblKol.DropDownFormClassName = "RP.frmAccOverViewPop"
        Else
            LblKol.DropDownFormClassName = "RP.frmAccOverViewPop"
        End If

    End Sub

    Private Sub fgList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgList.MouseClick
        ' Only the edit items are switched with the form state; MnuCopy is left alone, so copying
        ' remains available in view state.
        If e.Button = MouseButtons.Right Then
            If Cstate = (Pub1.enmFormState.ADDFS) Or Cstate = Pub1.enmFormState.EDITFS Or Cstate = Pub1.enmFormState.Duplicate Then
                MnuDel.Enabled = True
                MnuPaste.Enabled = True
                MnuAddRow.Enabled = True
                MnuCut.Enabled = True
                MnuUp.Enabled = True
                MnuDown.Enabled = True
            Else
                MnuDel.Enabled = False
                MnuPaste.Enabled = False
                MnuAddRow.Enabled = False
                MnuCut.Enabled = False
                MnuUp.Enabled = False
                MnuDown.Enabled = False

            End If


            ' The menu is shown and then attached as the grid's ContextMenuStrip, so later
            ' right-clicks also reach it through the grid itself.
            MenuDoc.Show(fgList, Cursor.Position)
            MenuDoc.BringToFront()

            MenuDoc.Show(Cursor.Position)
            fgList.ContextMenuStrip = MenuDoc

        End If

    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        Dim DR As Integer
        Dim StrTmp As String
        ' All shortcuts below work only in add, edit or duplicate state.
        If Cstate = Pub1.enmFormState.ADDFS Or Cstate = Pub1.enmFormState.EDITFS Or Cstate = Pub1.enmFormState.Duplicate Then
            ' F5 swaps columns 7 and 8 of the current row and recomputes totals, e.g. 500 in
            ' column 7 and blank in 8 becomes blank and 500.
            If e.KeyCode = Keys.F5 Then
                StrTmp = fgList.TextMatrix(fgList.Row, 7)
                fgList.TextMatrix(fgList.Row, 7) = fgList.TextMatrix(fgList.Row, 8)
                fgList.TextMatrix(fgList.Row, 8) = StrTmp

                calcSum()
            End If
            ' Delete removes only the current row after confirmation, without renumbering or
            ' re-adding a trailing blank row as the menu delete does.
            If e.KeyCode = Keys.Delete Then
                DR = MsgBox("آيا اين سطر حذف شود؟", MsgBoxStyle.YesNo)
                If DR = MsgBoxResult.Yes Then
                    fgList.RemoveItem(fgList.Row)
                End If
            End If

            If e.KeyCode = Keys.I And (e.Modifiers = Keys.Control) Or e.KeyCode = Keys.Insert Then
                AddNrowEmpty(fgList.Row, 1)

            End If
            If e.KeyCode = Keys.C And (e.Modifiers = Keys.Control) Then
                CopyRows()

            End If

            If e.KeyCode = Keys.V And (e.Modifiers = Keys.Control) Then

                PastRows()
                insertRowNumberOLE(fgList)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts n blank rows at CRow by saving and removing every row from the last up to CRow,
    ''' appending n blanks, re-appending the saved rows in order and adding one trailing blank row.
    ''' A trailing row with blank column 1 is dropped first, so only one blank row ends the grid.
    ''' Example: Rows 6 with row 5 blank, CRow 3 and n 2 leaves old rows 3 and 4 at rows 5 and 6,
    ''' blanks at 3 and 4, and a new blank row 7. Column 0 is not carried over.
    ''' </summary>
    Sub AddNrowEmpty(ByVal CRow As Integer, ByVal n As Integer)

        Dim i As Integer

        Dim b As Integer
        Dim LastList As List(Of List(Of String))
        LastList = New List(Of List(Of String))
        LastList.Clear()
        ' Dropping the existing blank last row here keeps the grid from ending in two blank rows
        ' after the trailing AddItem below.
        If fgList.TextMatrix(fgList.Rows - 1, 1).Trim() = "" Then
            fgList.RemoveItem(fgList.Rows - 1)

        End If

        Dim ndv As Integer = fgList.Rows - fgList.Row
        b = 0

        ' Removing from the bottom up keeps the indexes of rows not yet saved unchanged.
        For y As Integer = fgList.Rows - 1 To CRow Step -1
            LastList.Add(New List(Of String))
            For x As Integer = 1 To fgList.Cols - 1
                LastList(b).Add(fgList.TextMatrix(y, x))

            Next

            fgList.RemoveItem(y)
            b += 1
        Next
        For i = 1 To n
            fgList.AddItem("")

        Next

        b = 0
        ' LastList was filled from the bottom row upward, so walking it backwards restores the
        ' original order; k-1 is used because each saved list starts at column 1.
        For A As Integer = LastList.Count - 1 To 0 Step -1
            fgList.AddItem("")
            For k As Integer = 1 To fgList.Cols - 1
                fgList.Item(CRow + n + b, k) = LastList(A).Item(k - 1)
            Next
            b += 1
        Next
        fgList.AddItem("")
        insertRowNumberOLE(fgList)
        ' PastRows relies on this leaving the current row at CRow, where it starts filling.
        fgList.Row = CRow


    End Sub


    Private Sub MnuUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUp.Click
        ' Scrolls up one row but never moves TopRow below 2.
        If fgList.TopRow > 2 Then
            fgList.TopRow = fgList.TopRow - 1

        End If
    End Sub

    Private Sub MnuDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDown.Click
        ' Scrolls down one row while TopRow is still less than the row count.
        If fgList.TopRow < (fgList.Rows) Then

            fgList.TopRow = fgList.TopRow + 1
        End If
    End Sub

    Private Sub MnuAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAddRow.Click
        If (Cstate = Pub1.enmFormState.ADDFS) Or Cstate = Pub1.enmFormState.EDITFS Or Cstate = Pub1.enmFormState.Duplicate Then
            AddNrowEmpty(fgList.Row, 1)

        End If
    
    End Sub

    Private Sub MnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCopy.Click

        CopyRows()
    End Sub

    Private Sub MnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPaste.Click

        If (Cstate = Pub1.enmFormState.ADDFS) Or Cstate = Pub1.enmFormState.EDITFS Or Cstate = Pub1.enmFormState.Duplicate Then
            PastRows()

            insertRowNumberOLE(fgList)
        End If
    End Sub

    Private Sub MnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        ' Deletes the whole selected row range. If the new last row has a code in column 1, a
        ' blank row is appended so an empty entry row remains, then rows are renumbered.
        If (Cstate = Pub1.enmFormState.ADDFS) Or Cstate = Pub1.enmFormState.EDITFS Or Cstate = Pub1.enmFormState.Duplicate Then

            If MsgBox("آيا حذف شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DelRows()
                If fgList.TextMatrix(fgList.Rows - 1, 1) <> "" Then

                    fgList.AddItem("")

                End If
                insertRowNumberOLE(fgList)
            End If
        End If
    End Sub

    Private Sub MnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCut.Click
        If (Cstate = Pub1.enmFormState.ADDFS) Or Cstate = Pub1.enmFormState.EDITFS Or Cstate = Pub1.enmFormState.Duplicate Then
            If MsgBox("آيا برش شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Copy must run before delete, because DelRows removes the same selected rows that
                ' CopyRows reads.
                CopyRows()
                DelRows()
                If fgList.TextMatrix(fgList.Rows - 1, 1) <> "" Then

                    fgList.AddItem("")
                End If
                insertRowNumberOLE(fgList)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Snapshots the selected rows, columns 1 onward, into the shared CopyData list. Only rows
    ''' whose second value (grid column 2) is non-blank go to the clipboard, as tab-joined lines.
    ''' Example: copying rows 3 to 5 with column 2 blank in row 5 puts two lines on the clipboard.
    ''' If no row qualifies, the clipboard is left cleared.
    ''' </summary>
    Sub CopyRows()
        Dim i As Integer
        Dim j As Integer
        CopyData.Clear()
        i = fgList.Selection.TopRow
        While i <= fgList.Selection.BottomRow
            CopyData.Add(New List(Of String))
            For j = 1 To fgList.Cols - 1
                CopyData(i - fgList.Selection.TopRow).Add(fgList.TextMatrix(i, j))

            Next
            i = i + 1
        End While

        Clipboard.Clear()
        i = 0
        Dim sb As New Text.StringBuilder
        While i < CopyData.Count
            If CopyData(i).Item(1).Trim() <> "" Then
                sb.AppendLine(String.Join(vbTab, CopyData(i)))
            End If
            i = i + 1
        End While
        If sb.ToString() <> "" Then
            Clipboard.SetText(sb.ToString())
        End If
    End Sub
    Sub DelRows()
        Dim Srow As Integer
        Dim Erow As Integer
        Srow = fgList.Selection.TopRow
        Erow = fgList.Selection.BottomRow
        ' Removing bottom to top keeps the remaining indexes in the range valid while rows
        ' disappear.
        For Row_ As Integer = Erow To Srow Step -1
            fgList.RemoveItem(Row_)
        Next
    End Sub

    ''' <summary>
    ''' Parses clipboard text into CopyData, inserts that many blank rows at the current row and
    ''' fills them. Each account in column 1 is then checked as cells arrive: column 4 permission
    ''' through A_AstDetAllow and the AutoDocflag in A_AstDsc. A rejected row has column 1 cleared
    ''' and a denial message written into column 2.
    ''' </summary>
    Sub PastRows()
        If Clipboard.ContainsText() Then
            CopyData.Clear()
            Dim s As String = Clipboard.GetText()

            ' Splitting on CR alone leaves the LF of CRLF at the start of each following line;
            ' Trim on the cells removes it. Text ending in a line break yields one more, empty
            ' line, so two copied rows parse into three CopyData entries and three rows are
            ' inserted.
            Dim rows() As String = s.Split(ControlChars.Cr)
            Dim Ri As Integer = 0
            While Ri < rows.Count
                Dim Cj As Integer = 0
                Dim CellValues() As String = rows(Ri).Split(ControlChars.Tab)
                CopyData.Add(New List(Of String))
                While Cj <= CellValues.Count - 1
                    CopyData(Ri).Add(CellValues(Cj).Trim())
                    Cj = Cj + 1

                End While

                Ri = Ri + 1
            End While
            AddNrowEmpty(fgList.Row, CopyData.Count)
            Ri = 0
            While Ri < CopyData.Count
                Dim Cj As Integer = 1

                ' Stops filling once the target row would pass the grid's end.
                If fgList.Row + Ri >= fgList.Rows Then
                    Exit While
                End If

                ' Value Cj-1 goes into column Cj, so pasting starts at column 1 and values beyond
                ' the grid's last column are dropped.
                While Cj <= CopyData(Ri).Count AndAlso Cj < fgList.Cols
                    fgList(fgList.Row + Ri, Cj) = CopyData(Ri).Item(Cj - 1)
                    ' This check repeats for every later cell of the row once columns 1 and 4 are
                    ' both filled. No result, or Allow 0, counts as not permitted.
                    If (fgList.TextMatrix(fgList.Row + Ri, 1) <> "") And (fgList.TextMatrix(fgList.Row + Ri, 4) <> "") Then


                        Dim MySql As String = "SELECT isnull(A_AstDetAllow.AllowFlag,0) as Allow FROM " & " A_AstDetAllow RIGHT OUTER JOIN " & " A_DetailAccIdent ON A_AstDetAllow.ClassCode" & " = A_DetailAccIdent.DetailClass WHERE A_DetailAccIdent." & "DetailAccCode = " & SqlNumber(fgList.TextMatrix(fgList.Row + Ri, 4)) & " AND A_AstDetAllow.AstAccCode = " & SqlNumber(fgList.TextMatrix(fgList.Row + Ri, 1))
                        rsAst = New DataView(SQLLib.SelectX(MySql, Nothing, "", True, 0, 200, False, False, 3600))
                        If rsAst.Count = 0 Then
                            fgList.TextMatrix(fgList.Row + Ri, 1) = ""
                            fgList.TextMatrix(fgList.Row + Ri, 2) = "دسترسی غیر مجاز"

                        Else
                            If rsAst.Item(0).Item("Allow") = 0 Then
                                fgList.TextMatrix(fgList.Row + Ri, 1) = ""
                                fgList.TextMatrix(fgList.Row + Ri, 2) = "دسترسی غیر مجاز"

                            End If
                        End If
                    End If
                    ' Once an account is present, this lookup runs for each cell from column 2 on,
                    ' and also for the row's last value. An account whose AutoDocflag is True is
                    ' rejected the same way as a denied detail.
                    If fgList.TextMatrix(fgList.Row + Ri, 1) <> "" And (Cj >= 2 Or Cj = CopyData(Ri).Count) Then
                        rsAst = New DataView(SQLLib.UseX("A_AstDsc", " AstAccCode = " & SqlNumber(fgList.TextMatrix(fgList.Row + Ri, 1)), Nothing, "", 0, 200, False, 3600))
                        If rsAst.Count <> 0 Then
                            If rsAst.Item(0).Item("AutoDocflag") = True Then

                                fgList.TextMatrix(fgList.Row + Ri, 1) = ""
                                fgList.TextMatrix(fgList.Row + Ri, 2) = "دسترسی غیر مجاز"
                            End If
                        End If
                    End If

                    Cj = Cj + 1

                End While

                Ri = Ri + 1
            End While
        Else
            ' Without text on the clipboard nothing is parsed or inserted.
            MessageBox.Show("No Text in the Clipboard!")
        End If
    End Sub

    Private Sub TglDocType_Toggled(ByVal sender As Object, ByVal e As System.EventArgs) Handles TglDocType.Toggled
        ' On maps to document type 0 and off to 1.
        If TglDocType.IsOn = True Then
            _DocType = 0
        Else
            _DocType = 1
        End If

    End Sub

    Private Sub LblKol_ModalButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCost.ModalButtonClick, LblDet.ModalButtonClick, LblAst.ModalButtonClick, LblKol.ModalButtonClick, lblDetailCode3.ModalButtonClick
        ' Every system uses RP's overview form (frmOverView is written only in RP).
        ' This is set before DropDownForm is read below.
        If Pub1.objConnect.SystemCode = Pub1.enmSystemCode.ds_Financial Then
            CodeDropDown.DropDownFormClassName = "RP.frmOverView"

        Else
            CodeDropDown.DropDownFormClassName = "RP.frmOverView"


        End If

        ' Dispatch is on the sender's Name through late binding, so each handled label's name must
        ' match a case here.
        Select Case sender.name
            Case "LblKol"

                Dim DropForm As frmOverView = CodeDropDown.DropDownForm
                DropForm._Type = enmSearchCode.InqKol
                Dim data_table As DataTable
                ' The account code is found by matching the label's text against TotalAccDesc,
                ' with quotes doubled. Only the first match is used, and no match exits without
                ' opening the drop-down.
                Dim str As String = " SELECT TotalAccCode FROM dbo.A_TotalAccIdent  WHERE TotalAccDesc = '" & LblKol.Text.Replace("'", "''") & "' "

                data_table = SQLLib.SelectX(str, Nothing, "", True, 0, 200, False, False, 3600)
                If data_table.Rows.Count = 0 Then Exit Sub
                DropForm._Code = data_table.Rows(0)("TotalAccCode")
                DropForm._FinancYear = FinancYear.Text
                DropForm._StrDocDate = dtpLogin.Text
                CodeDropDown.Location = LblKol.Location
                CodeDropDown.OpenDropDown()


            ' The remaining labels pass the current grid row's code: LblAst column 1, LblCost
            ' column 3, LblDet column 4 and lblDetailCode3 column 5, the same detail columns
            ' IsDetailValid uses.
            Case "LblAst"
                Dim DropForm As frmOverView = CodeDropDown.DropDownForm
                DropForm._Type = enmSearchCode.InqAst
                DropForm._Code = fgList(fgList.Row, 1)
                DropForm._FinancYear = FinancYear.Text
                DropForm._StrDocDate = dtpLogin.Text
                CodeDropDown.Location = LblAst.Location
                CodeDropDown.OpenDropDown()
            Case "LblCost"
                Dim DropForm As frmOverView = CodeDropDown.DropDownForm
                DropForm._Type = enmSearchCode.CostCode
                DropForm._Code = fgList(fgList.Row, 3)
                DropForm._FinancYear = FinancYear.Text
                DropForm._StrDocDate = dtpLogin.Text
                CodeDropDown.Location = LblCost.Location
                CodeDropDown.OpenDropDown()
            Case "LblDet"
                Dim DropForm As frmOverView = CodeDropDown.DropDownForm
                DropForm._Type = enmSearchCode.DtlAcc
                DropForm._Code = fgList(fgList.Row, 4)
                DropForm._FinancYear = FinancYear.Text
                DropForm._StrDocDate = dtpLogin.Text
                CodeDropDown.Location = LblDet.Location
                CodeDropDown.OpenDropDown()
            Case "lblDetailCode3"
                Dim DropForm As frmOverView = CodeDropDown.DropDownForm
                DropForm._Type = enmSearchCode.enmBankCode
                DropForm._Code = fgList(fgList.Row, 5)
                DropForm._FinancYear = FinancYear.Text
                DropForm._StrDocDate = dtpLogin.Text
                CodeDropDown.Location = lblDetailCode3.Location
                CodeDropDown.OpenDropDown()
        End Select

    End Sub


End Class
End Namespace
