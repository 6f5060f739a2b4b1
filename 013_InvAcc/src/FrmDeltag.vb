' Deletes the inventory verification tag rows in i_invverify for one chosen warehouse and month of
' the current financial year. Load reads the user's access right, fills the warehouse combo from
' InventoryI and shows the year. Activated refreshes that year each time the form comes back into
' view. The delete button checks the permission and both selections, and confirms that matching
' rows exist. It then asks for confirmation, with a sharper warning when some rows already hold a
' firstAmount, and deletes using the same filter.
Imports JMPUB
Imports JMPUB.Pub1

Friend Class frmDeltag
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Filled in Load; its IsDel flag decides whether delButton_Click may delete.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Private Sub DataCombo1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataCombo1.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Call PrgKeyPress(KeyAscii, 2)
        ' Writes the key code, as PrgKeyPress leaves it, back to the event.
        e.KeyChar = Chr(KeyAscii)
    End Sub


    Private Sub delButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles delButton.Click
        Dim strSql As String
        Dim dtTable As DataTable
        Dim strWhere As String
        If UserAcR.IsDel = False Then
            Call Msg("اجازه ثبت نداريد.")
            Exit Sub
        End If
        If DataCombo1.SelectedIndex = -1 Then
            MsgBox("انبار را انتخاب كنيد", MsgBoxStyle.OkOnly, "خطا")
            Exit Sub
        End If
        If Month_Renamed.SelectedIndex = -1 Then
            MsgBox("ماه را انتخاب كنيد", MsgBoxStyle.OkOnly, "خطا")
            Exit Sub
        End If

        ' Month is stored 1-based, so SelectedIndex 0 becomes Month = 1 and index 11 becomes 12.
        strWhere = "financYear = " & Financyear.Text & "And Invcode  = " & DataCombo1.SelectedValue & "  And  Month  = " & Month_Renamed.SelectedIndex + 1

        dtTable = UseX("i_invverify", strWhere)
        If dtTable.Rows.Count = 0 Then
            MsgBox("با انبار و ماه مذكور هيچ تگي جهت حذف شدن پيدا نشد")
            Exit Sub
        End If

        ' Rows with a firstAmount count as having data entered, which selects the stronger
        ' confirmation below.
        strWhere = "financYear = " & Financyear.Text & "And Invcode  = " & DataCombo1.SelectedValue & "  And  Month  = " & Month_Renamed.SelectedIndex + 1 & " And firstAmount is not null"
        dtTable = UseX("i_invverify", strWhere)
        If dtTable.Rows.Count = 0 Then
            If MsgBox("آيا نسبت به حذف تگها مطمئن ميباشيد.", MsgBoxStyle.YesNo, "حذف تگ") = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox("براي تگهاي انبار و ماه مذكور اطلاعات وارد شده است.آيا حذف صورت گيرد.", MsgBoxStyle.YesNo, "حذف تگ") = MsgBoxResult.No Then
                Exit Sub
            End If

        End If


        ' Removes every row for this year, warehouse and month, whether or not firstAmount is set.
        strSql = "delete from i_invverify where  financYear = " & Financyear.Text & "And Invcode  = " & DataCombo1.SelectedValue & " And  Month = " & Month_Renamed.SelectedIndex + 1

        ExecuteX(strSql)
        MsgBox("عمليات حذف انجام شد.")
    End Sub

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitButton.Click
        ' Hiding keeps the instance and its loaded combo for reuse.
        Me.Hide()
    End Sub

    Private Sub frmDeltag_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Financyear.Text = objYear.Financyear

    End Sub


    Private Sub frmDeltag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Reads the current user's right for item 10 of this system.
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 10)
        Call CFP(Me)
        DataCombo1.DataSource = UseX("InventoryI")
        Financyear.Text = objYear.Financyear
    End Sub


    Private Sub Month_Renamed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Month_Renamed.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A zero code after PrgKeyPress means the key is dropped.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
