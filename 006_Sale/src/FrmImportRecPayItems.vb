''' <summary>
''' A dialog that loads receipt and payment rows into its own grid, fgList, and then appends them to
''' a grid owned by the caller. OutCall stores the target grid, the mode and a query template, then
''' shows the form modally. In mode 1, cmdRet fills fgList from the query text in RchQuery, which is
''' rebuilt from that template whenever the year, document number or account changes. In other
''' modes, it reads rows from an Excel file chosen by the user. AnalyzeIdentify checks each row's
''' codes against database tables and fills in their descriptions. cmdRowSave copies fgList into the
''' caller's grid by matching column names.
''' </summary>
Public Class FrmImportRecPayItems

    ''' <summary>
    ''' Column indexes in fgList. cmdRet builds each row as a "|"-separated string in this order, so
    ''' adding, removing or moving a constant shifts every later field.
    ''' </summary>
    Const clRowId As Int16 = 0
    Const clBaseYear As Int16 = 1
    Const clRPID As Int32 = 2
    Const clAstCode As Int16 = 3
    Const clMaliatAstCode As Int16 = 4
    Const clBaseType As Int16 = 5
    Const clBaseTypeNo As Int16 = 6
    Const clBaseNo As Int16 = 7
    Const clDetailCode1 As Int16 = 8
    Const clRowPrice As Int16 = 9
    Const clRowTax As Int16 = 10
    Const clRowDesc As Int16 = 11
    Const clCreditDays As Int16 = 12
    Const clDetailAccDesc As Int16 = 13
    Const clRPDsc As Int16 = 14
    Const clBaseTypeDsc As Int16 = 15
    Const clAccCondition As Int16 = 16
    Const clBranchItem As Int16 = 17

    ''' <summary>
    ''' The caller's grid, held so that cmdRowSave can append the imported rows to it.
    ''' </summary>
    Dim RefGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    ''' <summary>
    ''' A String.Format template with placeholders {0} for the financial year, {1} for the document
    ''' number and {2} for the selected account code.
    ''' </summary>
    Dim RefQuery As String
    Public Sub OutCall(ByRef OwnedForm As Form, ByRef ImpGrd As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByVal Mode As Int16 = 0 _
                       , Optional ByVal txtQuery As String = "")
        RefGrid = ImpGrd
        ' Setting the index raises RdState_SelectedIndexChanged, so the query box is shown or
        ' hidden before the dialog opens.
        RdState.SelectedIndex = Mode
        Me.RefQuery = txtQuery
        Me.ShowDialog(OwnedForm)
    End Sub

    Private Sub CmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdHelp.Click

        Dim txt As String = ""
        txt = "اطلاعات فوق باید به ترتیب ذیل به سیستم انتقال یابند اطلاعات مربوط به شرح کدها توسط خود سیستم انالیز می شوند"
        txt = txt & vbCrLf
        txt = txt & "1-سال مالی2-کدمنبع یا مصرف3-کدمعین منبع یا مصرف4-کدمعین مالیات درصورت وجود در پرداخت5-نوع مبنا6-کدنوع مبنا7-شماره مبنا8-کد تفصیل پرداخت کننده یا دریافت کننده9-مبلغ10-مبلغ مالیات در صورت وجود11-ملاحظات یا شرح"
        txt = txt & vbCrLf
        txt = txt & " در صورت نبودن اطلاعات مالیات که فقط در مورد منابع و مصارفی می باشند که مالیات دار به سیستم معرفی شده اند ، مقدار صفر در نظر گرفته شود این مطلب در مورد بقیه اطلاعات نیز صادق است"
        txt = txt & vbCrLf
        txt = txt & " نوع مبنا در صورتی که رسید باشد 1 حواله باشد 2 مبنا باشد 3 فاکتور باشد 5 و در صورت نبود یا نامشخص 0 باید باشد "
        txt = txt & vbCrLf
        txt = txt & " صحت و سقم اطلاعات انتقالی قبل از انتقال به فرم اصلی انالیز می گردد مانند صحت کدهای معین یا کدهای پرداخت کننده یا داشتن تفصیل در مورد معین های بدون تفصیل ولیکن قبل از انتقال لطفا دقت کافی را داشته باشید و حتماترتیب ستون هارا رعایت فرمایید."
        txt = txt & vbCrLf
        MsgBox(txt, MsgBoxStyle.OkOnly, "درباره انتقال و دریافت اطلاعات دریافتی یا پرداختی")


    End Sub

    ''' <summary>
    ''' Reduces any cell value to a whole-number string for SQL text. Nothing or "" gives "0",
    ''' "12abc" gives "12" and "12.6" gives "13", so only a formatted number is placed in the query.
    ''' </summary>
    Private Function SqlNumber(ByVal Value As Object) As String
        Return Val(CStr(Value & "")).ToString("0", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Checks rows 1 onward, since row 0 is the header. It stops at the first bad row with a
    ''' message and returns False. Rows checked before the failure keep the descriptions already
    ''' written into them.
    ''' </summary>
    Function AnalyzeIdentify() As Boolean
        Dim tblSaleType, tblBaseType, tblFactType As DataTable
        Dim mysql, Str, whr As String
        Dim CheckIdentify As Boolean = True
        Dim J As Integer


        For J = 1 To fgList.Rows - 1
            ' AstAccCode  AccCondition 
            mysql = "SELECT AstAccCode,AstAccDesc,AccCondition FROM dbo.A_AstAccIdent WHERE AstAccCode = " & " " & SqlNumber(fgList(J, clAstCode))
            tblSaleType = JMPUB.SQLLib.SelectX(mysql)

            If tblSaleType.Rows.Count = 0 Then
                MsgBox("کد معین ردیف" & J.ToString & " موجود نیست")
                CheckIdentify = False
                Exit For
            Else
                fgList(J, clRPDsc) = tblSaleType.Rows(0)("AstAccDesc")
            End If

            Str = "SELECT DetailAccCode,DetailAccDesc FROM dbo.A_DetailAccIdent  WHERE DetailAccCode = " & SqlNumber(fgList(J, clDetailCode1))
            tblBaseType = JMPUB.SQLLib.SelectX(Str)

            ' A detail code is required unless it is zero and the account's AccCondition is 1.
            ' tblSaleType must still hold the account row here, because an empty result already
            ' left the loop.
            If tblBaseType.Rows.Count = 0 And Not (Val(fgList(J, clDetailCode1) & "") = 0 And tblSaleType.Rows(0)("AccCondition") = 1) Then
                MsgBox("کد تفصیل ردیف" & J.ToString & " موجود نیست")
                CheckIdentify = False
                Exit For
            ElseIf tblBaseType.Rows.Count > 0 Then
                fgList(J, clDetailAccDesc) = tblBaseType.Rows(0)("DetailAccDesc")
            End If

            ' The reverse rule: an account with AccCondition 1 accepts only a zero detail code.
            If Val(fgList(J, clDetailCode1) & "") <> 0 And tblSaleType.Rows(0)("AccCondition") = 1 Then
                MsgBox("کد معین ردیف" & J.ToString & " بدون تفصیل می باشد کد تفصیل باید صفر شود")
                CheckIdentify = False
                Exit For
            End If


            mysql = "SELECT AstAccCode,AstAccDesc,AccCondition FROM dbo.A_AstAccIdent WHERE AstAccCode = " & " " & SqlNumber(fgList(J, clMaliatAstCode))
            tblSaleType = JMPUB.SQLLib.SelectX(mysql)

            ' The tax account is checked only when its code is non-zero. Zero means the row has no
            ' tax.
            If tblSaleType.Rows.Count = 0 AndAlso Val(fgList(J, clMaliatAstCode) & "") <> 0 Then
                MsgBox("کد معین ردیف" & J.ToString & " موجود نیست")
                CheckIdentify = False
                Exit For
            End If

            'تست داشتن کد درلیست بین نوع های سیستم
            Select Case fgList(J, clBaseType)
                ' The base type chooses which table validates the type code. Type 1 uses BaseType,
                ' 2 and 3 use GoodRDType with RDType 1 and 2, and 5 uses FactType. Any other
                ' value, including 4 and 0, is accepted without a lookup.
                Case 1

                    Str = " SELECT TypeNo,TypeDsc FROM dbo.BaseType bt WHERE TypeNo = " & " " & SqlNumber(fgList(J, clBaseTypeNo))
                    tblBaseType = JMPUB.SQLLib.SelectX(Str)

                    If tblBaseType.Rows.Count = 0 Then
                        MsgBox("کد نوع ردیف" & J.ToString & " در سیستم موجود نیست")
                        CheckIdentify = False
                        Exit For
                    Else
                        fgList(J, clBaseTypeDsc) = tblBaseType.Rows(0)("TypeDsc")
                    End If

                Case 2

                    Str = " SELECT RecDlvType,RecDlvTypeDsc FROM dbo.GoodRDType  WHERE RDType = 1 AND RecDlvType = " & " " & SqlNumber(fgList(J, clBaseTypeNo))
                    tblBaseType = JMPUB.SQLLib.SelectX(Str)

                    If tblBaseType.Rows.Count = 0 Then
                        MsgBox("کد نوع ردیف" & J.ToString & " در سیستم موجود نیست")
                        CheckIdentify = False
                        Exit For
                    Else
                        fgList(J, clBaseTypeDsc) = tblBaseType.Rows(0)("RecDlvTypeDsc")
                    End If

                Case 3

                    Str = " SELECT RecDlvType,RecDlvTypeDsc FROM dbo.GoodRDType  WHERE RDType = 2 AND RecDlvType = " & " " & SqlNumber(fgList(J, clBaseTypeNo))
                    tblBaseType = JMPUB.SQLLib.SelectX(Str)

                    If tblBaseType.Rows.Count = 0 Then
                        MsgBox("کد نوع ردیف" & J.ToString & " در سیستم موجود نیست")
                        CheckIdentify = False
                        Exit For
                    Else
                        fgList(J, clBaseTypeDsc) = tblBaseType.Rows(0)("RecDlvTypeDsc")
                    End If

                Case 4


                Case 5

                    Str = " SELECT TypeNo,TypeDsc FROM dbo.FactType  WHERE TypeNo =  " & " " & SqlNumber(fgList(J, clBaseTypeNo))
                    tblFactType = JMPUB.SQLLib.SelectX(Str)

                    If tblFactType.Rows.Count = 0 Then
                        MsgBox("کد نوع ردیف" & J.ToString & " در سیستم موجود نیست")
                        CheckIdentify = False
                        Exit For
                    Else
                        fgList(J, clBaseTypeDsc) = tblFactType.Rows(0)("TypeDsc")
                    End If


                Case Else
            End Select
            'نامشخص



        Next

        Return CheckIdentify

    End Function

    Private Sub cmdRet_Click(sender As System.Object, e As System.EventArgs) Handles cmdRet.Click
        Dim ExcelGrid As New C1.Win.C1FlexGrid.C1FlexGrid
        Dim sba As String
        Dim Name As String
        Dim I As Integer
        Dim result As Boolean
        Err.Clear()
        Try

        ' Mode 1 passes the query text and fgList to JMPUB.Tools.ReportFGOLE to fill the grid. Any
        ' other mode imports from Excel.
        If RdState.SelectedIndex = 1 Then
            Cursor = Cursors.WaitCursor
            With Me.RchQuery
                JMPUB.Tools.ReportFGOLE(.Text, fgList, , , , , -1, 1, , )
            End With
            Cursor = Cursors.Default

        Else
            Name = ""
            sba = ""
            Dim fname As String = ""

            If OpenFileDialogExcel.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Name = OpenFileDialogExcel.FileName
            Else
                ' The Finally block still runs on this early exit, so the cursor is reset.
                Exit Sub
            End If


            Cursor = Cursors.WaitCursor

            'جاری کردن گرید خارجی از اکسل
            fgList.Rows = 1
            ' AddItem below splits its string on "|", the column separator set here.
            fgList.ClipSeparators = "|;"
            ExcelGrid.LoadExcel(Name, CType(2, C1.Win.C1FlexGrid.FileFlags))

            Dim LastRow As Integer

            LastRow = ExcelGrid.Rows.Count - 1
            ' Sheet rows 0 and 1 are skipped. Column 0 of each new row holds the sheet row index,
            ' so the first imported row is numbered 2.
            For I = 2 To LastRow

                ' A fixed template. The combo's selected value fills the clRPID and clAstCode
                ' positions and its text fills clRPDsc. The other fields default to 0 or empty,
                ' and the lines below overwrite the detail code, price and detail description from
                ' sheet columns 1, 3 and 2.
                fgList.AddItem(I.ToString & "|" & JMPUB.Pub1.objYear.Financyear & "|" &
                               CmbAstCode.SelectedValue.ToString & "|" & CmbAstCode.SelectedValue.ToString & "|0|" &
                               "0|" & "0|" & "0|" & "|" & "|0" &
                               "|0|" & "0|" & "|" & CmbAstCode.Text & "|0|" &
                               "0|" & "0|" & "0")
                fgList(fgList.Rows - 1, clDetailCode1) = ExcelGrid(I, 1) & ""
                fgList(fgList.Rows - 1, clRowPrice) = ExcelGrid(I, 3) & ""
                fgList(fgList.Rows - 1, clDetailAccDesc) = ExcelGrid(I, 2) & ""
            Next
            ExcelGrid.Dispose()
            Cursor = Cursors.Default
        End If

        Finally
            ExcelGrid.Dispose()
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Returns an empty DataTable when the file is missing or loading throws, after showing a
    ''' message in either case.
    ''' </summary>
    Public Shared Function OpenFile(ByVal fileName As String) As DataTable

        If Not IO.File.Exists(fileName) Then
            MessageBox.Show("File not found")
            Return New DataTable

        End If
        Dim ExcelGrid As New C1.Win.C1FlexGrid.C1FlexGrid

        Dim dt As New DataTable
        Dim Name As String


        Name = ""
        Try
            ExcelGrid.LoadExcel(fileName, CType(8, C1.Win.C1FlexGrid.FileFlags))

            dt = DevTools.FlxCreateDataTable(ExcelGrid)


            ' The loop runs backwards so that RemoveAt does not shift columns still to be checked.
            ' A column is dropped when every row is empty, so a sheet with no data rows loses all
            ' its columns.
            For i = dt.Columns.Count - 1 To 0 Step -1

                If dt.AsEnumerable().All(Function(dr) String.IsNullOrEmpty(dr(dt.Columns(i).ColumnName) & "")) Then

                    dt.Columns.RemoveAt(i)
                End If
            Next
            Return dt


        Catch ex As Exception

            MsgBox(ex.Message)
        Finally

            ExcelGrid.Dispose()

        End Try
        Return New DataTable

    End Function

    ''' <summary>
    ''' The query box is shown only in query mode, where cmdRet reads its text.
    ''' </summary>
    Private Sub RdState_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles RdState.SelectedIndexChanged
        If RdState.SelectedIndex = 0 Then
            RchQuery.Visible = False
        Else
            RchQuery.Visible = True
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub FrmImportRecPayItems_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim tblAstAcc As DataTable

        Dim mysql As String
        mysql = "SELECT AstAccCode,AstAccDesc FROM dbo.A_AstAccIdent order by TotalAccCode,AstAccCode "
        tblAstAcc = JMPUB.SQLLib.SelectX(mysql)

        ' With no accounts, the combo stays unbound and the year box is not filled.
        If tblAstAcc.Rows.Count = 0 Then
            MsgBox("کد معین موجود نیست")
            Exit Sub
        End If

        CmbAstCode.DataSource = tblAstAcc

        ' Setting the year raises the TextChanged handler below, which builds the first query
        ' text.
        txtFinancyear.Text = JMPUB.Pub1.objYear.Financyear
    End Sub

    Private Sub txtChangeParameter_TextChanged(sender As Object, e As System.EventArgs) Handles txtFinancyear.TextChanged,
                                           TxtDocNo.TextChanged, CmbAstCode.TextChanged

        ' Change events can fire during form construction, before the form is in OpenForms.
        ' Exiting here avoids formatting the query at that point.
        If Application.OpenForms.OfType(Of FrmImportRecPayItems).Any = False Then Exit Sub
        If Not CmbAstCode.SelectedValue Is Nothing Then
            RchQuery.Text = String.Format(RefQuery, txtFinancyear.Text, TxtDocNo.Text, CmbAstCode.SelectedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Appends one row to RefGrid for each fgList data row. Values are copied only between columns
    ''' whose names match. fgList columns with no match are dropped, and unmatched RefGrid columns
    ''' stay empty.
    ''' </summary>
    Private Sub cmdRowSave_Click(sender As Object, e As EventArgs) Handles cmdRowSave.Click
        Dim RowIndex As Integer

        ' RowIndex is reset from the newly added row inside the loop, so this starting value and
        ' the increment at the end are not used for placement.
        RowIndex = RefGrid.BottomRow

        For I = 1 To fgList.Rows - 1


            RefGrid.AddItem("")
            RowIndex = RefGrid.Rows - 1
            For J = 0 To fgList.Cols - 1
                For K = 0 To RefGrid.Cols - 1
                    If fgList.ColumnCollection(J).Name = RefGrid.ColumnCollection(K).Name Then
                        RefGrid(RowIndex, K) = fgList(I, J)
                    Else

                    End If
                Next K
            Next

            RowIndex = RowIndex + 1
        Next I
    End Sub
End Class
