' An MDI main window whose toolbar and menu handlers open sales, order, invoice, return and report
' screens inside it, and open utility windows on their own. Most handlers build a new form
' instance on every click, so repeated clicks open more copies. The reports window is the
' exception: it is looked up among open forms by name and reused. On load the window resizes
' itself to cover the primary screen.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Public Class frmSaleMan
    ''' <summary>
    ''' Setting MdiParent before Show places the child inside this window's client area, and the
    ''' handlers below follow the same pattern. This form must be an MDI container, or the
    ''' assignment throws.
    ''' </summary>
    Private Sub TlbReq_Click(sender As Object, e As EventArgs) Handles TlbReq.Click
        Dim Frm As New ZenriRia.DistributionSystem.Sales.FrmOrderTempHeader
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbReqOk_Click(sender As Object, e As EventArgs) Handles TlbReqOk.Click
        Dim Frm As New ZenriRia.DistributionSystem.Sales.FrmOrderOKHeader
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbFact_Click(sender As Object, e As EventArgs) Handles TlbFact.Click
        Dim Frm As New ZenriRia.DistributionSystem.Sales.FrmFactHeader
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub TlbRepFactGood_Click(sender As Object, e As EventArgs) Handles TlbRepFactGood.Click
        Dim Frm As New ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesFactDetails
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub TlbRepPromotion_Click(sender As Object, e As EventArgs) Handles TlbRepPromotion.Click
        Dim Frm As New ZenriRia.DistributionSystem.Reports.Commercial.FrmRptPromotionAB
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbRetFact_Click(sender As Object, e As EventArgs) Handles TlbRetFact.Click
        Dim Frm As New ZenriRia.DistributionSystem.Sales.FrmFactReturnHeader
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbSaleManager_Click(sender As Object, e As EventArgs) Handles TlbSaleManager.Click
        Dim Frm As New ZenriRia.FrmSalesManager
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub TlbInVReps_Click(sender As Object, e As EventArgs) Handles TlbInVReps.Click
        Dim Frm As New ZenriRia.DistributionSystem.Reports.Commercial.FrmRptStockTypeNo
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbSalesReps_Click(sender As Object, e As EventArgs) Handles TlbSalesReps.Click
        Dim Frm As New ZenriRia.DistributionSystem.Reports.Sales.FrmRptProductSales
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbRptTotalSupplier_Click(sender As Object, e As EventArgs) Handles TlbRptTotalSupplier.Click
        Dim Frm As New ZenriRia.DistributionSystem.Reports.Commercial.FrmRptTotalSupplier
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub TlbRptSalesFactOverSupplier_Click(sender As Object, e As EventArgs) Handles TlbRptSalesFactOverSupplier.Click
        Dim Frm As New ZenriRia.DistributionSystem.Reports.Sales.FrmRptSalesFactOverSupplier
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    ''' <summary>
    ''' Handles both the label and the toolbar button. No MdiParent is set, so the window opens as a
    ''' separate top-level form, with a new instance per click.
    ''' </summary>
    Private Sub LFinanceYear_Click(sender As Object, e As EventArgs) Handles LFinanceYear.Click, TlbFinance.Click
        Dim f As New frmFinancYearSelect
        f.Show()
    End Sub
    Private Sub TlbDateConverter_Click(sender As Object, e As EventArgs) Handles TlbDateConverter.Click
        Dim date1 As New frmDateConvertor
        date1.Show()
    End Sub
    Private Sub TlbCalculator_Click(sender As Object, e As EventArgs) Handles TlbCalculator.Click
        JMPUB.Tools.RunCalc()
    End Sub
    Private Sub LAboutPrg_Click(sender As Object, e As EventArgs) Handles TlbAboutPrg.Click, LAboutPrg.Click
        Dim frmhelp As New frmAbout
        frmhelp.Show()
    End Sub
    Private Sub MainRepTree_Click(sender As Object, e As EventArgs) Handles MainRepTree.Click, TlbReports.Click
        Dim idms As String
        idms = ""
        ' Splitting the full command line on "#" gives three parts only when it holds exactly two
        ' "#" characters; in that case the reports window is kept off the taskbar.
        idms = Environment.CommandLine
        Dim s As String() = Split(idms, "#")
        ' Item looks the form up by its Name and returns Nothing when none is open. This keeps a
        ' single reports window, provided that form's Name is "frmReports".
        If IsNothing(Application.OpenForms.Item("frmReports")) Then
            Dim Frep As New frmReports
            If s.Length = 3 Then
                Frep.ShowInTaskbar = False
            End If
            Frep.Show()
        Else
            If s.Length = 3 Then
                Application.OpenForms.Item("frmReports").ShowInTaskbar = False
            End If
            ' Activating the existing instance brings it to the front instead of opening a
            ' duplicate.
            Application.OpenForms.Item("frmReports").Activate()
        End If
    End Sub
    Private Sub TlbExit_Click(sender As Object, e As EventArgs) Handles TlbExit.Click
        ' Closing this MDI parent also closes every child form opened inside it.
        Close()
    End Sub
    Private Sub frmSaleMan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PixelsToTwipsY converts 1.7 pixels to twips, which is about 25.5 at 96 DPI. On a
        ' 1080-pixel-high screen the height becomes about 1054, while the width and position match
        ' the primary screen.
        Height = Screen.PrimaryScreen.Bounds.Height - PixelsToTwipsY(1.7)
        Width = Screen.PrimaryScreen.Bounds.Width
        Top = Screen.PrimaryScreen.Bounds.Top
        Left = Screen.PrimaryScreen.Bounds.Left
        Cursor = Cursors.Default
    End Sub
End Class
