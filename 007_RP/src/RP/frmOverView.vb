' Shows, for one account code in one financial year, the total debit, total credit and balance of
' each related account in the Fglist grid. Showing or hiding the form, or changing RadType, calls
' LoadData. LoadData picks a grouped SQL statement by _Type and RadType, then hands it to
' ReportFGOLE. ReportFGOLE runs the statement, copies values into grid columns matched by name,
' and writes the Bed/Bes/Rem totals to the summary labels. Callers set _Type, _Code, _FinancYear
' and _StrDocDate before the form becomes visible, because the open handler reads them at once.
Imports JMPUB.Pub1
Imports C1.Win.C1FlexGrid.Classic
Namespace RP
Partial Public Class frmOverView
    ''' <summary>
    ''' Chooses which of LoadData's statements is built; any other value leaves the statement empty.
    ''' </summary>
    Public _Type As JMPUB.Pub1.enmSearchCode
    ''' <summary>
    ''' Placed unquoted into the WHERE clause; which item column it filters depends on _Type.
    ''' </summary>
    Public _Code As Integer
    ''' <summary>
    ''' Quoted into every statement after its single quotes are doubled.
    ''' </summary>
    Public _FinancYear As String
    ''' <summary>
    ''' Clear copies this into mskDate, so the cut-off date resets each time the form's visibility
    ''' changes.
    ''' </summary>
    Public _StrDocDate As String
    Private cc As Integer = 0

    ''' <summary>
    ''' VisibleChanged fires on both show and hide, so the grid is cleared and reloaded each time.
    ''' Index 0 means no date cut-off, so the date box is hidden.
    ''' </summary>
    Private Sub frmOverView_Open(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Dim strmsg As String = ""
        Call Clear()
        If RadType.SelectedIndex = 0 Then
            mskDate.Visible = False
        Else
            mskDate.Visible = True
        End If
        Call LoadData(_Type, RadType.SelectedIndex)

    End Sub
    ''' <summary>
    ''' Builds the SQL text, runs it through SelectX and fills VSList, returning True. On error,
    ''' control jumps to the handler and the function returns the default False.
    ''' </summary>
    Public Function ReportFGOLE(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef OrderClause As String = "") As Boolean
        Dim SumD As Decimal
        Dim SumC As Decimal
        Dim SumR As Decimal
        On Error GoTo ErrorHandler
        Dim strValue As String
        Dim ira As Short
        Dim F As Integer
        Dim allData As System.Data.DataTable
        Dim rowIndex As Integer
        Dim strtmp As String
        ' With Append, writing resumes after the last row; a grid with header plus 2 rows gives
        ' ira = 2, so new data starts at row 3.
        If Not Append Then
            ira = 0
        Else
            ira = VSList.Rows - 1
        End If
        ' table for Query
        If TableNameFlag Then
            ' With viewName "V" and Cluase "X=1" this gives " Select * From V Where X=1"; when
            ' TableNameFlag is False, viewName is run as a whole statement.
            strtmp = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            strtmp = viewName
        End If
        ' Added even to full statements, so callers whose text already ends in ORDER BY leave this
        ' empty.
        If OrderClause <> "" Then
            strtmp = strtmp & " ORDER BY  " & OrderClause
        End If
        If pTimeOut >= 0 Then
        End If
        If UseSecondCnn Then
            allData = JMPUB.SQLLib.SelectX(strtmp, Owntrans, "", True, 0, 200, True, False, 60 * 60)
        Else
            allData = JMPUB.SQLLib.SelectX(strtmp, Owntrans, "", True, 0, 200, False, False, 60 * 60)
        End If

        ' Row 0 is the header. With 5 results and ira 0 the grid gets 6 rows, with data in rows 1
        ' to 5.
        VSList.Rows = allData.Rows.Count + ira + 1
        rowIndex = ira + 1

        For Each row As System.Data.DataRow In allData.Rows
            ' Columns with a blank Name are skipped. Every other column name must exist in the
            ' result, or row(...) raises an error that goes to the handler.
            For F = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(F).Name) <> "" Then
                    ' RowId is filled with the grid row number, not with a database value.
                    If Trim(VSList.ColumnCollection(F).Name) = "RowId" Then
                        VSList(rowIndex, F) = rowIndex
                    Else
                        If Not IsDBNull(row(Trim(VSList.ColumnCollection(F).Name))) Then
                            ' Numbers pass through Val before being written. Values in Bed, Bes
                            ' and Rem also add to running totals over all rows.
                            If IsNumeric(row(Trim(VSList.ColumnCollection(F).Name))) Then
                                Select Case Trim(VSList.ColumnCollection(F).Name)
                                    Case "Bed"
                                        SumD = SumD + Val(row(Trim(VSList.ColumnCollection(F).Name)))
                                    Case "Bes"
                                        SumC = SumC + Val(row(Trim(VSList.ColumnCollection(F).Name)))
                                    Case "Rem"
                                        SumR = SumR + Val(row(Trim(VSList.ColumnCollection(F).Name)))
                                End Select
                                strValue = Val(row(Trim(VSList.ColumnCollection(F).Name)))
                                VSList.Cell(CellPropertySettings.flexcpText, rowIndex, F, rowIndex, F) = strValue
                            Else
                                strValue = Trim(row(Trim(VSList.ColumnCollection(F).Name)))
                                VSList.Cell(CellPropertySettings.flexcpText, rowIndex, F, rowIndex, F) = strValue
                            End If
                        Else
                            ' Null values show as empty text and add nothing to the totals.
                            VSList.Cell(CellPropertySettings.flexcpText, rowIndex, F, rowIndex, F) = ""
                        End If
                    End If
                End If
            Next
            rowIndex = rowIndex + 1
        Next
        allData.Dispose()
        ' Leaves the header plus the rows written; with no results and ira 0 only the header row
        ' remains.
        VSList.Rows = rowIndex
        SumDebtPrice.Text = SumD.ToString("N0")
        SumCredPrice.Text = SumC.ToString("N0")
        ' The sign of SumR sets the caption and colour. For example, Bed 1000 and Bes 1500 give
        ' SumR −500, so the label is red and shows 500 with the second caption. Zero counts as the
        ' first, blue case.
        AccDesc.Text = IIf(SumR >= 0, "بدهکار", "بستانکار")
        Remain.ForeColor = IIf(SumR >= 0, Color.Blue, Color.Red)
        ' N0 formats with group separators and no decimals.
        Remain.Text = Math.Abs(SumR).ToString("N0")
        Return True
' If ErrLevel is above 0, an ADO check runs first, then a VB check, then a generic message. After
' that a message naming column F is always pushed. Otherwise only Err.Description is shown.
ErrorHandler:
        If ErrLevel > 0 Then
            If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
                If Not JMPUB.SQLLib.CheckVBErr(ErrLevel) Then
                    Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            Call JMPUB.SQLLib.PushErr("Field ( " & Trim(VSList.ColKey(F)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
    End Function
    ''' <summary>
    ''' Setting Rows to 1 then 2 removes all data rows and leaves one empty row under the header.
    ''' </summary>
    Public Sub Clear()
        Fglist.Rows = 1
        Fglist.Rows = 2
        SumDebtPrice.Text = "0"
        SumCredPrice.Text = "0"
        Remain.Text = "0"
        AccDesc.Text = ""
        mskDate.Text = _StrDocDate
    End Sub
    ''' <summary>
    ''' LoadType is the RadType index. 0 sums the whole year. Any other value also joins
    ''' A_AccDocuments and keeps only documents with DocDate on or before mskDate. Every case groups
    ''' items, sums DebtPrice and CredPrice, and names the results Code, Dsc, Bed, Bes and Rem for
    ''' the grid columns.
    ''' </summary>
    Public Sub LoadData(ByVal Type As JMPUB.Pub1.enmSearchCode, ByVal LoadType As Int16)
        Dim querys As String = ""
        ' Doubling quotes keeps the year text inside its quoted literal.
        Dim safeFinancYear As String = Replace(_FinancYear, "'", "''")

        cc = cc + 1
        Select Case Type
            ' Filters on TotalAccCode and groups by AstAccCode with descriptions from
            ' A_AstAccIdent.
            Case JMPUB.Pub1.enmSearchCode.enmIS_AstAccCode 'gl
                If LoadType = 0 Then
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.TotalAccCode = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                Else
                    ' Join on both TempDocNo and FinancYear so an item is matched only to its own
                    ' year's document, which supplies DocDate.
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI Inner Join A_AccDocuments A On AI.TempDocNo = A.TempDocNo And A.FinancYear = AI.FinancYear "
                    ' DtoN turns the mask text into the number compared with DocDate, inserted
                    ' without quotes.
                    querys = querys & _
                             "INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.TotalAccCode = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' And DocDate <= " & JMPUB.DateConvert.DtoN(mskDate.Text) & " GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                End If
            ' Filters on AstAccCode and groups one level lower, by DetailAccCode, with
            ' A_DetailAccIdent descriptions.
            Case JMPUB.Pub1.enmSearchCode.enmIS_SubAccCode1 'glSub

                If LoadType = 0 Then
                    querys = "SELECT  AI.DetailAccCode as Code,D.DetailAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI  INNER join dbo.A_DetailAccIdent  D ON AI.DetailAccCode = D.DetailAccCode WHERE AI.AstAccCode = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' GROUP BY AI.DetailAccCode,D.DetailAccDesc ORDER BY AI.DetailAccCode"
                Else
                    querys = "SELECT  AI.DetailAccCode as Code,D.DetailAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI Inner Join A_AccDocuments A On AI.TempDocNo = A.TempDocNo And A.FinancYear = AI.FinancYear "
                    querys = querys & _
                             "INNER join dbo.A_DetailAccIdent  D ON AI.DetailAccCode = D.DetailAccCode WHERE  AI.AstAccCode  = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' And DocDate <= " & JMPUB.DateConvert.DtoN(mskDate.Text) & " GROUP BY AI.DetailAccCode,D.DetailAccDesc ORDER BY AI.DetailAccCode"
                End If


            ' Filters on DetailAccCode2 and groups by AstAccCode.
            Case JMPUB.Pub1.enmSearchCode.enmIS_SubAccCode3 'gl

                If LoadType = 0 Then
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.DetailAccCode2 = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                Else
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI Inner Join A_AccDocuments A On AI.TempDocNo = A.TempDocNo And A.FinancYear = AI.FinancYear "
                    querys = querys & _
                             "INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.DetailAccCode2 = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' And DocDate <= " & JMPUB.DateConvert.DtoN(mskDate.Text) & " GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                End If
            ' Same as the previous case but filters on DetailAccCode3.
            Case JMPUB.Pub1.enmSearchCode.enmIS_SubAccCode4 'gl

                If LoadType = 0 Then
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.DetailAccCode3 = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                Else
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI Inner Join A_AccDocuments A On AI.TempDocNo = A.TempDocNo And A.FinancYear = AI.FinancYear "
                    querys = querys & _
                             "INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.DetailAccCode3 = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' And DocDate <= " & JMPUB.DateConvert.DtoN(mskDate.Text) & " GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                End If
            ' Filters on DetailAccCode and groups by AstAccCode.
            Case JMPUB.Pub1.enmSearchCode.enmIS_DetailAccCode 'glDetail

                If LoadType = 0 Then
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.DetailAccCode = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"
                Else
                    querys = "SELECT  AI.AstAccCode as Code,AST.AstAccDesc as Dsc,SUM(AI.DebtPrice) AS Bed,SUM(AI.CredPrice) AS Bes,SUM(AI.DebtPrice) - SUM(AI.CredPrice) as Rem " & _
                             " FROM dbo.A_AccDocItems AI Inner Join A_AccDocuments A On AI.TempDocNo = A.TempDocNo And A.FinancYear = AI.FinancYear "
                    querys = querys & _
                             "INNER join dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode WHERE AI.DetailAccCode = " + _Code.ToString + " and AI.FinancYear = '" + safeFinancYear + "' And DocDate <= " & JMPUB.DateConvert.DtoN(mskDate.Text) & " GROUP BY AI.AstAccCode,AST.AstAccDesc ORDER BY AI.AstAccCode"

                End If

        End Select

        ' An empty statement means _Type matched no case, so nothing is queried and a message is
        ' shown instead.
        If querys.Trim <> "" Then
            ' querys is a whole statement, not a view name: it is run as it stands (TableNameFlag False).
            If Not ReportFGOLE(querys, Fglist, , , False) Then
                ' Shown whenever ReportFGOLE returns False, including when its error handler ran.
                MsgBox("اطلاعات موجود نیست")
            End If
        Else
            MsgBox("حالت نامشخص")
        End If

    End Sub
    ''' <summary>
    ''' Does not call Clear. ReportFGOLE itself resizes the grid and rewrites the totals when it
    ''' succeeds.
    ''' </summary>
    Private Sub RadType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadType.SelectedIndexChanged
        If RadType.SelectedIndex = 0 Then
            mskDate.Visible = False
        Else
            mskDate.Visible = True
        End If
        Call LoadData(_Type, RadType.SelectedIndex)
    End Sub

    Private Sub ChkCircute_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCircute.CheckedChanged
        If ChkCircute.Checked Then

        Else

        End If
    End Sub
End Class
End Namespace
