' Lets the user pick a financial year and a start and end date, runs the stored procedure AF20_P1
' for that range, shows the returned rows in DailyGrid and totals their DebtPrice and CredPrice
' columns. FinancYear drives SFinYear and EFinYear, and each year is joined with the "/mm/dd" text
' of SDocDate or EDocDate to form a full date. Pressing Return in EDocDate checks the inputs and
' runs the query. Double-clicking the grid, pressing Enter on it or clicking cmdShowDoc opens
' frmDocumentRecodring for the DocNo of the current row of adcIntDailySource, so a query must have
' loaded rows first.
Imports VB = Microsoft.VisualBasic
Imports JMPUB
Friend Class frmObsrvIntDaily
    Inherits DevExpress.XtraEditors.XtraForm
   
    Sub frmObsrvIntDaily_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Tools.CFP(Me)
        Me.Cursor = Cursors.WaitCursor
        ' The first four characters of Pub1.curDate are taken as the year, and the last six as the
        ' "/mm/dd" part, so a value shaped like yyyy/mm/dd gives "yyyy" here and "/mm/dd" for
        ' EDocDate.
        FinancYear.Text = VB.Left(Pub1.curDate, 4)
        SFinYear.Text = VB.Left(Pub1.curDate, 4)
        EFinYear.Text = VB.Left(Pub1.curDate, 4)
        ' The start date holds no year; it always begins as the first day of the year that
        ' SFinYear supplies when the two are joined.
        SDocDate.Text = "/01/01"
        EDocDate.Text = VB.Right(Pub1.curDate, 6)
        SumDebt.Text = ""
        SumCred.Text = ""
        Dim flagexit As Boolean
        flagexit = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Both range years follow FinancYear, so a range built through this field always starts and
    ''' ends in the same year.
    ''' </summary>
    Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.TextChanged
        SFinYear.Text = FinancYear.Text
        EFinYear.Text = FinancYear.Text

    End Sub

    Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
        FinancYear.SelectAll()
    End Sub

    Private Sub FinancYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Tools.MoveHandle receives every key code; the Shift value above is worked out but never
        ' passed on.
        Call Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub FinancYear_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Leave

        ' A year shorter than four non-blank characters, or one that Tools.IsNormal rejects, is
        ' replaced by Pub1.objYear.Financyear when focus leaves the field.
        If Len(Trim(FinancYear.Text)) < 4 Then
            FinancYear.Text = Pub1.objYear.Financyear
            Exit Sub
        Else
            If Tools.IsNormal(FinancYear.Text) = False Then
                FinancYear.Text = Pub1.objYear.Financyear
                Exit Sub
            End If
        End If
    End Sub
    Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter
        SDocDate.SelectAll()
    End Sub

    Private Sub SDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
        EDocDate.SelectAll()
    End Sub

    Private Sub EDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles EDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim sql As String, StrMsg As String
        Dim BN As Integer, EN As Integer
        Dim adcTemp As System.Data.DataTableReader
        Dim dtDaily As System.Data.DataTable
        Err.Clear()
        ' From here on, any statement that raises an error is skipped and the handler carries on
        ' with the next one.
        On Error Resume Next
        ' This runs for every key; only Return goes on to validate and query.
        Call DevTools.MoveHandleKey(KeyCode)
        If KeyCode = System.Windows.Forms.Keys.Return Then
            If Len(Trim(SDocDate.Text)) = 0 Then
                StrMsg = "تاريخ ابتداراواردكنيد"
                JMPUB.Message.Msg(StrMsg, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo)
                SDocDate.Focus()
                Exit Sub
            End If
            If Len(EDocDate.Text) = 0 Then
                StrMsg = "تاريخ انتهاراواردكنيد"
                JMPUB.Message.Msg(StrMsg, MsgBoxStyle.RetryCancel)
                EDocDate.Focus()
                Exit Sub
            End If

            ' Year and "/mm/dd" text are joined before conversion; a negative result from DtoN is
            ' treated as an invalid date.
            BN = DateConvert.DtoN(SFinYear.Text & SDocDate.Text)
            If BN < 0 Then
                StrMsg = "تاريخ ابتداصحيح نيست"
                JMPUB.Message.Msg(StrMsg, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo)
                SDocDate.Focus()
                Exit Sub
            End If
            EN = DateConvert.DtoN(EFinYear.Text & EDocDate.Text)
            If EN < 0 Then
                StrMsg = "تاريخ انتهاصحيح نيست"
                JMPUB.Message.Msg(StrMsg, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo)
                EDocDate.Focus()
                Exit Sub
            End If
            ' An equal start and end number passes, so a single-day range is allowed.
            If BN > EN Then
                StrMsg = "تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد"
                JMPUB.Message.Msg(StrMsg, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo)
                EDocDate.Focus()
                Exit Sub
            End If

            sql = "AF20_P1 "
            sql = sql & CStr(Val(FinancYear.Text)) & " , "
            ' Str puts a leading space before non-negative numbers, so a year of 1400 with BN 100
            ' and EN 200 gives "AF20_P1 1400 ,  100 ,  200 , -1". Val reads only the leading
            ' digits of FinancYear.
            sql = sql & Str(BN) & " , " & Str(EN) & " , "
            sql = sql & Str(-1S)

            Me.Cursor = Cursors.WaitCursor
            dtDaily = SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)
            adcTemp = New System.Data.DataTableReader(dtDaily)
            ' With no rows the grid is cleared, but SumDebt and SumCred keep whatever they showed
            ' before.
            If adcTemp.HasRows = False Then
                Me.Cursor = Cursors.Default
                Me.DailyGrid.DataSource = Nothing
                Me.DailyGrid.Refresh()
                Exit Sub
            End If
            ' Each assignment to these boxes fires their TextChanged handlers, which reformat the
            ' text, so every loop pass parses the formatted total with CDbl before adding the next
            ' row's value.
            SumDebt.Text = CStr(0)
            SumCred.Text = CStr(0)
            Do While adcTemp.Read
                SumDebt.Text = CStr(CDbl(SumDebt.Text) + Val(adcTemp.Item("DebtPrice")))
                SumCred.Text = CStr(CDbl(SumCred.Text) + Val(adcTemp.Item("CredPrice")))
            Loop
            ' The table itself is bound: adcTemp has been read to the end, and Mono's BindingSource
            ' lists no rows from a fresh DataTableReader.
            adcIntDailySource.DataSource = dtDaily
            Me.DailyGrid.DataSource = Me.adcIntDailySource
            Me.DailyGrid.Focus()
            Me.Cursor = Cursors.Default

        End If
    End Sub

    Private Sub DailyGrid_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DailyGrid.MouseDoubleClick
        Me.cmdShowDoc_Click(Me.cmdShowDoc, New System.EventArgs())
    End Sub

    Private Sub DailyGrid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DailyGrid.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmdShowDoc_Click(Me.cmdShowDoc, New System.EventArgs())
        End If
    End Sub

    Private Sub cmdShowDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Click
        Dim docrec As New frmDocumentRecodring
        ' DocNo is read from whichever row of adcIntDailySource is current, and the form's own
        ' FinancYear text is passed along with it.
        Call docrec.outcall(FinancYear.Text, CInt(adcIntDailySource.Current("DocNo")), -1, "", Me, 0D)
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        MyBase.Close()
    End Sub

    Private Sub SumDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumDebt.TextChanged
        ' Setting Text inside its own TextChanged raises the event again; this only stops once
        ' LPriceFormat hands back the same text.
        SumDebt.Text = Tools.LPriceFormat(SumDebt.Text)
    End Sub

    Private Sub SumCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumCred.TextChanged
        SumCred.Text = Tools.LPriceFormat(SumCred.Text)
    End Sub
End Class
