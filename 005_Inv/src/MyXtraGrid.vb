' The grid and view that frmGRDBchildGrid and frmDscsrchGrid name under Inv.MyXtraGrid: a plain GridControl and GridView.
Namespace MyXtraGrid
    Public Class MyGridControl
        Inherits DevExpress.XtraGrid.GridControl
    End Class

    Public Class MyGridView
        Inherits DevExpress.XtraGrid.Views.Grid.GridView
    End Class
End Namespace
