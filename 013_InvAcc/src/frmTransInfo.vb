' Dialog for editing the transport details and type group of one goods document. The caller uses
' OutCall to fill the fields, store the document keys and open the form modally. On OK,
' cmdOK_Click saves the transport data through a stored procedure using those keys. If the user
' has modify rights and a type group is selected, it then updates the document header. CTGCode
' holds the resulting group code for the caller to read once ShowDialog returns.
Imports JMPUB
Friend Class frmTransInfo
    Inherits DevExpress.XtraEditors.XtraForm
    Public Parent_Renamed As New frmGoodInOut
    Public C_State As Pub1.enmScreenState
    Private InvCode As String
    Private RDType As String
    Private UserAcc As Boolean
    Private UserAccType As Boolean
    ''' <summary>
    ''' Starts as the code passed to OutCall and changes only after an OK with a selected group, so
    ''' the caller reads the original code if nothing was chosen.
    ''' </summary>
    Public CTGCode As Short
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        If MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Each free-text value has its single quotes doubled before it goes into the command, and an
    ''' empty Driver is sent as ''.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim SQL As String
        ' Val reads Cost and Distance up to the first non-numeric character, so "12abc" is sent as
        ' 12 and blank text as 0.
        SQL = "I_spDRTransInfo  " & IIf(Driver.Text = "", "''", "'" & Replace(Driver.Text, "'", "''") & "'") & " ,'" & Replace(Trim(BarNo.Text), "'", "''") + "'," & Val(Trim(Cost.Text)) & "," & Val(Trim(Distance.Text)) & " ,'" & Replace(Trim(Machine.Text), "'", "''") + "','" & Replace(Trim(Plak.Text), "'", "''") + "'," + Me.TxtRDNO.Text + " , '" + Me.txtFinancyear.Text + "' , " + Me.InvCode
        ' A failed save only shows a message and does not stop the method; the right check and
        ' group update still run.
        If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, Nothing) < 0 Then
            MsgBox("خطا در ثبت اطلاعات حمل")
        End If
        ' The right is checked only after the transport data has been written, so a user without
        ' modify rights still saves it but keeps the dialog open.
        Dim TUA As typAccess
        TUA = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 50)
        If TUA.IsMod = False Then
            MsgBox("شما اجازه تغییر ندارید")
            Exit Sub
        End If
        If Me.cmbTypeGroups.SelectedIndex <> -1 Then
            SQL = "UPDATE GoodRecDlvH " + _
                 "SET  TGCode =" & Me.cmbTypeGroups.SelectedValue & " Where RDType =" + Me.RDType + _
                  " And " + "RDNO =" + Me.TxtRDNO.Text + _
                  " And " + "Financyear =" + Me.txtFinancyear.Text + _
                  " And " + "InvCode =" + Me.InvCode

            If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, Nothing) < 0 Then
                MsgBox("خطا در ثبت اطلاعات تغییر نوع")
            End If
            ' Set even when the update above reports failure.
            Me.CTGCode = Me.cmbTypeGroups.SelectedValue
        End If
        Me.Close()
    End Sub
    Private Sub frmTransInfo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter is turned into Tab so it moves focus to the next field.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub frmTransInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub
    Public Sub OutCall(ByVal RDNo As String, ByVal FinancYear As String, ByVal InvCode As String, ByVal RDType As String, ByVal BarNo As String, ByVal Cost As String, ByVal Distance As String, ByVal Machine As String, ByVal Plak As String, ByVal Driver As String, ByVal TGData As DataTable, ByVal TGCodeSel As Short, ByVal UscAccR As Boolean)
        Me.Driver.Text = Driver
        Me.BarNo.Text = BarNo
        Me.Cost.Text = Cost
        Me.Distance.Text = Distance
        Me.Machine.Text = Machine
        Me.Plak.Text = Plak
        Me.InvCode = InvCode
        Me.RDType = RDType

        Me.Driver.Enabled = True
        Me.BarNo.Enabled = True
        Me.Cost.Enabled = True
        Me.Distance.Enabled = True
        Me.Machine.Enabled = True
        Me.Plak.Enabled = True

        ' The data source is bound before SelectedValue is assigned so that the value can be
        ' matched to an item.
        Me.cmbTypeGroups.DataSource = TGData

        Me.TxtRDNO.Text = RDNo
        Me.txtFinancyear.Text = FinancYear

        Me.cmbTypeGroups.SelectedValue = TGCodeSel
        Me.CTGCode = TGCodeSel
        Me.UserAcc = UscAccR


        ' UscAccR shows or hides the second group box and its panel together.
        If UserAcc = True Then
            Me.GroupBox2.Enabled = True
            Me.SplitSecound.Panel2Collapsed = False
        Else
            Me.GroupBox2.Enabled = False
            Me.SplitSecound.Panel2Collapsed = True
        End If
        ' Modal, so OutCall returns only after the form closes, when CTGCode holds its final
        ' value.
        Me.ShowDialog()
    End Sub
End Class
