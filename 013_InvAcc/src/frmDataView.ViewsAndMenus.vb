' Handles how the form's data is shown and acted on: switching the grid between table, layout-card
' and card views, painting card captions, exporting to Excel, and opening the source document of
' the focused row. RdView changes which view EqList shows. It also decides whether the replace
' button and the editable grid are available. The right-click menu on EqGrid leads to the handlers
' that read the focused row by field name. _LFormMode picks which document form is opened, and
' _LForFilter lets the form return a description to Dsc_Srch and close.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing
Imports System.Drawing.SystemIcons
Imports DevExpress.XtraEditors
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports System.Math
Imports JMPUB
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports InvAcc.JDBPr

Partial Friend Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Paints every layout card caption itself. The focused card gets a navy gradient and white
    ''' text, and other cards get a khaki gradient and chocolate text.
    ''' </summary>
    Private Sub EqLayout_CustomDrawCardCaption(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Layout.Events.LayoutViewCustomDrawCardCaptionEventArgs) Handles EqLayout.CustomDrawCardCaption
        Dim lay As LayoutView = CType(sender, LayoutView)
        Dim isFocus As Boolean = (e.RowHandle = lay.FocusedRowHandle)
        ' make it more attractive if it is focused
        Dim br As Brush
        If isFocus Then
            br = e.Cache.GetGradientBrush(e.CaptionBounds, Color.LavenderBlush, Color.Navy, Drawing2D.LinearGradientMode.Vertical)
        Else
            br = e.Cache.GetGradientBrush(e.CaptionBounds, Color.Cornsilk, Color.DarkKhaki, Drawing2D.LinearGradientMode.Vertical)
        End If
        ' determine the text color
        Dim textBrush As Object = IIf(isFocus, Brushes.White, Brushes.Chocolate)
        ' The border is drawn on the full caption bounds. The fill is inset 1 pixel and the text a
        ' further 2 pixels on each side, so neither covers the 3D border.
        Dim r As Rectangle = e.CaptionBounds
        ' draw the border
        ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.RaisedInner)
        ' fill the rect
        r.Inflate(-1, -1)
        e.Graphics.FillRectangle(br, r)
        ' calc the text bounds
        r.Inflate(-2, 0)
        ' draw the string
        e.Appearance.DrawString(e.Cache, "سال " & lay.GetRowCellDisplayText(e.RowHandle, clFinancYear) & "سند " & lay.GetRowCellDisplayText(e.RowHandle, clTempDocNo), r, textBrush)
        ' Marks the caption as painted so the default caption drawing does not run over this one.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs only when the grid has rows and the focused column allows editing. It opens
    ''' frmSearchGrid without waiting for it to close, passing EqGrid so that form works on this
    ''' grid's rows.
    ''' </summary>
    Private Sub CmdReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReplace.Click
        If EqGrid.RowCount > 0 Then
            If EqGrid.FocusedColumn.OptionsColumn.AllowEdit = True Then
                Dim l_format As New frmSearchGrid(EqGrid)
                l_format.Show()
            Else
                ' Shown when the focused column is read-only. The message says that where an
                ' account code and description both appear, only the code column can be edited.
                MsgBox("  ابتدا ستون قابل اصلاح را انتخاب کنید در صورت وجود کد حساب و شرح حساب فقط ستون کد قابل اصلاح می باشد که منطقا پس از اصلاح کد شرح نیز اصلاح می گردد")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 shows the editable table grid together with the replace button and its label.
    ''' Indexes 1 and 2 hide them and show the layout or card view read-only, so replacing works
    ''' only in the table view.
    ''' </summary>
    Private Sub RdView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdView.SelectedIndexChanged
        Select Case RdView.SelectedIndex
            Case 0
                CmdReplace.Visible = True
                Label2.Visible = True
                EqGrid.OptionsBehavior.Editable = True
                EqList.MainView = EqGrid
            Case 1
                CmdReplace.Visible = False
                Label2.Visible = False
                EqLayout.OptionsBehavior.Editable = False
                EqList.MainView = EqLayout
            Case 2
                CmdReplace.Visible = False
                Label2.Visible = False
                EqCard.OptionsBehavior.Editable = False
                EqList.MainView = EqCard
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 shows the date-range labels and inputs. Any other index shows the document-number
    ''' range inputs instead, so only one pair of range fields is visible at a time.
    ''' </summary>
    Private Sub RadSelDocType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadSelDocType.SelectedIndexChanged
        If Me.RadSelDocType.SelectedIndex = 0 Then
            LblDocNoF.Visible = False
            LblDocNoTo.Visible = False
            LbtDocDateF.Visible = True
            LbtDocDateTo.Visible = True
            txtDocF.Visible = False
            txtDocTo.Visible = False
            TxtFdate.Visible = True
            TxtTdate.Visible = True
        Else
            LblDocNoF.Visible = True
            LblDocNoTo.Visible = True
            LbtDocDateF.Visible = False
            LbtDocDateTo.Visible = False
            txtDocF.Visible = True
            txtDocTo.Visible = True
            TxtFdate.Visible = False
            TxtTdate.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the right mouse button opens the pop_gcat menu, placed at the pointer coordinates given
    ''' by the event and shown over this form.
    ''' </summary>
    Private Sub frm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EqGrid.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            pop_gcat.Show(Me, e.Location.X, e.Location.Y)
        End If
    End Sub

    ''' <summary>
    ''' Opens the source document of the focused row through DevTools.InvokeStringMethod, which
    ''' takes a type name, the method name outcallInvoke and a positional argument array. _LFormMode
    ''' chooses the target form and the key field. Nothing is opened when that key is not above
    ''' zero. The array passes this form and the row's idRow or ItemRow value as its last items.
    ''' </summary>
    Private Sub MnuGoodRecdlv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGoodRecdlv.Click
        If EqGrid.RowCount > 0 Then
            Cursor = Cursors.WaitCursor
            Dim L_AssemblyName As String
            Dim L_MethodName As String
            Select Case _LFormMode
                Case 0
                    If EqGrid.GetFocusedRowCellValue("TempDocNo") > 0 Then
                        L_AssemblyName = "RP.frmDocumentRecodring, RP"
                        L_MethodName = "outcallInvoke"
                        DevTools.InvokeStringMethod(L_AssemblyName, L_MethodName, New Object() {EqGrid.GetFocusedRowCellValue("FinancYear"), Convert.ToInt32(EqGrid.GetFocusedRowCellValue("TempDocNo")), Convert.ToInt32(-1), EqGrid.GetFocusedRowCellValue("ArticleDesc"), Me, Convert.ToDecimal(EqGrid.GetFocusedRowCellValue("idRow"))})
                    End If
                ' Modes 1 and 2 both open the goods in/out form. RDType and BackFlag are passed
                ' from the row, so one branch serves both modes.
                Case 1 To 2
                    If EqGrid.GetFocusedRowCellValue("RDNo") > 0 Then
                        L_AssemblyName = "InvAcc.frmGoodInOut"
                        L_MethodName = "outcallInvoke"
                        DevTools.InvokeStringMethod(L_AssemblyName, L_MethodName, New Object() {CallTypeEnum.Exec, Convert.ToInt16(EqGrid.GetFocusedRowCellValue("RDType")), Convert.ToInt16(EqGrid.GetFocusedRowCellValue("BackFlag")), EqGrid.GetFocusedRowCellValue("FinancYear"), Convert.ToInt32(EqGrid.GetFocusedRowCellValue("RDNo")), Convert.ToInt16(EqGrid.GetFocusedRowCellValue("InvCode")), False, False, Me, Convert.ToDecimal(EqGrid.GetFocusedRowCellValue("ItemRow"))})
                    End If
                Case 3
                    If EqGrid.GetFocusedRowCellValue("RDBaseNo") > 0 Then
                        L_AssemblyName = "InvAcc.frmGRDB"
                        L_MethodName = "outcallInvoke"
                        DevTools.InvokeStringMethod(L_AssemblyName, L_MethodName, New Object() {EqGrid.GetFocusedRowCellValue("FinancYear"), Convert.ToInt32(EqGrid.GetFocusedRowCellValue("RDBaseNo")), Convert.ToInt16(EqGrid.GetFocusedRowCellValue("TypeNo")), Me, Convert.ToDecimal(EqGrid.GetFocusedRowCellValue("ItemRow"))})
                    End If
                Case 4
                    If EqGrid.GetFocusedRowCellValue("FactNo") > 0 Then
                        L_AssemblyName = "InvAcc.frmFact"
                        L_MethodName = "outcallInvoke"
                        DevTools.InvokeStringMethod(L_AssemblyName, L_MethodName, New Object() {EqGrid.GetFocusedRowCellValue("FinancYear"), Convert.ToInt32(EqGrid.GetFocusedRowCellValue("FactNo")), Convert.ToInt16(EqGrid.GetFocusedRowCellValue("TypeNo")), CallTypeEnum.Exec, Convert.ToInt16(2), Me, Convert.ToDecimal(EqGrid.GetFocusedRowCellValue("ItemRow"))})
                    End If
                ' Mode 5 sends the same call and arguments as mode 4, including the constant 2
                ' after CallTypeEnum.Exec.
                Case 5
                    If EqGrid.GetFocusedRowCellValue("FactNo") > 0 Then
                        L_AssemblyName = "InvAcc.frmFact"
                        L_MethodName = "outcallInvoke"
                        DevTools.InvokeStringMethod(L_AssemblyName, L_MethodName, New Object() {EqGrid.GetFocusedRowCellValue("FinancYear"), Convert.ToInt32(EqGrid.GetFocusedRowCellValue("FactNo")), Convert.ToInt16(EqGrid.GetFocusedRowCellValue("TypeNo")), CallTypeEnum.Exec, Convert.ToInt16(2), Me, Convert.ToDecimal(EqGrid.GetFocusedRowCellValue("ItemRow"))})
                    End If
            End Select
            ' The wait cursor is reset only on this path, after the Select finishes.
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExpExcel.Click
        SaveTo(" ذخیره فایل اکسل", "XLSX Documents|*.xlsx", "XLSX")
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid. The dialog opens in My Documents and asks before overwriting
    ''' a file. The grid is always written as XLSX, because SaveFormat is used only as the dialog's
    ''' default extension.
    ''' </summary>
    Private Sub SaveTo(ByVal title As String, ByVal filter As String, ByVal SaveFormat As String)
        If EqGrid.RowCount = 0 Then Exit Sub
        Dim SaveFFD As New SaveFileDialog
        Dim myFileName As String

        ' A failed export shows the error message to the user.

        SaveFFD.Filter = filter
        SaveFFD.Title = title
        SaveFFD.DefaultExt = SaveFormat
        SaveFFD.OverwritePrompt = True
        SaveFFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SaveFFD.RestoreDirectory = True
        If SaveFFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myFileName = SaveFFD.FileName
            If Not (myFileName = "") Then
                ' The cursor in use before the export is saved so it can be restored after either
                ' a successful or a failed export.
                Dim CursorSave As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Try
                    EqGrid.ExportToXlsx(myFileName)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Cursor.Current = CursorSave
            End If
        End If
        ' The dialog is disposed on every path that reaches this line, whether the user saved or
        ' cancelled.
        SaveFFD.Dispose()
    End Sub

    ''' <summary>
    ''' Acts only when the form was opened for filtering, and only mode 0 is handled. It builds a
    ''' description, stores it in Dsc_Srch.fvpDesc and closes the form, so the caller can read the
    ''' value after the form closes.
    ''' </summary>
    Private Sub MnuSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSel.Click
        If _LForFilter = True Then
            Select Case _LFormMode
                Case 0
                    Dim l_desc As String = ""
                    ' On a group row the group's value is used as the description. On a data row
                    ' the display texts of FinancYear, StrDocDate, TempDocNo and BDocDesc are
                    ' joined with hyphens. For example, year 1402 and document 15 give
                    ' "1402-<date>-15-<description>".
                    If EqGrid.IsGroupRow(EqGrid.FocusedRowHandle) Then
                        l_desc = EqGrid.GetGroupRowValue(EqGrid.FocusedRowHandle)
                    Else
                        l_desc = EqGrid.GetFocusedRowCellDisplayText("FinancYear") & "-" & EqGrid.GetFocusedRowCellDisplayText("StrDocDate") & "-" & EqGrid.GetFocusedRowCellDisplayText("TempDocNo") & "-" & EqGrid.GetFocusedRowCellDisplayText("BDocDesc")
                    End If
                    Dsc_Srch.fvpDesc = l_desc
                    Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The RowId column shows a 1-based number taken from the data-source row index, so source row
    ''' 0 shows "1". The number follows the source order, not the position after sorting. Rows with
    ''' a negative source index, such as group rows, keep their default text.
    ''' </summary>
    Private Sub EqGrid_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles EqGrid.CustomColumnDisplayText
        Dim gView As GridView = TryCast(sender, GridView)
        If (e.Column.FieldName = "RowId") AndAlso e.ListSourceRowIndex >= 0 Then
            e.DisplayText = (e.ListSourceRowIndex + 1).ToString()
        End If
    End Sub

    ''' <summary>
    ''' Numbers the grid's columns 0 to 35 in order. Several names, such as FinancYear, TempDocNo,
    ''' StrDocDate, BDocDesc and idRow, match the field names the handlers above read as strings.
    ''' </summary>
    Public Enum GridCol
        RowId = 0
        Sel = 1
        AutoFlag = 2
        DocStatus = 3
        DocStatusName = 4
        FinancYear = 5
        TempDocNo = 6
        AlDocNo = 7
        TotaldocNo = 8
        StrDocDate = 9
        DocDate = 10
        InsertDate = 11
        SystemCode = 12
        SysDesc = 13
        UserCode = 14
        UserName = 15
        OKUserCode = 16
        OKUserName = 17
        DocOpCode = 18
        BDocDesc = 19
        DocDesc = 20
        TotalAccCode = 21
        TotalAccDesc = 22
        AstAccCode = 23
        AstAccDesc = 24
        DetailAccCode2 = 25
        DetailAccDesc2 = 26
        DetailAccCode = 27
        DetailAccDesc1 = 28
        DetailAccCode3 = 29
        DetailAccDesc3 = 30
        Article = 31
        DebtPrice = 32
        CredPrice = 33
        idRow = 34
        idAutoDoc = 35
    End Enum

End Class
