' Deletes the accounting document tied to a payroll run of a chosen type, year and month. On load
' it reads the user's access rights, fills the month and type lists and shows a random four-digit
' control number. The delete button checks the delete right and the typed control number, then
' reads the document number from the table for that type. After the user confirms, it runs a
' stored procedure in a transaction on the shared connection, committing on success and rolling
' back on failure. The key handlers pass each key code to a shared helper.
Imports Microsoft.VisualBasic.Compatibility
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Message
Imports JMPUB.Tools

Friend Class frmDeletPDoc
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Filled in Load and read by the delete handler, whose IsDel flag decides whether deletion may
	''' start at all.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
	
    Private Sub cboDelType_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboDelType.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
	
    Private Sub cmd_DelDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_DelDoc.Click
        Dim Doc As DataTable
        Dim LastDocf As Integer
        Dim SfS As String
        Dim tran As SqlClient.SqlTransaction
        Dim RrC As Boolean
        If UserAcR.IsDel = False Then
            Call eMsg("اجازه حذف نداريدOpcode= " + UserAcR.OpCode, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Val compares numerically, so a typed "42" matches a shown "0042".
        If Val(Trim(txtRnd.Text)) <> Val(Trim(lblRandom.Text)) Then
            MsgBox("لطفا عدد كنترلي را وارد نماييد", MsgBoxStyle.Critical)
            txtRnd.Focus()
            Exit Sub
        End If
        ' The list position plus one gives type codes 1 to 4, and the same code is the procedure's
        ' last argument. Case 4 does no lookup, so Doc stays Nothing and the no-data message
        ' appears.
        Select Case cboDelType.SelectedIndex + 1
            Case 1 'فيش حقوق
                ' Val turns non-numeric year text into 0. Month index 0 becomes Moonth 1.
                Doc = UseX("P_fish ", "Yeeaar = " & CStr(Val(yeeaar.Text)) & _
                            "  And Moonth = " & CStr(Moonth.SelectedIndex + 1))
            Case 2
                Doc = UseX("P_Advance ", "Yeeaar = " & CStr(Val(yeeaar.Text)) & _
                                            "  And Moonth = " & CStr(Moonth.SelectedIndex + 1))

            Case 3 'عيدي
                Doc = UseX("P_PGift ", "Yeeaar = " & CStr(Val(yeeaar.Text)) & _
                                           "  And Moonth = " & CStr(Moonth.SelectedIndex + 1))
            Case 4 'پاداش
        End Select
        If Doc Is Nothing OrElse Doc.Rows.Count = 0 Then
            MsgBox("براي سال و ماه و نوع انتخاب شده اطلاعات وجود ندارد", MsgBoxStyle.Exclamation Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRight)
            Exit Sub
        Else
            ' Only the first returned row's DocNo is used.
            If IsDBNull(Doc.Rows(0).Item("DocNo")) Then

                MsgBox("براي سال و ماه و نوع انتخاب شده سند وجود ندارد", MsgBoxStyle.Exclamation Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRight)
                Exit Sub
            Else
                LastDocf = Doc.Rows(0).Item("DocNo")
            End If
        End If

        If MsgBox(" آيا مطمئن هستيد ؟", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' For document 25 and type 2, the command ends with ",25 , NULL ,  2", after the numeric
        ' year.
        SfS = " P_spDeleteDoc " & CStr(Val(yeeaar.Text)) & " ," & CStr(LastDocf) & " , NULL ,  " & CStr(cboDelType.SelectedIndex + 1)
        Debug.Print(SfS)
        ' The transaction is passed to ExecuteX so the procedure runs inside it and can be undone
        ' as a whole.
        tran = MyCn.BeginTransaction

        RrC = True
        ' A negative result counts as failure and is rolled back. Zero or more commits.
        If SQLLib.ExecuteX(SfS, MyTransct:=tran) < 0 Then
            If RrC = True Then
                tran.Rollback()
                RrC = False
                MsgBox("حذف سند انجام نشد ", MsgBoxStyle.Exclamation)
                Call PushErr("اشكال در حذف سند")
                DevTools.QueryErrors(False)
            End If

        Else

            If RrC = True Then
                tran.Commit()
                RrC = False
                MsgBox("حذف سند انجام شد ", MsgBoxStyle.Information)
            End If
        End If
    End Sub
	
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
	
    Private Sub frmDeletPDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Must run before any delete click, because the rights drive the IsDel check.
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 896)


        System.Windows.Forms.Application.DoEvents()
        Call CntFrm(Me)
        ' The order matters: list index 0 to 11 becomes Moonth 1 to 12 in the lookup queries.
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
        Moonth.SelectedIndex = 0
        yeeaar.Text = CurYear
        ' The order must match the Case numbers in the delete handler and the type code sent to
        ' the procedure.
        cboDelType.Items.Add("حقوق")
        cboDelType.Items.Add("مساعده")
        cboDelType.Items.Add("عيدي")
        cboDelType.Items.Add("پاداش")
        cboDelType.SelectedIndex = 0
        lblRandom.Text = ""
        System.Windows.Forms.Application.DoEvents()
        Randomize(DateAndTime.Timer)
        ' Seeded from the timer, so each load shows a new number. For Rnd 0.5: 5000000 + 9562 =
        ' 5009562, Mod 10000 gives 9562, shown as "9562". Smaller results are zero-padded to four
        ' digits.
        lblRandom.Text = VB6.Format(((Fix(Rnd() * 10000000) + 9562) Mod 10000), "0000")
    End Sub

    Private Sub Moonth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub txtRnd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRnd.Enter
        ' Selecting the text lets a fresh entry replace the old number.
        txtRnd.SelectAll()
    End Sub

    Private Sub txtRnd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRnd.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub Yeeaar_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles yeeaar.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
End Class
