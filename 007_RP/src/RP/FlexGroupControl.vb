' The group-by grid of frmPreDocsManager: a C1FlexGrid under a strip naming the columns its rows are grouped on.
Imports C1.Win.C1FlexGrid

Namespace RP
Public Class FlexGroupControl
    Inherits PictureBox

    Public ReadOnly Grid As New C1FlexGrid
    Public Property GroupMessage As String = ""
    Public Property ShowGroups As Boolean = True
    Private _Groups As String = ""

    Public Sub New()
        Grid.Dock = DockStyle.Bottom
        Controls.Add(Grid)
    End Sub

    Public Property FilterRow As Boolean
        Get
            Return Grid.AllowFiltering
        End Get
        Set(ByVal value As Boolean)
            Grid.AllowFiltering = value
        End Set
    End Property

    ' Comma-separated column names; the rows are sorted on them and get a heading row per group.
    Public Property Groups As String
        Get
            Return _Groups
        End Get
        Set(ByVal value As String)
            _Groups = If(value, "")
            ' Clearing first removes the heading rows of the last grouping, so they are not sorted
            ' in among the data rows below.
            Grid.Subtotal(AggregateEnum.Clear)
            Dim Cols As New List(Of Integer)
            For Each Name As String In _Groups.Split(","c)
                ' IndexOf returns -1 for an unknown name, so this test skips unknown names and
                ' column 0. A name listed twice is added twice.
                If Grid.Cols.IndexOf(Name.Trim) > 0 Then Cols.Add(Grid.Cols.IndexOf(Name.Trim))
            Next
            ' The sort runs from the last named column to the first, so the last sort applied is
            ' on the first named column.
            For i As Integer = Cols.Count - 1 To 0 Step -1
                Grid.Sort(SortFlags.Ascending, Cols(i))
            Next
            For i As Integer = 0 To Cols.Count - 1
                ' Level i groups on Cols(i) with no aggregate, so only headings are added. For
                ' example, "Region, City" gives level 0 on Region and level 1 on City.
                Grid.Subtotal(AggregateEnum.None, i, Cols(i), Cols(i), Cols(i), Nothing)
            Next
            Invalidate()
        End Set
    End Property

    Public Sub UpdateGroups()
        ' Reassigning the stored text reruns the sort and grouping, for example after the grid's
        ' rows change.
        Groups = _Groups
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ' The top 36 pixels stay free for the strip that OnPaint draws. Max keeps the height at 0
        ' when the control is shorter than that.
        Grid.Height = Math.Max(0, ClientSize.Height - 36)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If ShowGroups Then TextRenderer.DrawText(e.Graphics, If(_Groups = "", GroupMessage, _Groups), Font, New Rectangle(0, 0, ClientSize.Width, 36), ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
End Namespace
