' Collects a year, month, end mode, optional date and employment type, then runs the P_BuyCostCalc
' stored procedure inside a transaction on MyCn. The user's access rights are loaded once, on the
' first activation after Load. Saving checks those rights and the date, calls calc_buy, then
' commits when calc_buy returns True and rolls back otherwise.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports System.Data
Imports System.Data.SqlClient
Friend Class frmBuyCost
	Inherits DevExpress.XtraEditors.XtraForm
    Dim UserAcR As Pub1.typAccess
	Public MonthCalc As Short 'ماه محاسبه اين ماه))
    Dim Wr As DataTable 'table havi ye sanavat elaqe mande
    Dim Per_ As DataTable ' table ed prsnl
    Dim Con_ As DataTable
    Dim Sal_ As DataTable
	Dim fis_ As DataTable
    ''' <summary>
    ''' Set True in Load and cleared on the first Activated, so the access lookup runs only once per
    ''' form instance.
    ''' </summary>
    Dim first As Boolean

    Private Sub EndType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EndType.CheckedChanged
        ' The date mask is reset whenever any option other than index 2 becomes checked.
        If eventSender.Checked Then
            Dim Index As Short = EndType.GetIndex(eventSender)
            Select Case Index
                Case 2
                Case Else
                    FdateStr.Text = "____/__/__"
            End Select
        End If
    End Sub

    Private Sub frmBuyCost_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If first Then
            first = False
            ' Access rights are fetched for the current user under item 802; m_Save_Click later
            ' reads IsWrite from this result.
            UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 802)
            If Not UserAcR.IsRead Then Exit Sub

        End If
    End Sub

    Private Sub frmBuyCost_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        first = True

        Yeeaar.Text = CurYear
        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("خرداد")
        Moonth.Items.Add("تير")
        Moonth.Items.Add("مرداد")
        Moonth.Items.Add("شهريور")
        Moonth.Items.Add("مهر")
        Moonth.Items.Add("آبان")
        Moonth.Items.Add("آذر")
        Moonth.Items.Add("دي")
        Moonth.Items.Add("بهمن")
        Moonth.Items.Add("اسفند")

        ' Any lastmonth outside 1 to 12 is read as 1.
        Dim tr_ As DataTable = SQLLib.SelectX("select case when lastmonth between 1 and 12 then lastmonth else 1 end  as MMM" & " from p_constant")
        Yeeaar.Text = CurYear
        ' The stored month is used directly as the zero-based index, which preselects the
        ' following month; for example, 5 selects index 5, the sixth month, while 12 stays on the
        ' twelfth month. A null value becomes 0, which selects the first month.
        Moonth.SelectedIndex = IIf(Tools.NullCheck(tr_.Rows(0)("MMM"), 0) = 12, 11, Tools.NullCheck(tr_.Rows(0)("MMM"), 0))

        Tools.CntFrm(Me)

        ' Index 0 means all types; calc_buy passes SelectedIndex minus 1, so this entry sends -1
        ' and the first real type sends 0.
        EmpType.Items.Add("-- همه انواع استخدام")
        EmpType.Items.Add(" رسمي")
        EmpType.Items.Add("قراردادي")
        EmpType.Items.Add("مامور")
        EmpType.Items.Add("پيماني")
        EmpType.Items.Add("ساير")
        EmpType.Items.Add("موقت")
        EmpType.SelectedIndex = 0
    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        If Not UserAcR.IsWrite Then
            MsgBox("اجازه ثبت اطلاعات نداريد")
            Exit Sub
        End If
        If EndType(1).Checked Then
            ' The date is checked only when EndType(1) is selected, because only that option sends
            ' the date to the procedure.
            If DateConvert.DtoN(FdateStr.Text) < 0 Then
                MsgBox("تاريخ صحيح نيست")
                FdateStr.Focus()
                Exit Sub
            End If
        End If
        m_save.Enabled = False
        Dim trans As SqlTransaction = MyCn.BeginTransaction
        If calc_buy(trans) Then
            trans.Commit()
            Message.Msg("پايان محاسبات")
        Else
            Message.Msg("محاسبات انجام نشد")
            trans.Rollback()
        End If
        m_exit.Focus()
    End Sub
    Private Function calc_buy(ByVal Owntrans As IDbTransaction) As Boolean
        On Error GoTo err_
        Dim Errstr As String
        calc_buy = False
        ' Parameters are passed positionally: year, month number (index + 1), end flag (0 when
        ' EndType(0) is checked, else 1), numeric date or 0, and employment type.
        Dim str_ As String = "P_BuyCostCalc " & CStr(Val(Yeeaar.Text)) & " , " & CStr(Moonth.SelectedIndex + 1) & " , " & IIf(EndType(0).Checked, 0, 1) & " , " & IIf(EndType(1).Checked, DateConvert.DtoN(FdateStr.Text), 0) & " , " & (EmpType.SelectedIndex - 1)
        Debug.Print(str_)
        SQLLib.ExecuteX(str_, , , , , 1, Owntrans)
        ' A negative SqlError is raised as an error, which jumps to err_ and leaves the result
        ' False, so the caller rolls back.
        If (SQLLib.SqlError < 0) Then
            Err.Raise(1)
        End If
        calc_buy = True
        Exit Function
err_:
        Errstr = "Error # " & Str(Err.Number) & " was generated by P_BuyCostCalc" & vbCr & Err.Description & "-" & CStr(SQLLib.SqlError) & "-" & SQLLib.SqlErrorDesc
        MsgBox(Errstr, , "خطادرانجام محاسبات")

    End Function
    ''' <summary>
    ''' Returns 1 when AccCondition is 0, 0 for any other value, and -1 when no account matches the
    ''' code.
    ''' </summary>
    Public Function IsAstDet(ByRef AstAcc_ As Integer) As Short
        Dim BBB As DataTable = SQLLib.UseX("A_AstAccIdent", " AstAccCode = " & CStr(AstAcc_))
        If BBB.Rows.Count > 0 Then
            If BBB.Rows(0)("AccCondition") = 0 Then ' Detali
                IsAstDet = 1
            Else 'akli
                IsAstDet = 0
            End If
        Else 'not found
            IsAstDet = -1
        End If
    End Function


End Class
