' Collects a financial year, two category values, a date range, an inventory and a product code,
' then passes them as stored-procedure parameters to the PriceStock report run through Report1.
' Load fills the year and a default range from the current year's start to today. Leaving the end
' date clamps it so it is never before the year start. F2 in the product field opens a product
' search.
Imports JMPUB.Pub1
Imports JMPUB.DateConvert
Imports JMPUB.Tools

Partial Friend Class frmStockPrice
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Year-start date converted by NtoD into display text, used as the lowest allowed end date.
    ''' </summary>
    Private ReadOnly Property SYearDate As String
        Get
            Return NtoD(objYear.StartDate)
        End Get
    End Property
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdRep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRep.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Clears settings from an earlier click so old parameters and formulas do not carry over.
        Report1.Reset()

        Report1.ReportFileName = JMPUB.Pub1.RepPath & "\PriceStock.rpt"

        Report1.RetrieveDataFiles()

        With Report1

            Dim strTmp As String = .DataFiles(0)

            ' Keeps everything from the first "." of the data file name and puts the current
            ' database name in front, so "Old.dbo.T" with database "Acc" becomes "Acc.dbo.T".
            .DataFiles(0) = Trim(JMPUB.Pub1.objConnect.DatabaseName) & Mid(strTmp, InStr(1, strTmp, "."))

            Report1.Connect = JMPUB.Pub1.objConnect.ODBCRepConnect

            ' An empty product code is sent as "%", and the text box itself shows the change.
            ProdCode1.Text = IIf(ProdCode1.Text = "", "%", ProdCode1.Text)

            .StoredProcParam(0) = Trim(Me.txtFinancYerar.Text)
            .StoredProcParam(1) = Me.txtCat1.Text
            .StoredProcParam(2) = Me.txtCat2.Text
            ' Dates go to the procedure in the numeric form given by DtoN, the same form the
            ' end-date check compares.
            .StoredProcParam(3) = DtoN(Me.mseFMonth.Text)
            .StoredProcParam(4) = DtoN(Me.mseEMonth.Text)
            .StoredProcParam(5) = Me.dcmInv.SelectedValue
            .StoredProcParam(6) = Me.ProdCode1.Text
            .SelectionFormula = ""
            ' Report heading text showing the chosen date range as typed.
            .Formulas(1) = "ReportCondition='از تاريخ : " & Me.mseFMonth.Text & "  تا تاريخ :  " & Me.mseEMonth.Text & "'"

            .Formulas(10) = "UserName ='" & MyUserName & "'"
            ' Runs the report; the wait cursor stays until this call returns.
            .Action = 1

        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub mseEMonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mseEMonth.Leave
        ' A negative DtoN result is replaced by today's date from sdate; otherwise an end date
        ' before the year start is raised to the year start.
        If DtoN(mseEMonth.Text) < 0 Then
            mseEMonth.Text = sdate()
        Else
            If DtoN(mseEMonth.Text) < DtoN(SYearDate) Then
                mseEMonth.Text = SYearDate
            End If

        End If
    End Sub

    Private Sub frmStockPrice_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub frmStockPrice_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub frmStockPrice_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        CFP(Me)
        txtFinancYerar.Text = JMPUB.Pub1.objYear.Financyear
        mseFMonth.Text = NtoD(JMPUB.Pub1.objYear.StartDate)
        mseEMonth.Text = sdate()
        mseEMonth.Text = sdate()

    End Sub

    Private Sub ProdCode1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProdCode1.Enter
        ProdCode1.SelectAll()
    End Sub

    Private Sub Date2_GotFocus()
    End Sub

    Private Sub ProdCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ProdCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                ' F2 opens the product search, with ProdCode1 as the control passed in.
                Call Dsc_Srch.DscSrch(enmSearchCode.enmProdCode, ProdCode1, Nothing, CallTypeEnum.SearchCall, "", JMPUB.Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub txtCat1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCat1.TextChanged
        ' Copies the first category into the second, so one category is used unless txtCat2 is
        ' edited afterward.
        txtCat2.Text = txtCat1.Text
    End Sub
End Class
