' Edits one row of the As_BaseZclb table in a modal dialog. It either inserts a new row or updates
' an existing one, depending on the state passed to outcall. The caller passes a tree node: on
' first activation the form either seeds an empty entry from that node or loads the row whose ID
' is the node's Name. Six account-code boxes each pair with a description box, where F2 opens a
' lookup and leaving the box fills the description from A_AstAccIdent. OK builds an INSERT or
' UPDATE string from the boxes, turning blank codes into NULL, and closes the form only when the
' command succeeds.
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports JMPUB.sqlLib
Imports JMPUB.DtsType
Imports JMPUB.GridTool
Imports JMPUB.Tools
Imports DevExpress.XtraEditors

Friend Class frmBaseEdit
	Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set True in Load and cleared on the first Activated, so the field setup runs once even
    ''' though Activated fires each time the dialog regains focus.
    ''' </summary>
    Dim first As Boolean
    Public GCode_ As Short
    ''' <summary>
    ''' For an insert, cNode_'s Name becomes secondID and its parent's Name becomes firstID. For an
    ''' edit, its Name is the row ID and its Text is refreshed after saving.
    ''' </summary>
    Public cNode_, pNode_ As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' 2 means insert and 3 means update; any other value leaves the fields untouched and lets OK
    ''' close without writing.
    ''' </summary>
    Public State_ As Short
    ''' <summary>
    ''' The fields must be set before ShowDialog because Load and Activated read them while the
    ''' dialog opens; the call blocks until the form closes.
    ''' </summary>
    Public Sub outcall(ByVal cNode As System.Windows.Forms.TreeNode, ByVal S As Short)
        cNode_ = cNode
        State_ = S
        Me.ShowDialog()
    End Sub

    Private Sub frmGoodGrpEdit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If first Then
            first = False
            TxtSecondId.Enabled = False
            Select Case State_
                ' New entry: the secondID box shows the node's Name and stays disabled. The
                ' depreciation choice starts at index 0, the choice for which the combo handler
                ' zeroes and disables both numeric boxes.
                Case 2
                    TxtSecondId.Text = cNode_.Name
                    TxtZclb.Text = cNode_.Text
                    TxtAstCode.Text = ""
                    TxtAstDesc.Text = ""
                    CmbZjfs.SelectedIndex = 0
                    TxtNx.Text = 0
                    TxtJczl.Text = 0
                    TxtDepAstCode.Text = ""
                    TxtDepAstDesc.Text = ""
                    TxtCalcAstCode.Text = ""
                    TxtCalcAstDesc.Text = ""
                    TxtClrAstCode.Text = ""
                    TxtClrAstDesc.Text = ""
                    TxtSaleAstCode.Text = ""
                    TxtSaleAstDesc.Text = ""
                    TxtModAstCode.Text = ""
                    TxtModAstDesc.Text = ""
                Case 3
                    Dim sqlstr As String
                    ' The node's Name is joined straight into the filter, so it must hold a
                    ' numeric ID.
                    sqlstr = "ID=" & cNode_.Name

                    ' A row no longer found is reported, and OK is disabled before Rows(0) is read.
                    Dim dt As DataTable = UseX("As_BaseZclb", sqlstr, Nothing, "", 0, 200, False, 3600)
                    If dt.Rows.Count = 0 Then
                        JMPUB.Message.Msg("Internal Error, Parent record not found ", MsgBoxStyle.OkOnly)
                        CmdOk.Enabled = False
                        Exit Sub
                    End If

                    TxtZclb.Text = dt.Rows(0)!zclb
                    TxtSecondId.Text = NullCheck(dt.Rows(0)!secondID, "")
                    CmbZjfs.EditValue = dt.Rows(0)!zjff
                    TxtNx.Text = NullCheck(dt.Rows(0)!nx, 0)
                    TxtJczl.Text = NullCheck(dt.Rows(0)!jczl, 0)

                    TxtAstCode.Text = NullCheck(dt.Rows(0)!asset, "")
                    TxtDepAstCode.Text = NullCheck(dt.Rows(0)!disposetotal, "")
                    TxtCalcAstCode.Text = NullCheck(dt.Rows(0)!disposecost, "")

                    Dim val As String
                    val = NullCheck(dt.Rows(0)!category, "")
                    ' A blank or NULL category falls back to the first list entry instead of
                    ' leaving the combo empty.
                    If val = "" Then
                        cmbCategory.SelectedIndex = 0
                    Else
                        cmbCategory.EditValue = val
                    End If

                    ' The Leave handlers are called directly so each filled code box gets its
                    ' description; a box left empty fails the IsNumeric test and is skipped. Only
                    ' asset, disposetotal and disposecost are loaded from the row, so the other
                    ' three code boxes stay blank here.
                    txtAstCode_Leave(Nothing, Nothing)
                    txtDepAstCode_Leave(Nothing, Nothing)
                    txtCalcAstCode_Leave(Nothing, Nothing)
                    txtClrAstCode_Leave(Nothing, Nothing)
                    txtSaleAstCode_Leave(Nothing, Nothing)
                    txtModAstCode_Leave(Nothing, Nothing)
            End Select
        End If
    End Sub


	Private Sub frmGoodGrpEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 shifts the modifier flags down to small bits; for example,
		' Ctrl+Shift+A gives KeyData &H30041, and &H30041 \ &H10000 = 3. The value is not used
		' further.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
        MoveHandle(KeyCode)
	End Sub
	
	Private Sub frmGoodGrpEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        first = True
		CntFrm(Me)

	End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim Er As Integer
        Dim Mysql As String
        Dim Ars As Integer
        Dim cmdDtr As DataTableReader
        ' A blank description stops the save before any SQL is built, and focus returns to that
        ' box.
        If Len(TxtZclb.Text) = 0 Then
            JMPUB.Message.Msg("شرح وارد نشده", MsgBoxStyle.OkOnly)
            TxtZclb.Focus()
            Exit Sub
        End If

        ' From here any runtime error jumps to MyErrorHnd and the form stays open. This includes
        ' CDec failing on a non-numeric code inside SqlNumber.
        On Error GoTo MyErrorHnd

        Select Case State_
            Case 2

                ' Text values have single quotes doubled, blank codes become NULL, and nx and jczl
                ' become NULL when not numeric. For example, a TxtNx of " 7 " passes IsNumeric and
                ' SqlNumber turns it into 7, while "abc" becomes NULL. secondID and firstID are
                ' inserted without quotes, so both node names must be numeric.
                Mysql = "INSERT INTO As_BaseZclb (secondID,zclb,firstID,asset,disposetotal,disposecost,zjff,nx,jczl,category) VALUES " _
                    & "(" & TxtSecondId.Text & ",'" & Replace(TxtZclb.Text, "'", "''") & "'," & cNode_.Parent.Name & "," _
                    & If(Trim(TxtAstCode.Text) = "", "NULL", SqlNumber(TxtAstCode.Text)) & "," _
                    & If(Trim(TxtDepAstCode.Text) = "", "NULL", SqlNumber(TxtDepAstCode.Text)) & "," _
                    & If(Trim(TxtCalcAstCode.Text) = "", "NULL", SqlNumber(TxtCalcAstCode.Text)) & "," _
                    & IIf(Trim(CmbZjfs.SelectedItem) = "", "NULL", "'" & Replace(Trim(CmbZjfs.EditValue), "'", "''") & "'") & "," _
                    & If(Not IsNumeric(Trim(TxtNx.Text)), "NULL", SqlNumber(TxtNx.Text)) & "," _
                    & If(Not IsNumeric(Trim(TxtJczl.Text)), "NULL", SqlNumber(TxtJczl.Text)) & "," _
                    & IIf(Trim(cmbCategory.EditValue) = "", "NULL", "'" & Replace(Trim(cmbCategory.EditValue), "'", "''") & "'") & ")"

                ' A negative return from ExecuteX is treated as failure and routed to the error
                ' handler, skipping Me.Close.
                Ars = ExecuteX(Mysql, False, 200, False, True, 0, Nothing)

                If Ars < 0 Then
                    GoTo MyErrorHnd
                Else
                    MsgBox("اطلاعات با موفقیت ذخیره شد!")
                End If
            Case 3
                ' The row is read again before updating, so a record removed since the form opened
                ' is reported instead of silently updating nothing.
                cmdDtr = New DataTableReader(UseX("As_BaseZclb", "ID=" & cNode_.Name, Nothing, "", 0, 200, False, 3600))
                If Not cmdDtr.HasRows And State_ = 3 Then
                    JMPUB.Message.Msg("Internal Error, Parent record not found ", MsgBoxStyle.OkOnly)
                    CmdOk.Enabled = False
                    Exit Sub
                End If
                ' Uses the same value rules as the insert. A blank secondID box writes NULL rather
                ' than an empty literal, and the row is matched by the node's Name.
                Mysql = "UPDATE As_BaseZclb SET secondID=" & If(Trim(TxtSecondId.Text) = "", "NULL", TxtSecondId.Text) & _
                ",zclb='" & Replace(TxtZclb.Text, "'", "''") & "' ," & _
                "asset=" & If(Trim(TxtAstCode.Text) = "", "NULL", SqlNumber(TxtAstCode.Text)) & "," & _
                "disposetotal=" & If(Trim(TxtDepAstCode.Text) = "", "NULL", SqlNumber(TxtDepAstCode.Text)) & "," & _
                "disposecost=" & If(Trim(TxtCalcAstCode.Text) = "", "NULL", SqlNumber(TxtCalcAstCode.Text)) & "," & _
                "zjff=" & IIf(Trim(CmbZjfs.SelectedItem) = "", "NULL", "'" & Replace(Trim(CmbZjfs.EditValue), "'", "''") & "'") & "," & _
                "nx=" & If(Not IsNumeric(Trim(TxtNx.Text)), "NULL", SqlNumber(TxtNx.Text)) & "," & _
                "jczl=" & If(Not IsNumeric(Trim(TxtJczl.Text)), "NULL", SqlNumber(TxtJczl.Text)) & ",category=" & _
                IIf(Trim(cmbCategory.EditValue) = "", "NULL", "'" & Replace(Trim(cmbCategory.EditValue), "'", "''") & "'") & " WHERE ID=" & cNode_.Name
                Ars = ExecuteX(Mysql, False, 200, False, True, 0, Nothing)
                If Ars < 0 Then
                    GoTo MyErrorHnd
                Else
                    ' The tree node is renamed to the saved description so the caller's tree shows
                    ' the change without reloading.
                    cNode_.Text = TxtZclb.Text
                    MsgBox("اطلاعات با موفقیت ویرایش شد!")
                End If
        End Select
        ' Reached only after a successful write, or when State_ is neither 2 nor 3.
        Me.Close()
        Exit Sub
