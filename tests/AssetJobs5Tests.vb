Imports Xunit

' 002_Asset ("اموال"), further jobs (fifth file).
Public Class AssetJobs5Tests
    ' Depreciation over a range typed into the first group "بازه محاسبات" of its ribbon page, which is wider than the screen: each group of the page
    ' is scrolled into sight; two straight-line assets in use from 1405/01/01 (over 5 years) are ticked for the range typed, 1405/01/11-1405/01/31, and listed with its 21 days; one unticked, only the other's charge is saved.
    <Fact>
    Public Sub DepreciationRangeIsTypedIntoTheRibbonsFirstGroup()
        Dim Accounts As New AssetJobsTests
        Ui.Run(Sub()
                   AssetJobsTests.ClassSeeded("اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0)
                   AssetJobsTests.AssetSeeded("301", "ميز", "اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0, 3650000)
                   AssetJobsTests.AssetSeeded("302", "صندلي", "اثاثيه آزمون", "روش خط مستقيم (خط مستقيم)", 5, 0, 1825000)
               End Sub)
        AssetJobsTests.Screen("اموال", "محاسبه استهلاک دارایی ثابت", Sub(F)
            Dim Page = All(F).OfType(Of FlowLayoutPanel).First(Function(P) P.AutoScroll)
            For Each G As Control In Page.Controls
                Page.ScrollControlIntoView(G)
                Assert.True(Page.ClientRectangle.Contains(G.Bounds), G.Text)
            Next
            Dim Range = Page.Controls.Cast(Of Control).Single(Function(G) G.Text = "بازه محاسبات")
            Page.ScrollControlIntoView(Range)
            Dim Dates = All(Range).OfType(Of DevExpress.XtraEditors.BaseEdit).ToList
            For Each D In {"0 1405/01/11", "1 1405/01/31"}
                Dim Box = All(Dates(CInt(D.Split(" "c)(0)))).OfType(Of TextBox).First
                Box.SelectAll()
                For Each Ch In D.Split(" "c)(1)
                    Members.Invoke(Box, "WndProc", Message.Create(Box.Handle, &H102, New IntPtr(AscW(Ch)), IntPtr.Zero))
                Next
            Next
            AssetJobsTests.Press(F, "انتخاب کالاهای دارای شرایط محاسبه استهلاک")
            AssetJobsTests.Press(F, "پیش محاسبه استهلاک")
            Dim Shown = All(F).OfType(Of DataGridView).First(Function(T) T.Columns.Count > 0 AndAlso T.Columns(0).HeaderText = "انتخاب")
            Assert.Equal({True, True}, Shown.Rows.Cast(Of DataGridViewRow).Select(Function(R) CBool(R.Cells(0).FormattedValue)).ToArray)
            Dim G1 = CType(Members.Field(F, "_dgvEquiment"), DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal({"301 21 42,000 3,608,000", "302 21 21,000 1,804,000"}, Enumerable.Range(0, G1.RowCount).Select(Function(I) String.Join(" ", {"bh", "day", "price", "newprice"}.Select(Function(C) G1.GetRowCellDisplayText(I, C)))).ToArray)
            ' 302 unticked after the pre-calculation: only 301's charge is saved.
            G1.SetRowCellValue(1, "sel", False)
            Assert.Equal({" محاسبه و اسناد حسابداری با موفقیت ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "ذخیره و صدور سند استهلاک")))
        End Sub)
        Assert.Equal("301 42000", BuyConfigJobsTests.Rows("Select bh, ljzj From As_zcCalc"))
    End Sub

    Private Shared Function All(ByVal F As Control) As IEnumerable(Of Control)
        Return F.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(All(C)))
    End Function
End Class
