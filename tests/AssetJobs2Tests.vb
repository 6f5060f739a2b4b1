' Checks that a child method, added from the system-methods tree and saved twice from the same
' edit form, is updated in place. The parent keeps its name both in the tree and in the Method
' table.
Imports JMPUB
Imports Xunit

' 002_Asset ("اموال") and 017_Managment ("مديريت"), further jobs: a method saved twice from its edit form.
Public Class AssetJobs2Tests
    ' A method added from the tree and saved again from the same edit form is renamed itself; its parent keeps its name.
    <Fact>
    Public Sub MethodSavedTwiceAfterAddingChangesItselfNotItsParent()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Both codes are deleted first, so every run starts with only the parent and no
                   ' child.
                   SQLLib.ExecuteX("Delete From Method Where GCode In (9102, 9103) Insert Into Method (GCode, GName, IsMethod) Values (9102, N'روش پدر', 1)")
               End Sub)
        AssetJobsTests.Screen("مديريت", "روشهاي سيستم", Sub(F)
            Dim Tree = AssetJobsTests.Box(Of TreeView)(F, "TreeView1")
            ' Tree node keys are "R" plus the GId; Find searches all levels, and Single fails
            ' unless exactly one node matches.
            Dim Parent = Tree.Nodes.Find("R" & TestDb.Scalar("Select GId From Method Where GCode = 9102"), True).Single
            ManagmentJobsTests.RightClicked(Tree, Parent)
            CType(F.GetType.GetProperty("pop_new").GetValue(F), ToolStripMenuItem).PerformClick()
            ' Single throws unless exactly one edit form is open.
            Dim E = Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.Name = "frmMethodEdit")
            Try
                AssetJobsTests.Box(Of Control)(E, "GCode").Text = "9103"
                AssetJobsTests.Box(Of Control)(E, "GName").Text = "روش فرزند"
                Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(E, "cmdSave")))
                AssetJobsTests.Box(Of Control)(E, "GName").Text = "روش فرزند دوم"
                Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(E, "cmdSave")))
            Finally
                ' Closing in Finally keeps the edit form from staying open for other tests when an
                ' assertion fails.
                E.Close()
            End Try
            Assert.Equal("روش پدر 9102", Parent.Text)
            ' Exactly one child node shows that the second save updated the child rather than
            ' adding another.
            Assert.Equal({"روش فرزند دوم 9103"}, Parent.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text).ToArray)
        End Sub)
        Assert.Equal("روش پدر", CStr(TestDb.Scalar("Select GName From Method Where GCode = 9102")))
        ' The PGId subquery also checks that the child is still linked to the parent.
        Assert.Equal("روش فرزند دوم", CStr(TestDb.Scalar("Select GName From Method Where GCode = 9103 And PGId = (Select GId From Method Where GCode = 9102)")))
    End Sub
End Class
