' Lets a finger drag scroll a grid view: a press and move of the left button moves the focused row; IsDragging tells the form a drag is on.
Public Class TouchScrollHelper
    Private WithEvents View As DevExpress.XtraGrid.Views.Grid.GridView
    Private StartY As Integer, StartRow As Integer
    Public IsDragging As Boolean

    Public Sub New(ByVal pView As DevExpress.XtraGrid.Views.Grid.GridView)
        View = pView
    End Sub

    Private Sub View_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles View.MouseDown
        StartY = e.Y
        StartRow = View.FocusedRowHandle
        IsDragging = False
    End Sub

    Private Sub View_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles View.MouseMove
        If e.Button <> MouseButtons.Left OrElse Math.Abs(e.Y - StartY) < 10 Then Exit Sub
        IsDragging = True
        Dim r As Integer = StartRow - (e.Y - StartY) \ 20
        View.FocusedRowHandle = Math.Max(0, Math.Min(View.RowCount - 1, r))
    End Sub

    Private Sub View_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles View.MouseUp
        IsDragging = False
    End Sub
End Class
