' Lets a user replace one detail account code with another. Each time the form activates it copies
' the current code from the selected row of the owning frmOkDetail grid. Loading checks read
' access. The replace button checks write access, checks both codes against A_DetailAccIdent, then
' runs A_ChangeDetailCode. The okdetail field must be set before the form is shown.
Imports VB = Microsoft.VisualBasic
Friend Class frmChangeDetailCodeForOK
	Dim UserAcR As JMPUB.Pub1.typAccess
	Dim formach As Short
	Public okdetail As frmOkDetail
	
	Private Sub exit_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exit_Renamed.Click
		Me.Close()
	End Sub
	
	Private Sub frmChangeDetailCodeForOK_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Column 1 of the grid's current row is read on every activation, so the selection in
		' okdetail at that moment decides the starting code.
		currentDetailCode.Text = okdetail.fgList.get_TextMatrix(okdetail.fgList.Row, 1)
	End Sub
	
	Private Sub frmChangeDetailCodeForOK_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UserAcR = JMPUB.UserAccess.AccessRight(JMPUB.Pub1.MyUserCode, JMPUB.Pub1.objConnect.SystemCode, 2001)
        If UserAcR.IsRead = False Then JMPUB.Message.eMsg(JMPUB.Message.enmMssg.denie, MsgBoxStyle.OkOnly) : Me.Close() : Exit Sub
    End Sub
	
	Private Sub replace_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles replace_Renamed.Click
        Dim sql As String
        Dim Result As Integer
        Dim ds As DataView

        If UserAcR.IsWrite = False Then JMPUB.Message.eMsg(JMPUB.Message.enmMssg.denie, MsgBoxStyle.OkOnly) : Exit Sub
        ' Both codes are concatenated unquoted into the filter and procedure text below, so each
        ' must be numeric after trimming.
        If Not VB.IsNumeric(Trim(currentDetailCode.Text)) Or Not VB.IsNumeric(Trim(newDetailCode.Text)) Then
            MsgBox("كد تفصيل مقدار عددي است")
            Exit Sub
        End If
        ds = New DataView(JMPUB.SQLLib.UseX("A_DetailAccIdent", "detailAccCode=" & Trim(currentDetailCode.Text), Nothing, "", 0, 200, False, 3600))
        If ds.Count <= 0 Then MsgBox("كد فعلي وجود ندارد", MsgBoxStyle.Exclamation) : Exit Sub
        ds = New DataView(JMPUB.SQLLib.UseX("A_DetailAccIdent", "detailAccCode=" & Trim(newDetailCode.Text), Nothing, "", 0, 200, False, 3600))
        ' If the new code already exists, the replacement goes ahead only when the user answers
        ' Yes.
        If ds.Count > 0 Then If MsgBox("كد جديد وجود دارد.آيا ادامه مي دهيد؟", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation) <> MsgBoxResult.Yes Then Exit Sub

        sql = "A_ChangeDetailCode " & Trim(currentDetailCode.Text) & " , " & Trim(newDetailCode.Text)
        Result = JMPUB.SQLLib.ExecuteX(sql, False, 0, False, True, 0, Nothing)
        ' A negative ExecuteX result counts as failure; zero or above counts as success.
        If Result < 0 Then MsgBox("جايگزيني انجام نشد", MsgBoxStyle.Exclamation) : Exit Sub
        MsgBox("جايگزيني انجام شد", MsgBoxStyle.Information)
    End Sub
End Class