MyErrorHnd:
        ' The error is first checked as a database error, then as a VB error, and is logged as
        ' unknown only if neither check recognises it. QueryErrors then reports what was
        ' collected, and the dialog stays open for correction.
        If Not CheckAdoErr(Err, Er, False) Then
            If Not CheckVBErr(Er) Then
                PushErr("CmdSave: Unknown Error! ", Er)
            End If
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
		
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCancel.Click
		Me.Close()
	End Sub

    ''' <summary>
    ''' Runs on every text change of the combo, including values set in code while loading. Index 1
    ''' enables nx and locks jczl at 0. Index 0 locks both at 0. Any other index, including -1 for
    ''' no selection, enables jczl and zeroes nx.
    ''' </summary>
    Private Sub cmbZjfs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbZjfs.TextChanged
        If CmbZjfs.SelectedIndex = 1 Then
            TxtJczl.Text = "0"
            TxtJczl.Enabled = False
            TxtNx.Enabled = True
        ElseIf CmbZjfs.SelectedIndex = 0 Then
            TxtJczl.Text = "0"
            TxtJczl.Enabled = False
            TxtNx.Enabled = False
            TxtNx.Text = "0"
        Else
            TxtJczl.Enabled = True
            TxtNx.Enabled = False
            TxtNx.Text = "0"
        End If
    End Sub

    Private Sub txtAstCode_KeyDown(ByVal sender As System.Object, ByVal EventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtAstCode.KeyDown
        Dim KeyCode As Short = EventArgs.KeyCode
        Dim shift As Short = EventArgs.KeyData \ &H10000
        ' F2 opens the shared lookup with the code box and its description box as targets; the
        ' same pattern repeats for the other five code boxes.
        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(2, TxtAstCode, TxtAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub txtAstCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAstCode.Leave
        ' Errors are ignored so that leaving the box, or the direct calls from Activated, never
        ' interrupt the user.
        On Error Resume Next
        ' Empty or non-numeric text is left as it is, without a lookup.
        If Not IsNumeric(TxtAstCode.Text) Then Exit Sub
        Dim sqlstr As String
        sqlstr = "AstAccCode = " & SqlNumber(TxtAstCode.Text)
        Dim dt As DataTable = UseX("A_AstAccIdent", sqlstr, Nothing, "", 0, 200, False, 3600)
        ' A failed query leaves both boxes unchanged rather than clearing them.
        If dt Is Nothing OrElse SqlError < 0 Then Exit Sub
        ' An unknown code shows a warning that the account is not defined. It also clears the code
        ' and its description, so the save writes NULL for that column.
        If dt.Rows.Count = 0 Then
            JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
            TxtAstCode.Text = ""
            TxtAstDesc.Text = ""
        Else
            TxtAstDesc.Text = dt.Rows(0)!AstAccDesc
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    Private Sub txtDepAstCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDepAstCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(2, TxtDepAstCode, TxtDepAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as txtAstCode_Leave, applied to TxtDepAstCode and its description box.
    ''' </summary>
    Private Sub txtDepAstCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDepAstCode.Leave
        On Error Resume Next
        If Not IsNumeric(TxtDepAstCode.Text) Then Exit Sub
        Dim sqlstr As String
        sqlstr = "AstAccCode = " & SqlNumber(TxtDepAstCode.Text)
        Dim dt As DataTable = UseX("A_AstAccIdent", sqlstr, Nothing, "", 0, 200, False, 3600)
        If dt Is Nothing OrElse SqlError < 0 Then Exit Sub
        If dt.Rows.Count = 0 Then
            JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
            TxtDepAstCode.Text = ""
            TxtDepAstDesc.Text = ""
        Else
            TxtDepAstDesc.Text = dt.Rows(0)!AstAccDesc
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    Private Sub txtCalcAstCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCalcAstCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(2, TxtCalcAstCode, TxtCalcAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as txtAstCode_Leave, applied to TxtCalcAstCode and its description box.
    ''' </summary>
    Private Sub txtCalcAstCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCalcAstCode.Leave
        On Error Resume Next
        If Not IsNumeric(TxtCalcAstCode.Text) Then Exit Sub
        Dim sqlstr As String
        sqlstr = "AstAccCode = " & SqlNumber(TxtCalcAstCode.Text)
        Dim dt As DataTable = UseX("A_AstAccIdent", sqlstr, Nothing, "", 0, 200, False, 3600)
        If dt Is Nothing OrElse SqlError < 0 Then Exit Sub
        If dt.Rows.Count = 0 Then
            JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
            TxtCalcAstCode.Text = ""
            TxtCalcAstDesc.Text = ""
        Else
            TxtCalcAstDesc.Text = dt.Rows(0)!AstAccDesc
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    Private Sub txtClrAstCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtClrAstCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(2, TxtClrAstCode, TxtClrAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub txtSaleAstCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSaleAstCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(2, TxtSaleAstCode, TxtSaleAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub txtModAstCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtModAstCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(2, TxtModAstCode, TxtModAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as txtAstCode_Leave, applied to TxtClrAstCode and its description box.
    ''' </summary>
    Private Sub txtClrAstCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtClrAstCode.Leave
        On Error Resume Next
        If Not IsNumeric(TxtClrAstCode.Text) Then Exit Sub
        Dim sqlstr As String
        sqlstr = "AstAccCode = " & SqlNumber(TxtClrAstCode.Text)
        Dim dt As DataTable = UseX("A_AstAccIdent", sqlstr, Nothing, "", 0, 200, False, 3600)
        If dt Is Nothing OrElse SqlError < 0 Then Exit Sub
        If dt.Rows.Count = 0 Then
            JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
            TxtClrAstCode.Text = ""
            TxtClrAstDesc.Text = ""
        Else
            TxtClrAstDesc.Text = dt.Rows(0)!AstAccDesc
        End If
        dt.Dispose()
        dt = Nothing
    End Sub
    ''' <summary>
    ''' Same lookup as txtAstCode_Leave, applied to TxtSaleAstCode and its description box.
    ''' </summary>
    Private Sub txtSaleAstCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSaleAstCode.Leave
        On Error Resume Next
        If Not IsNumeric(TxtSaleAstCode.Text) Then Exit Sub
        Dim sqlstr As String
        sqlstr = "AstAccCode = " & SqlNumber(TxtSaleAstCode.Text)
        Dim dt As DataTable = UseX("A_AstAccIdent", sqlstr, Nothing, "", 0, 200, False, 3600)
        If dt Is Nothing OrElse SqlError < 0 Then Exit Sub
        If dt.Rows.Count = 0 Then
            JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
            TxtSaleAstCode.Text = ""
            TxtSaleAstDesc.Text = ""
        Else
            TxtSaleAstDesc.Text = dt.Rows(0)!AstAccDesc
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Same lookup as txtAstCode_Leave, applied to TxtModAstCode and its description box.
    ''' </summary>
    Private Sub txtModAstCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtModAstCode.Leave
        On Error Resume Next
        If Not IsNumeric(TxtModAstCode.Text) Then Exit Sub
        Dim sqlstr As String
        sqlstr = "AstAccCode = " & SqlNumber(TxtModAstCode.Text)
        Dim dt As DataTable = UseX("A_AstAccIdent", sqlstr, Nothing, "", 0, 200, False, 3600)
        If dt Is Nothing OrElse SqlError < 0 Then Exit Sub
        If dt.Rows.Count = 0 Then
            JMPUB.Message.Msg("اين حساب تعريف نشده است.", MsgBoxStyle.OkOnly)
            TxtModAstCode.Text = ""
            TxtModAstDesc.Text = ""
        Else
            TxtModAstDesc.Text = dt.Rows(0)!AstAccDesc
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' CDec parses with the current culture, and the result is written with the invariant culture,
    ''' so the SQL always uses a period as decimal separator. For example, " 12.50 " under a
    ''' period-decimal culture becomes "12.50". Non-numeric text makes CDec throw, and the calling
    ''' code's error handling must catch it.
    ''' </summary>
    Private Function SqlNumber(ByVal s As String) As String
        Return CDec(Trim(s)).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub CmdOk_Click_1(sender As Object, e As EventArgs) Handles CmdOk.Click

    End Sub
End Class
