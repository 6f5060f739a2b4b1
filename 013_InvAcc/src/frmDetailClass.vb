' A modal form that creates or edits one row of A_DetailClass (code, description and type). A
' caller opens it through OutCall, which loads the type list, sets insert or edit mode and shows
' the dialog. Pressing Enter in the code box, or double-clicking it, runs ClassCode_Valid, which
' looks the code up and may switch the form into edit mode. cmdOK_Click checks the three fields
' and sends either an INSERT or an UPDATE, chosen by det_state, inside a transaction, then closes
' the form only when at least one row was affected.
Imports JMPUB.Pub1
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmDetailClass
    Inherits DevExpress.XtraEditors.XtraForm
    
        ''' <summary>
        ''' Holds the current mode, MODInsert or MODEdit, which decides whether cmdOK_Click inserts
        ''' or updates.
        ''' </summary>
        Private det_state As Short
        Private Const MODInsert As Short = 2, MODEdit As Short = 3
        Public Sub ClassCode_Valid()
            Dim tmp As DataTable

            ' If IsNormal rejects the trimmed code, a message is shown and no field or mode
            ' changes.
            If Not Tools.IsNormal(Trim(ClassCode.Text)) Then
                Msg(" کد طبقه تفصيل بايد عدد صحيح بزرگترازصفر باشد", MsgBoxStyle.RetryCancel)
            Else
                tmp = New DataTable
                tmp = SQLLib.UseX("A_DetailClass", " ClassCode = " & Trim(ClassCode.Text), Nothing, "", 0, 200, False, 3600)
                ClassDesc.Enabled = True
                classType.Enabled = True
                cmdOk.Enabled = True
                cond = "ClassCode"
                ' No row means the code is new, so OK will insert. A found row loads its
                ' description and type and switches to update mode.
                If tmp.Rows.Count = 0 Then
                    det_state = MODInsert
                Else
                    ' Locking the code box keeps the UPDATE's WHERE clause on the row that was
                    ' just loaded.
                    ClassCode.Enabled = False
                    ClassDesc.Text = CType(tmp.Rows(0).Item("ClassDesc"), String)
                    classType.SelectedValue = tmp.Rows(0).Item("classType")
                    det_state = MODEdit
                End If
                ClassDesc.Focus()
            End If
        End Sub

        Private Sub frmDetailClass_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            Tools.CFP(Me)
        End Sub

        Private Sub ClassCode_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClassCode.DoubleClick
            ClassCode_Valid()
        End Sub

        Private Sub ClassCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ClassCode.KeyDown
            Dim eventArgs_KeyCode As Short = eventArgs.KeyCode
            Dim eventArgs_Shift As Short = eventArgs.KeyData \ &H10000
            ' Key code 13 is Enter. It validates the code instead of passing the key on.
            If eventArgs_KeyCode = 13 Then
                ClassCode_Valid()
            Else
                DevTools.MoveHandleKey(eventArgs_KeyCode)
            End If
        End Sub

        Private Sub ClassDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClassDesc.Enter
            ClassDesc.SelectAll()

        End Sub

        Private Sub ClassDesc_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClassDesc.DoubleClick
            cmdOk.Focus()
        End Sub
        Private Sub ClassDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ClassDesc.KeyDown
            Dim eventArgs_KeyCode As Short = eventArgs.KeyCode
            Dim eventArgs_Shift As Short = eventArgs.KeyData \ &H10000
            If eventArgs_KeyCode = 13 Then
                cmdOk.Focus()
            Else
                DevTools.MoveHandleKey(eventArgs_KeyCode)
            End If

        End Sub

        Private Sub classType_KeyDown(sender As Object, e As KeyEventArgs) Handles classType.KeyDown

            ' Only Enter is forwarded here. Other keys keep the combo box's default handling.
            If e.KeyCode = Keys.Enter Then
                DevTools.MoveHandleKey(e.KeyCode)
            End If


        End Sub

        Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
            Dim T As SqlClient.SqlTransaction
            Dim strS As String
            ' All three checks run before the transaction starts, so a failed check leaves nothing
            ' open.
            If Not Tools.IsNormal(Trim(ClassCode.Text)) Then
                Msg("كد طبقه تفصيل بايد عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.RetryCancel)
                ClassCode.Focus()
                Exit Sub
            End If
            If Len(ClassDesc.Text) = 0 Then
                Msg("شرح طبقه تفصيل وارد نشده است ", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo)
                ClassDesc.Focus()

                Exit Sub
            End If
            If Len(classType.Text) = 0 Then
                Msg("نوع طبقه تفصيل وارد نشده است ", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo)
                classType.Focus()

                Exit Sub
            End If
            T = MyCn.BeginTransaction
            If det_state = MODInsert Then
                strS = "Insert Into A_DetailClass (ClassCode,ClassDesc,classType)"
                ' Single quotes in the description are doubled for SQL, so it's becomes it''s. The
                ' code and the type id are inserted as bare numbers.
                strS = strS & "  Values (" & ClassCode.Text & " ,'" & Replace(Trim(ClassDesc.Text), "'", "''") & "' ," & classType.SelectedValue & ")"

            Else
                strS = "Update A_DetailClass SET ClassDesc ='" & Replace(Trim(ClassDesc.Text), "'", "''")
                strS = strS & "' ,classType =" & classType.SelectedValue
                strS = strS & " Where ClassCode = " & ClassCode.Text

            End If

            ' A count above zero commits and closes. Zero, as when an update matches no row, rolls
            ' back and keeps the form open.
            If SQLLib.ExecuteX(strS, False, 200, False, True, 0, T) > 0 Then

                T.Commit()
                Close()
            Else
                T.Rollback()
                MsgBox("خطا در ثبت")
            End If


        End Sub

        Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
            Close()

        End Sub

        Private Sub classType_Enter(sender As Object, e As EventArgs) Handles classType.Enter
            ' Puts the caret at the start with nothing selected when the combo box gets focus.
            classType.SelectionStart = 0
            classType.SelectionLength = 0


        End Sub
        Public Sub OutCall(ByVal detail_state As Pub1.enmScreenState, ByRef DetClassCode As Short, _
                             ByRef DetClassDesc As String, ByRef DetClassType As Byte)

            ' The type list is bound before any SelectedValue is set below, so the value can be
            ' matched against its items.
            Me.classType.DataSource = SQLLib.UseX("A_detailgroupType", "", Nothing, "", 0, 200, False, 3600)

            det_state = detail_state
            ' The incoming state is compared with MODInsert (2). Any other value fills the fields
            ' from the ByRef arguments.
            If detail_state = MODInsert Then
                ClassCode.Text = ""
                ClassDesc.Text = ""
                classType.SelectedIndex = -1
                ClassCode.Enabled = True

            Else
                ' Pads the code to two digits, so 5 shows as 05.
                ClassCode.Text = VB6.Format(CStr(DetClassCode), "00")
                ClassDesc.Text = DetClassDesc
                classType.SelectedValue = DetClassType
                ClassCode.Enabled = False
            End If

            ' Blocks until the form closes, either after a successful save or through Cancel.
            ShowDialog()

        End Sub
    End Class
