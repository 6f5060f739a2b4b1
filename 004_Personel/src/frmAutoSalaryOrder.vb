' Copies staff rows from the view p_vwAutoSalaryOrder_V1 into P_PreSalaryOrder as draft salary
' orders with a single INSERT ... SELECT statement. Values typed on the form replace the view's
' columns, and blank boxes keep them. Load fills the salary-component captions and the order-type
' list. limitButton opens a report generator to build a staff filter, and the WHERE part of
' fvpDesc then limits the SELECT. save_Click checks access and input, stops if CmdAnalyze finds
' staff who already have drafts, and runs the insert in a transaction that commits and reports the
' row count, or rolls back.
Option Strict Off
Option Explicit On
Imports System.data.sqlClient
Imports VB = Microsoft.VisualBasic
Friend Class frmAutoSalaryOrder
    Inherits DevExpress.XtraEditors.XtraForm
    Dim Sal As DataTable
    ''' <summary>
    ''' Filled in Load from the current user and code 812. save_Click reads IsWrite to refuse
    ''' inserting.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Public cond As String
    Public strMoveFilter As String
    Public FirstLast As Boolean

    ''' <summary>
    ''' Puts the current fvpCond into the Sql box and moves focus to save, so the next step is
    ''' saving with that filter.
    ''' </summary>
    Public Sub backcall(ByRef fvpDesc As String)
        Me.Sql.Text = fvpCond
        save.Focus()
    End Sub

    ''' <summary>
    ''' Each KeyDown handler sends only the key code to MoveHandle. The Shift value it works out is
    ''' not passed on.
    ''' </summary>
    Private Sub ActDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ActDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub AutoDelay_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AutoDelay.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub CalcDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles CalcDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub Command1_Click()


    End Sub

    Private Sub exit_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exit_Renamed.Click
        Me.Close()
    End Sub

    Private Sub ExpireDateStr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ExpireDateStr.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub frmAutoSalaryOrder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)

        ' Read once per form load. A change to the user's rights is not seen until the form is
        ' reopened.
        UserAcR = UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 812)

        ' Only the first row of P_SalDesc is read, and its columns saldesc1 to saldesc12 give the
        ' captions. In each single-line If, both statements after Else belong to the Else branch,
        ' so a blank caption hides the label and its salExp box together. If the table has no
        ' rows, every pair keeps its designer state.
        Dim Sal As DataTable = JMPUB.SQLLib.UseX("P_SalDesc", "", Nothing, "", 0, 200, False, 3600)
        If Sal.Rows.Count > 0 Then '-- Desc SalExp
            If Trim(Sal.Rows(0)("saldesc1").ToString) <> "" Then saldesc(1).Text = Sal.Rows(0)("saldesc1") Else saldesc(1).Visible = False : salExp(1).Visible = False
            If Trim(Sal.Rows(0)("saldesc2").ToString) <> "" Then saldesc(2).Text = Sal.Rows(0)("saldesc2") Else saldesc(2).Visible = False : salExp(2).Visible = False
            If Trim(Sal.Rows(0)("saldesc3").ToString) <> "" Then saldesc(3).Text = Sal.Rows(0)("saldesc3") Else saldesc(3).Visible = False : salExp(3).Visible = False
            If Trim(Sal.Rows(0)("saldesc4").ToString) <> "" Then saldesc(4).Text = Sal.Rows(0)("saldesc4") Else saldesc(4).Visible = False : salExp(4).Visible = False
            If Trim(Sal.Rows(0)("saldesc5").ToString) <> "" Then saldesc(5).Text = Sal.Rows(0)("saldesc5") Else saldesc(5).Visible = False : salExp(5).Visible = False
            If Trim(Sal.Rows(0)("saldesc6").ToString) <> "" Then saldesc(6).Text = Sal.Rows(0)("saldesc6") Else saldesc(6).Visible = False : salExp(6).Visible = False
            If Trim(Sal.Rows(0)("saldesc7").ToString) <> "" Then saldesc(7).Text = Sal.Rows(0)("saldesc7") Else saldesc(7).Visible = False : salExp(7).Visible = False
            If Trim(Sal.Rows(0)("saldesc8").ToString) <> "" Then saldesc(8).Text = Sal.Rows(0)("saldesc8") Else saldesc(8).Visible = False : salExp(8).Visible = False
            If Trim(Sal.Rows(0)("saldesc9").ToString) <> "" Then saldesc(9).Text = Sal.Rows(0)("saldesc9") Else saldesc(9).Visible = False : salExp(9).Visible = False
            If Trim(Sal.Rows(0)("saldesc10").ToString) <> "" Then saldesc(10).Text = Sal.Rows(0)("saldesc10") Else saldesc(10).Visible = False : salExp(10).Visible = False
            If Trim(Sal.Rows(0)("saldesc11").ToString) <> "" Then saldesc(11).Text = Sal.Rows(0)("saldesc11") Else saldesc(11).Visible = False : salExp(11).Visible = False
            If Trim(Sal.Rows(0)("saldesc12").ToString) <> "" Then saldesc(12).Text = Sal.Rows(0)("saldesc12") Else saldesc(12).Visible = False : salExp(12).Visible = False
        End If

        ' Order types come from P_Base rows with BaseType = 2. save_Click searches this same
        ' binding source to turn the chosen basecode into its idbase.
        dtcOrderTypeSource.DataSource = JMPUB.SQLLib.UseX("P_Base", " BaseType = 2 ", Nothing, "", 0, 200, False, 3600)
        OrderType.DataSource = dtcOrderTypeSource

        ' save_Click treats this exact mask text as "no expiry date". Any other text is checked
        ' with DtoN.
        ExpireDateStr.Text = "____/__/__"
        ' The range starts as all staff, as its label says, not as the filter a report screen left behind.
        Dsc_Srch.fvpDesc = ""

        AutoDelay.CheckState = CheckState.Unchecked

    End Sub

    Private Sub limitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles limitButton.Click
        ' Both are cleared so the generator starts with no filter and save_Click does not reuse an
        ' old one.
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""

        Dim frmliObj As New frmReportGenerator
        frmliObj.callerForm = Me
        Call frmliObj.outcall(600103, True, "ثبت سند خودكار", Nothing, "", True, "", False)
    End Sub

    Private Sub OrderDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles OrderDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub OrderNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles OrderNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub OrderType_KeyDown(sender As Object, e As KeyEventArgs) Handles OrderType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        MoveHandle(KeyCode)
    End Sub

    Private Sub salExp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles salExp.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim index As Short = salExp.GetIndex(eventSender)
        MoveHandle(KeyCode)
    End Sub

    Private Sub save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles save.Click
        Err.Clear()
        System.Windows.Forms.Application.DoEvents()
        ' Without write access only a message is shown. Validation and the insert are skipped.
        If UserAcR.IsWrite = False Then
            eMsg(enmMssg.NoAccess, MsgBoxStyle.OkOnly)
        Else
            If Len(Trim(Me.OrderType.Text)) = 0 Then
                Me.OrderType.Focus()
                Exit Sub
            End If
            ' A negative DtoN result counts as an invalid date. Focus goes back to the field and
            ' nothing is built.
            If DtoN(OrderDate.Text) < 0 Then
                Me.OrderDate.Focus()
                Exit Sub
            End If
            If DtoN(ActDate.Text) < 0 Then
                Me.ActDate.Focus()
                Exit Sub
            End If
            On Error GoTo err1
            Dim Cmd, CalcYear, CalcMonth As String
            Dim i As Byte

            Dim st As String
            Dim OldFind As Short
            Dim BasexCode As Int16

            ' The 33 target columns must match the select list added below, item by item and in
            ' order. A missing or extra item shifts every later value into the wrong column.
            Cmd = "insert into P_PreSalaryOrder( OrderNo, Pcode, idOrderType, CostCode, DepID,idJobCode, " & _
                  "sal1, sal2, sal3, sal4, sal5, sal6, sal7, sal8, sal9, sal10, sal11, sal12, SalaryType, " & _
                  "[Group],Base, OrderDate, OrderDatestr, ActDate, ActDatestr , OrderDesc, AstGroupCode " & _
                  " ,CalcYear,CalcMonth ,ExPireDate,ExPireDateStr,AutoDelay,EmpLevel)" & _
                  "  select "

            ' Quotes are doubled so the number stays one SQL string literal. An empty box inserts
            ' an empty string, not the view's value.
            If Len(Me.OrderNo.Text) > 0 Then Cmd = Cmd & "'" & Replace(Me.OrderNo.Text, "'", "''") & "', " Else Cmd = Cmd & " '', "

            With dtcOrderTypeSource
                ' Find sets Position to the row whose basecode equals the selected value, and
                ' Current then supplies that row's idbase.
                .Position = .Find("basecode", Val(Me.OrderType.SelectedValue))
                BasexCode = .Current("idbase")
            End With
            Cmd = Cmd & "pCode," & Str(BasexCode) & ", costCode, depID, idjobCode, "

            For i = 1 To 12
                ' Typed text goes into the SQL as it is, so a salary box can hold a number or an
                ' expression over view columns. An empty box uses the view column s1 to s12; for
                ' example, empty salExp(3) adds "s3, ".
                If Len(salExp(i).Text) > 0 Then Cmd = Cmd & salExp(i).Text & ", " Else Cmd = Cmd & "s" & i & ", "
            Next
            Cmd = Cmd & "salaryType, "
            ' Group, base and later the employee level follow the same rule: the typed text as is,
            ' or the view columns gp, bs or em.
            If Len(Me.txtGroup.Text) > 0 Then Cmd = Cmd & Me.txtGroup.Text & ", " Else Cmd = Cmd & "gp, "
            If Len(Me.txtBase.Text) > 0 Then Cmd = Cmd & Me.txtBase.Text & ", " Else Cmd = Cmd & "bs, "
            ' Each date is stored twice, as DtoN's number and as the typed text.
            Cmd = Cmd & Str(DtoN(OrderDate.Text)) & ", "
            Cmd = Cmd & "'" & OrderDate.Text & "', "
            Cmd = Cmd & Str(DtoN(ActDate.Text)) & ", "
            Cmd = Cmd & "'" & ActDate.Text & "', "
            ' An empty description keeps the view's own OrderDesc column.
            If Len(Me.OrderDesc.Text) > 0 Then Cmd = Cmd & "'" & Replace(Me.OrderDesc.Text, "'", "''") & "', " Else Cmd = Cmd & "OrderDesc, "
            Cmd = Cmd & "AstGroupCode "
            ' CalcDate is read by position: characters 1 to 4 are the year and characters 6 and 7
            ' the month, as in the ____/__/__ layout. Each part must pass IsNormal before the
            ' insert runs.
            CalcYear = Mid(Me.CalcDate.Text, 1, 4)
            If IsNormal(CalcYear) = False Then
                Msg("سال محاسبه را مشخص كنيد", MsgBoxStyle.OkOnly)
                Me.CalcDate.Focus()
                Exit Sub
            End If

            CalcMonth = Mid(Me.CalcDate.Text, 6, 2)
            If IsNormal(CalcMonth) = False Then
                Msg("ماه محاسبه را مشخص كنيد", MsgBoxStyle.OkOnly)
                Me.CalcDate.Focus()
                Exit Sub
            End If
            ' The expiry date is checked only when its box is enabled and holds something other
            ' than the mask.
            If Me.ExpireDateStr.Enabled = True Then
                If ExpireDateStr.Text <> "____/__/__" Then
                    If DtoN(ExpireDateStr.Text) < 0 Then
                        Me.ExpireDateStr.Focus()
                        Exit Sub
                    End If
                End If
            End If
            Cmd = Cmd & " , " & Str(CDbl(CalcYear))
            Cmd = Cmd & " , " & Str(CDbl(CalcMonth))
            ' With no expiry date, 0 is stored as the number, while the string column gets the
            ' mask text itself.
            Cmd = Cmd & " , " + IIf(Me.ExpireDateStr.Text <> "____/__/__", Str(DtoN(Me.ExpireDateStr.Text)), "0")
            Cmd = Cmd & " , '" & Me.ExpireDateStr.Text & "'"
            ' CheckState is stored as its number: 0 unchecked, 1 checked, 2 indeterminate.
            Cmd = Cmd & " , " & Str(Me.AutoDelay.CheckState) & " , "

            If Len(Me.txtemplevel.Text) > 0 Then Cmd = Cmd & Me.txtemplevel.Text Else Cmd = Cmd & "em  "

            Cmd = Cmd & " from p_vwAutoSalaryOrder_V1"

            ' Everything from the first "where" (any letter case) to the end of fvpDesc becomes
            ' the filter added after the FROM clause.
            OldFind = InStr(1, fvpDesc, "where", vbTextCompare)
            If fvpDesc <> "" Then
                st = Mid(fvpDesc, OldFind, Len(fvpDesc))
            Else
                st = ""
            End If

            ' CmdAnalyze gets the whole fvpDesc, not only the WHERE part. True means staff with
            ' drafts were found and shown, so the save stops.
            If CmdAnalyze(fvpDesc) = True Then Exit Sub
            Cmd = Cmd & " " & st
            System.Windows.Forms.Application.DoEvents()
            Debug.Print(Cmd)
            System.Windows.Forms.Application.DoEvents()

            Dim myTrans As SqlTransaction
            Dim Myrdr As SqlDataReader

            Dim RecAffected As Integer
            Dim RetVal As Short = 0

            ' The insert runs inside a transaction on MyCn. ExecuteWithRows reports status in
            ' RetVal, and only 0 leads to the commit.
            myTrans = MyCn.BeginTransaction
            Myrdr = ExecuteWithRows(Cmd, True, 200, False, True, RetVal, myTrans)

            If RetVal = 0 Then
                ' RecordsAffected gives the number of people shown in the success message.
                RecAffected = Myrdr.RecordsAffected

                Myrdr.Close()
                myTrans.Commit()


                MsgBox("براي تعداد  " & Str(RecAffected) & "   نفر ثبت پيش نويس انجام شد ")

                exit_Renamed.Focus()

                Exit Sub
            End If
' Two paths reach this block: runtime errors after On Error GoTo, and a nonzero RetVal falling
' through. In the second case Err.Description may be empty.
err1:
            ' Each object is checked before use because the error may have happened before the
            ' reader or the transaction was created.
            If Not Myrdr Is Nothing Then Myrdr.Close()
            If Not myTrans Is Nothing Then
                myTrans.Rollback()
            End If
            MsgBox("ثبت انجام نشد " & Err.Description)
            Err.Clear()
            exit_Renamed.Focus()
        End If
    End Sub

    Private Sub txtBase_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Returns True when any staff member the insert would cover already has a row in
    ''' P_PreSalaryOrder, and lists them first. With no filter the check covers every PCode in the
    ''' view whose person has a null idLeaveCause. Otherwise StrValid is wrapped as derived table T,
    ''' so it must be a complete SELECT that returns a PCode column.
    ''' </summary>
    Private Function CmdAnalyze(ByVal StrValid As String) As Boolean
        Dim StrCmd As String = ""

        If StrValid Is Nothing Then StrValid = ""
        CmdAnalyze = False
        If StrValid.Trim = "" Then
            StrCmd = "SELECT S.Pcode, (Fname + ' ' + Lname) AS PName " & _
                     " FROM dbo.P_PreSalaryOrder S INNER JOIN dbo.P_Personel p ON S.Pcode = p.Pcode " & _
                     " WHERE S.PCode  IN (Select Distinct PCode From p_vwAutoSalaryOrder_V1 ) AND p.idLeaveCause is NULL "

        Else
            StrCmd = "SELECT S.Pcode, (Fname + ' ' + Lname) AS PName " & _
                     " FROM dbo.P_PreSalaryOrder S INNER JOIN dbo.P_Personel P ON S.Pcode = P.Pcode " & _
                     " WHERE S.PCode  IN (Select Distinct PCode From (" & StrValid & ") T ) "

        End If

        ' Any returned row blocks the save, even one draft row for one person.
        Dim Res As DataTable = JMPUB.SQLLib.SelectX(StrCmd, Nothing, "", True, 1, 200, False, False, 3600)
        If Res.Rows.Count > 0 Then

            Dim str As String = "راه حل :" & Chr(13) & Chr(10)
            str = str & "افراد ذیل دارای پیش نویس می باشند ابتدا حکم های پیش نویس این افراد در فرم حذف احکام پیش نویس حذف گردند"
            Dim tFrm As New frmOrderTest
            ' The same query is passed to frmOrderTest so that form can show the matching names
            ' with the message.
            tFrm.Outcal(3, "", "", "افراد دارای حکم پیش نویس", str, StrCmd)

            CmdAnalyze = True
        End If

    End Function

    Private Sub txtGroup_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGroup.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Keeps the Sql box in step with the filter each time focus leaves limitButton, for example
    ''' after the generator closes.
    ''' </summary>
    Private Sub limitButton_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles limitButton.LostFocus
        Me.Sql.Text = fvpCond
    End Sub

End Class
