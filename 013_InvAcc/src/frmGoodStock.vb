' Looks up goods stock figures for the current financial year through the I_spGoodState stored
' procedure, filtered by the code and name boxes, and shows one good at a time in text boxes bound
' to adcRepSource. cmdSrch_Click builds the call, loads the returned rows into a DataTable, and on
' the first successful search binds every display control through AddDataBindingcontrol. Later
' searches swap only the table and refresh the existing bindings. RomoveDataBindingcontrol undoes
' exactly the set of bindings that AddDataBindingcontrol creates.
Imports System.Data.SqlClient
Imports JMPUB

Friend Class frmGoodStock
	Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Moving to another row retitles Frame3 with a fixed prefix plus that row's InvName. The Count
    ''' check skips this when there are no rows, so Current is never read on an empty source.
    ''' </summary>
    Private Sub adcRepSource_CurrentChanged(sender As Object, e As EventArgs) Handles adcRepSource.CurrentChanged
        If adcRepSource.Count > 0 Then
            Frame3.Text = " گردش در " & adcRepSource.Current("InvName").ToString()
        End If
    End Sub

    Private Sub cmdSrch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSrch.Click

        Dim wStr As String
        ' An empty box sends DEFAULT so the procedure falls back to its own parameter default;
        ' otherwise the trimmed text is quoted with single quotes doubled, so O'Neil becomes
        ' 'O''Neil'. Only an exactly empty box counts as empty, so a box holding just spaces sends
        ' ''.
        wStr = " I_spGoodState " & Trim(Pub1.objYear.Financyear)
        wStr = wStr & " , " & IIf(txtCode.Text = "", "DEFAULT", "'" & Replace(Trim(txtCode.Text), "'", "''") & "'")
        wStr = wStr & " , " & IIf(txtName.Text = "", "DEFAULT", "'" & Replace(Trim(txtName.Text), "'", "''") & "'")

        Cursor = Cursors.WaitCursor

        Dim drGoodList As SqlDataReader

        ' A null DataSource marks the first search, and only that search adds the control
        ' bindings. Adding them again would fail, because WinForms rejects a second binding to the
        ' same Text property of a control.
        If adcRepSource.DataSource Is Nothing Then

            drGoodList = SQLLib.ExecuteWithRows(wStr, False, 200, False, True, 0, Nothing)

            ' With no rows returned, the source and its bindings are left untouched, so the
            ' previous result stays on screen.
            If drGoodList.HasRows = True Then
                ' The data source must be assigned before the reader is closed below; its rows are bound as a table (Mono's BindingSource takes no data reader).
                adcRepSource.DataSource = New DataTable
                adcRepSource.DataSource.Load(drGoodList)
                AddDataBindingcontrol()
            End If
            drGoodList.Close()

        Else

            drGoodList = SQLLib.ExecuteWithRows(wStr, False, 200, False, True, 0, Nothing)

            If drGoodList.HasRows = True Then
                ' The controls stay bound to adcRepSource itself, so putting in the new table and
                ' calling ResetBindings is enough to show the new rows without rebinding.
                adcRepSource.DataSource = New DataTable
                adcRepSource.DataSource.Load(drGoodList)
                adcRepSource.ResetBindings(False)
            End If
            drGoodList.Close()

        End If
        Cursor = Cursors.Default

    End Sub

	''' <summary>
	''' Forcing Cancel to True blocks editing of any cell.
	''' </summary>
	Private Sub fgList_BeforeEdit(ByVal Row As Integer, ByVal Col As Integer, ByRef Cancel As Boolean)
		Cancel = True
	End Sub

	Private Sub frmGoodStock_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Escape (27) closes the form, and Enter (13) moves focus to the next control, just as Tab
		' would.
		If KeyCode = 27 Then Me.Close()
		If KeyCode = 13 Then
			SendKeys.Send("{tab}")
		End If
	End Sub
	
	Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim strText As String
		' F3 (114) runs SearchCatSpec with the current code and name. F2 (113) opens the
		' goods-code search, which is given both text boxes to fill.
		If KeyCode = 114 Then
			strText = CStr(txtGoodCode.Text)
			Call Dsc_Srch.SearchCatSpec(strText, (txtGoodName.Text))

		End If

		If KeyCode = 113 Then
			Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmGoodCode, txtGoodCode, txtGoodName, Pub1.CallTypeEnum.CalledByMenu, "", 0, 0, 0, DevTools.DataLoadType.Common)

		End If
	End Sub

    ''' <summary>
    ''' Each column name must exist in the procedure's result set. A missing column makes the Add
    ''' call throw during the first search.
    ''' </summary>
    Public Sub AddDataBindingcontrol()
        Text17.DataBindings.Add("Text", Me.adcRepSource, "MinStock3")
        Text16.DataBindings.Add("Text", Me.adcRepSource, "OrderAmount")
        Text10.DataBindings.Add("Text", Me.adcRepSource, "PartPlanNo")
        Text15.DataBindings.Add("Text", Me.adcRepSource, "TotUseReq")
        Text11.DataBindings.Add("Text", Me.adcRepSource, "UseReq")
        Text8.DataBindings.Add("Text", Me.adcRepSource, "dinn")
        Text9.DataBindings.Add("Text", Me.adcRepSource, "grade")
        Text14.DataBindings.Add("Text", Me.adcRepSource, "totBuyReq")
        Text4.DataBindings.Add("Text", Me.adcRepSource, "mark")
        Text5.DataBindings.Add("Text", Me.adcRepSource, "BuyReq")
        Text7.DataBindings.Add("Text", Me.adcRepSource, "MinStock")
        Text3.DataBindings.Add("Text", Me.adcRepSource, "PlaceDsc")
        txtCountUnit.DataBindings.Add("Text", Me.adcRepSource, "CountUnit")
        txtGoodName.DataBindings.Add("Text", Me.adcRepSource, "GoodName")
        txtGoodCode.DataBindings.Add("Text", Me.adcRepSource, "GoodCode")

        Text12.DataBindings.Add("Text", Me.adcRepSource, "BFInAmount")
        Text13.DataBindings.Add("Text", Me.adcRepSource, "BFOutAmount")
        txtBackRcvAmount.DataBindings.Add("Text", Me.adcRepSource, "BackInAmount")
        txtRcvAmount.DataBindings.Add("Text", Me.adcRepSource, "InAmount")
        txtBackDlvAmount.DataBindings.Add("Text", Me.adcRepSource, "BackOutAmount")
        txtDlvAmount.DataBindings.Add("Text", Me.adcRepSource, "OutAmount")
        Text1.DataBindings.Add("Text", Me.adcRepSource, "Stock")
        Text2.DataBindings.Add("Text", Me.adcRepSource, "InvVerify")
        Text6.DataBindings.Add("Text", Me.adcRepSource, "FirstAmount")
    End Sub

    ''' <summary>
    ''' Clears the same set of controls that AddDataBindingcontrol binds. Call this before binding
    ''' again, so that no control ends up with a duplicate Text binding.
    ''' </summary>
    Public Sub RomoveDataBindingcontrol()

        Text17.DataBindings.Clear()
        Text16.DataBindings.Clear()
        Text10.DataBindings.Clear()
        Text15.DataBindings.Clear()
        Text11.DataBindings.Clear()
        Text8.DataBindings.Clear()
        Text9.DataBindings.Clear()
        Text14.DataBindings.Clear()
        Text4.DataBindings.Clear()
        Text5.DataBindings.Clear()
        Text7.DataBindings.Clear()
        Text3.DataBindings.Clear()
        txtCountUnit.DataBindings.Clear()
        txtGoodName.DataBindings.Clear()
        txtGoodCode.DataBindings.Clear()

        Text12.DataBindings.Clear()
        Text13.DataBindings.Clear()
        txtBackRcvAmount.DataBindings.Clear()
        txtRcvAmount.DataBindings.Clear()
        txtBackDlvAmount.DataBindings.Clear()
        txtDlvAmount.DataBindings.Clear()
        Text1.DataBindings.Clear()
        Text2.DataBindings.Clear()
        Text6.DataBindings.Clear()

    End Sub

End Class
