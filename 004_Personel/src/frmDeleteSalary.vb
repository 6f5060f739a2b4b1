' Lists salary orders for a range of personnel codes in the grid fgPreSal and lets the user tick
' rows in column 1 to delete them. Loading the form reads the user's access rights, and leaving
' the second code box fills the grid through RetData. The OK button checks the delete right,
' requires a ticked row and asks for confirmation before Del_Salary runs one stored-procedure call
' per ticked row. Export_Salary runs ticked rows through checks and an insert inside one
' transaction on Pub1.MyCn.
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Friend Class frmDeleteSalary
    Inherits DevExpress.XtraEditors.XtraForm
    Public RepNo As Short
    ''' <summary>
    ''' Column 1 text is compared with this value to tell whether a row is ticked.
    ''' </summary>
    Private Const FgChecked As String = "True"

    ''' <summary>
    ''' Filled in the Load handler, so it is set before cmdOK_Click reads IsDel.
    ''' </summary>
    Private UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Column 2 holds the personnel code that the queries below use.
    ''' </summary>
    Private Const clCode As Short = 2
    Private Const clFamily As Short = 3

    ''' <summary>
    ''' Skips header row 0 and sets column 1 of every data row to match ChkAll.
    ''' </summary>
    Private Sub CmdAll_Click()
        Dim r As Integer
        For r = 1 To fgPreSal.Rows - 1
            fgPreSal.TextMatrix(r, 1) = If(ChkAll.Checked, FgChecked, "False")
        Next
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim ret As MsgBoxResult
        If Not UserAcR.IsDel Then
            Message.eMsg(Message.enmMssg.IsDeny, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim i As Integer
        Dim FindRecord As Boolean
        FindRecord = False
        ' One ticked row is enough, so the scan stops at the first one.
        For i = 1 To Me.fgPreSal.Rows - 1
            If Me.fgPreSal.TextMatrix(i, 1) = FgChecked Then
                FindRecord = True
                Exit For
            End If
        Next i
        If Not FindRecord Then
            MsgBox("لطفأ ابتدا رديف مورد نظر خود را انتخاب نماييد.")
            Exit Sub
        End If
        If FindRecord Then
            ret = MsgBox("آيا احكام پيش نويسي را كه انتخاب كرده ايد حذف شوند ؟", MsgBoxStyle.YesNo)
        End If
        If ret = MsgBoxResult.Yes Then
            Call Del_Salary()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Each ticked row becomes a call built from column 4 and the numeric value of column 2. For
    ''' example, 15 and "1234" give "P_spDelLastOrder 15 , 1234". No transaction wraps the calls, so
    ''' rows deleted before a failure stay deleted.
    ''' </summary>
    Private Sub Del_Salary()
        On Error GoTo PError
        Err.Clear()
        Dim I As Integer
        Dim Sql As String
        For I = 1 To Me.fgPreSal.Rows - 1
            If Me.fgPreSal.Cell(CellPropertySettings.flexcpChecked, I, 1) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                Sql = "P_spDelLastOrder " + CStr(Me.fgPreSal.ValueMatrix(I, 4)) + " , " + CStr(Val(Me.fgPreSal.ValueMatrix(I, 2)))
                SQLLib.ExecuteX(Sql)

                ' A negative SqlError stops the loop, and later ticked rows are not processed.
                If SQLLib.SqlError < 0 Then
                    GoTo PError
                End If
            End If
        Next
        MsgBox("حذف انجام شد")
        Exit Sub
PError:
        ' The message includes the last SQL text so the user can see which call failed.
        MsgBox(Sql + "امكان حذف وجود ندارد." + Err.Description)

    End Sub

    ''' <summary>
    ''' Rows are checked and inserted in one transaction. A failed row asks whether to continue: No
    ''' rolls back every row, and Yes skips only that row.
    ''' </summary>
    Private Sub Export_Salary()
        Dim Ret As Integer, Rs1 As DataTable, intRec As Short
        Dim Res As Integer
        Dim msg As String
        Dim tr As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction
        Me.fgPreSal.Refresh()
        For Ret = 1 To fgPreSal.Rows - 1
            If fgPreSal.Cell(CellPropertySettings.flexcpChecked, Ret, 1) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                On Error GoTo PError
                msg = ""
                Dim Rs As DataTable
                ' The payroll and overdue checks run only when column 12 is ticked.
                If fgPreSal.Cell(CellPropertySettings.flexcpChecked, Ret, 12) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                    Rs = SQLLib.UseX("P_CA_LastFish", " Pcode = " & Me.fgPreSal.TextMatrix(Ret, 2), tr)
                    If Rs.Rows.Count > 0 Then
                        ' Year and month combine as year*100+month. A last payroll of 1402/05
                        ' gives 140205, which is at least 140203 for an order dated 1402/03, so
                        ' that order is rejected.
                        If Rs.Rows(0)("Yeeaar") * 100 + Rs.Rows(0)("Moonth") >= Me.fgPreSal.TextMatrix(Ret, 10) * 100 + Me.fgPreSal.TextMatrix(Ret, 11) Then
                            msg = " براي ماه " & Me.fgPreSal.TextMatrix(Ret, 10) & "/" & Me.fgPreSal.TextMatrix(Ret, 11) & "محاسبه حقوق انجام شده است.ماه محاسبه را اصلاح كنيد. "
                            GoTo PError
                        End If
                    End If
                    Rs1 = SQLLib.UseX("P_salaryorderdelay(" & Me.fgPreSal.TextMatrix(Ret, 10) & "," & Me.fgPreSal.TextMatrix(Ret, 11) & ")", "pcode=" & Me.fgPreSal.TextMatrix(Ret, 2), tr)

                    ' Any returned row blocks the order.
                    If Rs1.Rows.Count > 0 Then
                        msg = "به علت وجود احكام منجر به معوقه ديگري  امكان تائيد اين حكم وجود ندارد"
                        GoTo PError
                    End If
                End If

                Err.Clear()
                Res = SQLLib.ExecuteX("P_spInsertSalaryOrder " & Trim(Me.fgPreSal.TextMatrix(Ret, 2)), False, 200, False, True, 0, tr)
                If Res < 0 Then
                    ' A negative result is raised so the error path shows its description.
                    Err.Raise(SQLLib.SqlError, , " Sql Error ")
                End If
                intRec = intRec + 1
                GoTo NextRow
PError:
                If msg = "" Then
                    msg = Err.Description
                End If
                ' The user's answer is stored in Res, which is reused here.
                Res = MsgBox(msg + " - حكم مربوط به پرسنل   " + Me.fgPreSal.TextMatrix(Ret, 2) + "تائيد نشد.آيا براي بقيه ادامه ميدهيد؟ ", MsgBoxStyle.YesNo)
                If Res <> MsgBoxResult.Yes Then
                    tr.Rollback()
                    Exit Sub
                End If
                Err.Clear()
                ' Resets the active error so the handler can catch an error on the next row again.
                On Error GoTo -1
            End If
NextRow:
        Next Ret
        ' The commit is reached only when the loop finishes without a No answer.
        tr.Commit()
        MsgBox(" براي " & CStr(intRec) & " نفر تائيد احكام انجام شد")

    End Sub

    Private Sub fgPreSal_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgPreSal.StartEdit
        ' Only column 1 can be edited; Escape cancels an edit started in any other column.
        If Not e.Col = 1 Then SendKeys.Send("{Escape}")
    End Sub

    Private Sub frmDeleteSalary_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' IsDel from this result decides whether deletion is allowed.
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 824)
        Tools.CntFrm(Me)
    End Sub
    Private Sub Pcode1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pcode1.TextChanged

    End Sub
    Private Sub Pcode1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pcode1.Enter

    End Sub

    Private Sub Pcode1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles pcode1.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' A key code of zero after this call marks the key as handled, so it is not typed.
        Tools.MoveHandle((KeyAscii))
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Pcode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Pcode2.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Tools.MoveHandle((KeyAscii))
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Pcode2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode2.Leave
        ' Reloads the grid, then merges repeated values in columns 2 and 3 and colours even rows
        ' yellow and odd rows white across columns 1 to 12.
        Call RetData()
        fgPreSal.MergeCol(2) = True
        fgPreSal.MergeCol(3) = True
        Dim I As Short
        Dim Y As Short
        For I = 1 To fgPreSal.Rows - 1
            Y = I Mod 2
            If Y = 0 Then
                fgPreSal.Cell(CellPropertySettings.flexcpBackColor, I, 1, I, 12) = Color.Yellow
            Else
                fgPreSal.Cell(CellPropertySettings.flexcpBackColor, I, 1, I, 12) = Color.White
            End If
        Next

    End Sub
    Private Sub RetData()
        Dim ok As Boolean
        ok = False
        If Trim(Me.pcode1.Text) = "" Then
            MsgBox("ابتدا كد پرسنلي را وارد كنيد .")
            Me.CmdExit.Focus()
            Exit Sub
        End If
        If Me.pcode1.Text = "" Then Exit Sub
        Dim SqlStr As String
        ' Val turns the text into numbers. For example, "100" and "150" give BETWEEN 100 AND 150,
        ' while an empty Pcode2 gives BETWEEN 100 AND 0, which matches nothing.
        SqlStr = " Pcode BETWEEN " + CStr(Val(pcode1.Text)) + " AND " + CStr(Val(Pcode2.Text)) + " ORDER BY Pcode "
        ' Fills fgPreSal from the view using the clause above; the returned flag is not acted on.
        If Tools.ReportFGOLE("P_vwSalaryOrderNotUsed", Me.fgPreSal, SqlStr) Then

        End If
    End Sub


    Private Sub ChkAll_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckStateChanged
        ' Every change of ChkAll is applied to all rows.
        CmdAll_Click()
    End Sub
End Class
