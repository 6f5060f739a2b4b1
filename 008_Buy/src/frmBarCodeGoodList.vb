' Loads goods groups into a checked list when the form opens. Refresh queries goods in the checked
' groups and binds them to the grid. The grid's unbound "BarcodeImage" column is filled row by row
' by rendering each GoodCode through one shared barcode control into a bitmap.
Imports JMPUB

Partial Friend Class frmBarCodeGoodList

#Region "form veriable"
    Private UserAcR As Pub1.typAccess
    ''' <summary>
    ''' These names must match the columns selected in fillProviders.
    ''' </summary>
    Private Shared providerCodeFieldName As String = "GID"
    Private Shared providerNameFieldName As String = "GName"
#End Region

    Private Sub frmA_Arz_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

        fillProviders()
    End Sub


    Private Sub fillProviders()
        Dim txtSQL As String = String.Format("SELECT GID,GName FROM dbo.GoodGroup ")
        Dim dtbljson = JMPUB.SQLLib.SelectX(txtSQL)

        chkProvider.Properties.DataSource = dtbljson
        chkProvider.Properties.DisplayMember = providerNameFieldName
        chkProvider.Properties.ValueMember = providerCodeFieldName
    End Sub

    Private Sub fillGoods(providerStr As DataTable)

        ' EditValue goes straight into IN (...), so it must read as a comma-separated GID list.
        ' The inner join drops goods that have no GoodPicture row.
        Dim txtSQL As String = String.Format("SELECT 0 AS Sel ,G.GoodCode, G.GoodName, G.CountUnit, G.UnitsRatio, G.SecondUnit, G.Spec9, G.Spec10,0 as Amount, NULL as SecondAmount,'' AS BarCode,Gp.Pictures FROM GoodV G inner JOIN GoodPicture gp ON G.GoodCode = gp.GoodCode WHERE G.GId IN ({0}) ", chkProvider.EditValue)
        Dim dtbljson = JMPUB.SQLLib.SelectX(txtSQL)

        ' With no rows, the grid keeps whatever it showed before.
        If dtbljson.Rows.Count = 0 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Sub
        End If

        MGrid.DataSource = dtbljson

    End Sub

    Private Sub GV_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GV.CustomUnboundColumnData

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' Only reads are handled, so values written to this column are ignored.
        If Object.Equals(e.Column.FieldName, "BarcodeImage") AndAlso e.IsGetData Then
            e.Value = GetQRCodeImage(View, e.ListSourceRowIndex)
        End If

    End Sub

    Private Function GetQRCodeImage(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal listRowSourceIndex As Integer) As Object

        Dim code As String = view.GetListSourceRowCellValue(listRowSourceIndex, "GoodCode")
        ' One control serves every row: its text must be set before drawing, and each call
        ' overwrites the previous code.
        BrCodeControl.Text = code
        Dim image As New Bitmap(150, 150)
        BrCodeControl.DrawToBitmap(image, New Rectangle(New Point(), New Size(image.Width, image.Height)))
        Return image

    End Function

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        fillGoods(chkProvider.Properties.DataSource)
    End Sub
End Class
