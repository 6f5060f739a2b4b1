Imports JMPUB
Imports Xunit

' 017_Managment from the ribbon's "مديريت" tab: the settings tree and the method tree, whose methods are added and edited through frmMethodEdit.
Public Class ManagmentJobsTests
    ' Right-clicks Node on the tree as the user does before opening its menu.
    Friend Shared Sub RightClicked(ByVal Tree As TreeView, ByVal Node As TreeNode)
        Members.Invoke(Tree, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, Node.Bounds.X + 2, Node.Bounds.Y + 2, 0))
    End Sub

    ' The edit form that the tree's menu item opened, filled by Fill and saved; returns the messages shown.
    Private Shared Function Edited(ByVal F As Form, ByVal Item As String, ByVal Fill As Action(Of Form)) As List(Of String)
        CType(F.GetType.GetProperty(Item).GetValue(F), ToolStripMenuItem).PerformClick()
        Dim E = Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.Name = "frmMethodEdit")
        Try
            Fill(E)
            Return AssetJobsTests.Shown(Sub() AssetJobsTests.Click(E, "cmdSave"))
        Finally
            E.Close()
        End Try
    End Function

    ' A method added under the root of the system methods' tree shows in that tree; renamed from the tree, the tree shows the new name.
    ' A method without a code is refused.
    <Fact>
    Public Sub MethodAddedAndRenamedShowsInTheTreeThatOpenedIt()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From DetailMethod Where GCode = N'9101' Delete From Method Where GCode = 9101")
               End Sub)
        AssetJobsTests.Screen("مديريت", "روشهاي سيستم", Sub(F)
            Dim Tree = AssetJobsTests.Box(Of TreeView)(F, "TreeView1")
            RightClicked(Tree, Tree.Nodes(0))
            Assert.Equal({".كد روش وارد نشده است"}, Edited(F, "pop_new", Sub(E) AssetJobsTests.Box(Of Control)(E, "GName").Text = "روش آزمون"))
            RightClicked(Tree, Tree.Nodes(0))
            Assert.Equal({".اطلاعات ثبت گرديد"}, Edited(F, "pop_new", Sub(E)
                                                                         AssetJobsTests.Box(Of Control)(E, "GCode").Text = "9101"
                                                                         AssetJobsTests.Box(Of Control)(E, "GName").Text = "روش آزمون"
                                                                     End Sub))
            Dim N = Tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(X) X.Text = "روش آزمون 9101")
            Assert.Equal("R" & TestDb.Scalar("Select GId From Method Where GCode = 9101"), N.Name)
            RightClicked(Tree, N)
            Assert.Equal({".اطلاعات ثبت گرديد"}, Edited(F, "pop_Modify", Sub(E) AssetJobsTests.Box(Of Control)(E, "GName").Text = "روش آزمون دوم"))
            Assert.Equal("روش آزمون دوم 9101", N.Text)
        End Sub)
        Assert.Equal("روش آزمون دوم", CStr(TestDb.Scalar("Select GName From Method Where GCode = 9101")))
    End Sub
    ' Reading the settings (بازخواني) lists the receipt/delivery types under their branch.
    <Fact>
    Public Sub SettingsTreeListsTheTypesUnderTheirBranches()
        AssetJobsTests.Screen("مديريت", "مرور تنظيمات سيستم", Sub(F)
            Dim Tree = AssetJobsTests.Box(Of TreeView)(F, "settingTree")
            Dim Shown = Function() String.Join(" ", Tree.Nodes.Find("RD", True).Single.Nodes.Cast(Of TreeNode).Select(Function(N) N.Name))
            Dim Types = String.Join(" ", SQLLib.SelectX("Select Case When RDType = 1 Then 'R' Else 'D' End + Cast(RecDlvType As nvarchar(10)) From GoodRDType").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0))).OrderBy(Function(X) X, StringComparer.Ordinal))
            Assert.NotEqual("", Types)
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdAction")))
            Assert.Equal(Types, String.Join(" ", Shown().Split(" "c).OrderBy(Function(X) X, StringComparer.Ordinal)))
        End Sub)
    End Sub
End Class
