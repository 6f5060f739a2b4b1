' Sets the completion status of one RDType 2 document. The caller fills the key fields and stsID
' before the form loads, and OK writes the chosen status back.
Imports JMPUB

Partial Friend Class frmCompleteRecDlv
    Inherits DevExpress.XtraEditors.XtraForm
    Public Parent_Renamed As frmGoodInOut
    Public stsID As Byte
    Public RDNO As String
    Public InvCode As String
    Public Financyear As String

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        If MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then 'OK Button pressed
            Me.Close()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ' Index 0 stores SerialNo '1' and any other index stores '2'. The key values are
        ' concatenated unquoted.
        Dim sqlupdate As String = "UPDATE GoodRecDlvH SET  SerialNo =" & IIf(Me.CmbStatus.SelectedIndex = 0, "'1'", "'2'") & " Where " & "RDType =2 And RDNO =" & RDNO & " And Financyear =" & Financyear & " And InvCode =" & InvCode
        ' A negative result is reported, but the form closes in either case.
        If SQLLib.ExecuteX(sqlupdate, False, 200, False, True, 0, Nothing) < 0 Then
            MsgBox("خطا در ثبت اطلاعات")
        End If

        Me.Close()

    End Sub

    Private Sub frmTransInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call Tools.CFP(Me)
        Me.TxtRDNO.Text = RDNO
        Me.txtFinancyear.Text = Financyear
        ' An stsID of 1 selects index 0 and any other value selects index 1, which matches the
        ' mapping written on OK.
        Me.CmbStatus.SelectedIndex = IIf(stsID = 1, 0, 1)

    End Sub

End Class
