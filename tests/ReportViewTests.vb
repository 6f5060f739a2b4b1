' Drives frmReportGenerator over goods report 503001 and checks what each viewer shows. Each test
' builds the parameter screen with Generator, optionally typing a filter value into one field row,
' then clicks a view button and reads the form that opens. Modal viewers are read through WhenUp,
' which waits until no message box is open, runs the checks inside the form's lifetime and
' rethrows their failure on the caller's side. Non-modal viewers are taken from
' Application.OpenForms and closed before the asserts run, so a failing check leaves no viewer
' behind. Every test closes the generator in Finally.
Imports JMPUB
Imports InvAcc
Imports Xunit

' The viewers of frmReportGenerator over the goods report 503001 (view Good): query text, pivot view, raw grid, OLAP page.
Public Class ReportViewTests
    Public Sub New()
        ' xUnit builds a new instance for each test, so the login runs before every test in the
        ' class.
        Ui.Run(AddressOf TestDb.LoggedIn)
    End Sub

    ' The parameter screen as frmReports opens it, with Value typed into the first value cell of field row Row.
    Private Function Generator(Optional ByVal Row As Integer = 0, Optional ByVal Value As String = "") As frmReportGenerator
        Dim G As New frmReportGenerator
        ' The third argument is the title, which the pivot test expects back as the view's title,
        ' with the filter condition appended in parentheses when one is typed.
        G.outcall(503001, False, "فهرست كالاها")
        ' Row 0, the default, touches no parameter cell, so the report runs unfiltered.
        If Row > 0 Then
            ' The value goes into column 4 of the given field row and is committed with
            ' FinishEditing before the form is returned, so the view buttons see it.
            G.reportField.StartEditing(Row, 4)
            G.reportField.EditText = Value
            G.reportField.FinishEditing()
        End If
        Return G
    End Function

    ' Runs Act and hands the modal form T to Read once it is up (its Load first shows the Jet error of Config.mdb), then closes it.
    Private Sub WhenUp(Of T As Form)(ByVal Act As Action, ByVal Read As Action(Of T))
        ' Read runs inside a timer tick rather than on this call's own path, so its outcome is
        ' carried back through these captured locals.
        Dim Done As Boolean, Failed As Exception = Nothing
        Dialogs.Answering(Of T)(Act, Sub(F)
                                         ' Every 100 ms the timer checks the open forms and
                                         ' returns while any type name contains MessageBox, so
                                         ' Read only sees the form after the error box raised by
                                         ' its Load is gone.
                                         Dim Tm As New Timer With {.Interval = 100}
                                         AddHandler Tm.Tick, Sub()
                                                                 If Application.OpenForms.Cast(Of Form).Any(Function(X) X.GetType.Name.Contains("MessageBox")) Then Return
                                                                 ' The timer is disposed before Read runs, so no
                                                                 ' later tick can call Read a second time.
                                                                 Tm.Dispose()
                                                                 Try
                                                                     Read(F) : Done = True
                                                                 Catch Ex As Exception
                                                                     Failed = Ex
                                                                 Finally
                                                                     ' Closing in Finally ends the modal form even when
                                                                     ' Read throws, so the click in Act can return.
                                                                     F.Close()
                                                                 End Try
                                                             End Sub
                                         Tm.Start()
                                     End Sub)
        ' ExceptionDispatchInfo rethrows the captured exception with its original stack, so an
        ' assert failing inside Read is reported as that assert.
        If Failed IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failed).Throw()
        ' If the form never appeared, or a message box never went away, Done stays False and the
        ' failure names the form type.
        Assert.True(Done, GetType(T).Name & " was not shown")
    End Sub

    <Fact>
    Public Sub QueryButtonShowsTheSelectOfTheTypedFilter()
        Ui.Run(Sub()
                   ' Field row 1 is the goods code: the expected WHERE clause below compares
                   ' GoodCode with the typed 1001.
                   Dim G = Generator(1, "1001")
                   Try
                       WhenUp(Of frmQuery)(Sub() G.cmdQShow.PerformClick(),
                                           Sub(Q)
                                               Assert.Equal("View", Q.txtQType.Text)
                                               Assert.Equal("Good", Q.txtQName.Text)
                                               Assert.Equal("SELECT GoodCode, GoodName, CatCode, CountUnit FROM Good WHERE (GoodCode = N'1001')", Q.txtQuery.Text)
                                           End Sub)
                   Finally
                       G.Close()
                   End Try
               End Sub)
    End Sub

    ' Unfiltered the pivot view holds every good; a code typed as parameter leaves that good alone and names it in the title.
    <Fact>
    Public Sub ViewShowsTheGoodsAndAParameterNarrowsThem()
        Ui.Run(Sub()
                   ' The empty code runs with no field row touched; "1002" is typed into row 1,
                   ' the goods code.
                   For Each Code As String In {"", "1002"}
                       Dim G = Generator(If(Code = "", 0, 1), Code)
                       Try
                           G.viewButton.PerformClick()
                           ' Single fails both when no view opened and when an earlier one was
                           ' left open.
                           Dim V As frmreportview = Application.OpenForms.OfType(Of frmreportview).Single
                           ' The rows, captions and title are read before V is closed, because the
                           ' asserts after Close can no longer reach the form.
                           Dim Rows = CType(V.viewGrid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) CStr(R("GoodCode"))).ToArray
                           Dim Captions = V.viewGrid.Fields.Select(Function(F) F.Caption).ToArray
                           Dim Title = V.ViewreportTitle.Text
                           V.Close()
                           Assert.Equal(If(Code = "", "فهرست كالاها", "فهرست كالاها(كد كالا مساوی 1002)"), Title)
                           Assert.Equal({"كد كالا", "نام كالا", "طبقه", "واحد"}, Captions)
                           ' The unfiltered count is compared with a live Count(*) on Good, so the
                           ' test holds whatever goods the database contains.
                           If Code = "" Then Assert.Equal(CInt(TestDb.Scalar("Select Count(*) From Good")), Rows.Length) Else Assert.Equal({Code}, Rows)
                       Finally
                           G.Close()
                       End Try
                   Next
               End Sub)
    End Sub

    ' A procedure report run with no parameter row ticked calls the procedure bare; its view opens, noting that no rows came.
    <Fact>
    Public Sub ViewOfAProcedureWithNoParameterTickedOpens()
        Ui.Run(Sub()
                   ' A procedure report with viewClass 3 is registered under id 503990, so it is
                   ' opened directly instead of through Generator, which is tied to 503001.
                   SQLLib.ExecuteX("Insert Into Z_Report (reportId, reportName, path, viewName, viewClass) Values (503990, N'كاركنان', N'\..\Indiv\', N'P_spPersonel_All', 3)")
                   Dim G As New frmReportGenerator
                   G.outcall(503990, False, "كاركنان")
                   Try
                       ' The view click first raises an Errdlg, which is closed so the view can
                       ' open.
                       Dialogs.Answering(Of Errdlg)(Sub() G.viewButton.PerformClick(), Sub(D) D.Close())
                       Dim V As frmreportview = Application.OpenForms.OfType(Of frmreportview).Single
                       Dim Query = V.txtQuery.Text, NoData = V.txtMessageShow.Visible
                       V.Close()
                       ' The procedure name is followed by one space and no arguments, because no
                       ' parameter row is ticked.
                       Assert.Equal("P_spPersonel_All ", Query)
                       Assert.True(NoData)
                   Finally
                       G.Close()
                   End Try
               End Sub)
    End Sub

    ' A unit typed as parameter keeps only the good counted in it.
    <Fact>
    Public Sub RawViewGridShowsTheRowsOfTheTypedUnit()
        Ui.Run(Sub()
                   ' The good is inserted only when absent, so a rerun after an interrupted run
                   ' does not fail on a duplicate code.
                   SQLLib.ExecuteX("If Not Exists (Select * From Good Where GoodCode = N'A-77') Insert Into Good (GoodCode, GoodName, CatCode, CountUnit) Values (N'A-77', N'سيم مسي', 1, N'متر')")
                   ' Row 4 is the unit field; typing the unit of A-77 should leave that good as
                   ' the only match.
                   Dim G = Generator(4, "متر")
                   Try
                       WhenUp(Of frmReportviewRaw)(Sub() G.viewButtonRaw.PerformClick(),
                                                   Sub(R)
                                                       ' Rows counts the caption row 0 plus the data rows,
                                                       ' so 2 means exactly one good matched; columns 1 to
                                                       ' 4 hold the four fields.
                                                       Assert.Equal(2, R.viewGrid.Rows)
                                                       Assert.Equal({"كد كالا", "نام كالا", "طبقه", "واحد"}, Enumerable.Range(1, 4).Select(Function(C) R.viewGrid.TextMatrix(0, C)).ToArray)
                                                       Assert.Equal({"A-77", "سيم مسي", "1", "متر"}, Enumerable.Range(1, 4).Select(Function(C) R.viewGrid.TextMatrix(1, C)).ToArray)
                                                   End Sub)
                   Finally
                       G.Close()
                       ' A-77 is removed in Finally so the unfiltered count in the pivot test
                       ' stays the count of the seeded goods.
                       SQLLib.ExecuteX("Delete From Good Where GoodCode = N'A-77'")
                   End Try
               End Sub)
    End Sub

    ' The OLAP button is hidden in the shipped designer; its handler opens the page over the rows the name filter keeps.
    <Fact>
    Public Sub OlapPageShowsTheRowsOfALikeFilter()
        Ui.Run(Sub()
                   Dim G = Generator(2, "مهره")
                   Try
                       ' The hidden button cannot be clicked, so its private handler is called by
                       ' name with the button as sender.
                       WhenUp(Of frmreportviewOLAP)(Sub() Members.Invoke(G, "OLAPViewButton_Click", G.OLAPViewButton, EventArgs.Empty),
                                                    Sub(O)
                                                        Dim T = CType(O.viewGrid.DataSource, DataTable)
                                                        Assert.Equal({"1002"}, T.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("GoodCode"))).ToArray)
                                                        ' The grid indexer takes (row, column): row 0 holds
                                                        ' the caption and row 1 the only data row.
                                                        Assert.Equal("كد كالا", O.viewGrid(0, 1))
                                                        Assert.Equal("1002", O.viewGrid(1, 1))
                                                    End Sub)
                   Finally
                       G.Close()
                   End Try
               End Sub)
    End Sub
End Class
