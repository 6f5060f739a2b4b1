' Loads every asset row from As_zcMain into the dgvEquiment grid, each joined to its newest
' As_zcCalc row, lets the user tick rows, and computes a charge for each ticked row over a date
' range using one of two formulas. SumZC is the shared engine: with True it reloads the grid, with
' False it only recomputes the grid already shown. Results go back into the grid's computed
' columns, which btnSave_Click then reads. Saving recomputes first, then in one transaction
' inserts the calc rows, shifts the charge between As_zcMain columns and generates documents per
' group. Returning deletes the newest document's rows and reverses their amounts. The btncalc and
' btnret toggles drive row selection and colouring through OkForCalc and OkForRet, and SumFailed
' carries a SumZC failure into btnSave_Click.
Imports JMPUB.UserAccess
Imports JMPUB.DateConvert
Imports JMPUB
Imports Asset.Asset.BaseClass
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports AssetReports


Namespace Asset.Equipment
Public Class frmEquimentSum
    ''' <summary>
    ''' Used only by btnSave_Click to generate one document per zclb/sybm group inside the save
    ''' transaction.
    ''' </summary>
    Private oper As New BaseClass.Operation
    ''' <summary>
    ''' Set by SumZC on any exception and reset at its start, so btnSave_Click can stop before
    ''' opening a transaction when the recompute failed.
    ''' </summary>
    Private SumFailed As Boolean = False

    ''' <summary>
    ''' Column field names in the grid, each matching an alias in the SumZC query. The computed
    ''' columns (day, mprice, price, newprice) come back from the query as float zeros and are
    ''' filled in by SumZC.
    ''' </summary>
    Const ColSel As String = "sel"

    Const Colbh As String = "bh"

    Const Colmc As String = "mc"

    Const Colxh As String = "xh"

    Const Colzclb As String = "zclb"

    Const Colzjff As String = "zjff"

    Const Colrzrq As String = "rzrq"

    Const coldj As String = "dj"

    Const ColValuePrice As String = "zcjz"

    Const Coljczl As String = "jczl"

    Const Colnx As String = "nx"

    Const ColDayDispose As String = "mprice"

    Const colDisposeTotal As String = "price"

    Const Colcdate As String = "cdate"

    Const ColTempdocnoCalc As String = "tempdocnocalc"

    Const ColDocyearCalc As String = "docyearcalc"

    Const ColidAutoDocCalc As String = "idautodoccalc"

    Const colnewprice As String = "newprice"

    Const colday As String = "day"

    Const colvaldispose As String = "valdispose"
    Const colStatusUSe As String = "syqk"

    ''' <summary>
    ''' The two status captions are read once, when the form is constructed, from row 0 of
    ''' as_basedefaultno. SumZC compares each row's syqk value against them, so a row whose status
    ''' matches neither is never charged.
    ''' </summary>
    Dim CaptionUnused As String = SelectX("Select CaptionStatusUnUse from as_basedefaultno", Nothing, "", True, 0, 200, False, False, 3600).Rows(0).Item(0)
    Dim Captionused As String = SelectX("Select CaptionStatusUse from as_basedefaultno", Nothing, "", True, 0, 200, False, False, 3600).Rows(0).Item(0)

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles BtnCalclator.ItemClick
        Process.Start("calc.exe")
    End Sub

    ''' <summary>
    ''' Exports the grid to an .xls file in text mode. An empty grid is refused with a message
    ''' before any dialog opens.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.ItemClick
        If dgvEquiment.RowCount = 0 Then
            MsgBox("! جدول اطلاعاتی خالی است ,نمی توان اطلاعاتی را خروجی گرفت,", MsgBoxStyle.Information, "توجه")
            Exit Sub
        End If
        Dim save As SaveFileDialog = New SaveFileDialog
        save.Filter = "Excel files (*.xls)|*.xls"
        save.Title = "ذخیره فایل اکسل"
        save.DefaultExt = "xls"
        save.OverwritePrompt = True
        save.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        save.RestoreDirectory = True
        Dim address As String = ""
        If (save.ShowDialog = Windows.Forms.DialogResult.OK) Then
            address = save.FileName

            Dim opt As New DevExpress.XtraPrinting.XlsExportOptions
            opt.TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text
            opt.SheetName = "Sheet1"
            dgvEquiment.ExportToXls(address, opt)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is re-maximized whenever it regains focus.
    ''' </summary>
    Private Sub frmEquimentSum_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = Windows.Forms.FormWindowState.Maximized

    End Sub

    Private Sub frmEquimentSum_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without read right 711 the form closes at once unless the developer flag is set. Without
        ' write right 720 the from-date stays locked, which leaves each row's own cdate as the
        ' start of its period.
        If Not AccessRight(0, 0, 711).IsRead And Not Pub1.mvarDeveloperFlag Then Me.Close() : Exit Sub
        If Not AccessRight(0, 0, 720).IsWrite And Not Pub1.mvarDeveloperFlag Then dtpFromDate.Enabled = False
        dtptoDate.EditValue = Pub1.curDate
        ' With True, SumZC runs the full query and rebuilds the grid before computing.
        SumZC(True)

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.ItemClick
        Me.Close()

    End Sub

    ''' <summary>
    ''' Recomputes on the current grid without reloading, so the user's ticks are kept.
    ''' </summary>
    Private Sub btnSum_Click(sender As Object, e As EventArgs) Handles BTNSum.ItemClick
        Cursor = Cursors.WaitCursor
        SumZC(False)
        Cursor = Cursors.Default
        dgvEquiment.BestFitColumns()
    End Sub

    ''' <summary>
    ''' MsgFlags True reloads the grid from the database and False only recomputes the rows already
    ''' shown. In both cases CheckDates first unticks rows that cannot be calculated, and each
    ''' remaining ticked row gets day, mprice, price and newprice written back. Any exception sets
    ''' SumFailed and reports through SQLLib and DevTools instead of propagating.
    ''' </summary>
    Private Sub SumZC(ByVal MsgFlags As Boolean)
        Dim iFrom As Long
        Dim iTo As Integer
        Dim dec_zjje As Long
        Dim i_nx As Long
        Dim dec_syye As Long
        Dim dec_jczl As Long
        Dim s As Integer
        Dim StatusEqui As String = ""
        Dim dec_ValDespose As Long = 0
        Cursor = Cursors.WaitCursor
        ' Both percentages are Long and come from row 0 of as_basedefaultno. Dividing one by 100
        ' with / gives a Double fraction, so 50 becomes 0.5.
        Dim dtpersentUnuse As Long = SelectX("Select Percentunuse from as_basedefaultno", Nothing, "", True, 0, 200, False, False, 3600).Rows(0).Item(0)
        Dim dtpersentdispose As Long = SelectX("Select Percentdispose from as_basedefaultno", Nothing, "", True, 0, 200, False, False, 3600).Rows(0).Item(0)
        Dim TodateCalc As String = dtptoDate.EditValue
        Dim DiffDay As Long = 0
        Dim MaxDate As Long = 0
        Dim ValueEqui As Long = 0
        errText.Clear()
        SumFailed = False
        Try
            If MsgFlags = True Then
                EqList.DataSource = Nothing
                Dim Sqlstr As String

                ' The derived table keeps only the As_zcCalc row with the largest IDCalc per bh,
                ' so cdate, TempdocnoCalc, DocyearCalc and idAutoDocCalc describe the latest
                ' calculation. Assets never calculated fall back to rzrq as cdate and to 0 for the
                ' document columns. valdispose comes from as_basezclb through the zclb join.
                Sqlstr = "select cast(0 as bit) as sel, ZC.bh,category" _
                    & " , mc , xh ,syqk" _
                    & ",ZC.zclb , ZC.zjff , dbo.ntod(rzrq) as rzrq, sl * dj as dj, ZC.zcjz, isnull(ZC.jczl,0) as jczl, isnull(ZC.nx,0) as nx," _
                    & "Convert (float , 0) as day, Convert (float , 0) as mprice, Convert (float , 0) as price," _
                    & "Convert (float , 0) as newprice,dbo.Ntod(isnull(CA.cdate,rzrq) ) AS  cdate,isnull(CA.TempdocnoCalc,0) as TempdocnoCalc" _
                    & " ,isnull(CA.DocyearCalc,0) as DocyearCalc" _
                    & " ,isnull(CA.idAutoDocCalc,0) as idAutoDocCalc" _
                    & ",valdispose   from As_zcMain ZC left outer join (SELECT  DISTINCT bh,cdate,zcjz,ljzj,isnull(tempdocnocalc,0) as tempdocnocalc,isnull(docyearcalc,0) as docyearcalc,isnull(idautodoccalc,0) as idautodoccalc" _
                    & " FROM dbo.As_zcCalc" _
                    & " WHERE IDCalc IN (SELECT MAX(IDCalc)" _
                    & " FROM dbo.As_zcCalc" _
                    & " GROUP BY bh)) AS  CA on  CA.bh = ZC.bh left join as_basezclb on zc.zclb=as_basezclb.zclb order by bh "
                Dim dttmp1 = SelectX(Sqlstr, Nothing, "", True, 0, -1, False, False, 3600)
                EqList.DataSource = dttmp1
                ' Only the first column (sel) stays editable, so the user can tick rows but cannot
                ' edit values in the grid.
                dgvEquiment.Columns.Item(ColidAutoDocCalc).Visible = False
                For i = 0 To dgvEquiment.Columns.Count - 1
                    If Not i = 0 Then dgvEquiment.Columns.Item(i).OptionsColumn.AllowEdit = False

                Next
            End If
            CheckDates()
            ' Only ticked rows are processed. CheckDates has just unticked rows that fail
            ' OkForCalc, so every row reaching the formulas has cdate and rzrq before the to-date.
            For i = 0 To dgvEquiment.RowCount - 1
                If CBool(dgvEquiment.GetRowCellValue(i, ColSel)) Then
                    ' dec_jczl is filled from the dj column, which the query builds as sl * dj.
                    ' Both formulas use it as the base amount.
                    dec_jczl = Val(dgvEquiment.GetRowCellValue(i, coldj))
                    dec_zjje = Math.Round(Val(dgvEquiment.GetRowCellValue(i, ColValuePrice)), 0)
                    ' The period starts at the later of the row's cdate and the from-date, or at
                    ' cdate when no from-date is set. For example, with a from-date DtoN value of
                    ' 500 and a cdate of 420, iFrom is 500.
                    iFrom = IIf(DtoN(dtpFromDate.EditValue) > 0, (IIf(DtoN(dgvEquiment.GetRowCellValue(i, Colcdate)) >= DtoN(dtpFromDate.EditValue), DtoN(dgvEquiment.GetRowCellValue(i, Colcdate)), DtoN(dtpFromDate.EditValue))), DtoN(dgvEquiment.GetRowCellValue(i, Colcdate)))
                    ' This gives an inclusive count of the difference in DtoN values, which the
                    ' formulas use as days. From 1000 to 1099 gives 100.
                    iTo = DtoN(dtptoDate.EditValue) - iFrom + 1
                    StatusEqui = dgvEquiment.GetRowCellValue(i, colStatusUSe)
                    dec_ValDespose = dgvEquiment.GetRowCellValue(i, colvaldispose)

                    ' In VB, And binds tighter than Or. So an unused row is always charged, while
                    ' a used row is charged only when its zcjz value exceeds valdispose. Every
                    ' other row is unticked below.
                    If StatusEqui = CaptionUnused Or StatusEqui = Captionused And dec_zjje > dec_ValDespose Then
                        Select Case dgvEquiment.GetRowCellValue(i, Colzjff)
                            Case "روش خط مستقيم (خط مستقيم)"
                                ' A zero or negative nx cannot serve as a divisor, so the row's
                                ' charge is zeroed and the formula is skipped.
                                i_nx = Int(Val(dgvEquiment.GetRowCellValue(i, Colnx)))
                                If i_nx <= 0 Then
                                    dgvEquiment.SetRowCellValue(i, ColDayDispose, 0)
                                    dgvEquiment.SetRowCellValue(i, colDisposeTotal, 0)
                                    Exit Select
                                End If
                                ' This is the daily amount dj / nx / 365 times the day count. For
                                ' dj 3,650,000, nx 10 and 100 days, that is 1,000 per day and
                                ' 100,000 in total.
                                dec_syye = Math.Round(Val((dec_jczl / i_nx) / 365) * iTo, 0)

                                If StatusEqui = CaptionUnused Then
                                    ' For unused rows the charge is scaled by the percentage. With
                                    ' 50 percent, 100,000 becomes 50,000.
                                    dec_syye *= (dtpersentUnuse / 100)
                                End If
                                ' The floor is the larger of valdispose and dj * percentdispose /
                                ' 100. With dj 3,650,000, 10 percent and valdispose 0, the floor
                                ' is 365,000, so a zcjz of 1,000,000 minus 100,000 stays above it
                                ' and the full charge is written.
                                If (dec_zjje - dec_syye) > IIf(dec_ValDespose > dec_jczl * dtpersentdispose / 100, dec_ValDespose, (dec_jczl * dtpersentdispose / 100)) Then
                                    dgvEquiment.SetRowCellValue(i, ColDayDispose, Math.Round((Val(dec_jczl) / i_nx) / 365))
                                    dgvEquiment.SetRowCellValue(i, colDisposeTotal, dec_syye)
                                Else
                                    ' When the charge would take the value below the floor, the
                                    ' whole zcjz is charged. mprice then holds zcjz divided by the
                                    ' daily amount, for example 300,000 / 1,000 = 300.
                                    dgvEquiment.SetRowCellValue(i, ColDayDispose, dec_zjje / Val((dec_jczl / i_nx) / 365))
                                    dgvEquiment.SetRowCellValue(i, colDisposeTotal, dec_zjje)

                                End If


                            ' The second formula charges year by year. Each segment of the period
                            ' is weighted by rate^(n-1) - rate^n, where rate is (100 - jczl) / 100
                            ' and n is the segment number.
                            Case "روش استهلاک نزولي"
                                Dim steptime As Long = 0
                                Dim stepNo As Integer = 0
                                Dim FromXdate As Integer = DtoN(dgvEquiment.GetRowCellValue(i, Colrzrq))
                                Dim FromIdate As Integer = iFrom
                                Dim ToXdate As Integer = DtoN(dtptoDate.EditValue) + 1
                                ' This starts at the same value as iFrom, so the first pass adds
                                ' nothing and only advances stepNo to 1.
                                Dim [cdate] As Integer = IIf(DtoN(dtpFromDate.EditValue) > 0, (IIf(DtoN(dgvEquiment.GetRowCellValue(i, Colcdate)) >= DtoN(dtpFromDate.EditValue), DtoN(dgvEquiment.GetRowCellValue(i, Colcdate)), DtoN(dtpFromDate.EditValue))), DtoN(dgvEquiment.GetRowCellValue(i, Colcdate)))
                                Dim last As Boolean = False
                                Dim rate As Double = (100.0 - dgvEquiment.GetRowCellValue(i, Coljczl)) / 100.0
                                ' ToXdate is the to-date plus one. The last segment is clamped to
                                ' it and the loop then exits through the last flag.
                                While [cdate] <= ToXdate
                                    If ([cdate] > FromIdate) Then
                                        ' With jczl 20 the rate is 0.8. A full 365-day first
                                        ' segment on a zcjz of 1,000,000 adds 365 * (1 - 0.8) /
                                        ' 365 * 1,000,000 = 200,000, and the second adds 0.8 -
                                        ' 0.64 = 0.16 of it, which is 160,000.
                                        steptime += ([cdate] - FromIdate) * (((rate ^ (stepNo - 1)) - (rate ^ stepNo)) / 365) * Val(dgvEquiment.GetRowCellValue(i, ColValuePrice))
                                        FromIdate = [cdate]
                                    End If
                                    stepNo += 1
                                    If last Then Exit While
                                    ' One is added to the first four characters of the NtoD text
                                    ' and the rest is kept, then the result is converted back with
                                    ' DtoN to get the next step boundary.
                                    [cdate] = DtoN(Mid(NtoD([cdate]), 1, 4) + 1 & Mid(NtoD([cdate]), 5))
                                    If [cdate] > ToXdate Then
                                        [cdate] = ToXdate
                                        last = True
                                    End If
                                End While
                                ' The same unused-status scaling and floor test as in the first
                                ' formula apply. Here mprice is always 0.
                                If StatusEqui = CaptionUnused Then steptime *= (dtpersentUnuse / 100)
                                If (dec_zjje - steptime) > IIf(dec_ValDespose > dec_jczl * dtpersentdispose / 100, dec_ValDespose, (dec_jczl * dtpersentdispose / 100)) Then
                                    dgvEquiment.SetRowCellValue(i, ColDayDispose, 0)
                                    dgvEquiment.SetRowCellValue(i, colDisposeTotal, steptime)
                                Else
                                    dgvEquiment.SetRowCellValue(i, ColDayDispose, 0)
                                    dgvEquiment.SetRowCellValue(i, colDisposeTotal, dec_zjje)
                                End If

                            ' Rows with any other zjff value keep whatever mprice and price they
                            ' already hold, which are zero right after a reload.
                            Case Else
                        End Select
                        ' newprice is zcjz minus the charge, clamped to 0 when it falls below
                        ' valdispose. btnSave_Click stores it in As_zcCalc.zcjz.
                        ValueEqui = Val(dgvEquiment.GetRowCellValue(i, ColValuePrice)) - Val(dgvEquiment.GetRowCellValue(i, colDisposeTotal))
                        If (ValueEqui < dgvEquiment.GetRowCellValue(i, colvaldispose)) Then ValueEqui = 0
                        dgvEquiment.SetRowCellValue(i, colnewprice, ValueEqui)


                    Else
                        dgvEquiment.SetRowCellValue(i, ColSel, False)

                    End If
                    ' The day count is written for every ticked row, including rows just unticked
                    ' by the status test.
                    dgvEquiment.SetRowCellValue(i, colday, iTo)

                End If

            Next
            dgvEquiment.BestFitColumns()
            Cursor = Cursors.Default

        Catch ex As Exception
            ' Failure is only recorded and reported here. btnSave_Click checks SumFailed to avoid
            ' saving stale values.
            SumFailed = True
            Cursor = Cursors.Default
            SQLLib.PushErr("CmdSave: Unknown Error! " & ex.Message, s)

            DevTools.QueryErrors(False)
        End Try
    End Sub

    ''' <summary>
    ''' A row is calculable when bh is non-empty and both cdate and rzrq lie strictly before the
    ''' to-date. After a save stores to-date + 1 as cdate, the same row fails this test for that
    ''' to-date, which blocks double charging.
    ''' </summary>
    Private Function OkForCalc(ByVal _row As Integer) As Boolean

        If (dgvEquiment.GetRowCellValue(_row, Colbh) <> "") And ((DtoN(dgvEquiment.GetRowCellValue(_row, Colcdate)) < DtoN(dtptoDate.EditValue)) AndAlso (DtoN(dgvEquiment.GetRowCellValue(_row, Colrzrq)) < DtoN(dtptoDate.EditValue))) Then
            OkForCalc = True
            Exit Function
        End If
        OkForCalc = False

    End Function
    Public Function CheckDates() As String
        'Unselects the rows that can't be calculated and returns their numbers
        Dim s As String = ""
        ' Rows that fail are unticked, and their bh values are appended to the result with no
        ' separator between them.
        For i = 0 To dgvEquiment.RowCount - 1
            If OkForCalc(i) = False Then
                dgvEquiment.SetRowCellValue(i, ColSel, False)
                s &= dgvEquiment.GetRowCellValue(i, Colbh).ToString
            End If
        Next
        Return s
    End Function
    ''' <summary>
    ''' e.RowHandle is negative for non-data rows, which are left unstyled. Each toggle button
    ''' forces the other up while painting, so at most one mode colours the rows. In each mode pink
    ''' marks unticked rows that fail that mode's test.
    ''' </summary>
    Private Sub EqGrid_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs, Optional irow As Integer = -1) Handles dgvEquiment.RowStyle
        If e.RowHandle < 0 Then Exit Sub
        If btncalc.Down Then
            btnret.Down = False
            If Not OkForCalc(e.RowHandle) And (dgvEquiment.GetRowCellValue(e.RowHandle, ColSel) = False) Then
                e.Appearance.BackColor2 = Color.Pink
                e.Appearance.BackColor = Color.SeaShell
            Else

                e.Appearance.BackColor2 = Color.GreenYellow
                e.Appearance.BackColor = Color.SeaShell
            End If

        End If

        If btnret.Down Then
            btncalc.Down = False
            If (Not OkForRet(e.RowHandle)) And (dgvEquiment.GetRowCellValue(e.RowHandle, ColSel) = False) Then
                e.Appearance.BackColor2 = Color.Pink
                e.Appearance.BackColor = Color.SeaShell
            Else

                e.Appearance.BackColor2 = Color.GreenYellow
                e.Appearance.BackColor = Color.SeaShell
            End If

        End If
        ' These checks run after the mode colours, so red overrides them whenever dj minus price
        ' is below valdispose. Ticked rows end up either red or green whatever mode is active.
        If dgvEquiment.GetRowCellValue(e.RowHandle, coldj) - dgvEquiment.GetRowCellValue(e.RowHandle, colDisposeTotal) < dgvEquiment.GetRowCellValue(e.RowHandle, colvaldispose) Then
            e.Appearance.BackColor2 = Color.Red
            e.Appearance.BackColor = Color.OrangeRed
        End If
        If dgvEquiment.GetRowCellValue(e.RowHandle, ColSel) = True Then
            If dgvEquiment.GetRowCellValue(e.RowHandle, coldj) - dgvEquiment.GetRowCellValue(e.RowHandle, colDisposeTotal) < dgvEquiment.GetRowCellValue(e.RowHandle, colvaldispose) Then
                e.Appearance.BackColor2 = Color.Red
                e.Appearance.BackColor = Color.OrangeRed
            Else
                e.Appearance.BackColor2 = Color.GreenYellow
                e.Appearance.BackColor = Color.SeaShell
            End If
        End If
    End Sub

    Private Function OkForRet(ByVal _row As Integer, Optional ByVal doc As Integer = -1, Optional ByVal year As Integer = -1)
        'Is it possible to return back? Cond: Connected to some doc, and to the given doc when doc and year are provided
        If (dgvEquiment.GetRowCellValue(_row, Colbh) <> "") And (Val(dgvEquiment.GetRowCellValue(_row, ColTempdocnoCalc)) <> 0 Or Val(dgvEquiment.GetRowCellValue(_row, ColidAutoDocCalc)) <> 0) Then
            ' Both doc and year must be supplied for the match test; otherwise any linked document
            ' is enough.
            If (doc <> -1) And (year <> -1) Then
                If (dgvEquiment.GetRowCellValue(_row, ColTempdocnoCalc) = doc) And (dgvEquiment.GetRowCellValue(_row, ColDocyearCalc) = year) Then
                    OkForRet = True 'The doc exists and corresponds
                Else
                    OkForRet = False
                End If
            Else
                OkForRet = True 'The doc exists
            End If
        Else
            OkForRet = False 'The doc doesn't exist
        End If
    End Function
    ''' <summary>
    ''' Pressing btncalc down ticks exactly the calculable rows, and releasing it unticks every row.
    ''' </summary>
    Private Sub ChkCalc_CheckedChanged(sender As Object, e As EventArgs) Handles btncalc.ItemClick
        For i = 0 To dgvEquiment.RowCount - 1

            If btncalc.Down And OkForCalc(i) Then

                dgvEquiment.SetRowCellValue(i, ColSel, 1)

            Else
                dgvEquiment.SetRowCellValue(i, ColSel, 0)
            End If
        Next

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.ItemClick

        Dim i As Integer
        Dim s As Integer
        Dim tran As SqlTransaction
        Dim valcal As String
        Dim allcom As String

        ' Write right 712 is required unless the developer flag is set. Without it the click does
        ' nothing.
        If Not AccessRight(0, 0, 712).IsWrite And Not Pub1.mvarDeveloperFlag Then
            Exit Sub

        End If

        ' From here any runtime error jumps to AfterCommit, which re-enables the buttons and rolls
        ' back the transaction when one exists.
        On Error GoTo AfterCommit

        BtnExit.Enabled = False
        Me.btncalc.Enabled = False
        Me.btnret.Enabled = False
        Me.BtnExcel.Enabled = False
        Me.BtnRefresh.Enabled = False

        Cursor = Cursors.WaitCursor
        ' Values are recomputed just before saving so the stored amounts match the current dates
        ' and ticks. A failure stops before the transaction is opened.
        SumZC(False)
        If SumFailed Then
            BtnExit.Enabled = True
            Me.btncalc.Enabled = True
            Me.btnret.Enabled = True
            Me.BtnExcel.Enabled = True
            Me.BtnRefresh.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        tran = Pub1.MyCn.BeginTransaction

        allcom = ""

        ' All statements are gathered into one batch and run inside the single transaction opened
        ' on Pub1.MyCn.
        For i = 0 To dgvEquiment.RowCount - 1
            ' A row is saved when it is selected, passes OkForCalc and its charge is non-zero,
            ' since the charge is coerced to Boolean.
            If CBool(dgvEquiment.GetRowCellValue(i, ColSel)) And OkForCalc(i) And dgvEquiment.GetRowCellValue(i, colDisposeTotal) Then
                Dim cots As Long = Val(dgvEquiment.GetRowCellValue(i, colDisposeTotal))
                ' Rows whose charge is not positive are unticked and produce no statements.
                If cots > 0 Then
                    ' The three document columns get -1, which marks these calc rows as not yet
                    ' attached to a document. The query below groups on that marker. cdate is
                    ' stored as to-date + 1.
                    valcal = "INSERT INTO dbo.As_zcCalc(" _
                    & " bh" _
                    & " ,cdate" _
                    & " ,zcjz" _
                    & " ,ljzj" _
                    & " ,TempdocnoCalc" _
                    & " ,DocyearCalc" _
                    & " ,idAutoDocCalc" _
                    & ",status)" _
                    & " VALUES " _
                    & " (" _
                    & " '{0}' , {1}, {2} ,{3} ,-1,-1,-1 ,'{4}')"


                    ' The charge {3} is moved from zcjz into ljzj on the asset row. btnRet_Click
                    ' reverses exactly this using the stored ljzj.
                    valcal &= vbCrLf & "UPDATE dbo.As_zcMain" _
                    & " SET ljzj += {3}," _
                    & " zcjz -= {3} " _
                    & "  where bh ='{0}'"


                    ' Single quotes are doubled in bh and syqk, while the numeric values are
                    ' inserted as they stand.
                    valcal = String.Format(valcal,
                   Convert.ToString(dgvEquiment.GetRowCellValue(i, Colbh)).Replace("'", "''"),
                                      DtoN(dtptoDate.EditValue) + 1,
                    dgvEquiment.GetRowCellValue(i, colnewprice),
                    dgvEquiment.GetRowCellValue(i, colDisposeTotal),
                    Convert.ToString(dgvEquiment.GetRowCellValue(i, colStatusUSe)).Replace("'", "''"))
                    allcom &= valcal & vbCrLf
                Else
                    dgvEquiment.SetRowCellValue(i, ColSel, False)
                End If

            End If

        Next

        allcom = allcom.Trim
        ' ExecuteX returning a negative value is treated as failure and sends control to the
        ' rollback path.
        If allcom <> "" Then If ExecuteX(allcom, True, 200, False, True, s, tran) < 0 Then GoTo AfterCommit
        ' This sums ljzj over every As_zcCalc row still marked -1, per zclb and sybm. It runs
        ' inside the transaction, so the rows just inserted are included.
        allcom = "SELECT am.zclb,am.sybm,SUM(ac.ljzj) AS ljzj" _
          & " FROM As_zcCalc ac" _
          & " LEFT Outer JOIN As_zcMain am ON am.bh = ac.bh" _
          & " WHERE ac.idAutoDocCalc = -1" _
          & " GROUP BY am.zclb,am.sybm"


        Dim dt = SelectX(allcom, tran, "", True, 0, 200, False, False, 3600)
        For i = 0 To dt.Rows.Count - 1
            ' One ZCJT document is generated per group inside the same transaction. Any False
            ' result abandons the whole save.
            If Not oper.AssetDocGen(dgvEquiment.GetRowCellValue(i, Colbh), BaseClass.Operation.EnmAssetDocType.ZCJT, tran, DtoN(dtptoDate.EditValue), dt.Rows(i).Item(Colzclb), dt.Rows(i).Item("sybm")) Then GoTo AfterCommit
        Next

        tran.Commit()

        MsgBox(" محاسبه و اسناد حسابداری با موفقیت ثبت شد", MsgBoxStyle.OkOnly, "توجه")

        ' The grid is reloaded after the commit so cdate and the document columns show the new
        ' calc rows.
        SumZC(True)

        BtnExit.Enabled = True
        Me.btncalc.Enabled = True
        Me.btnret.Enabled = True
        Me.BtnExcel.Enabled = True
        Me.BtnRefresh.Enabled = True


        btncalc.Down = False
        btnret.Down = False

        Cursor = Cursors.Default


        Exit Sub

