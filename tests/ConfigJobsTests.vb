Imports JMPUB
Imports Xunit

' 014_Config ("پيكربندي"): systems and their operations, notices, constants, payroll setup, code changes, type groups, backup, partition, access lists.
Public Class ConfigJobsTests
    Private Shared Function Grid(ByVal F As Control, ByVal Name As String) As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Return AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, Name)
    End Function

    Private Shared Function Column(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Col As Integer) As String
        Return String.Join(" ", Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Select(Function(R) G.get_TextMatrix(R, Col)))
    End Function

    ' The systems' list shows each system with its name, and the navigator moves along it; the operations' list shows each system's operations.
    <Fact>
    Public Sub SystemsAndTheirOperationsAreListed()
        AssetJobsTests.Screen("پيكربندي", "معرفي  سيستم ها", Sub(F)
            Dim G = Grid(F, "DataGrid1")
            Assert.Equal(BuyConfigJobsTests.Rows("Select SysCode From Z_Systems Order By SysCode").Replace(" | ", " "), Column(G, 0))
            Assert.Equal("سيستم فروش", G.get_TextMatrix(1, 1))
            AssetJobsTests.Box(Of ToolStrip)(F, "Adodc1").Items("BindingNavigatorMoveNextItem").PerformClick()
            Assert.Equal(2, G.Row)
        End Sub)
        AssetJobsTests.Screen("پيكربندي", "معرفي عمليات سيستم ها", Sub(F)
            Dim G = Grid(F, "DataGrid1")
            Assert.Equal(BuyConfigJobsTests.Rows("Select Count(*) From Z_OpSys"), CStr(G.Rows - 1))
            Assert.Equal(BuyConfigJobsTests.Rows("Select Min(SysCode) From Z_OpSys"), G.get_TextMatrix(1, 0))
        End Sub)
    End Sub
End Class
