' Shows how a chosen document is linked to parent and child documents of the kinds selected by the
' optBase, optRecive, optDelivery and optFact options, in one of two C1FlexGrid grids. A caller
' opens the form through outcall, which picks the kind option, fills year, type, number and id,
' chooses the header view or the item view through DetailFlag, runs retrieval and shows the form
' modally. Retrieval passes mode 1 to 4 from the checked option to TreeChildParrent and keeps the
' DataTable in RS_TreeChildParrent. Fill_DataFg or Fill_DataFg_D then copies that table into
' flxHeader or flxDetail, and Fill_ColorFg or Fill_ColorFg_D colors the rows using strOpt and the
' text boxes as shared state. Changing the option rebinds the type combo through Fill_Combo. A
' cell button in the header grid opens the linked document, and either grid can be exported to
' Excel or printed.
Option Strict Off
Option Explicit On


Imports System.Data.SqlClient
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB
Imports InvAcc.DevTools

Partial Public Class frmObjectRelation
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Column indexes of flxHeader. Fill_DataFg writes each result column under the matching name,
    ''' and coloring, cell-button lookup and printing address the same columns through these names.
    ''' </summary>
    Const clRow As Short = 0
    Const clCharacter As Short = 1
    Const clType As Short = 2
    Const clDesc As Short = 3
    Const clFNumber As Short = 4
    Const clParrentstrDate As Short = 5
    Const clParrentInvCode As Short = 6
    Const clParrentTempDocNo As Short = 7
    Const clCharacterChild As Short = 8
    Const clTypeChild As Short = 9
    Const clDescChild As Short = 10
    Const clChildstrDate As Short = 11
    Const clChildNumber As Short = 12
    Const clChildInvCode As Short = 13
    Const clChildTempDocNo As Short = 14
    Const clStatus As Short = 15
    Const clParrentGoodCode As Short = 16
    Const clParrentBatchNo As Short = 17
    Const clParrentBatchYear As Short = 18
    Const clParrentId As Short = 16
    Const clChildGoodCode As Short = 20
    Const clChildBatchNo As Short = 21
    Const clChildBatchYear As Short = 22
    Const clChildId As Short = 17

    ''' <summary>
    ''' Column indexes of flxDetail, the item-level grid filled by Fill_DataFg_D. From column 5 on
    ''' the order differs from flxHeader because amount, good code and batch columns are inserted,
    ''' so flxDetail cells must be addressed with the cl_D_ names.
    ''' </summary>
    Const cl_D_Row As Short = 0
    Const cl_D_Character As Short = 1
    Const cl_D_Type As Short = 2
    Const cl_D_Desc As Short = 3
    Const cl_D_FNumber As Short = 4
    Const cl_D_ParrentAmount As Short = 5
    Const cl_D_ParrentstrDate As Short = 6
    Const cl_D_ParrentInvCode As Short = 7
    Const cl_D_ParrentGoodCode As Short = 8
    Const cl_D_ParrentBatchNo As Short = 9
    Const cl_D_ParrentBatchYear As Short = 10
    Const cl_D_ParrentTempDocNo As Short = 11
    Const cl_D_CharacterChild As Short = 12
    Const cl_D_TypeChild As Short = 13
    Const cl_D_DescChild As Short = 14
    Const cl_D_ChildNumber As Short = 15
    Const cl_D_ChildstrDate As Short = 16
    Const cl_D_ChildInvCode As Short = 17
    Const cl_D_ChildGoodCode As Short = 18
    Const cl_D_ChildBatchNo As Short = 19
    Const cl_D_ChildBatchYear As Short = 20
    Const cl_D_ChildTempDocNo As Short = 21
    Const cl_D_Status As Short = 22
    Const cl_D_ParrentId As Short = 23

    ''' <summary>
    ''' Chooses the item-level grid when True and the header grid when False. It is set only in
    ''' outcall and is read by retrieval, export and printing to pick the grid.
    ''' </summary>
    Private DetailFlag As Boolean


    ''' <summary>
    ''' Holds the rows from the last TreeChildParrent call. Both fill methods read it by column
    ''' name, so the table must carry every column they read.
    ''' </summary>
    Private RS_TreeChildParrent As DataTable
    Private RS_FillBase As DataTable
    Private LooPBase_STR As String
    Private LooPGRDT_STR As String
    Private strSQLBase As String
    Private strSQLRecive As String
    Private strSQLDelivery As String
    Private strSQLFact As String
    ''' <summary>
    ''' Holds the label of the checked document kind. Load and the option handlers use the same four
    ''' strings that the fill methods write into column 1, so the coloring can find the requested
    ''' document with a plain text comparison.
    ''' </summary>
    Private strOpt As String
    Public chkCreateTB As Short
    Public chkCreateTBSe As Short
    Private Send_Base As String ' Basein source
    Private Send_FinancYear As String 'Financialyearforsource
    Private Send_TypeNo As Integer
    Private Send_Number As Integer
    Private strField As String
    Private intGoodRDType As Short

    ''' <summary>
    ''' Copies the combo's bound code into txtType. txtType_Validating does the reverse, so the type
    ''' can be chosen from the list or typed as a code.
    ''' </summary>
    Private Sub cmbType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.TextChanged

        txtType.Text = cmbType.SelectedValue

    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so the user can move through the inputs with Enter. Each KeyPress
    ''' handler below does the same for its own control.
    ''' </summary>
    Private Sub cmbType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbType.KeyPress
        If AscW(e.KeyChar) = 13 Then
            SendKeys.Send("{tab}")
        End If

    End Sub

    ''' <summary>
    ''' Requires a type and a financial year. It then maps the checked option to mode 1 to 4 and
    ''' asks TreeChildParrent for the rows. A blank number is sent as 0. For example, with optRecive
    ''' checked, type "5" and a blank number, the call is TreeChildParrent(2, year, "5", txtid.Text,
    ''' 0, DetailFlag).
    ''' </summary>
    Private Sub cmdRetrive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetrive.Click
        On Error GoTo errHand
        If txtType.Text = "" Then
            MsgBox("لطفا نوع را مشخص کنيد")
            txtType.Focus()
            Exit Sub
        End If

        If txtFinancYear.Text = "" Then
            MsgBox("لطفا سال مالي را مشخص کنيد")
            txtFinancYear.Focus()
            Exit Sub
        End If

        ' Select Case True runs the branch of the first checked option. If no option is checked,
        ' RS_TreeChildParrent keeps its previous table and the grid is refilled from it.
        Select Case True
                Case optBase.Checked
                    If txtNumber.Text = "" Then RS_TreeChildParrent = TreeChildParrent(1, txtFinancYear.Text, txtType.Text, txtid.Text, 0, DetailFlag) Else RS_TreeChildParrent = TreeChildParrent(1, txtFinancYear.Text, txtType.Text, txtid.Text, txtNumber.Text, DetailFlag)
                Case optRecive.Checked
                    If txtNumber.Text = "" Then RS_TreeChildParrent = TreeChildParrent(2, txtFinancYear.Text, txtType.Text, txtid.Text, 0, DetailFlag) Else RS_TreeChildParrent = TreeChildParrent(2, txtFinancYear.Text, txtType.Text, txtid.Text, txtNumber.Text, DetailFlag)
                Case optDelivery.Checked
                    If txtNumber.Text = "" Then RS_TreeChildParrent = TreeChildParrent(3, txtFinancYear.Text, txtType.Text, txtid.Text, 0, DetailFlag) Else RS_TreeChildParrent = TreeChildParrent(3, txtFinancYear.Text, txtType.Text, txtid.Text, txtNumber.Text, DetailFlag)
                Case optFact.Checked
                    If txtNumber.Text = "" Then RS_TreeChildParrent = TreeChildParrent(4, txtFinancYear.Text, txtType.Text, txtid.Text, 0, DetailFlag) Else RS_TreeChildParrent = TreeChildParrent(4, txtFinancYear.Text, txtType.Text, txtid.Text, txtNumber.Text, DetailFlag)
            End Select

        ' DetailFlag picks which grid is filled. The color pass must come after the data pass
        ' because it reads the cells just written.
        If Not DetailFlag Then
            Fill_DataFg()
            Fill_ColorFg()
        Else
            Fill_DataFg_D()
            Fill_ColorFg_D()
        End If

        ' Only flxHeader columns are auto-sized, in both views.
        flxHeader.AutoSize(0, flxHeader.Cols - 1, False, 0)
        cmdRetrive.Enabled = True
        Exit Sub
' Any error from validation, retrieval or filling ends up here and is shown as a message box.
errHand:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Opens the document behind the clicked header-grid row. The label in column 1 picks the form.
    ''' Column 2 gives the type, column 4 the number and column 6 the inventory code, and the first
    ''' four characters of the parent date in column 5 serve as the financial year. Every cell value
    ''' passes through SqlNumber or SqlText before it is joined into the WHERE text.
    ''' </summary>
    Private Sub flxHeader_CellButtonClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxHeader.CellButtonClick
        With flxHeader


            Dim SqlExec As String
            Dim strWhere As String
            Dim rs As DataTable
            Dim objfrmGRDB As frmGRDB
            Dim frmGood As frmGoodInOut
            Dim objFact As frmFact

            Select Case Trim(.Item(e.Row, 1))
                Case "مبنا"
                    ' Opens frmGRDB only when GRDBHeader holds a row with this type, year and
                    ' number.
                    strWhere = "TypeNo = " & SqlNumber(.Item(e.Row, 2)) & " And  FinancYear ='" & SqlText(Microsoft.VisualBasic.Left(.Item(e.Row, 5), 4)) & "' And RDBaseNo =" & SqlNumber(.Item(e.Row, 4))
                    SqlExec = "Select TypeNo,FinancYear,RDBaseNo From GRDBHeader Where " & strWhere

                    rs = SelectX(SqlExec)
                    If rs.Rows.Count > 0 Then
                        objfrmGRDB = New frmGRDB
                        Call objfrmGRDB.viewerCall(rs)
                        rs.Dispose()
                    End If


                Case "رسيد"
                    ' Receipt and transfer rows use the same query and differ only in RDType, 1 or
                    ' 2. They filter on the inventory code from column 6 rather than on the type
                    ' in column 2.
                    strWhere = "GH.RDType = 1 And  FinancYear ='" & SqlText(Microsoft.VisualBasic.Left(.Item(e.Row, 5), 4)) & "' And RDNo =" & SqlNumber(.Item(e.Row, 4)) & " And InvCode =" & SqlNumber(.Item(e.Row, 6))

                    frmGood = New frmGoodInOut
                    SqlExec = "SELECT  GH.RDType, GH.FinancYear, GH.InvCode, GH.RDNo, GT.BackFlag FROM  GoodRecDlvH AS GH INNER JOIN  GoodRDType AS GT ON GH.RDType = GT.RDType AND GH.TypeNo = GT.RecDlvType Where " & strWhere
                    rs = SelectX(SqlExec)


                    frmGood.viewerCall(rs, Me)
                    rs.Dispose()

                Case "تحويل"
                    strWhere = "GH.RDType = 2 And  FinancYear ='" & SqlText(Microsoft.VisualBasic.Left(.Item(e.Row, 5), 4)) & "' And RDNo =" & SqlNumber(.Item(e.Row, 4)) & " And InvCode =" & SqlNumber(.Item(e.Row, 6))
                    frmGood = New frmGoodInOut
                    SqlExec = "SELECT  GH.RDType, GH.FinancYear, GH.InvCode, GH.RDNo, GT.BackFlag FROM  GoodRecDlvH AS GH INNER JOIN  GoodRDType AS GT ON GH.RDType = GT.RDType AND GH.TypeNo = GT.RecDlvType Where " & strWhere
                    rs = SelectX(SqlExec)


                    frmGood.viewerCall(rs, Me)
                    rs.Dispose()

                Case "فاکتور"
                    ' Opens frmFact in history mode only when Fact holds a row with this type,
                    ' year and number.
                    strWhere = "TypeNo = " & SqlNumber(.Item(e.Row, 2)) & " And  FinancYear ='" & SqlText(Microsoft.VisualBasic.Left(.Item(e.Row, 5), 4)) & "' And FactNo =" & SqlNumber(.Item(e.Row, 4))

                    SqlExec = "Select TypeNo,FinancYear,FactNo From Fact Where " & strWhere
                    rs = SelectX(SqlExec)
                    If rs.Rows.Count > 0 Then
                        objFact = New frmFact
                        Call objFact.viewerCall(rs, Me, CallTypeEnum.History, 2)
                        rs.Dispose()
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Turns a cell value into a numeric SQL literal. After trimming, Val reads the leading number,
    ''' and the invariant culture keeps '.' as the decimal separator. For example, " 12a" gives "12"
    ''' and empty text gives "0", so the WHERE text always receives a number.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return Val(Trim(CStr(value))).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal; for example, "a'b"
    ''' becomes "a''b".
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    Private Sub flxHeader_KeyDown(sender As Object, e As KeyEventArgs) Handles flxHeader.KeyDown

    End Sub
    '
    Private Sub frmObjectRelation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Each combo query returns a code and a trimmed description, sorted by description.
        ' Receipt and delivery types come from the same GoodRDType table and are told apart by
        ' RDType 1 and 2.
        strSQLBase = "select TypeNo as code , rtrim(ltrim(TypeDsc)) as [desc] from basetype order by [desc]"
        strSQLRecive = "select RecDlvType as Code ,rtrim(ltrim(RecDlvTypeDsc)) as [Desc] from GoodRDType where RDType=1 order by [desc]"
        strSQLDelivery = "select RecDlvType as Code ,rtrim(ltrim(RecDlvTypeDsc)) as [Desc] from GoodRDType where RDType=2 order by [desc]"
        strSQLFact = "select TypeNo as code , rtrim(ltrim(TypeDsc)) as [desc]  from facttype order by [desc]"


        LooPBase_STR = "select distinct [character],Type,[desc],Father,characterChild,TypeChild,DescChild  From z_vwbasetype"
        LooPGRDT_STR = "select distinct [character],Type,[desc],Father,characterChild,TypeChild,DescChild  from z_vwgoodRDType"


        ' The base kind is the starting choice, which matches the base-type list bound to the
        ' combo just below.
        strOpt = "مبنا"
        RS_FillBase = SelectX(strSQLBase)
        cmbType.DataSource = RS_FillBase
        'به دست آوردن سال مالي

        txtFinancYear.Text = objYear.Financyear
        With flxHeader

            ' Merging the four parent columns with restricted columns shows a repeated parent only
            ' once across its child rows. Under this setting, a cell merges only when the cells to
            ' its left in the same row also merge.
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns

            .MergeCol(clCharacter) = True
            .MergeCol(clType) = True
            .MergeCol(clDesc) = True
            .MergeCol(clFNumber) = True
            ' The status column is filled with data but kept out of view.
            .ColHidden(clStatus) = True


        End With

        With flxDetail

            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns

            ' The header constants are used for the merge columns. For columns 1 to 4 they have the same values as
            ' the cl_D_ ones.
            .MergeCol(clCharacter) = True
            .MergeCol(clType) = True
            .MergeCol(clDesc) = True
            .MergeCol(clFNumber) = True
            .ColHidden(cl_D_Status) = True


        End With
    End Sub

    Private Sub optBase_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBase.CheckedChanged
        ' CheckedChanged fires both when an option is checked and when it is unchecked. Only the
        ' newly checked option reloads the combo and sets strOpt.
        If eventSender.Checked Then
            Fill_Combo(strSQLBase)
            strOpt = "مبنا"
        End If

    End Sub
    Private Sub optBase_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles optBase.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Delivery types are the GoodRDType rows with RDType 2.
    ''' </summary>
    Private Sub optDelivery_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDelivery.CheckedChanged
        If eventSender.Checked Then
            Fill_Combo(strSQLDelivery)
            strOpt = "تحويل"
        End If

    End Sub
    Private Sub optDelivery_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles optDelivery.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Invoice types come from facttype.
    ''' </summary>
    Private Sub optFact_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFact.CheckedChanged
        If eventSender.Checked Then
            Fill_Combo(strSQLFact)
            strOpt = "فاکتور"
        End If
    End Sub
    Private Sub optFact_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles optFact.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub optRecive_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRecive.CheckedChanged
        If eventSender.Checked Then
            Fill_Combo(strSQLRecive)
            strOpt = "رسيد"
        End If
    End Sub
    ''' <summary>
    ''' Clears the type, number and combo binding and resets the year to objYear.Financyear before
    ''' rebinding, so a code from the previous kind never carries over. Setting DataSource to
    ''' Nothing first detaches the old table. Any error ends the method silently and leaves the
    ''' combo unbound.
    ''' </summary>
    Sub Fill_Combo(ByRef strSQL As String)
        On Error GoTo errHand
        cmbType.DataSource = Nothing
        cmbType.Text = ""
        txtType.Text = ""
        txtNumber.Text = ""
        txtFinancYear.Text = objYear.Financyear
        RS_FillBase = SelectX(strSQL)


        cmbType.DataSource = RS_FillBase
        Exit Sub
errHand:

    End Sub

    Private Sub optRecive_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles optRecive.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtFinancYear_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFinancYear.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNumber_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumber.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtType.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If


    End Sub
    ''' <summary>
    ''' Pushes the typed code into the combo. Cancel is read and written back unchanged, so this
    ''' handler never keeps focus in txtType.
    ''' </summary>
    Private Sub txtType_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtType.Validating




        Dim Cancel As Boolean = eventArgs.Cancel


        cmbType.SelectedValue = txtType.Text
        eventArgs.Cancel = Cancel

    End Sub

    ''' <summary>
    ''' Colors flxHeader in layers. Columns 1 to 4 of every data row turn light blue. The row
    ''' matching the kind, type and number entered turns light green over those columns. Any row
    ''' with a blank child number then turns light yellow across all columns.
    ''' </summary>
    Sub Fill_ColorFg() 'Blue Color
        With flxHeader

            Dim i As Short

            ' StyleDisplay sets the base color of the whole block. The per-row StyleNew ranges
            ' below lay their colors over it.
            If .Rows > 1 Then .GetCellRange(1, 1, .Rows - 1, 4).StyleDisplay.BackColor = Color.LightBlue


            For i = 1 To .Rows - 1
                ' For example, with the receipt option, type "5" and number "120", a row whose
                ' columns 1, 2 and 4 hold the receipt label, "5" and "120" turns green.
                If .TextMatrix(i, 1) = strOpt Then
                    If .TextMatrix(i, 2) = txtType.Text Then
                        If .TextMatrix(i, 4) = txtNumber.Text Then
                            .GetCellRange(i, 1, i, 4).StyleNew.BackColor = Color.LightGreen

                        End If
                    End If
                End If
                'Light yella
                If Trim(.TextMatrix(i, clChildNumber)) = "" Then
                    ' Yellow is applied after green, so a requested row that has no child shows
                    ' yellow.
                    .GetCellRange(i, 1, i, .Cols - 1).StyleNew.BackColor = Color.LightYellow

                End If

            Next i

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds flxHeader from RS_TreeChildParrent, one grid row per result row. Columns are filled
    ''' by name through the cl constants. Null values become empty text.
    ''' </summary>
    Sub Fill_DataFg()

        Dim row As DataRow
        Dim i As Short

        On Error GoTo errHand
        ClearflxHeader()
        ' An empty result leaves only the fixed header row, because the grid was already cleared.
        If RS_TreeChildParrent.Rows.Count > 0 Then
            ' Set the Wait cursor.
            Me.Cursor = Cursors.WaitCursor

            With flxHeader
                ' Row 0 is the fixed header, so data rows run from 1 to Count, and column 0 holds
                ' that running number.
                .Rows = RS_TreeChildParrent.Rows.Count + 1

                i = 0
                For Each row In RS_TreeChildParrent.Rows
                    i = i + 1
                    .TextMatrix(i, 0) = i

                    ' Mode 1 to 4 becomes the matching kind label. A null mode gives " ", which
                    ' Trim turns into an empty string, and any other mode value also gives an
                    ' empty string.
                    .TextMatrix(i, clCharacter) = Trim(IIf(IsDBNull(row("ParrentMode")), " ", IIf(row("ParrentMode") = 1, "مبنا", IIf(row("ParrentMode") = 2, "رسيد", IIf(row("ParrentMode") = 3, "تحويل", IIf(row("ParrentMode") = 4, "فاکتور", ""))))))
                    Trim(IIf(IsDBNull(row("ParrentMode")), " ", row("ParrentMode")))
                    .TextMatrix(i, clType) = Trim(IIf(IsDBNull(row("ParrentTypeNo")), " ", row("ParrentTypeNo")))
                    .TextMatrix(i, clDesc) = Trim(IIf(IsDBNull(row("ParrentTypeDesc")), " ", row("ParrentTypeDesc")))
                    .TextMatrix(i, clFNumber) = Trim(IIf(IsDBNull(row("ParrentNumber")), " ", row("ParrentNumber")))

                    .TextMatrix(i, clCharacterChild) = Trim(IIf(IsDBNull(row("ChildMode")), " ", IIf(NullCheck(row("ChildMode"), 0) = 1, "مبنا", IIf(NullCheck(row("ChildMode"), 0) = 2, "رسيد", IIf(NullCheck(row("ChildMode"), 0) = 3, "تحويل", IIf(NullCheck(row("ChildMode"), 0) = 4, "فاکتور", ""))))))
                    .TextMatrix(i, clTypeChild) = Trim(IIf(IsDBNull(row("ChildTypeNo")), " ", row("ChildTypeNo")))
                    .TextMatrix(i, clDescChild) = Trim(IIf(IsDBNull(row("ChildTypeDesc")), " ", row("ChildTypeDesc")))
                    .TextMatrix(i, clChildNumber) = Trim(IIf(IsDBNull(row("ChildNumber")), " ", row("ChildNumber")))

                    ' Trimming the " " placeholder leaves an empty string. Fill_ColorFg tests for
                    ' that empty string when it decides a row has no child.
                    .TextMatrix(i, clParrentstrDate) = Trim(IIf(IsDBNull(row("ParrentstrDate")), " ", row("ParrentstrDate")))
                    .TextMatrix(i, clParrentInvCode) = Trim(IIf(IsDBNull(row("ParrentInvCode")), " ", row("ParrentInvCode")))
                    .TextMatrix(i, clParrentTempDocNo) = Trim(IIf(IsDBNull(row("ParrentTempDocNo")), " ", row("ParrentTempDocNo")))

                    .TextMatrix(i, clChildstrDate) = Trim(IIf(IsDBNull(row("ChildstrDate")), " ", row("ChildstrDate")))
                    .TextMatrix(i, clChildInvCode) = Trim(IIf(IsDBNull(row("ChildInvCode")), " ", row("ChildInvCode")))
                    .TextMatrix(i, clChildTempDocNo) = Trim(IIf(IsDBNull(row("ChildTempDocNo")), " ", row("ChildTempDocNo")))

                    ' Stores a "table.column=" prefix followed by the parent id. Mode 1 uses
                    ' GRDBHeader, modes 2 and 3 use GoodRecDlvH, and any other mode uses Fact. For
                    ' example, mode 2 with id 57 gives "GoodRecDlvH.idRD=57".
                    .TextMatrix(i, clParrentId) = IIf(row("ParrentMode") = 1, "GRDBHeader.idGRDB=", IIf(row("ParrentMode") = 2 Or row("ParrentMode") = 3, "GoodRecDlvH.idRD=", "Fact.idFact=")) + Trim(NullCheck(row("ParrentId"), " "))
                    .TextMatrix(i, clStatus) = Trim(IIf(IsDBNull(row("Status")), " ", row("Status")))
                Next row


            End With
        End If
        ' Set the Arrow cursor.
        Me.Cursor = Cursors.Default
        Exit Sub
' An error stops the fill without a message.
errHand:


    End Sub

    ''' <summary>
    ''' Applies the same three color layers to flxDetail. Columns 1, 2 and 4 there hold the kind,
    ''' type and number, as in flxHeader.
    ''' </summary>
    Sub Fill_ColorFg_D() 'Blue Color
        With flxDetail
            Dim i As Short
            If .Rows > 1 Then .GetCellRange(1, 1, .Rows - 1, 4).StyleDisplay.BackColor = Color.LightBlue

            For i = 1 To .Rows - 1
                If .TextMatrix(i, 1) = strOpt Then
                    If .TextMatrix(i, 2) = txtType.Text Then
                        If .TextMatrix(i, 4) = txtNumber.Text Then
                            .GetCellRange(i, 1, i, 4).StyleNew.BackColor = Color.LightGreen

                        End If
                    End If
                End If
                'Light yella


                If Trim(.TextMatrix(i, cl_D_ChildNumber)) = "" Then
                    ' A blank child number marks an item that has no child link.
                    .GetCellRange(i, 1, i, .Cols - 1).StyleNew.BackColor = Color.LightYellow

                End If

            Next i
        End With
    End Sub
    ''' <summary>
    ''' Fills flxDetail the same way that Fill_DataFg fills flxHeader. It adds the parent and child
    ''' good code, batch number and batch year, and the parent amount.
    ''' </summary>
    Sub Fill_DataFg_D()
        On Error GoTo errHand
        Dim row As DataRow
        Dim i As Short
        ClearflxDetail()
        If RS_TreeChildParrent.Rows.Count > 0 Then
            ' Set the Wait cursor.
            Me.Cursor = Cursors.WaitCursor

            With flxDetail
                .Rows = RS_TreeChildParrent.Rows.Count + 1
                i = 0
                For Each row In RS_TreeChildParrent.Rows
                    i = i + 1
                    .TextMatrix(i, cl_D_Row) = i
                    .TextMatrix(i, cl_D_Character) = Trim(IIf(IsDBNull(row("ParrentMode")), " ", IIf(row("ParrentMode") = 1, "مبنا", IIf(row("ParrentMode") = 2, "رسيد", IIf(row("ParrentMode") = 3, "تحويل", IIf(row("ParrentMode") = 4, "فاکتور", ""))))))
                    Trim(IIf(IsDBNull(row("ParrentMode")), " ", row("ParrentMode")))
                    .TextMatrix(i, cl_D_Type) = Trim(IIf(IsDBNull(row("ParrentTypeNo")), " ", row("ParrentTypeNo")))
                    .TextMatrix(i, cl_D_Desc) = Trim(IIf(IsDBNull(row("ParrentTypeDesc")), " ", row("ParrentTypeDesc")))
                    .TextMatrix(i, cl_D_FNumber) = Trim(IIf(IsDBNull(row("ParrentNumber")), " ", row("ParrentNumber")))
                    .TextMatrix(i, cl_D_ParrentGoodCode) = Trim(IIf(IsDBNull(row("ParrentGoodCode")), " ", row("ParrentGoodCode")))
                    .TextMatrix(i, cl_D_ParrentBatchNo) = Trim(IIf(IsDBNull(row("ParrentBatchNo")), " ", row("ParrentBatchNo")))
                    .TextMatrix(i, cl_D_ParrentBatchYear) = Trim(IIf(IsDBNull(row("ParrentBatchYear")), " ", row("ParrentBatchYear")))

                    .TextMatrix(i, cl_D_CharacterChild) = Trim(IIf(IsDBNull(row("ChildMode")), " ", IIf(NullCheck(row("ChildMode"), 0) = 1, "مبنا", IIf(NullCheck(row("ChildMode"), 0) = 2, "رسيد", IIf(NullCheck(row("ChildMode"), 0) = 3, "تحويل", IIf(NullCheck(row("ChildMode"), 0) = 4, "فاکتور", ""))))))
                    .TextMatrix(i, cl_D_TypeChild) = Trim(IIf(IsDBNull(row("ChildTypeNo")), " ", row("ChildTypeNo")))
                    .TextMatrix(i, cl_D_DescChild) = Trim(IIf(IsDBNull(row("ChildTypeDesc")), " ", row("ChildTypeDesc")))
                    .TextMatrix(i, cl_D_ChildNumber) = Trim(IIf(IsDBNull(row("ChildNumber")), " ", row("ChildNumber")))
                    .TextMatrix(i, cl_D_ChildGoodCode) = Trim(IIf(IsDBNull(row("ChildGoodCode")), " ", row("ChildGoodCode")))
                    .TextMatrix(i, cl_D_ChildBatchNo) = Trim(IIf(IsDBNull(row("ChildBatchNo")), " ", row("ChildBatchNo")))
                    .TextMatrix(i, cl_D_ChildBatchYear) = Trim(IIf(IsDBNull(row("ChildBatchYear")), " ", row("ChildBatchYear")))

                    .TextMatrix(i, cl_D_ParrentstrDate) = Trim(IIf(IsDBNull(row("ParrentstrDate")), " ", row("ParrentstrDate")))
                    .TextMatrix(i, cl_D_ParrentInvCode) = Trim(IIf(IsDBNull(row("ParrentInvCode")), " ", row("ParrentInvCode")))
                    .TextMatrix(i, cl_D_ParrentAmount) = Trim(IIf(IsDBNull(row("ParrentAmount")), " ", row("ParrentAmount")))
                    .TextMatrix(i, cl_D_ParrentTempDocNo) = Trim(IIf(IsDBNull(row("ParrentTempDocNo")), " ", row("ParrentTempDocNo")))

                    .TextMatrix(i, cl_D_ChildstrDate) = Trim(IIf(IsDBNull(row("ChildstrDate")), " ", row("ChildstrDate")))
                    .TextMatrix(i, cl_D_ChildInvCode) = Trim(IIf(IsDBNull(row("ChildInvCode")), " ", row("ChildInvCode")))
                    .TextMatrix(i, cl_D_ChildTempDocNo) = Trim(IIf(IsDBNull(row("ChildTempDocNo")), " ", row("ChildTempDocNo")))

                    .TextMatrix(i, cl_D_Status) = Trim(IIf(IsDBNull(row("Status")), " ", row("Status")))
                    ' Builds the item-level prefix. Mode 1 uses GoodRDBase.id, modes 2 and 3 use
                    ' GoodRecDlv.RD_UID, and any other mode uses FactItem1.FactRowId. The parent
                    ' id follows the prefix.
                    .TextMatrix(i, cl_D_ParrentId) = IIf(row("ParrentMode") = 1, "GoodRDBase.id=", IIf(row("ParrentMode") = 2 Or row("ParrentMode") = 3, "GoodRecDlv.RD_UID=", "FactItem1.FactRowId=")) + Trim(NullCheck(row("ParrentId"), " "))

                Next row


            End With
        End If



        ' Set the Arrow cursor.
        Me.Cursor = Cursors.Default
        Exit Sub
errHand:


    End Sub
    ''' <summary>
    ''' Removes data rows from the last one up to row 1, so each index stays valid and the fixed row
    ''' 0 survives. For example, with Rows = 4 it removes rows 3, 2 and 1.
    ''' </summary>
    Sub ClearflxHeader()


        Dim i As Integer


        If flxHeader.Rows - 1 > 0 Then


            With flxHeader
                For i = .Rows - 1 To 1 Step -1
                    .RemoveItem(i)
                Next i

            End With
        End If
    End Sub
    ''' <summary>
    ''' Clears flxDetail the same way, keeping its fixed header row.
    ''' </summary>
    Sub ClearflxDetail()

        Dim i As Integer

        If flxDetail.Rows - 1 > 0 Then


            With flxDetail
                For i = .Rows - 1 To 1 Step -1
                    .RemoveItem(i)
                Next i

            End With
        End If
    End Sub
    ''' <summary>
    ''' Entry point for other forms. It sets up the filters, runs retrieval and shows the form
    ''' modally.
    ''' </summary>
    Public Sub outcall(ByRef FormMode_ As Short, ByRef FinancYear_ As String, ByRef TypeNo_ As Short, ByRef Number_ As Integer, ByRef id_ As Integer, Optional ByRef OutCommandFlag As Boolean = True, Optional ByRef DetailFlag_ As Boolean = False)

        ' Set the Wait cursor.
        Me.Cursor = Cursors.WaitCursor

        ' FormMode_ is one lower than the mode sent to TreeChildParrent: 0 selects the base
        ' option, which later sends 1, and 3 selects invoices, which sends 4. Any other value
        ' leaves the current option checked.
        Select Case FormMode_
            Case 0
                optBase.Checked = True
            Case 1
                optRecive.Checked = True
            Case 2
                optDelivery.Checked = True
            Case 3
                optFact.Checked = True
        End Select

        ' DetailFlag must be set before retrieval because cmdRetrive_Click uses it to choose the
        ' grid to fill.
        DetailFlag = DetailFlag_
        If Not DetailFlag Then
            flxHeader.Visible = True
            flxDetail.Visible = False
            Me.Text = "ارجاع سربرگ"
        Else
            flxHeader.Visible = False
            flxDetail.Visible = True
            Me.Text = "ارجاع اقلام"
        End If

        ' The text boxes are filled after the option is set because Fill_Combo, run from
        ' CheckedChanged, clears type and number and resets the year.
        txtFinancYear.Text = FinancYear_
        txtType.Text = TypeNo_
        txtNumber.Text = Number_
        txtid.Text = id_

        ' The grid is filled before ShowDialog, which blocks until the form closes. The cursor is
        ' reset only after that.
        cmdRetrive_Click(cmdRetrive, New System.EventArgs())
        Me.ShowDialog()
        ' Set the Arrow cursor.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the grid in use, including its fixed header row, to an .xls file the user chooses.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        Dim oSaveFileDialog As New SaveFileDialog
        Dim SaveTitle As String = ""
        ' An error while saving, such as a locked file, is shown once the export ends.
        On Error Resume Next
        oSaveFileDialog.Filter = "Excel files (*.xls)|*.xls"
        oSaveFileDialog.Title = "ذخیره فایل اکسل"
        oSaveFileDialog.DefaultExt = "xls"
        oSaveFileDialog.OverwritePrompt = True
        oSaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        oSaveFileDialog.RestoreDirectory = True
        If oSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveTitle = oSaveFileDialog.FileName
            ' Clearing Err here drops any error left from setting up the dialog, so only a save
            ' failure is reported.
            Err.Clear()
            If Not DetailFlag Then
                flxHeader.SaveExcel(SaveTitle, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
            Else
                flxDetail.SaveExcel(SaveTitle, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
            End If
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End If
        oSaveFileDialog.Dispose()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the grid in use with the child-side columns hidden. Redraw is switched off while
    ''' columns are toggled.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click

        If Not DetailFlag Then

            Dim Description As String = "ارجاع سربرگ"


            With flxHeader

                ' Keeps the current redraw setting so it can be restored after printing.
                Dim redrawSettings As C1.Win.C1FlexGrid.Classic.RedrawSettings = .Redraw
                .ExtendLastCol = False
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                .ColHidden(clParrentTempDocNo) = True
                .ColHidden(clCharacterChild) = True
                .ColHidden(clTypeChild) = True
                .ColHidden(clChildstrDate) = True
                .ColHidden(clChildNumber) = True
                .ColHidden(clChildInvCode) = True
                .ColHidden(clChildTempDocNo) = True

                .PrintGrid(Description, True, 2, 100, 500)

                ' Each column hidden above is shown again, and ExtendLastCol is set back to True
                ' whatever its value was before.
                .ColHidden(clParrentTempDocNo) = False
                .ColHidden(clCharacterChild) = False
                .ColHidden(clTypeChild) = False
                .ColHidden(clChildstrDate) = False
                .ColHidden(clChildNumber) = False
                .ColHidden(clChildInvCode) = False
                .ColHidden(clChildTempDocNo) = False
                .ExtendLastCol = True

                .Redraw = redrawSettings
            End With
        Else
            ' The item view hides the child good code and batch columns and the status column
            ' while printing.
            Dim Description As String = "ارجاع اقلام"

            With flxDetail

                Dim redrawSettings As C1.Win.C1FlexGrid.Classic.RedrawSettings = .Redraw
                .ExtendLastCol = False
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                .ColHidden(cl_D_ParrentTempDocNo) = True
                .ColHidden(cl_D_CharacterChild) = True
                .ColHidden(cl_D_TypeChild) = True
                .ColHidden(cl_D_ChildstrDate) = True
                .ColHidden(cl_D_ChildInvCode) = True
                .ColHidden(cl_D_ChildGoodCode) = True
                .ColHidden(cl_D_ChildBatchNo) = True
                .ColHidden(cl_D_ChildBatchYear) = True
                .ColHidden(cl_D_ChildTempDocNo) = True
                .ColHidden(cl_D_Status) = True

                .PrintGrid(Description, True, 2, 100, 500)

                ' Each column hidden for the printout is shown again here, with the same list in
                ' the same order.
                .ColHidden(cl_D_ParrentTempDocNo) = False
                .ColHidden(cl_D_CharacterChild) = False
                .ColHidden(cl_D_TypeChild) = False
                .ColHidden(cl_D_ChildstrDate) = False
                .ColHidden(cl_D_ChildInvCode) = False
                .ColHidden(cl_D_ChildGoodCode) = False
                .ColHidden(cl_D_ChildBatchNo) = False
                .ColHidden(cl_D_ChildBatchYear) = False
                .ColHidden(cl_D_ChildTempDocNo) = False
                .ColHidden(cl_D_Status) = False
                .ExtendLastCol = True

                .Redraw = redrawSettings
            End With


        End If



    End Sub


End Class