' Reached on a runtime error or an explicit failure. The loop index i, if set, points at the row
' named in the error message.
AfterCommit:
        BtnExit.Enabled = True
        Me.btncalc.Enabled = True
        Me.btnret.Enabled = True
        Me.BtnExcel.Enabled = True
        Me.BtnRefresh.Enabled = True


        btncalc.Down = False
        btnret.Down = False

        Cursor = Cursors.Default
        If Not SQLLib.CheckAdoErr(Err, s, False) Then
            If Not SQLLib.CheckVBErr(s) Then
                SQLLib.PushErr("CmdSave: اطلاعات اموال " + Convert.ToString(dgvEquiment.GetRowCellValue(i, Colbh)) + "  چک گردد ", s)
            End If
        End If
        ' tran stays Nothing when the failure happens before BeginTransaction, so rollback runs
        ' only when a transaction was opened.
        If Not tran Is Nothing Then tran.Rollback()
        BtnExit.Enabled = True
        Me.btncalc.Enabled = True
        Me.btnret.Enabled = True
        Me.BtnExcel.Enabled = True

        Cursor = Cursors.Default
        DevTools.QueryErrors(False)

    End Sub

    Private Sub btnRet_Click(sender As Object, e As EventArgs) Handles BtnReturn.ItemClick

        Dim i As Integer
        Dim s As Integer
        Dim tran As System.Data.SqlClient.SqlTransaction
        Dim AutoDoc As Integer

        ' Only the developer flag allows a return, so the access-right check below does not stop
        ' such a user.
        If Not Pub1.mvarDeveloperFlag Then
            MsgBox("فقط برگشت محاسبه اموال توسط مدیر سیستم امکان پذیر است ")
            Exit Sub
        End If

        If Not AccessRight(0, 0, 713).IsWrite And Not Pub1.mvarDeveloperFlag Then
            Exit Sub

        End If

        ' These are the calc rows of the newest document, found through the largest idAutoDocCalc.
        ' Column 0 is the year and column 1 is the document number, both shown for confirmation
        ' and used in every statement below.
        Dim dtMaxDocId As DataTable = SelectX("select docyearcalc , tempdocnocalc ,idAutoDocCalc" _
                                        & " FROM As_zcCalc ac" _
                                        & " WHERE ac.idAutoDocCalc in (select max(idAutoDocCalc) from as_zccalc)", Nothing, "", True, 0, 200, False, False, 3600)
        If dtMaxDocId.Rows.Count <= 0 Then Exit Sub

        If MsgBox("آیا مایل به حذف سند با مشخصات زیر هستید؟" & vbCrLf &
                  "سال مالی : " & dtMaxDocId.Rows(0).Item(0) & vbCrLf &
                  "شماره سند : " & dtMaxDocId.Rows(0).Item(1), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight) = MsgBoxResult.No Then Exit Sub

        On Error GoTo AfterCommit

        BtnExit.Enabled = False
        Me.btncalc.Enabled = False
        Me.btnret.Enabled = False
        Me.BtnExcel.Enabled = False
        Me.BtnRefresh.Enabled = False

        Cursor = Cursors.WaitCursor
        Dim docno As String = ""
        Dim Docyear As String = ""

        Dim allcoms As String = ""
        tran = Pub1.MyCn.BeginTransaction


        For i = 0 To dgvEquiment.RowCount - 1
            If OkForRet(i, dtMaxDocId.Rows(0).Item(1), dtMaxDocId.Rows(0).Item(0)) = True Then
                AutoDoc = dgvEquiment.GetRowCellValue(i, ColidAutoDocCalc)
                docno = dgvEquiment.GetRowCellValue(i, Colbh)
            End If
        Next

        ' The update must run before the delete because it joins As_zcCalc to find each asset's
        ' ljzj to add back to zcjz.
        allcoms = String.Format("UPDATE am SET am.ljzj -= ac.ljzj , am.zcjz += ac.ljzj " _
                                & " FROM As_zcMain am JOIN As_zcCalc ac ON am.bh=ac.bh" _
                                & " WHERE ac.TempdocnoCalc={1} and ac.DocyearCalc={0}", dtMaxDocId.Rows(0).Item(0),
                                dtMaxDocId.Rows(0).Item(1))

        allcoms &= vbCrLf & " Delete from As_zcCalc where TempdocnoCalc=" &
        dtMaxDocId.Rows(0).Item(1) & " And DocyearCalc=" & dtMaxDocId.Rows(0).Item(0)


        ' The batch runs inside the transaction. A negative result jumps to the rollback path
        ' before the stored procedure is called.
        s = ExecuteX(allcoms, False, 200, False, True, 0, tran)
        If s < 0 Then GoTo AfterCommit
        ' The voucher of those rows goes with them.
        Dim cmdDoc As New SqlCommand("EXEC A_spDeleteDoc @FinancYear, @TempDocNo", Pub1.MyCn, tran)
        cmdDoc.Parameters.AddWithValue("@FinancYear", dtMaxDocId.Rows(0).Item(0).ToString)
        cmdDoc.Parameters.AddWithValue("@TempDocNo", dtMaxDocId.Rows(0).Item(1))
        cmdDoc.ExecuteNonQuery()


        tran.Commit()
        MsgBox(" ! اسناد حسابداری با موفقیت برگشت زده شد ", MsgBoxStyle.OkOnly, "توجه")
        ' A reload is needed because each asset's latest calc row, and with it cdate, has changed.
        SumZC(True)
        BtnExit.Enabled = True
        Me.btncalc.Enabled = True
        Me.btnret.Enabled = True
        Me.BtnExcel.Enabled = True
        Me.BtnRefresh.Enabled = True


        btncalc.Down = False
        btnret.Down = False
        Cursor = Cursors.Default

        Exit Sub

