' Looks up an accounting document in A_AccDocuments by either its TempDocNo or its AlDocNo,
' limited to the financial year in objYear.Financyear, and hands the TempDocNo to another form.
' The two option buttons enable one text box and disable the other. Entering a box clears the
' other one. Pressing Enter in a box queries the table and fills the other box from the first
' matching row. Command1 copies txtTmp into pf.TempDocNo, and first runs the txtAl lookup if only
' txtAl has a value.
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Tools
Namespace RP
Friend Class frmsrchTmpAl
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Command1 writes its result here, so pf must be the form that should receive the number; by
	''' default it is a new, separate instance.
	''' </summary>
	Public pf As New frmDocumentRecodring

    Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command1.Click
        ' This sends a simulated Enter to txtAl. For example, with txtAl = "57" and txtTmp empty,
        ' the query on AlDocNo=57 fills txtTmp before it is copied. If no row matches or the input
        ' is not numeric, an empty string is copied.
        If txtTmp.Text = "" And txtAl.Text <> "" Then txtAl_KeyPress(txtAl, New KeyPressEventArgs(ChrW(13)))
        pf.TempDocNo.Text = txtTmp.Text
        Me.Close()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub frmsrchTmpAl_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        CFP(Me)
    End Sub

    Private Sub opAl_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles opAl.CheckedChanged
        ' eventSender is an Object, so Checked is resolved at run time. The handler only acts on
        ' the button becoming checked.
        If eventSender.Checked Then
            txtAl.Enabled = True
            txtTmp.Enabled = False
        End If
    End Sub

    Private Sub opTmp_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles opTmp.CheckedChanged
        If eventSender.Checked Then
            txtTmp.Enabled = True
            txtAl.Enabled = False
        End If
    End Sub

    Private Sub txtAl_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtAl.Enter
        ' This keeps the boxes from showing a pair of numbers that do not belong together.
        txtTmp.Text = ""
    End Sub

    Private Sub txtAl_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles txtAl.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        On Error GoTo ErrHandeler
        If KeyAscii = 13 Then
            If Not IsNumeric(txtAl.Text) Then
                MsgBox("لطفا از مقادير عددي استفاده كنيد.")
                GoTo EventExitSub
            End If
            Dim dtTBL As DataTable
            ' Only the first returned row is used if several match.
            dtTBL = SelectX("SELECT TempDocNo,AlDocNo,TotalDocNo FROM A_AccDocuments WHERE AlDocNo=" & txtAl.Text & " AND FinancYear=" & objYear.Financyear, Nothing, "", True, 0, 200, False, False, 3600)
            If dtTBL.Rows.Count > 0 Then
                txtTmp.Text = dtTBL.Rows(0).Item("TempDocNo")
            Else
                MsgBox("براي اين مقدار,شماره موقت وجود ندارد.")
            End If
            dtTBL.Dispose()
            ' Only the txtAl path calls this; the txtTmp handler does not.
            Call MoveHandle(13)
        End If
        GoTo EventExitSub
' Any runtime error in the lookup shows Err.Description and then falls through to the exit block,
' which restores KeyChar.
ErrHandeler:
        MsgBox(Err.Description & "اين خطا اتفاق افتاد : ")
EventExitSub:
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtTmp_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtTmp.Enter
        txtAl.Text = ""
    End Sub

    Private Sub txtTmp_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles txtTmp.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        On Error GoTo ErrHandeler
        If KeyAscii = 13 Then
            If Not IsNumeric(txtTmp.Text) Then
                MsgBox("لطفا از مقادير عددي استفاده كنيد.")
                GoTo EventExitSub
            End If
            Dim dtTBL As DataTable
            ' Same lookup as in txtAl_KeyPress, but matching on TempDocNo and filling txtAl with
            ' AlDocNo.
            dtTBL = SelectX("SELECT TempDocNo,AlDocNo,TotalDocNo FROM A_AccDocuments WHERE TempDocNo=" & txtTmp.Text & " AND FinancYear=" & objYear.Financyear, Nothing, "", True, 0, 200, False, False, 3600)
            If dtTBL.Rows.Count > 0 Then
                txtAl.Text = dtTBL.Rows(0).Item("AlDocNo")
            Else
                MsgBox("براي اين مقدار,شماره دائم وجود ندارد.")
            End If
            dtTBL.Dispose()
        End If
        GoTo EventExitSub
ErrHandeler:
        MsgBox(Err.Description & "اين خطا اتفاق افتاد : ")
EventExitSub:
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
End Namespace
