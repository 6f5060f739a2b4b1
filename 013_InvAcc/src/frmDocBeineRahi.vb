' Runs a closing stored procedure for the current financial year up to a chosen date, and lets the
' user pick a source type and receive and delivery destination types first. Load reads the user's
' access rights, fills the year and date, and binds the three lists from dbo.GoodRDType. Picking a
' source pre-checks one receive entry and one delivery entry. The OK handler checks rights and
' inputs, builds one of two procedure calls depending on chkRD, and runs it inside a transaction
' on MyCn. It commits on success, or rolls back and reports errors.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Friend Class frmDocBeineRahi
	
	''' <summary>
	''' Filled in Load and read by okbutton_Click through IsWrite, so the write check depends on
	''' Load having run first.
	''' </summary>
	Dim UserAcR As typAccess
	

    ''' <summary>
    ''' PrgKeyPress rejects a key by setting KeyAscii to 0; the handler then replaces the typed
    ''' character with Chr(0).
    ''' </summary>
    Private Sub DataCombo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Integer = 0
        KeyAscii = AscW(e.KeyChar)
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.NumSign)
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
	
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub
	
	Private Sub frmInvVerify_time_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
	End Sub
    Private Sub frmInvVerify_time_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim InS As String
        Dim RS, RS1 As DataTable

        ' The rights are looked up by user code, system code and the value 11.
        UserAcR = AccessRight(CShort(MyUserCode), objConnect.SystemCode, 11)

        txtFinancyear.Text = objYear.Financyear

            ' The closing date defaults to curDate; the user may edit it before pressing OK.
            mseToDate.Text = curDate

            ' Receive-side list: RDType 1 rows, limited to codes 2106 to 2111, which are the same
            ' codes CmbSource_SelectedIndexChanged checks.
            InS = "SELECT RecDlvType,RecDlvTypeDsc,RDType,RDClassCode " &
                  "FROM dbo.GoodRDType gr " &
                  "WHERE RDType= 1 And  RecdlvType IN (2106,2107,2108,2109,2110,2111)"
            RS = SelectX(InS, Nothing, "RecdlvType", True, 0, 200, False, False, 3600)

            ' With no rows the combo stays unbound and nothing can be checked; DeselectAll starts
            ' a bound list with every item unchecked.
            If RS.Rows.Count > 0 Then
                chkComboRecDest.Properties.ValueMember = "RecDlvType"
                chkComboRecDest.Properties.DisplayMember = "RecDlvTypeDsc"
                chkComboRecDest.Properties.DataSource = RS
                chkComboRecDest.DeselectAll()
            End If

            ' Delivery-side list: the same six codes, but with RDType 2.
            InS = "SELECT RecDlvType,RecDlvTypeDsc,RDType,RDClassCode " &
                  "FROM dbo.GoodRDType gr " &
                  "WHERE RDType= 2 And  RecdlvType IN (2106,2107,2108,2109,2110,2111)"
            RS = SelectX(InS, Nothing, "RecdlvType", True, 0, 200, False, False, 3600)

            If RS.Rows.Count > 0 Then
                chkComboDlvDest.Properties.ValueMember = "RecDlvType"
                chkComboDlvDest.Properties.DisplayMember = "RecDlvTypeDsc"
                chkComboDlvDest.Properties.DataSource = RS
                chkComboDlvDest.DeselectAll()
            End If

        ' Source list: RDType 2 rows that at least one other row names as its base through
        ' BaseTypeNo/BaseTypeClass, where that other row's class code is not 6. There is no
        ' DISTINCT, so a source with two qualifying derived rows is listed twice.
        InS = "SELECT GRS.RecDlvType,GRS.RecDlvTypeDsc " _
             & "FROM dbo.GoodRDType GRS " _
             & "INNER JOIN dbo.GoodRDType GRD ON  GRS.RecDlvType = GRD.BaseTypeNo AND GRS.RDType = GRD.BaseTypeClass " _
             & "WHERE GRS.RDType= 2 And GRD.RDClassCode NOT IN (6)"

        RS1 = SelectX(InS, Nothing, "", True, 0, 200, False, False, 3600)
        ' If the query returns no rows, CmbSource stays unbound and SelectedValue stays Nothing,
        ' so OK with chkRD checked will refuse to run.
        If RS1.Rows.Count = 0 Then
            Exit Sub
        End If

        CmbSource.ValueMember = "RecDlvType"
        CmbSource.DisplayMember = "RecDlvTypeDsc"
        CmbSource.DataSource = RS1

    End Sub
	
	''' <summary>
	''' Same key filter as DataCombo1_KeyPress, but a rejected key is also marked Handled.
	''' </summary>
	Private Sub Month_Renamed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.NumSign)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim StrExecute As String
        Dim len1 As Integer
        Dim tr As SqlClient.SqlTransaction

        Dim Reterr As Boolean

        ' The button stays disabled and the wait cursor stays on until every exit path below
        ' restores them.
        okbutton.Enabled = False
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        If Not UserAcR.IsWrite Then
            Call Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            okbutton.Enabled = True
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' A negative result from DtoN is treated as an invalid date.
        If DtoN(mseToDate.Text) < 0 Then
            MsgBox("تاریخ صحیح وارد گردد", MsgBoxStyle.OkOnly, "خطا")
            okbutton.Enabled = True
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If


        ' chkRD chooses between the procedure that takes source and destination arguments and the
        ' _NoRecDlv variant.
        If chkRD.Checked Then
            If CmbSource.SelectedValue Is Nothing Then
                MsgBox("منبع انتخاب نشده است", MsgBoxStyle.OkOnly, "خطا")
                okbutton.Enabled = True
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' The argument order is: quoted year, numeric date, system code, user code, 0, source
            ' value, 2, receive EditValue, delivery EditValue, 1, 150000. The two EditValue values
            ' are appended exactly as they are.
            StrExecute = "dbo.Ina_spCloseBeineRahi  '" & txtFinancyear.Text.ToString & "'," &
                         DtoN(mseToDate.Text).ToString & "," &
                         objConnect.SystemCode.ToString & "," &
                         MyUserCode.ToString & ", 0 ," &
                         CmbSource.SelectedValue.ToString & ", 2 ," +
                         chkComboRecDest.EditValue + "," +
                         chkComboDlvDest.EditValue + "," +
                         "1" +
                         ", 150000"
        Else
            ' The variant without a source takes only the year, date, system code, user code, 0
            ' and 150000.
            StrExecute = "dbo.Ina_spCloseBeineRahi_NoRecDlv  '" & txtFinancyear.Text.ToString & "'," &
                               DtoN(mseToDate.Text).ToString & "," &
                               objConnect.SystemCode.ToString & "," &
                               MyUserCode.ToString & ", 0 , 150000"
        End If


        ' The transaction is passed to ExecuteX, so the procedure runs inside it and is committed
        ' or rolled back here.
        tr = MyCn.BeginTransaction()


        Reterr = True
        len1 = SQLLib.ExecuteX(StrExecute, False, 0, False, True, 0, tr)
        ' A negative value from ExecuteX is taken as failure, and the code falls through to the
        ' rollback.
        If len1 < 0 Then
        Else
            ' On success the code commits, shows a message, restores the UI and returns, so the
            ' code below runs only after a failure.
            tr.Commit()


            Reterr = False
            MsgBox(" عمليات انجام شد ")
            okbutton.Enabled = True
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Reterr is still True only on the failure path, which is the only path that reaches this
        ' line.
        If Reterr Then
            tr.Rollback()
            Reterr = False
        End If

        ' Reports the errors left by the failed call once the rollback is done.
        QueryErrors(False)

        okbutton.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Before the form is shown, Visible reads False, so selection changes raised while the list is
    ''' being bound in Load exit here.
    ''' </summary>
    Private Sub CmbSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSource.SelectedIndexChanged
        If Not CmbSource.Visible Then
            Exit Sub
        End If
        ' A blank source clears every check in both destination lists.
        If CmbSource.Text = "" Then
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboRecDest.Properties.GetItems()
                item.CheckState = CheckState.Unchecked
            Next
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboDlvDest.Properties.GetItems()
                item.CheckState = CheckState.Unchecked
            Next
        Else
            ' SelectedValue is compared to whole numbers. For example, 1703 checks receive 2106
            ' and delivery 2107, 1906 checks 2108 and 2109, and any other source checks 2110 and
            ' 2111.
            Select Case CmbSource.SelectedValue
                Case 1703
                    chkComboRecDest.DeselectAll()
                    chkComboDlvDest.DeselectAll()
                    ' Each loop sets every item explicitly, so exactly the matching code stays
                    ' checked in each list.
                    For Each ditem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboRecDest.Properties.GetItems()
                        If ditem.Value = 2106 Then
                            ditem.CheckState = CheckState.Checked
                        Else
                            ditem.CheckState = CheckState.Unchecked
                        End If
                    Next
                    For Each ditem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboDlvDest.Properties.GetItems()
                        If ditem.Value = 2107 Then
                            ditem.CheckState = CheckState.Checked
                        Else
                            ditem.CheckState = CheckState.Unchecked
                        End If
                    Next
                Case 1906
                    chkComboRecDest.DeselectAll()
                    chkComboDlvDest.DeselectAll()
                    For Each ditem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboRecDest.Properties.GetItems()
                        If ditem.Value = 2108 Then
                            ditem.CheckState = CheckState.Checked
                        Else
                            ditem.CheckState = CheckState.Unchecked
                        End If
                    Next
                    For Each ditem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboDlvDest.Properties.GetItems()
                        If ditem.Value = 2109 Then
                            ditem.CheckState = CheckState.Checked
                        Else
                            ditem.CheckState = CheckState.Unchecked
                        End If
                    Next
                ' Any source other than 1703 and 1906, including codes added to the table later,
                ' falls here and gets 2110 and 2111.
                Case Else
                    chkComboRecDest.DeselectAll()
                    chkComboDlvDest.DeselectAll()
                    For Each ditem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboRecDest.Properties.GetItems()
                        If ditem.Value = 2110 Then
                            ditem.CheckState = CheckState.Checked
                        Else
                            ditem.CheckState = CheckState.Unchecked
                        End If
                    Next
                    For Each ditem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In chkComboDlvDest.Properties.GetItems()
                        If ditem.Value = 2111 Then
                            ditem.CheckState = CheckState.Checked
                        Else
                            ditem.CheckState = CheckState.Unchecked
                        End If
                    Next
            End Select
        End If


    End Sub
End Class
