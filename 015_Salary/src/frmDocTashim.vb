' Maintains the P_DocTashim rows through an editable grid loaded from the P_vuDocTashim view. Each
' grid row carries a hidden flag column: rows start as NOEDIT, new rows are ADD, edited rows
' become EDIT, and removed rows are hidden and marked DELETE. Save_Form walks the grid, runs a
' DELETE, UPDATE or INSERT per flag inside one transaction, then reloads the grid. The access
' rights read at load decide whether saving and deleting are allowed.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.mduRS

Friend Class frmDocTashim
	Inherits DevExpress.XtraEditors.XtraForm
	Dim UserAcR As JMPUB.Pub1.typAccess
	
	''' <summary>
	''' Grid column indexes; they must match the column positions that Recovery_Form and the load
	''' handler place in fgList, with id and Flag hidden.
	''' </summary>
	Const clDetail As Short = 0
	Const clDetailAccDesc As Short = 1
	Const clAst As Short = 2
	Const clAstAccDesc As Short = 3
	Const clArticle As Short = 4
	Const clDiv As Short = 5
    Const clid As Short = 6
    Const clFlag As Short = 7

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Command1 is a button array; its index selects close, save, reload, add row or delete
        ' row.
        Dim Index As Short = Command1.GetIndex(eventSender)

        Select Case Index
            Case 0
                Me.Close()
            Case 1
                If Not UserAcR.IsWrite Then
                    eMsg(enmMssg.MssgNotWriteErr, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Save_Form()
            Case 2
                Recovery_Form()
            Case 3
                ' A new row is flagged ADD, but Save_Form inserts it only once both Detail and Ast
                ' are filled.
                fgList.Rows = fgList.Rows + 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
                fgList.Refresh()
            Case 4
                If Not UserAcR.IsDel Then
                    eMsg(enmMssg.MssgNotDelErr, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' The row is hidden rather than removed, so Save_Form still sees it and can issue
                ' the DELETE by its id.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, clFlag) = "DELETE"
        End Select

    End Sub

    Private Sub Save_Form()

        On Error GoTo Err1

        Dim slq As String
        Dim ErrNum As Short
        Dim RowNo As Integer
        Dim IsTran As Boolean = True
        Dim MyTran As SqlTransaction
        ' All row changes share one transaction on MyCn, so a failure part way leaves the table
        ' unchanged.
        MyTran = MyCn.BeginTransaction


        ' Row 0 is the header, as Recovery_Form resets the grid to one row.
        For RowNo = 1 To fgList.Rows - 1
            If fgList.TextMatrix(RowNo, clFlag) = "NOEDIT" Then
                'Do Nothing
            ElseIf fgList.TextMatrix(RowNo, clFlag) = "DELETE" And fgList.TextMatrix(RowNo, clDetail) = "" Then
                'Do Nothing

            ElseIf fgList.TextMatrix(RowNo, clFlag) = "DELETE" And fgList.TextMatrix(RowNo, clDetail) <> "" Then
                slq = "DELETE From P_DocTashim Where id = @p0"
                ExecuteWithParams(slq, MyTran, fgList.TextMatrix(RowNo, clid))

            ElseIf fgList.TextMatrix(RowNo, clFlag) = "EDIT" And fgList.TextMatrix(RowNo, clDetail) <> "" Then
                slq = "UPDATE P_DocTashim SET " & " Detail = @p0 , Ast = @p1 , Div = @p2 , Article = @p3   WHERE id = @p4"
                ExecuteWithParams(slq, MyTran, _
                              fgList.TextMatrix(RowNo, clDetail), _
                              fgList.TextMatrix(RowNo, clAst), _
                              fgList.TextMatrix(RowNo, clDiv), _
                              fgList.TextMatrix(RowNo, clArticle), _
                              fgList.TextMatrix(RowNo, clid))

            ElseIf fgList.TextMatrix(RowNo, clFlag) = "ADD" And fgList.TextMatrix(RowNo, clDetail) <> "" And fgList.TextMatrix(RowNo, clAst) <> "" Then
             
                slq = "INSERT P_DocTashim( Detail , Ast , Div , Article ) " & _
                      "Values( @p0, @p1, @p2, @p3 )"
                ' Detail and Ast are already known to be non-empty here, so only Div and Article
                ' get defaults: a row with both left blank is inserted with Div 0.5 and Article 1.
                ExecuteWithParams(slq, MyTran, _
                             IIf(fgList.TextMatrix(RowNo, clDetail) = "", DBNull.Value, fgList.TextMatrix(RowNo, clDetail)), _
                             IIf(fgList.TextMatrix(RowNo, clAst) = "", DBNull.Value, fgList.TextMatrix(RowNo, clAst)), _
                             IIf(fgList.TextMatrix(RowNo, clDiv) = "", "0.5", fgList.TextMatrix(RowNo, clDiv)), _
                             IIf(fgList.TextMatrix(RowNo, clArticle) = "", "1", fgList.TextMatrix(RowNo, clArticle)))
            Else

            End If
        Next
        MyTran.Commit()
        ' Clearing IsTran keeps the error handler from rolling back a committed transaction if the
        ' reload below fails.
        IsTran = False

        MsgBox(".اطلاعات ثبت گرديد")
        ' Reloading resets every flag to NOEDIT, so saved rows are not sent again.
        Recovery_Form()
        Exit Sub

Err1:

        ' The error is first matched as a data error, then as a VB error, and otherwise reported
        ' as unknown.
        If Not CheckAdoErr(Err, ErrNum, False) Then
            If Not CheckVBErr(ErrNum) Then
                Call PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If

        Debug.Print(Err.Description & ErrNum & Err.Number)

        If IsTran AndAlso Not MyTran Is Nothing Then
            MyTran.Rollback()
            IsTran = False
        End If

        Call PushErr("CmdSave: Can't Complete The Operations!", ErrNum)
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub ExecuteWithParams(ByVal sqlText As String, ByVal tran As SqlTransaction, ByVal ParamArray values() As Object)
        Using cmd As New SqlCommand(sqlText, tran.Connection, tran)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub Recovery_Form()

        Dim StrSql As String

        ' Clearing to the header row drops all pending flags before the view is read again with
        ' every row marked NOEDIT.
        fgList.Rows = 1
        StrSql = "Select *,'NOEDIT' as Flag From P_vuDocTashim  "

        Call ReportFGOLE(StrSql, fgList, "", False, False, False, -1, 1, Nothing, "")

    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit

        ' An ADD row keeps its flag, so a row edited before saving is inserted rather than
        ' updated.
        If fgList.TextMatrix(eventArgs.Row, clFlag) = "ADD" Then
        Else
            fgList.TextMatrix(eventArgs.Row, clFlag) = "EDIT"
        End If

    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Other columns stay locked until Detail is filled, which matches the Detail checks in
        ' Save_Form.
        If eventArgs.Col <> clDetail Then
            If fgList.TextMatrix(eventArgs.Row, clDetail) = "" Then
                eventArgs.Cancel = True
                Exit Sub
            End If
        End If
        ' The two description columns are always read-only.
        If eventArgs.Col = clDetailAccDesc Or eventArgs.Col = clAstAccDesc Then
            eventArgs.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Insert
                ' Same as the add button, but also scrolls so the new row is visible.
                fgList.Rows = fgList.Rows + 1
                fgList.TopRow = fgList.Rows - 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
        End Select
    End Sub

    Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit

        Dim KeyAscii As Integer = AscW(EventArgs.KeyChar)
        Select Case EventArgs.Col
            Case clDiv
                Call PrgKeyPress(KeyAscii, KeyMode.tNumAndDot)
            Case clArticle
                Call PrgKeyPress(KeyAscii, KeyMode.PrgInt)
            Case Else
                Call PrgKeyPress(KeyAscii, KeyMode.PrgNumber)
        End Select
        ' The key is swallowed when PrgKeyPress leaves KeyAscii at zero: Div accepts numbers with
        ' a dot, Article integers, and other columns numbers.
        If KeyAscii = 0 Then EventArgs.Handled = True

    End Sub

    Private Sub frmDocTashim_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim StrSql As String

        Call CntFrm(Me)
        ' These rights gate the save and delete buttons in Command1_Click.
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 103)

        StrSql = "Select *,'NOEDIT' as Flag From P_vuDocTashim  "

        Call ReportFGOLE(StrSql, fgList, "", False, False, False, -1, 1, Nothing, "")

        With fgList
            .ColHidden(clFlag) = True
            .ColHidden(clid) = True
        End With

    End Sub
End Class
