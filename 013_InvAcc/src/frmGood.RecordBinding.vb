' Fills the goods editing form from a binding source and controls when that binding is open. When
' the bound checkbox is checked, each change of the current row copies that row's columns into the
' editors, substituting empty text or -1 where some nullable columns are null. Checking the box
' opens the data source and reloads the grid; unchecking closes it. The category code box re-runs
' the category combo's click handler on every edit and validates on Enter.
Imports JMPUB
Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub adcGoodBNDSource_CurrentChanged(sender As Object, e As EventArgs) Handles adcGoodBNDSource.CurrentChanged
        ' Rows are copied only while binding is on, so manual edits in unbound mode are not
        ' overwritten by row changes.
        If chkBound.CheckState <> CheckState.Checked Then Exit Sub
        Dim SelectedRow = Me.adcGoodBNDSource
        ' An empty source leaves every editor as it was.
        If Me.adcGoodBNDSource.Count > 0 Then
            GoodCode.Text = SelectedRow.Current("GoodCode")
            CatCode.Text = SelectedRow.Current("CatCode")
            GoodName.Text = SelectedRow.Current("GoodName")
            LifeTime.Text = SelectedRow.Current("batchLife")
            LatinName.Text = CStr(IIf(Not IsDBNull(SelectedRow.Current("LatinName")), SelectedRow.Current("LatinName"), ""))
            ' A true batchFlag checks the box and false unchecks it; StandardFee below maps to
            ' chkMaliat the same way.
            BatchFlg.CheckState = CObj(IIf(SelectedRow.Current("batchFlag"), CheckState.Checked, CheckState.Unchecked))
            chkMaliat.CheckState = CObj(IIf(SelectedRow.Current("Standard"), CheckState.Checked, CheckState.Unchecked))
            txtDetailName.Text = CStr(IIf(IsDBNull(SelectedRow.Current("DetailAccDesc")), "", SelectedRow.Current("DetailAccDesc")))
            _dcmCountunit_1.SelectedValue = Tools.NullCheck(SelectedRow.Current("countunit"), "")
            _dcmCountunit_2.SelectedValue = Tools.NullCheck(SelectedRow.Current("secondunit"), "")
            _dcmLatinCountUnit_1.Text = Tools.NullCheck(SelectedRow.Current("Latincountunit"), "")
            _dcmLatinCountUnit_2.Text = Tools.NullCheck(SelectedRow.Current("Latincountunit2"), "")
            ' A null sourceID selects the value -1 in the source combo, and GId below sets
            ' GoodGroupId to -1 the same way.
            dcmGoodSource.SelectedValue = IIf(IsDBNull(SelectedRow.Current("sourceID")), -1, SelectedRow.Current("sourceID"))
            GrpCode.Text = IIf(IsDBNull(SelectedRow.Current("GCode")), "", SelectedRow.Current("GCode"))
            GoodGroupId = IIf(IsDBNull(SelectedRow.Current("GId")), -1, SelectedRow.Current("GId"))
            GrpName.Text = IIf(IsDBNull(SelectedRow.Current("GName")), "", SelectedRow.Current("GName"))
            ' These columns are assigned as they come, while others are wrapped in IsDBNull or
            ' Tools.NullCheck to get an empty or default value.
            StandardFee.Text = SelectedRow.Current("StandardFee")
            MinStock.Text = SelectedRow.Current("MinStock")
            txtMinStock2.Text = SelectedRow.Current("MinStock2")
            txtMinStock3.Text = SelectedRow.Current("MinStock3")
            OrderAmount.Text = SelectedRow.Current("OrderAmount")
            AvgFee.Text = SelectedRow.Current("AvgFee")
            txtmarj1.Text = SelectedRow.Current("SaleFee")
            Txtmarj2.Text = SelectedRow.Current("Fee2")
            txtmarj3.Text = SelectedRow.Current("Fee3")
            txtmarj4.Text = SelectedRow.Current("Fee4")
            txtcredit1.Text = SelectedRow.Current("SaleArz")
            txtcredit2.Text = SelectedRow.Current("Arz2")
            txtcredit3.Text = SelectedRow.Current("Arz3")
            txtcredit4.Text = SelectedRow.Current("Arz4")
            cmbDist1.Text = Tools.NullCheck(SelectedRow.Current("Dist1"), "")
            cmbDist2.Text = Tools.NullCheck(SelectedRow.Current("Dist2"), "")
            cmbDist3.Text = Tools.NullCheck(SelectedRow.Current("Dist3"), "")
            cmbDist4.Text = Tools.NullCheck(SelectedRow.Current("Dist4"), "")
            txtRName1.Text = Tools.NullCheck(SelectedRow.Current("RName1"), "")
            txtRName2.Text = Tools.NullCheck(SelectedRow.Current("RName2"), "")
            txtRName3.Text = Tools.NullCheck(SelectedRow.Current("RName3"), "")
            txtc1.Text = SelectedRow.Current("C1")
            txtc2.Text = SelectedRow.Current("C2")
            txtc3.Text = SelectedRow.Current("C3")
            txtt1.Text = SelectedRow.Current("T1")
            txtt2.Text = SelectedRow.Current("T2")
            txtt3.Text = SelectedRow.Current("T3")
            txtStdGoodCode.Text = IIf(IsDBNull(SelectedRow.Current("StdGoodCode")), "", SelectedRow.Current("StdGoodCode"))
            txtStdRate.Text = SelectedRow.Current("StdRate")
            txtDetailCode.Text = IIf(IsDBNull(SelectedRow.Current("DetailCode")), "", SelectedRow.Current("DetailCode"))
            txtPlaceDsc.Text = SelectedRow.Current("PlaceDsc")
            Ratio.Text = IIf(IsDBNull(SelectedRow.Current("unitsratio")), 0, SelectedRow.Current("unitsratio"))
            ' j pairs each dcmSpec combo with its numbered column in collection order, so the
            ' third combo gets Spec3.
            Dim j As Short = 1
            For Each item As ComboBox In dcmSpec
                item.Text = IIf(IsDBNull(SelectedRow.Current("Spec" & j)), "", SelectedRow.Current("Spec" & j))
                j += 1
            Next
            Format_()
            OtherN1.Text = Tools.NullCheck(SelectedRow.Current("OtherN1"), "")
            OtherN2.Text = Tools.NullCheck(SelectedRow.Current("OtherN2"), "")
            ' A null OtherD1 shows the blank date mask instead of a date.
            OtherD1.Text = IIf(IsDBNull(SelectedRow.Current("OtherD1")), "____/__/__", SelectedRow.Current("OtherD1"))
            ' OtherT is indexed 1 to 8, matching columns OtherT1 through OtherT8.
            For i As Byte = 1 To 8
                OtherT(i).Text = Tools.NullCheck(SelectedRow.Current("OtherT" & i), "")
            Next i
            ' The picture is shown only after every field of the row is loaded.
            ShowPicture()
        End If
    End Sub

    Private Sub AvgFee_Enter(eventSender As Object, eventArgs As EventArgs) Handles AvgFee.Enter
        ' The amount is unformatted on entry so the raw number is edited, and SelectAll lets
        ' typing replace it.
        AvgFee.Text = Tools.AmountUnFormat(AvgFee.Text)
        AvgFee.SelectAll()
    End Sub

    Private Sub CatCode_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles CatCode.TextChanged
        ' Every text change, typed or set by the binding above, re-runs the combo click handler
        ' with cmbCatCode as sender.
        cmbCatCode_Click(cmbCatCode, New EventArgs)
    End Sub

    Private Sub CatCode_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles CatCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 moves the modifier bits down, so Shift+Enter gives 1.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            CatCode_Valid()
        Else
            ' Keys other than Enter go to DevTools.MoveHandleKey.
            DevTools.MoveHandleKey((KeyCode))
        End If
    End Sub

    Private Sub chkBound_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkBound.CheckStateChanged
        ' Only Unchecked closes the source; Checked and Indeterminate both take the opening
        ' branch, and CBool turns either into True below.
        If chkBound.CheckState = CheckState.Unchecked Then
            CloseAdoDc()
        Else
            ' The wait cursor covers opening, the category change and grid loading.
            Cursor = Cursors.WaitCursor
            OpenAdoDc()
            ChangeContinues((cmbCatCode.SelectedValue), CBool(chkBound.CheckState))
            LoadGoodGrid()
            ' FirstFloaded is cleared only after the grid has loaded.
            FirstFloaded = False
            Cursor = Cursors.Default
        End If
    End Sub

End Class
