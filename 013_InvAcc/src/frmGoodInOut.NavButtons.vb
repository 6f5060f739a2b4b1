' Maintains the goods receipt/delivery voucher form: it picks the voucher type list for the chosen
' warehouse, prints the current voucher through a report chosen for that type, sets a search
' filter through the report generator, and moves between vouchers. The first, last and next
' buttons each load a small aggregate query into adcRDNo, limited by varRdType, the warehouse, the
' fiscal year and, when activefilter is on, the idRD query held in Me.Tag. The chosen number is
' then padded into mseRDNo, and a simulated Enter on mseRDNo_KeyDown loads it. mainFilter is
' shared with backCall, so navigation restores it after use.
Imports JMPUB
Imports JMPUB.Pub1
Imports C1.Win.C1FlexGrid.Classic

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm


    Public Sub cmbRDType_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmbRDType.Leave
        Dim strW1 As String
        Dim mRecDlvType As Short
        Dim tmpBtMnCd As Short

        Try
            ' Both guards exit before the cursor changes. The warehouse value is placed directly
            ' into the filter text, so it must be numeric.
            If Not (IsNumeric(dcmInvCode.SelectedValue)) Then Exit Sub
            If cmbRDType.SelectedIndex < 0 Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            ' tmpBtMnCd starts at 0, so only the second entry of cmbRDType gives BackFlag = 1, and
            ' every other index gives BackFlag = 0.
            If cmbRDType.SelectedIndex = 1 Then
                tmpBtMnCd = 1
            End If

            ' For example, varCallType 1, varRdType 2, warehouse 5 and index 1 give " CodeType = 1
            ' And RdType = 2 AND InvCode = 5 AND  BackFlag = 1".
            strW1 = " CodeType = " & varCallType & " And RdType = " & varRdType & " AND InvCode = " & dcmInvCode.SelectedValue & " AND " & " BackFlag = " & tmpBtMnCd
            Debug.Print(strW1)
            adcRecDlvTypeSource.DataSource = SQLLib.UseX("GoodRDType_V", strW1, , "")
            ' An empty result shows the message and leaves before dcmTypeNo is rebound or
            ' DcmTypeNoValid runs.
            If adcRecDlvTypeSource.Count = 0 Then
                MsgBox("هيچ نوع " & IIf(varRdType = 1, " رسيد ", " تحويل ") & "تعريف نشده است. ")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            dcmTypeNo.DataSource = adcRecDlvTypeSource
            ' Mono's ComboBox refills its items after the source's new position is set and drops its selection (two types or more):
            ' the type in the source's position is selected again, as the list shows it.
            dcmTypeNo.SelectedIndex = adcRecDlvTypeSource.Position

            ' The selected type is validated through DcmTypeNoValid before txtTypeNo copies it.
            mRecDlvType = dcmTypeNo.SelectedValue
            DcmTypeNoValid(mRecDlvType)
            txtTypeNo.Text = dcmTypeNo.SelectedValue
            ' If the combo still has no selection, the first row of the source is forced as the
            ' type and txtTypeNo is refreshed. DcmTypeNoValid is not called again for that forced
            ' value.
            If dcmTypeNo.SelectedIndex = -1 Then
                adcRecDlvTypeSource.MoveFirst()
                dcmTypeNo.SelectedValue = adcRecDlvTypeSource.Current("RecDlvType")
                txtTypeNo.Text = dcmTypeNo.SelectedValue
            End If
            Me.Cursor = Cursors.Default


        Catch
            Call DisplayError()
        End Try
    End Sub

    Private Sub RDChap(ByRef Prev As Boolean)
        Dim tbl As DataTable
        Dim i As Integer
        Dim mSql As String
        Dim mTypeNo As Short
        Dim rdType As Short


        On Error GoTo Errorhandler
        ' The left join keeps chap rows whose ReportId has no Z_Report entry, with null report
        ' columns. Rows are limited to the type in dcmTypeNo and the form's varRdType.
        mSql = " Select BP.RDType , BP.RecDlvType as TypeNo , 0 as Selected , BP.Row , BP.ReportId , BP.ChapDesc , Z.ReportName , Z.FileName , Z.Path , Z.ViewName , Z.ViewAlias " _
                   & " From GoodRDTypeChap BP Left Outer " _
                   & " Join Z_Report Z On BP.ReportId = Z.ReportId Where BP.RecDlvType = " & Trim(dcmTypeNo.SelectedValue) _
                   & " And RDType=" & Trim(varRdType)


        tbl = SQLLib.SelectX(mSql)

        ' No report row ends the method with a message, without opening any report.
        If tbl.Rows.Count = 0 Then
            MsgBox("گزارشي براي اين نوع رسيد / تحويل موجود نيست")
            Exit Sub
        End If

        ' With several reports the user picks one in frmRDCHAP, which receives this query plus the
        ' first row's RDType and TypeNo. ReportId_ is preset to -1 so the result of that choice
        ' can be told apart afterwards.
        If tbl.Rows.Count > 1 Then
            JMPUB.mduRS.ReportId_ = -1
            frmRDCHAP.outcall(mSql, tbl.Rows(0)("RDType"), tbl.Rows(0)("typeNo"))
            ' If -1 is still there, the method returns quietly. A value of 0 gets the no-report
            ' message, and anything else prints the voucher.
            If JMPUB.mduRS.ReportId_ = -1 Then Exit Sub
            If JMPUB.mduRS.ReportId_ = 0 Then
                MsgBox("گزارشي براي اين نوع رسيد / تحويل موجود نيست")
            Else

                ' The filter names the current voucher. For example, box "    42" and warehouse
                ' "3" give "RDNo = 42 ... And InvCode = 3", and quotes in the year text are
                ' doubled.
                mSql = " RDNo = " & Val(mseRDNo.Text) & " AND FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' And RDType = " & Trim(varRdType) _
                        & " And InvCode = " & Val(txtInvCode.Text)

                Call ShowReport(mSql)

            End If

        Else

            ' A single report is used directly, and its id is placed in ReportId_ before
            ' ShowReport runs.
            JMPUB.mduRS.ReportId_ = tbl.Rows(0)("ReportID")
            mSql = " RDNo = " & Val(mseRDNo.Text) & " AND FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' And RDType = " & Trim(varRdType) _
                       & " And InvCode = " & Val(txtInvCode.Text)

            Call ShowReport(mSql)

        End If

        tbl = Nothing
        Exit Sub
