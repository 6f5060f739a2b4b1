' Lets the user pick criteria and turns each checked one into a SQL condition, appended to
' DetailFilter on the owning frmGRDB form. On activation, flags on the current row of
' fp.adcBaseTypeSource decide whether the base-number and detail-code criteria are shown, and any
' hidden one is unchecked. On load, the user and category pickers get their data. OK and Cancel
' only hide the form, so fp must be set before it is shown and the entered values stay for the
' next use.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib
Friend Class frmGRDBFilter
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Must be assigned before the form is activated, since both Activated and OK use it.
	''' </summary>
	Public fp As frmGRDB
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Hide()
		
	End Sub
	
	''' <summary>
	''' Doubles single quotes so text can sit inside a quoted SQL literal; for example O'Brien
	''' becomes O''Brien.
	''' </summary>
	Private Function SqlText(ByVal value As String) As String
		Return Replace(value, "'", "''")
	End Function
	
	''' <summary>
	''' Val reads only the leading number, so "12abc" gives "12" and "abc" gives "0". The invariant
	''' culture keeps a dot as the decimal separator.
	''' </summary>
	Private Function SqlNumber(ByVal value As String) As String
		Return Val(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
	End Function
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		With fp
			' The filter is rebuilt from empty on each OK. Every clause starts with " AND ", so
			' the result is either empty or begins with " AND ", and the caller must append it
			' after an existing condition.
			.DetailFilter = ""
			If chkDate.CheckState = 1 Then
				' The converted dates are inserted unquoted, and BETWEEN includes both end dates.
				.DetailFilter = .DetailFilter & " AND GRDBHeader.BaseDate Between  " & (DtoN(msbFDate.Text)) & " AND " & (DtoN(msbEDate.Text))
			End If
			
			If chkBaseNo.CheckState = 1 Then
				.DetailFilter = .DetailFilter & " AND GoodRDBase.BaseYear = " & SqlNumber(txtBaseYear.Text) & " AND GoodRDBase.BaseNo = " & SqlNumber(txtBaseNo.Text)
			End If
			If chkDesc.CheckState = 1 Then
				.DetailFilter = .DetailFilter & " AND GRDBHeader.Description LIKE '%" & SqlText(Trim(txtDesc.Text)) & "%'"
			End If
			
			If chkRowDesc.CheckState = 1 Then
				.DetailFilter = .DetailFilter & " AND GoodRDBase.RowDesc LIKE '%" & SqlText(Trim(txtRowDesc.Text)) & "%'"
			End If
			
			If chkDetailCode1.CheckState = 1 Then
				.DetailFilter = .DetailFilter & " AND GRDBHeader.DetailCode1  = " & SqlNumber(txtDetailCode1.Text)
			End If
			If chkDetailCode2.CheckState = 1 Then
				.DetailFilter = .DetailFilter & " AND GRDBHeader.DetailCode2  = " & SqlNumber(txtDetailCode2.Text)
			End If
			
			If chkSerialNo.CheckState = 1 Then
				.DetailFilter = .DetailFilter & " AND GRDBHeader.SerialNo = '" & SqlText(Trim(txtSerialNo.Text)) & "'"
			End If

            If chkUser.CheckState = 1 Then
                .DetailFilter = .DetailFilter & " AND GRDBHeader.UserCode = '" & SqlText(Trim(dcmUser.SelectedValue)) & "'"
            End If

            If chkGoodCat.CheckState = 1 Then
                .DetailFilter = .DetailFilter & " AND good.CatCode = '" & SqlText(Trim(dcmGoodCat.SelectedValue)) & "'"
            End If

            If chkGoodCode.CheckState = 1 Then
                ' A prefix match, so "12" also finds codes such as "123".
                .DetailFilter = .DetailFilter & " AND GoodRDBase.GoodCode Like  '" & SqlText(Trim(txtGoodCode.Text)) & "%'"
                ' The amount applies only when the goods-code criterion is checked and the amount
                ' box is not empty.
                If txtAmount.Text <> "" Then _
                .DetailFilter = .DetailFilter & " AND GoodRDBase.Amount =" & SqlNumber(txtAmount.Text)
            End If

		End With
		Me.Hide()
		
	End Sub
	
	Private Sub frmGRDBFilter_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Any error shows its message, and the visibility updates after it are skipped.
        On Error GoTo L0
        chkBaseNo.Visible = fp.adcBaseTypeSource.Current("BaseFlag")
        txtBaseNo.Visible = fp.adcBaseTypeSource.Current("BaseFlag")
        txtBaseYear.Visible = fp.adcBaseTypeSource.Current("BaseFlag")
        If chkBaseNo.Visible = True Then
            chkBaseNo.Text = fp.adcBaseTypeSource.Current("BaseName")
        Else
            ' Unchecking a hidden criterion keeps a stale check from adding a clause on OK.
            chkBaseNo.CheckState = 0
        End If


        chkDetailCode1.Visible = IIf(Not (fp.adcBaseTypeSource.Current("DetailFlag1") = True), False, True)
        ' DetailFlag1 is tested against True, while DetailFlag2 below is tested against 0.
        chkDetailCode1.CheckState = IIf(Not (fp.adcBaseTypeSource.Current(("DetailFlag1")) = True), 0, chkDetailCode1.CheckState)
        txtDetailCode1.Visible = IIf(Not (fp.adcBaseTypeSource.Current("DetailFlag1") = True), False, True)

        chkDetailCode2.Visible = Not fp.adcBaseTypeSource.Current("DetailFlag2") = 0
        chkDetailCode2.CheckState = IIf(chkDetailCode2.Visible = True, chkDetailCode2.CheckState, 0)
        txtDetailCode2.Visible = Not fp.adcBaseTypeSource.Current("DetailFlag2") = 0

        If chkDetailCode1.Visible = True Then
            chkDetailCode1.Text = fp.adcBaseTypeSource.Current("DetailName1")
        End If

        If chkDetailCode2.Visible = True Then
            chkDetailCode2.Text = fp.adcBaseTypeSource.Current("DetailName2")
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub frmGRDBFilter_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        DevTools.MoveHandleKey(KeyCode)

    End Sub
    ''' <summary>
    ''' Fills the sources whose SelectedValue feeds the user and category clauses on OK.
    ''' </summary>
    Private Sub frmGRDBFilter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With dcmGoodCat
            .DataSource = UseX("GoodCategory", "")
        End With

        With dcmUser
            .DataSource = UseX("Z_Users", "")
        End With
    End Sub
End Class
