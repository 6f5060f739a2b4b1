' Shows a modal list of detail-account codes and descriptions loaded from the database, filters it
' as the user types, and reports whether a row was chosen. Callers open it through outcall, which
' stores the group mode before ShowDialog so the Load handler can pick the query. OK or a grid
' double-click sets sel to True and hides the form, and Exit sets it to False. Clicking a row
' posts its handle through BeginInvoke, and CalcRowHeight then draws that row taller.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports JMPUB

Public Class frmDscsrchGrid
    Dim TempTouchScrollHelper As TouchScrollHelper
    Sub New()
        ' Runs before InitializeComponent so appearances built there start from the 10-point
        ' default, which is a shared DevExpress setting.
        DevExpress.Utils.AppearanceObject.DefaultFont = New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont.FontFamily, 10)
        ' This call is required by the designer.
        InitializeComponent()
        ' Created after InitializeComponent because GridView1 exists only from then on.
        TempTouchScrollHelper = New TouchScrollHelper(Me.GridView1)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Set by outcall before the form loads: 1 selects accounts under parent group 118, and any
    ''' other value selects group 153.
    ''' </summary>
    Dim DGroup As Integer

    Private Sub frmDscsrch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ii As Integer = 1
        Dim tbl As DataTable
        If My.Application.Info.AssemblyName = "Visitor" Then
        End If

        If DGroup = 1 Then
            tbl = SQLLib.SelectX("SELECT  DetailAccCode, DetailAccDesc FROM A_detailGroup AS DG INNER JOIN A_DetailAccIdent AS D ON DG.groupId = D.groupId WHERE  DG.parentId = 118", Nothing, "", True, 0, 200, False, False, 3600)
        Else
            tbl = SQLLib.SelectX("SELECT  DetailAccCode, DetailAccDesc FROM A_DetailAccIdent   WHERE  groupId = 153", Nothing, "", True, 0, 200, False, False, 3600)
        End If

        Dim row As DataRow
        For Each row In tbl.Rows
            ' Rewrites Arabic yeh and kaf to their Persian forms in each description, so sorting
            ' and the find filter work on one spelling.
            row("DetailAccDesc") = Replace(Replace(row("DetailAccDesc"), "ي", "ی"), "ك", "ک")
            ii += 1
        Next

        ' The sort is set on DefaultView before binding, so the grid opens in description order.
        tbl.DefaultView.Sort = "DetailAccDesc"
        GoodGrid.DataSource = tbl
        GridView1.ClearColumnsFilter()
        txtFind.Focus()
    End Sub

#Region "Methods - Touch support"

    Private Sub GridView1_CustomRowCellEditForEditing(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs) Handles GridView1.CustomRowCellEditForEditing
        TempTouchScrollHelper.IsDragging = False
    End Sub

#End Region

    Public sel As Boolean

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click, GoodGrid.DoubleClick
        sel = True
        ' Hide ends ShowDialog but keeps the form, so the caller can still read sel afterwards.
        Hide()
    End Sub
    Private Sub exitButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles exitButton.Click

        sel = False
        Hide()

    End Sub

    Private Sub txtFind_Click(sender As Object, e As EventArgs) Handles txtFind.Click
        txtFind.SelectAll()
    End Sub

    Private Sub txtFind_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.DropDownOpened

    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        GridView1.ApplyFindFilter(txtFind.Text)
    End Sub

    ''' <summary>
    ''' For example, outcall() passes 0 and loads group 153, while outcall(1) loads the children of
    ''' group 118.
    ''' </summary>
    Public Sub outcall(Optional ByVal _DetailClass As Integer = 0)
        DGroup = _DetailClass
        ShowDialog()
    End Sub

    Private Sub btnfildel_Click(sender As Object, e As EventArgs) Handles btnfildel.Click
        txtFind.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Integer.MinValue matches no clicked row, so every row keeps its normal height until a click.
    ''' </summary>
    Dim rowToBeUpdatedGrid1 As Integer = Integer.MinValue

    Private Sub GridView1_CalcRowHeight(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowHeightEventArgs) Handles GridView1.CalcRowHeight
        If rowToBeUpdatedGrid1 = e.RowHandle Then
            ' Only the stored handle gets the extra 20 pixels, so the row clicked before returns
            ' to normal height.
            e.RowHeight += 20
        End If

    End Sub

    Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        If GridView1 Is Nothing Then
            Return
        End If

        Dim hitInfo As GridHitInfo = GridView1.CalcHitInfo(e.Location)
        If Not hitInfo.InRow Then
            Return
        End If
        ' BeginInvoke defers the enlargement until the grid has finished handling the mouse-down.
        BeginInvoke(New MethodIntInvokerGrid1(AddressOf EnlargeRowGrid1), hitInfo.RowHandle)
    End Sub

    Private Delegate Sub MethodIntInvokerGrid1(ByVal value As Integer)

    Public Sub EnlargeRowGrid1(ByVal rowHandle As Integer)
        rowToBeUpdatedGrid1 = rowHandle
        ' LayoutChanged makes the view measure its rows again, and CalcRowHeight then sees the new
        ' handle.
        GridView1.LayoutChanged()
    End Sub

End Class