' Errors reset the cursor and show the error text, and the method then ends.
Errorhandler:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub


    ''' <summary>
    ''' Takes from the filter form a query that returns idRD values. It re-enables the form that
    ''' cmdFilter_Click disabled and reloads adcRDNo with mainFilter limited to those ids.
    ''' </summary>
    Public Sub backCall(ByRef pDetFilter As String)
        Dim mysql As String
        DetailFilter = pDetFilter
        Me.Enabled = True
        Me.Cursor = Cursors.Default
        ' Wrapping the query in a derived table lets any select with an idRD column serve as the
        ' list. After this line DetailFilter is not empty, so the IIf below appends it.
        DetailFilter = " where GoodRecDlvH.idRD in (select idRD from (" & DetailFilter & ") tmpTbl) "

        ' Ordering by RDNo keeps adcRDNo positions in voucher-number order.
        mysql = mainFilter & IIf(DetailFilter <> "", DetailFilter, "") & " ORDER BY GoodRecDlvH.RDNo"
        Debug.Print(mysql)
        adcRDNo.DataSource = SQLLib.SelectX(mysql)

    End Sub

    Private Sub cmbTypeGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeGroups.Click

    End Sub

    Private Sub cmdFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFilter.Click
        Dim frmRepFilter As New frmReportGenerator

        Dim clsRep As New JMPUB.ClsReports
        Dim tbl As DataTable
        Dim i As Short
        Dim tmpWhere As String

        frmRepFilter.callerForm = Me

        ' The form stays disabled after this handler ends, and backCall is what sets Enabled back
        ' to True.
        Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' activefilter makes first, last and next use the idRD query in Me.Tag whenever Me.Tag is
        ' set.
        activefilter = True

        frmRepFilter.outcall(303, True, "تعيين محدوده حركت روي اسناد", Nothing, "", True, "")

        'stor searchCriteria
        tmpWhere = "reportID = 303 and fieldName = 'RDType'"
        ' The RDType field of report 303 is looked up by name to get its id. FindRow then searches
        ' column 9 of the generator's field grid for that id, starting at the first row below the
        ' fixed rows.
        tbl = SQLLib.UseX("Z_reportField", tmpWhere)
        If tbl.Rows.Count > 0 Then
            i = frmRepFilter.reportField.FindRow(tbl.Rows(0)("id"), frmRepFilter.reportField.FixedRows, 9)
            ' A hit gets varRdType as its value in column 4 and is ticked in column 0.
            ' fillConditions and makeRowCondition then build that row's condition, while a miss
            ' leaves the criterion unset.
            If i > 0 Then
                frmRepFilter.reportField.TextMatrix(i, 4) = varRdType
                frmRepFilter.reportField.Cell(CellPropertySettings.flexcpChecked, i, 0) = CellCheckedSettings.flexChecked
                clsRep.fillConditions(frmRepFilter.reportField, frmRepFilter.rsReportField, frmRepFilter.txtRecordNumber, frmRepFilter.reportTitle)
                clsRep.makeRowCondition(i, frmRepFilter.reportField, frmRepFilter.rsReportField, frmRepFilter.txtRecordNumber, frmRepFilter.reportTitle)

            End If
        End If

        'stor searchCriteria
        tmpWhere = "reportID = 303 and fieldName = 'TypeNo'"
        ' The same preset is applied to TypeNo, using the type chosen in dcmTypeNo.
        tbl = SQLLib.UseX("Z_reportField", tmpWhere)
        If tbl.Rows.Count > 0 Then
            i = frmRepFilter.reportField.FindRow(tbl.Rows(0)("id"), frmRepFilter.reportField.FixedRows, 9)
            If i > 0 Then
                frmRepFilter.reportField.TextMatrix(i, 4) = dcmTypeNo.SelectedValue

                frmRepFilter.reportField.Cell(CellPropertySettings.flexcpChecked, i, 0) = CellCheckedSettings.flexChecked
                clsRep.fillConditions(frmRepFilter.reportField, frmRepFilter.rsReportField, frmRepFilter.txtRecordNumber, frmRepFilter.reportTitle)
                clsRep.makeRowCondition(i, frmRepFilter.reportField, frmRepFilter.rsReportField, frmRepFilter.txtRecordNumber, frmRepFilter.reportTitle)

            End If
        End If

        tbl.Dispose()
        ' Only the cursor is restored here, and Enabled stays False.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        Dim i As Integer
        Dim tmpTable As DataTable
        Dim mysql As String
        ' mainFilter is saved here and put back after the query is built, so navigation never
        ' changes the list query that backCall relies on.
        Dim tmpMainFilter As String = mainFilter
        Me.Cursor = Cursors.WaitCursor
        If activefilter And Me.Tag IsNot Nothing Then

            ' The type, warehouse and year conditions follow the join, so they become part of its
            ' ON clause. With no GROUP BY, the aggregate returns one row, which holds 0 when
            ' nothing matches.
            mainFilter = "SELECT  isnull(min(GoodRecDlvH.RDNO),0)AS RDNO FROM GoodRecDlvH INNER JOIN GoodRecDlv ON GoodRecDlv.RDType = GoodRecDlvH.RDType AND GoodRecDlv.FinancYear = GoodRecDlvH.FinancYear AND GoodRecDlv.InvCode = GoodRecDlvH.InvCode And GoodRecDlv.RDNo = GoodRecDlvH.RDNo "
            mainFilter = mainFilter & " AND GoodRecDlvH.RDType = " & varRdType

            If dcmInvCode.SelectedIndex <> -1 Then
                mainFilter = mainFilter & " AND GoodRecDlvH.InvCode = " & dcmInvCode.SelectedValue
            End If

            mainFilter = mainFilter & " And GoodRecDlvH.FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' "

            ' Only headers whose idRD is returned by the query kept in Me.Tag are counted.
            mainFilter = mainFilter & " where GoodRecDlvH.idRD in (select idRD from (" & Me.Tag.ToString & ") tmpTbl) "
            mysql = mainFilter
        Else
            mainFilter = "SELECT isnull(min(GoodRecDlvH.RDNO),0)AS RDNO FROM GoodRecDlvH INNER JOIN GoodRecDlv ON GoodRecDlv.RDType = GoodRecDlvH.RDType AND GoodRecDlv.FinancYear = GoodRecDlvH.FinancYear AND GoodRecDlv.InvCode = GoodRecDlvH.InvCode And GoodRecDlv.RDNo = GoodRecDlvH.RDNo "
            mainFilter = mainFilter & " AND GoodRecDlvH.RDType = " & varRdType

            If dcmInvCode.SelectedIndex <> -1 Then
                mainFilter = mainFilter & " AND GoodRecDlvH.InvCode = " & dcmInvCode.SelectedValue
            End If
            mainFilter = mainFilter & " And GoodRecDlvH.FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' "
            mysql = mainFilter
        End If
        mainFilter = tmpMainFilter

        adcRDNo.DataSource = SQLLib.SelectX(mysql)

        ' With an empty box, the single result row is taken as is.
        If Trim(mseRDNo.Text) = "" Then
            If adcRDNo.Count = 0 Then
                MsgBox("هيچ ركوردي موجود نيست.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            adcRDNo.MoveLast()
        Else
            If adcRDNo.Count = 0 Then
                MsgBox(".اولین رکورد", MsgBoxStyle.Information, "توجه")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' For example, if the minimum is 7 and the box holds "    42", Find returns -1 and 42
            ' differs from 7, so the box becomes "     7". A box already at 7 gets the
            ' first-record message instead.
            i = adcRDNo.Find("RDNo", CInt(mseRDNo.Text))
            If i > 0 Then
            Else

                If Val(mseRDNo.Text) = adcRDNo.Current("RDNo") Then
                    MsgBox(".اولین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                adcRDNo.MovePrevious()
            End If
        End If


        ' An enabled txtDesc means the voucher is being edited. Only a Yes to the save-changes
        ' prompt lets navigation continue.
        If txtDesc.Enabled Then

            If Msg(JMPUB.Message.MessageCodes.msgSaveChanges) = MsgBoxResult.Yes Then

            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        End If

        ' Pads to six characters. For example, 7 gives five spaces then 7, and with no matching
        ' vouchers the box shows "     0".
        mseRDNo.Text = Space(6 - Len(CStr(adcRDNo.Current("RDNo")))) & adcRDNo.Current("RDNo")

        ' The position is one-based, so with the one-row result this reads row 1 of 1.
        Text1.Text = "رديف " & adcRDNo.Position + 1 & " از " & adcRDNo.Count

        ' A simulated Enter loads the voucher whose number is now in the box.
        mseRDNo_KeyDown(mseRDNo, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Follows cmdFirst_Click but uses Max, so the single row holds the highest voucher number in
    ''' scope.
    ''' </summary>
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        Dim i As Integer
        Dim tmpTable As DataTable
        Dim mysql As String
        Dim tmpMainFilter As String = mainFilter
        Me.Cursor = Cursors.WaitCursor

        If activefilter And Me.Tag IsNot Nothing Then
            mainFilter = "SELECT  isnull(Max(GoodRecDlvH.RDNO),0)AS RDNO FROM GoodRecDlvH INNER JOIN GoodRecDlv ON GoodRecDlv.RDType = GoodRecDlvH.RDType AND GoodRecDlv.FinancYear = GoodRecDlvH.FinancYear AND GoodRecDlv.InvCode = GoodRecDlvH.InvCode And GoodRecDlv.RDNo = GoodRecDlvH.RDNo "
            mainFilter = mainFilter & " AND GoodRecDlvH.RDType = " & varRdType

            If dcmInvCode.SelectedIndex <> -1 Then
                mainFilter = mainFilter & " AND GoodRecDlvH.InvCode = " & dcmInvCode.SelectedValue
            End If

            mainFilter = mainFilter & " And GoodRecDlvH.FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' "
            mainFilter = mainFilter & " where GoodRecDlvH.idRD in (select idRD from (" & Me.Tag.ToString & ") tmpTbl) "
            mysql = mainFilter
        Else
            mainFilter = "SELECT isnull(Max(GoodRecDlvH.RDNO),0)AS RDNO FROM GoodRecDlvH INNER JOIN GoodRecDlv ON GoodRecDlv.RDType = GoodRecDlvH.RDType AND GoodRecDlv.FinancYear = GoodRecDlvH.FinancYear AND GoodRecDlv.InvCode = GoodRecDlvH.InvCode And GoodRecDlv.RDNo = GoodRecDlvH.RDNo "
            mainFilter = mainFilter & " AND GoodRecDlvH.RDType = " & varRdType

            If dcmInvCode.SelectedIndex <> -1 Then
                mainFilter = mainFilter & " AND GoodRecDlvH.InvCode = " & dcmInvCode.SelectedValue
            End If

            mainFilter = mainFilter & " And GoodRecDlvH.FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' "

            mysql = mainFilter
        End If
        mainFilter = tmpMainFilter

        adcRDNo.DataSource = SQLLib.SelectX(mysql)


        If Trim(mseRDNo.Text) = "" Then
            If adcRDNo.Count = 0 Then
                MsgBox("هيچ ركوردي موجود نيست.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            adcRDNo.MoveLast()
        Else
            If adcRDNo.Count = 0 Then
                MsgBox(".اولین رکورد", MsgBoxStyle.Information, "توجه")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' For example, if the maximum is 50 and the box holds "    42", the number differs, so
            ' the box becomes "    50" and voucher 50 is loaded.
            i = adcRDNo.Find("RDNo", CInt(mseRDNo.Text))
            If i > 0 Then
            Else

                ' A box already showing the highest number ends the handler with the last-record
                ' message.
                If Val(mseRDNo.Text) = adcRDNo.Current("RDNo") Then
                    MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                adcRDNo.MovePrevious()
            End If
        End If


        If txtDesc.Enabled Then

            If Msg(JMPUB.Message.MessageCodes.msgSaveChanges) = MsgBoxResult.Yes Then

            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        End If

        mseRDNo.Text = Space(6 - Len(CStr(adcRDNo.Current("RDNo")))) & adcRDNo.Current("RDNo")

        Text1.Text = "رديف " & adcRDNo.Position + 1 & " از " & adcRDNo.Count

        mseRDNo_KeyDown(mseRDNo, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim tmpFinancYear As String


        ' A discard confirmation is asked only in Edit or New state. Any answer but Ok keeps the
        ' current work.
        If C_State = Pub1.enmScreenState.EditState Or C_State = Pub1.enmScreenState.NewState Then
            If MsgBox("آيا از تغييرات صرفنظر شود؟", MsgBoxStyle.Question + MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If


        ' The fiscal year is saved before formClear and written back afterwards.
        tmpFinancYear = mseFinancYear.Text
        Call formClear()

        ' The goods grid is cut to two rows. When column 3 is shown, the last row gets BaseTypeNo
        ' from the first row of rsCurRecDlvType and the current fiscal year, so rsCurRecDlvType
        ' must hold a row.
        vsfGoodList.Rows = 2
        If vsfGoodList.ColHidden(3) = False And vsfGoodList.Rows > 1 Then
            vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 1) = rsCurRecDlvType.Rows(0)("BaseTypeNo")
            vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 2) = objYear.Financyear
        End If

        mseFinancYear.Text = tmpFinancYear

        ' With the number box emptied, SSCommand2_Click later searches from -1, which finds the
        ' lowest number.
        mseRDNo.Text = ""


        set_state(Pub1.enmScreenState.NewState)

        ' Focus goes to the detail code only when that box can take input.
        If txtDetailCode.Visible = True And txtDetailCode.Enabled = True Then
            txtDetailCode.Focus()
        Else
        End If

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Next runs the query-based step in SSCommand2_Click with PCall 0.
        SSCommand2_Click(0)
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        ' Previous issues no query, because SSCommand1_Click only moves within the rows adcRDNo
        ' already holds.
        SSCommand1_Click(0)
    End Sub

End Class