AfterCommit:
        If Not SQLLib.CheckAdoErr(Err, s, False) Then
            If Not SQLLib.CheckVBErr(s) Then
                SQLLib.PushErr("CmdReturn: Unknown Error! ", s)
            End If
        End If

        If Not tran Is Nothing Then tran.Rollback()

        BtnExit.Enabled = True
        Me.btncalc.Enabled = True
        Me.btnret.Enabled = True
        Me.BtnExcel.Enabled = True
        Me.BtnRefresh.Enabled = True

        Cursor = Cursors.Default

        DevTools.QueryErrors(False)

    End Sub

    ''' <summary>
    ''' F2 or Enter opens frmEquipmentUpdate for the focused row's bh as a modeless window owned by
    ''' this form.
    ''' </summary>
    Private Sub dgvEquiment_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvEquiment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim ss As New frmEquipmentUpdate
            ss.M_str_BH = dgvEquiment.GetRowCellValue(dgvEquiment.FocusedRowHandle, Colbh)
            ss.ShowInTaskbar = False
            ss.Show(Me)

        End If


    End Sub

    ''' <summary>
    ''' Both toggles are released before reloading, so the grid comes back with no row ticked.
    ''' </summary>
    Private Sub BTNRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.ItemClick
        btncalc.Down = False
        btnret.Down = False
        SumZC(True)

    End Sub
End Class
End Namespace
