''' <summary>
''' Collects filter choices from checkboxes and their inputs and turns them into a single condition
''' string over the GoodRecDlvH and GoodRecDlv fields, which OK writes into fp.DetailFilter before
''' hiding the form. fp must be assigned before OK is pressed. Cancel hides the form and leaves fp's
''' previous filter untouched.
''' </summary>
Friend Class frmGoodInOutFilter
  Inherits DevExpress.XtraEditors.XtraForm

    Public fp As frmGoodInOut

    Private Sub chkUser_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUser.CheckStateChanged
        If chkUser.CheckState = System.Windows.Forms.CheckState.Checked Then
            cmbUser.Visible = True
            ' Showing the user list also resets its selection to the value "1" each time the box
            ' is checked.
            cmbUser.SelectedValue = CStr(1)
        Else
            cmbUser.Visible = False
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        With fp
            'الف: انتقال مقدار فيلترينگ گزارش در رکوردست ديتا فرم
            .DetailFilter = ""
            If chkUser.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' The user clause is the only one written without a leading AND; every later
                ' clause appends " AND ...".
                .DetailFilter = "  GoodRecDlvH.UserCode = " & cmbUser.SelectedValue
            End If
            If chkDate.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' DtoN turns both dates into numbers, so the range is compared unquoted.
                .DetailFilter = .DetailFilter & " AND GoodRecDlvH.RDDate Between  " & JMPUB.DateConvert.DtoN(msbFDate.Text) & " AND " & JMPUB.DateConvert.DtoN(msbEDate.Text)
            End If
            If chkBaseNo.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' Val gives 0 for non-numeric text, and Str adds a leading space for positive
                ' numbers.
                .DetailFilter = .DetailFilter & " AND GoodRecDlv.BaseYear = " & Str(Val(txtBaseYear.Text)) & " AND GoodRecDlv.BaseNo = " & Str(Val(txtBaseNo.Text))
            End If
            If chkDesc.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' Doubling single quotes keeps the typed text inside the string literal.
                .DetailFilter = .DetailFilter & " AND GoodRecDlvH.Description LIKE '%" & Replace(Trim(txtDesc.Text), "'", "''") & "%'"
            End If
            If chkDetailCode.CheckState = System.Windows.Forms.CheckState.Checked Then
                .DetailFilter = .DetailFilter & " AND GoodRecDlvH.DetailCode  = " & Str(Val(txtDetailCode.Text))
            End If
            If chkPrjDetCode.CheckState = System.Windows.Forms.CheckState.Checked Then
                .DetailFilter = .DetailFilter & " AND GoodRecDlvH.PrjDetCode  = " & Str(Val(txtPrjDetCode.Text))
            End If
            If chkSerialNo.CheckState = System.Windows.Forms.CheckState.Checked Then
                .DetailFilter = .DetailFilter & " AND GoodRecDlvH.SerialNo = '" & Replace(Trim(txtSerialNo.Text), "'", "''") & "'"
            End If

            'کالا و تعداد از جدول يونيک
            If chkGoodCode.CheckState = System.Windows.Forms.CheckState.Checked Then
                .DetailFilter = .DetailFilter & " AND GoodRecDlv.GoodCode Like  '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "%'"
                ' The amount only applies when the goods filter is checked, and only if its box is
                ' not empty.
                If Not txtAmount.Text = "" Then
                    .DetailFilter = .DetailFilter & " AND GoodRecDlv.Amount =" & Str(Val(txtAmount.Text))
                End If
            End If

            ' With only the date checked, " AND GoodRecDlvH.RDDate Between ..." loses its first
            ' five characters. With nothing checked, the filter stays "".
            If Mid(.DetailFilter, 1, 5) = " AND " Then .DetailFilter = Mid(.DetailFilter, 6)

            Me.Hide()
        End With
    End Sub

    Private Sub frmGoodInOutFilter_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only the key code is passed on to the shared key handler.
        DevTools.MoveHandleKey(KeyCode)

    End Sub

End Class
