' Reconciles and checks the lines of the goods grid vsfGoodList against their base documents, and
' holds the form's key, filter and print handlers. fillfeachers and BaseDateCheck both read the
' row flags of the current receipt/delivery type: fillfeachers writes base ids into columns 24 and
' 26, and BaseDateCheck then uses those ids to compare base dates with the document date.
' GetDataItems reloads the grid for the entered document number and turns the edit toolbar items
' off while it loads. The key handlers send Enter to field navigation, F2 to the detail-account
' search and Ctrl+P to printing, and the barcode command prints through a preview dialog.
Imports JMPUB.AutoCompleteCustom
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.SQLAccess
Imports JMPUB.Tools
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports JMPUB
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid.Classic


Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' For each filled grid row, finds the matching base line and writes its id, production batch
    ''' fields and item row back into the grid. Class 3 bases are read from goodrdbaseV and store
    ''' the view id in column 24. Other classes are read from goodrecdlvV and store RD_UID in column
    ''' 26. Rows with no match only raise a message and are left unchanged.
    ''' </summary>
    Sub fillfeachers(ByRef OwnTrans As IDbTransaction)
        Dim rs As New DataTable
        Dim rsBT As New DataTable
        Dim rsGood As New DataTable
        Dim rsRD As New DataTable
        Dim i, j As Int16
        ' Only the first row of this lookup is read. Every base decision below rests on its
        ' BaseFlag, BaseTypeClass and BaseTypeNo.
        rsRD = UseX("goodrdtype", " RDType = " & varRdType & " AND RecDlvType = " & txtTypeNo.Text, OwnTrans, "", 0, 200, False, 3600)
        With vsfGoodList
            ' The last grid row is included only when its good code column is filled, e.g. with
            ' Rows = 5 and row 4 blank, rows 1 to 3 are processed.
            j = IIf(.TextMatrix(.Rows - 1, 5) <> "", .Rows - 1, .Rows - 2)
            If rsRD.Rows(0)("BaseFlag") Then
                For i = 1 To j
                    If rsRD.Rows(0)("BaseTypeClass") <> 3 Then
                        ' The base type's own batchFlag decides whether batch number and year join
                        ' the filter.
                        rsGood = UseX("goodrdtype", " RDType = " & rsRD.Rows(0)("BaseTypeClass") & " AND RecDlvType = " & rsRD.Rows(0)("BaseTypeNo"), OwnTrans, "", 0, 200, False, 3600)
                        If .TextMatrix(i, 5) <> "" Then
                            If rsGood.Rows(0)("batchFlag") Then
                                ' Filters on type (column 1), year (2), base number (3), item row
                                ' (4), good code (5), batch number (7) and batch year (8).
                                rs = UseX("goodrecdlvV", " TypeNo = " & .TextMatrix(i, 1) & " AND ItemRow = " & .TextMatrix(i, 4) & " AND RDType = " & rsRD.Rows(0)("BaseTypeClass") & " AND RDNo = " & .TextMatrix(i, 3) & " AND goodcode = '" & .TextMatrix(i, 5) & "' AND BatchNo = " & .TextMatrix(i, 7) & " AND BatchYear = '" & .TextMatrix(i, 8) & "' AND FinancYear =" & .TextMatrix(i, 2), OwnTrans, "", 0, 200, False, 3600)
                                If rs.Rows.Count = 0 Then
                                    ' The message names the good and batch and asks for the row to
                                    ' be deleted, but the row itself is kept.
                                    Dim MsgText As String = "کالاي" & .TextMatrix(i, 5) & "بچ" & .TextMatrix(i, 7) & "موجود نميباشد اين سطر حذف گردد"
                                    Dim BtnNum As MsgBoxStyle = MsgBoxStyle.OkOnly
                                    JMPUB.Message.Msg(MsgText, BtnNum)
                                Else
                                    .TextMatrix(i, 26) = rs.Rows(0)("RD_UID")
                                    ' All three production fields depend on ProdBatchNo alone
                                    ' being non-null, so a null ProdBatchNo leaves columns 18 to
                                    ' 20 as they were.
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 19) = rs.Rows(0)("ProdBatchNo")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 20) = rs.Rows(0)("prodbatchyear")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 18) = rs.Rows(0)("Prodgoodcode")
                                    ' The item row is replaced by the base line's own value.
                                    .TextMatrix(i, 4) = rs.Rows(0)("ItemRow")

                                End If
                            Else
                                ' Same lookup as above without the batch number and year filters.
                                rs = UseX("goodrecdlvV", " TypeNo = " & .TextMatrix(i, 1) & " AND ItemRow = " & .TextMatrix(i, 4) & " AND RDType = " & rsRD.Rows(0)("BaseTypeClass") & " AND RDNo = " & .TextMatrix(i, 3) & " AND goodcode = '" & .TextMatrix(i, 5) & "' AND FinancYear =" & .TextMatrix(i, 2), OwnTrans, "", 0, 200, False, 3600)
                                If rs.Rows.Count = 0 Then
                                    Dim MsgText As String = "کالاي" & .TextMatrix(i, 5) & "موجود نميباشد اين سطر حذف گردد"
                                    Dim BtnNum As MsgBoxStyle = MsgBoxStyle.OkOnly
                                    JMPUB.Message.Msg(MsgText, BtnNum)
                                Else
                                    .TextMatrix(i, 26) = rs.Rows(0)("RD_UID")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 19) = rs.Rows(0)("ProdBatchNo")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 20) = rs.Rows(0)("prodbatchyear")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 18) = rs.Rows(0)("Prodgoodcode")
                                    .TextMatrix(i, 4) = rs.Rows(0)("ItemRow")

                                End If
                            End If
                        End If

                    Else
                        ' For class 3 bases, the batchFlag comes from the BaseType row instead.
                        rsBT = UseX("BaseType", " TypeNo = " & rsRD.Rows(0)("BaseTypeNo"), OwnTrans, "", 0, 200, False, 3600)
                        If .TextMatrix(i, 5) <> "" Then
                            If rsBT.Rows(0)("batchFlag") Then
                                ' Base number and item row join the filter only when their cells
                                ' are filled, so a row with an empty item row matches on type,
                                ' base, good, batch and year.
                                rs = UseX("goodrdbaseV", " TypeNo = " & .TextMatrix(i, 1) & IIf(.TextMatrix(i, 3) = "", "", " AND RDBaseNo = " & .TextMatrix(i, 3)) & IIf(.TextMatrix(i, 4) = "", "", " AND ItemRow = " & .TextMatrix(i, 4)) & " AND goodcode = '" & .TextMatrix(i, 5) & "' AND BatchNo = " & .TextMatrix(i, 7) & " AND BatchYear = '" & .TextMatrix(i, 8) & "' AND FinancYear =" & .TextMatrix(i, 2), OwnTrans, "", 0, 200, False, 3600)
                                If rs.Rows.Count = 0 Then
                                    Dim MsgText As String = "کالاي" & .TextMatrix(i, 5) & "بچ" & .TextMatrix(i, 7) & "موجود نميباشد اين سطر حذف گردد"
                                    Dim BtnNum As MsgBoxStyle = MsgBoxStyle.OkOnly
                                    JMPUB.Message.Msg(MsgText, BtnNum)
                                Else
                                    ' Class 3 lines keep the view id in column 24, not RD_UID in
                                    ' column 26.
                                    .TextMatrix(i, 24) = rs.Rows(0)("id")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 19) = rs.Rows(0)("ProdBatchNo")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 20) = rs.Rows(0)("prodbatchyear")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 18) = rs.Rows(0)("Prodgoodcode")
                                    .TextMatrix(i, 4) = rs.Rows(0)("ItemRow")
                                End If

                            Else
                                ' Unlike the batch branch above, this filter always includes
                                ' RDBaseNo.
                                rs = UseX("goodrdbaseV", " TypeNo = " & .TextMatrix(i, 1) & " AND RDBaseNo = " & .TextMatrix(i, 3) & IIf(.TextMatrix(i, 4) = "", "", " AND ItemRow = " & .TextMatrix(i, 4)) & " AND goodcode = '" & .TextMatrix(i, 5) & "' AND FinancYear =" & .TextMatrix(i, 2), OwnTrans, "", 0, 200, False, 3600)
                                If rs.Rows.Count = 0 Then
                                    Dim MsgText As String = "کالاي" & .TextMatrix(i, 5) & "موجود نميباشد اين سطر حذف گردد"
                                    Dim BtnNum As MsgBoxStyle = MsgBoxStyle.OkOnly
                                    JMPUB.Message.Msg(MsgText, BtnNum)
                                Else
                                    .TextMatrix(i, 24) = rs.Rows(0)("id")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 19) = rs.Rows(0)("ProdBatchNo")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 20) = rs.Rows(0)("prodbatchyear")
                                    If Not IsDBNull(rs.Rows(0)("ProdBatchNo")) Then .TextMatrix(i, 18) = rs.Rows(0)("Prodgoodcode")
                                    .TextMatrix(i, 4) = rs.Rows(0)("ItemRow")
                                End If
                            End If
                        End If

                    End If

                Next
            End If
        End With
        ' Only the last table assigned to each variable is disposed here.
        rsRD.Dispose()
        rs.Dispose()
        rsBT.Dispose()
        rsGood.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the stored search filter and condition and restores the form title to the type text.
    ''' </summary>
    Private Sub CmdRmvFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRmvFilter.Click
        activefilter = False
        Dsc_Srch.strMoveFilterRet = ""
        Dsc_Srch.condRet = ""
        Me.Text = dcmTypeNo.Text
        Me.Tag = Nothing
    End Sub
    Private Sub cmbTypeGroups_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTypeGroups.TextChanged
        On Error Resume Next
        ' With On Error Resume Next, an empty or non-numeric SelectedValue leaves txtTypeGroups
        ' unchanged.
        txtTypeGroups.Text = CDbl(cmbTypeGroups.SelectedValue)
    End Sub
    ''' <summary>
    ''' Returns True, after showing one message, when any filled row's base date is later than the
    ''' document date. Dates are compared as the numbers DateConvert.DtoN produces.
    ''' </summary>
    Function BaseDateCheck() As Boolean
        Dim RowCount As Integer
        Dim Strsql As String
        Dim ErrRow As String = ""
        Dim rsBaseDate As DataTable

        BaseDateCheck = False

        For RowCount = 1 To vsfGoodList.Rows - 1
            With vsfGoodList

                If Trim(.Item(RowCount, 5)) <> "" And rsCurRecDlvType.Rows(0)("BaseFlag") Then

                    ' Reads the id written by fillfeachers: column 24 for class 3 bases, RD_UID
                    ' from column 26 for all other classes.
                    Strsql = IIf(rsCurRecDlvType.Rows(0)("BaseTypeClass") = 3, "SELECT  BaseDate FROM G_GRD_vwBase WHERE Id =" & .Item(RowCount, 24), "SELECT  RDDate AS BaseDate FROM  G_GRD_vwBaseRD  WHERE RD_UID =" & .Item(RowCount, 26))
                    rsBaseDate = SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)
                    If rsBaseDate.Rows.Count > 0 Then
                        If rsBaseDate.Rows(0)("BaseDate") > DateConvert.DtoN(mseStrDate.Text) Then
                            ' Each late row adds "row-date ," to the list, so late rows 2 and 5
                            ' give "2-date2 ,5-date5 ,".
                            ErrRow &= RowCount.ToString & "-" & DateConvert.NtoD(rsBaseDate.Rows(0)("BaseDate")) & " ,"
                        End If

                    End If
                End If
            End With
        Next
        If Trim(ErrRow) <> "" Then
            MsgBox("تاریخ مبنای سطرهای" & ErrRow & "بعدازتاریخ" & Me.mseStrDate.Text & "می باشد تاریخ اصلاح گردد", MsgBoxStyle.Critical)
            BaseDateCheck = True
        End If
    End Function
    ''' <summary>
    ''' Does nothing when the document number is blank. Otherwise loads lines from I_vwGRDRet by
    ''' type, year, number and inventory. If the load fails, the three toolbar items stay disabled.
    ''' </summary>
    Private Sub GetDataItems(ByRef NState As Int16)
        If Trim(mseRDNo.Text) = "" Then Exit Sub
        Dim Strsql As String
        Strsql = " RDType = " & varRdType & " And FinancYear = '" & mseFinancYear.Text & "' And RDNo = " & Trim(mseRDNo.Text) & " And InvCode = " & dcmInvCode.SelectedValue

        Me.tlbMain.Items(6).Enabled = False
        Me.tlbMain.Items("TlbDel").Enabled = False
        Me.tlbMain.Items("TlbModify").Enabled = False

        If Not Tools.ReportFGOLE("I_vwGRDRet", vsfGoodList, Strsql, False, True, False, -1, 1, Nothing, "RD_UID") Then
            Exit Sub
        End If
        ' Renumbers the grid rows after the load.
        Tools.insertRowNumberOLE(vsfGoodList)
        Me.tlbMain.Items(6).Enabled = True
        Me.tlbMain.Items("TlbDel").Enabled = True
        Me.tlbMain.Items("TlbModify").Enabled = True

    End Sub
    ''' <summary>
    ''' Checking the box clears the grid before reloading. Unchecking reloads without clearing
    ''' first.
    ''' </summary>
    Private Sub chkSpeed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSpeed.CheckedChanged
        Dim NState As Int16
        If chkSpeed.Checked = True Then
            ' Setting Rows to 1 and then 2 drops all data rows and leaves one blank row under the
            ' header.
            vsfGoodList.Rows = 1
            vsfGoodList.Rows = 2
            NState = 2
            GetDataItems(NState)
        Else
            NState = 3
            GetDataItems(NState)
        End If
    End Sub

    Private Sub vsfGoodList_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfGoodList.SetupEditor
        ' The combo editors for columns 4, 7 and 21 open flat with a 400-pixel-wide list that is
        ' dropped down at once.
        If (e.Col = 4 Or e.Col = 7 Or e.Col = 21) Then
            If TypeOf vsfGoodList.Editor Is ComboBox Then
                With CType(vsfGoodList.Editor, ComboBox)
                    .FlatStyle = FlatStyle.Flat
                    .DropDownWidth = 400

                    .DroppedDown = True
                End With
            End If
        End If

    End Sub
    ''' <summary>
    ''' Counts controls two levels deep only, e.g. a panel holding three controls plus one button
    ''' gives 5. Controls nested further down are not counted.
    ''' </summary>
    Public Function CountControls() As Integer
        For Each ctrl As Control In Me.Controls
            CountControls += 1
            For Each c As Control In ctrl.Controls
                CountControls += 1
            Next
        Next
        Return CountControls
    End Function
    Private Sub frmGoodInOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P prints through RDChap only while the TlbChap item is enabled.
        If e.Control And e.KeyCode = Keys.P Then
            If Me.tlbMain.Items("TlbChap").Enabled Then
                RDChap(True)
            End If

        End If

        ' Pressing Enter inside MGrid, when a teFind control exists there, moves focus to the
        ' Amount column of the first row and opens its editor.
        If e.KeyCode = Keys.Enter Then
            Dim editorControl As Control = FindFocusedControl(Me.MGrid)

            If editorControl IsNot Nothing Then
                If editorControl.Name = "MGrid" Then

                    Dim TeFind As Control = Me.MGrid.Controls.Find("teFind", True).FirstOrDefault()

                    If TeFind IsNot Nothing Then
                        Me.GV.Focus()
                        Me.GV.FocusedColumn = Me.GV.Columns("Amount")
                        Me.GV.FocusedRowHandle = 0
                        Me.GV.ShowEditor()

                    End If
                End If
            End If

        End If

    End Sub
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTypeGroups.KeyDown, BaseInv.KeyDown, BaseYear.KeyDown, RDBaseNo.KeyDown, txtDetailCode.KeyDown, txtPrjDetailCode.KeyDown, mseStrDate.KeyDown, txtInvCode.KeyDown, tempDocNo.KeyDown, txtSerialNo.KeyDown, txtRecDeliver.KeyDown, txtDesc.KeyDown, cmbRDType.KeyDown, mseFinancYear.KeyDown, cmbTypeGroups.KeyDown, dcmSubType.KeyDown, dcmTypeNo.KeyDown, dcmInvCode.KeyDown

        ' Enter hands navigation to MoveHandle. F2 opens the detail search only for the two
        ' detail-code text boxes, and senders that are not TextBoxes are ignored.
        If e.KeyCode = Keys.Enter Then
            MoveHandle(CInt(e.KeyCode))
        End If
        If e.KeyCode = Keys.F2 Then
            Dim myTxt As TextBox = TryCast(sender, TextBox)
            If myTxt Is Nothing Then Exit Sub
            If myTxt.Name = "txtPrjDetailCode" Then
                Dsc_Srch.DscSrch(cdtlev, txtPrjDetailCode, txtPrjDetailDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ElseIf myTxt.Name = "txtDetailCode" Then
                Dsc_Srch.DscSrch(cdtlev, txtDetailCode, txtDetailDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            End If
        End If

    End Sub

    Private Sub Lcndropdown_DropDownClosed(ByVal sender As System.Object, ByVal e As C1.Win.C1Input.DropDownClosedEventArgs) Handles Lcndropdown.DropDownClosed

        ' The chosen value is added to column 21 and separated by ";", e.g. "A" then "B" gives
        ' "A;B". Contains matches substrings, so "A" is not added when "AB" is already there.
        If Lcndropdown.Text.Trim <> "" Then

            vsfGoodList.Focus()
            If (vsfGoodList(vsfGoodList.Row, 21).trim()) = "" Then
                vsfGoodList(vsfGoodList.Row, 21) = Lcndropdown.Value


            Else
                If Not vsfGoodList.TextMatrix(vsfGoodList.Row, 21).Contains(Lcndropdown.Value) Then
                    vsfGoodList(vsfGoodList.Row, 21) = vsfGoodList(vsfGoodList.Row, 21) + ";" + Lcndropdown.Value
                End If

            End If
            Lcndropdown.CloseDropDown()
        End If
        ' The column 21 editor is removed even when nothing was chosen.
        CType(vsfGoodList.ColumnCollection.Item(21), C1.Win.C1FlexGrid.RowCol).Editor = Nothing

    End Sub

    Private Sub CmdBarcodePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBarcodePrint.Click

        ' Removing the handler before adding it keeps OnPrintPage attached once, so repeated
        ' clicks do not draw each page more than once.
        RemoveHandler Me.PrintDocument1.PrintPage, AddressOf OnPrintPage
        AddHandler Me.PrintDocument1.PrintPage, AddressOf OnPrintPage
        With PageSetupDialog1
            .Document = Me.PrintDocument1
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        PrintDialog1.UseEXDialog = True
        PrintDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Document = PrintDocument1
        ' Printing runs only when the preview dialog returns OK, and it uses the page settings
        ' held by the page setup dialog.
        If (PrintPreviewDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            PrintDocument1.Print()
        End If
    End Sub

End Class
