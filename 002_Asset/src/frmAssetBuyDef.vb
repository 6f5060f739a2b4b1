''' <summary>
''' A modal picker that lists the receipt and delivery rows for one good and copies the single
''' ticked row into the equipment form that opened it. OutCall fills the filter boxes, stores the
''' delivery number and year, and shows the dialog. CmdFilter_Click fills fgList through LoadDataa.
''' AfterEdit keeps at most one tick. Once the dialog closes with OK, OutCall calls FillerParrent to
''' write the ticked row's values into the owner form.
''' </summary>
Public Class frmAssetBuyDef
    ''' <summary>
    ''' Set in OutCall before the dialog opens, so it must be assigned before FillerParrent runs.
    ''' </summary>
    Private OWnedForm As Global.Asset.Asset.Equipment.frmEquipmentUpdate
    ''' <summary>
    ''' Grid column indexes read by FillerParrent. AfterEdit uses the literal 1 for the tick column,
    ''' so ColSel must stay 1.
    ''' </summary>
    Const ColRowId = 0
    Const ColSel = 1
    Const ColFinancyear = 2
    Const ColInvCode = 3
    Const ColRDNo = 4
    Const ColRDDate = 5
    Const ColDetailCode = 6
    Const ColDetailDesc = 7
    Const ColFactNo = 8
    Const ColFactDate = 9
    Const ColAmount = 10
    Const ColCountUnit = 11
    Const ColGoodTotal = 12
    Const ColAddTotal = 13
    Const ColRedTotal = 14
    Const ColFactPrice = 15
    Const ColTempDocNo = 16
    ''' <summary>
    ''' Delivery number used in LoadDataa's WHERE clause.
    ''' </summary>
    Dim RdNouse As Integer
    Dim RdNoBuy As Integer
    ''' <summary>
    ''' Stays at its previous value (0 on first use) when OutCall receives an empty year string.
    ''' </summary>
    Dim YearRdnoUse As Integer
    Public Sub OutCall(_OwnedFrom As Form, _GoodCode As String, _GoodName As String, _
                  _Fdate As Integer, _TDate As Integer, _RdnoUse As Integer, _RdnoBuy As Integer, _YearRdnoUse As String)

        txtGoodCode.Text = _GoodCode
        txtGoodName.Text = _GoodName
        ' The integer dates are converted with NtoD for display in the masked boxes.
        mskFromDate.Text = JMPUB.DateConvert.NtoD(_Fdate)
        mskToDate.Text = JMPUB.DateConvert.NtoD(_TDate)
        Me.StartPosition = FormStartPosition.CenterParent
        RdNouse = _RdnoUse
        If Not (_YearRdnoUse = "") Then
            ' CType throws if the year string is not numeric.
            YearRdnoUse = CType(_YearRdnoUse, Integer)
        End If
        OWnedForm = _OwnedFrom
        ' ShowDialog blocks until cmdOk or another close ends the dialog.
        If Me.ShowDialog(_OwnedFrom) <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' This runs only after the dialog has closed with OK, and copies whichever
        ' row is still ticked.
        FillerParrent()
    End Sub
    Public Sub FillerParrent()
        Dim CurRow As Integer

        ' Row 0 is the header. If several rows were ticked, the last one would win.
        For CurRow = 1 To fgList.Rows - 1
            If CBool(fgList(CurRow, ColSel)) Then

                ' The unit price is FactPrice / Amount, so a price of 1200 with an amount of 4
                ' gives 300. When Val of the amount is 0, 1 is written instead.
                OWnedForm.txtdj.Text = IIf(Val(fgList(CurRow, ColAmount)) = 0, 1, fgList(CurRow, ColFactPrice) / fgList(CurRow, ColAmount))
                OWnedForm.txtyz.Text = fgList(CurRow, ColFactPrice)
                OWnedForm.txtSccj.Text = fgList(CurRow, ColDetailCode)
                OWnedForm.txtSccjDesc.Text = fgList(CurRow, ColDetailDesc)
                OWnedForm.dtpCcrq.Text = fgList(CurRow, ColRDDate)
                OWnedForm.TxtRdNoBuy.Text = fgList(CurRow, ColRDNo)
                OWnedForm.TxtTempDocNo.Text = fgList(CurRow, ColTempDocNo)
            End If
        Next CurRow

    End Sub
    Private Function LoadDataa() As Boolean
        Dim SqlStr As String
        Dim RowCount As Integer


        LoadDataa = False
        ' Starts from the delivery rows matching the good, RdNouse and the year. Each row is then
        ' joined back to its source receipt through BaseNo, BaseTypeNo and BaseYear, and to its
        ' invoice and account detail. Single quotes in the good code are doubled before being
        ' embedded.
        SqlStr = "(SELECT GVDLV.GoodCode,GVREC.FinancYear,GVREC.RDNo,0 as flag ,GVREC.RDDate,GVREC.StrDate,F.DetailCode1,GVREC.DetailCode,D.DetailAccDesc,F.FactNo,GVREC.InvCode,F.StrDate AS StrFactDate" & _
                           ",F.FactDate, F.GoodTotal, F.AddTotal, F.RedTotal, F.FactPrice,ISNULL(GVREC.Amount,0 ) AS Amount,G.CountUnit,F.TempDocNo " & _
                           "From dbo.GoodRecDlvV GVDLV " & _
                           " LEFT OUTER JOIN  dbo.GoodRecDlvV GVREC ON GVDLV.BaseNo = GVREC.RDNo AND GVDLV.BaseTypeNo = GVREC.TypeNo AND GVDLV.BaseYear = GVREC.FinancYear AND GVREC.GoodCode = GVDLV.GoodCode " & _
                           " LEFT OUTER JOIN dbo.FactV F ON F.RD_UID = GVREC.RD_UID  " & _
                           " LEFT OUTER JOIN dbo.A_DetailAccIdent D ON GVREC.DetailCode = D.DetailAccCode   " & _
                           " INNER  JOIN dbo.Good G ON G.GoodCode = GVDLV.GoodCode  " & _
                           " WHERE GVDLV.GoodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "'  AND GVDLV.RDNo = " & RdNouse.ToString & " And GVDLV.FinancYear ='" & YearRdnoUse.ToString & "') T"
        ' If ReportFGOLE fails, LoadDataa returns False.
        If Not JMPUB.Tools.ReportFGOLE(SqlStr, fgList, "", False, True, False, -1, RowCount, Nothing, "") Then Exit Function
        LoadDataa = True
    End Function

    Private Sub CmdFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFilter.Click
        Dim lErr As ErrObject
        Dim lErrNo As Integer
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' On failure the code jumps to error_check, which reports the current Err through the ADO
        ' and VB checks and then resets the cursor.
        If Not LoadDataa() Then GoTo error_check
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
error_check:
        lErr = Err()
        If Not JMPUB.SQLLib.CheckAdoErr(lErr, lErrNo, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(lErrNo) Then
                JMPUB.SQLLib.PushErr("CmdLoad: Unknown Error! ", lErrNo)
            End If
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub



    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        Dim iRow As Integer
        Dim lRowCount As Integer
        ' تك انتخاب رديف
        If e.Col = ColSel Then
            lRowCount = fgList.Rows
            For iRow = 1 To lRowCount - 1
                If iRow = e.Row Then
                    ' The edited row keeps its own value, so unticking it leaves no row selected.
                    fgList(iRow, 1) = fgList(iRow, 1)
                Else
                    fgList(iRow, 1) = 0
                End If
            Next iRow
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' This makes ShowDialog in OutCall return OK, which triggers FillerParrent.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As [Object], e As EventArgs)

    End Sub
End Class
