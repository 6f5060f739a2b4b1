' Print preview of a grid's print link, with the report title above the rows and the totals line under them.
Imports DevExpress.XtraPrinting

Namespace RP
Public Class frmReportsgrid
    Inherits DevExpress.XtraEditors.XtraForm

    Private _Title As String
    Private _Footer As String

    ''' <summary>
    ''' _Title and _Footer must be set before CreateDocument, because building the document raises
    ''' the header and footer area events, and those handlers read these fields.
    ''' </summary>
    Public Sub OutCall(ByVal Link As PrintableComponentLink, ByVal Title As String, ByVal Footer As String)
        _Title = Title
        _Footer = Footer
        AddHandler Link.CreateReportHeaderArea, AddressOf Link_CreateReportHeaderArea
        AddHandler Link.CreateReportFooterArea, AddressOf Link_CreateReportFooterArea
        Link.Landscape = True
        ' CreateDocument builds the pages, and landscape is set just before it so the layout uses
        ' it. ShowPreviewDialog then shows the built pages.
        Link.CreateDocument()
        Link.ShowPreviewDialog()
    End Sub

    Private Sub Link_CreateReportHeaderArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        e.Graph.Font = New Font("Tahoma", 12, FontStyle.Bold)
        ' The title band starts at the area's top-left, spans the printable page width and is 30
        ' units tall.
        e.Graph.DrawString(_Title, Color.Black, New RectangleF(0, 0, e.Graph.ClientPageSizeF.Width, 30), BorderSide.None)
    End Sub

    Private Sub Link_CreateReportFooterArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        e.Graph.Font = New Font("Tahoma", 9, FontStyle.Bold)
        ' This is the same layout as the header, with a smaller font and a 25-unit band.
        e.Graph.DrawString(_Footer, Color.Black, New RectangleF(0, 0, e.Graph.ClientPageSizeF.Width, 25), BorderSide.None)
    End Sub
End Class
End Namespace
