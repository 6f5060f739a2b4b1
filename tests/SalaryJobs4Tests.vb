' Drives three more screens of the payroll tab through the UI as a logged-in user and checks what
' they store or write. Two tests add a tax office and a shift through their list screens, then
' edit one field and read the row back from the database. The third exports a Tejarat sheet of one
' non-continuous item for month 4 and reads the sheet back with the grid's Excel loader. Each test
' first deletes the codes it is about to add or seed, so it can run again.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 015_Salary's jobs from the ribbon's "حقوق و دستمزد" tab (see SalaryJobsTests: staff codes 9951-9952, payroll year 1405).
Public Class SalaryJobs4Tests
    ''' <summary>
    ''' Each fact gets a new instance, so the login runs on the UI thread before every test.
    ''' </summary>
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' Tax offices: an office added through the branch dialog with its tax kind and account (one kept without detail accounts), then its description edited.
    <Fact>
    Public Sub TaxOfficeIsAddedAndEdited()
        ' Deleting 9972 first means the insert can't clash with an earlier run, and the read
        ' afterwards returns a single row.
        SQLLib.ExecuteX("Delete From P_TaxBranch Where BranchCode = 9972")
        OnScreen("حقوق و دستمزد", "حوزه هاي مالياتي", Sub(F) Dialogs.Answering(Of Form)(Sub() Click(F, "cmdIns"), Sub(D)
                                                                                                                    Enter(D, "BranchCode", "9972")
                                                                                                                    Box(D, "BranchDesc").Text = "حوزه شمال"
                                                                                                                    ' Index 1 in the tax kind combo is stored as taxtype
                                                                                                                    ' 1, the last value the assert reads.
                                                                                                                    CType(Box(D, "TaxType"), ComboBox).SelectedIndex = 1
                                                                                                                    Box(D, "AstAcccode").Text = "32101"
                                                                                                                    Click(D, "cmdOk")
                                                                                                                    ' If the dialog is still open after OK, it is
                                                                                                                    ' closed, so Answering can return and the test goes
                                                                                                                    ' on to its assert.
                                                                                                                    If D.Visible Then D.Close()
                                                                                                                End Sub))
        Assert.Equal({"حوزه شمال 32101 1"}, Lines("Select BranchDesc, astacccode, taxtype From P_TaxBranch Where BranchCode = 9972"))
        OnScreen("حقوق و دستمزد", "حوزه هاي مالياتي", Sub(F)
                                                        Dim G = CType(Box(F, "BranchGrid"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                        ' Rows are searched past the fixed header rows for
                                                        ' the office code in column 2. Setting G.Row selects
                                                        ' that row for the edit button, and Single fails if
                                                        ' the code is absent or repeated.
                                                        G.Row = Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Single(Function(I) G.get_TextMatrix(I, 2) = "9972")
                                                        Dialogs.Answering(Of Form)(Sub() Click(F, "cmdMod"), Sub(D)
                                                                                                                Box(D, "BranchDesc").Text = "حوزه شمال غرب"
                                                                                                                Click(D, "cmdOk")
                                                                                                                If D.Visible Then D.Close()
                                                                                                            End Sub)
                                                    End Sub)
        ' Only the description changed: the edit keeps the account and tax kind saved by the
        ' insert.
        Assert.Equal({"حوزه شمال غرب 32101 1"}, Lines("Select BranchDesc, astacccode, taxtype From P_TaxBranch Where BranchCode = 9972"))
    End Sub

    ' Shifts (the one base list that shows bounds): a shift added with its start and end, then its end edited.
    <Fact>
    Public Sub ShiftIsAddedWithItsBounds()
        ' Base type 21 holds the shifts, and the old 9963 is removed so the add below starts
        ' fresh.
        SQLLib.ExecuteX("Delete From P_Base Where BaseType = 21 And BaseCode = 9963")
        ' The shift is found by its code in column 0 rather than by position, because the row can
        ' move after a save.
        Dim Row = Function(G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 0) = "9963")
        OnScreen("حقوق و دستمزد", "شيفت", Sub(F)
                                           Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                           ' Columns 2 and 3 hold the start and end bounds, and
                                           ' this screen must show them.
                                           Assert.False(G.ColHidden(2) Or G.ColHidden(3))
                                           Click(F, "_Command1_3")
                                           ' The new row is expected at the end of the grid, so
                                           ' its cells are typed at Rows - 1.
                                           TypeCell(G, G.Rows - 1, 0, "9963")
                                           TypeCell(G, G.Rows - 1, 1, "صبح")
                                           TypeCell(G, G.Rows - 1, 2, "7")
                                           TypeCell(G, G.Rows - 1, 3, "15")
                                           Click(F, "_Command1_1")
                                           ' The end bound goes from 15 to 16 on the row found
                                           ' again after the first save.
                                           TypeCell(G, Row(G), 3, "16")
                                           Click(F, "_Command1_1")
                                       End Sub)
        ' The bounds are stored in MinVal and Maxval, 7 and 16 after the edit.
        Assert.Equal({"صبح 7 16"}, Lines("Select BaseDesc, MinVal, Maxval From P_Base Where BaseType = 21 And BaseCode = 9963"))
    End Sub

    ' The Tejarat bank sheet of a non-continuous item paid apart: the month's amounts of the item chosen to each employee of the bank.
    <Fact>
    Public Sub TejaratNonContinuousSheetIsWritten()
        TwoEmployees()
        Dim File = IO.Path.Combine(IO.Path.GetTempPath(), "ncBank" & Process.GetCurrentProcess.Id & ".xls")
        ' The file is picked through an open dialog, which by default only accepts an existing
        ' file, so an empty one is written first and then overwritten by the export.
        IO.File.WriteAllBytes(File, New Byte() {})
        Banked("بانك تجارت")
        ' Month 4 gets item 2 for 9951 and item 1 for 9952. Only the item-2 amount belongs on a
        ' sheet of item 2.
        Earned(4, "9951 2 5000000", "9952 1 7000000")
        Try
            OnScreen("حقوق و دستمزد", "ديسك بانك تجارت - اقلام غيرمستمر", Sub(F)
                                                                               ' Index 3 is month 4, matching Earned and the
                                                                               ' cleanup.
                                                                               CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 3
                                                                               CType(Box(F, "BranchCode"), ComboBox).SelectedValue = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 9 And BaseCode = 9951"))
                                                                               Assert.Equal("كارانه", CType(Box(F, "cmbUsualtype"), ComboBox).Text)
                                                                               Dim Dlg = Box(F, "OpenFileDialogExcel")
                                                                               Dialogs.Answering(Of Form)(Sub() Click(F, "m_saveExcel"), Sub(D)
                                                                                                                                           ' The path is typed into the file dialog's own name
                                                                                                                                           ' box, and its open button is pressed, in place of a
                                                                                                                                           ' user picking the file.
                                                                                                                                           CType(Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                                                                                                           CType(Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                                                                                                       End Sub)
                                                                           End Sub)
            Dim G As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
            G.LoadExcel(File)
            ' Columns 1 to 3 of each sheet row are joined with spaces, so a row can be matched
            ' against the expected name, account and amount.
            Dim Rows = Enumerable.Range(0, G.Rows).Select(Function(R) G.get_TextMatrix(R, 1) & " " & G.get_TextMatrix(R, 2) & " " & G.get_TextMatrix(R, 3)).ToArray
            Assert.Contains("علي رضايي 1001 5000000", Rows)
            ' 9952's amount is of item 1, so no row of that employee may reach the sheet.
            Assert.DoesNotContain(Rows, Function(L) L.StartsWith("مريم"))
        Finally
            ' This removes month 4's non-continuous rows and the sheet, even when an assert
            ' failed.
            SQLLib.ExecuteX("Delete From P_NCPayDef Where Yeeaar = 1405 And Moonth = 4")
            IO.File.Delete(File)
        End Try
    End Sub
End Class
