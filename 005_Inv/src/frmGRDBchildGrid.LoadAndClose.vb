' Sets up an invoice-entry form with two grids that share the same column layout and an SMS
' component. The constructor sets the default font before the designer builds the controls, then
' attaches touch scrolling to both grid views. On load the form switches the thread to Persian
' culture, reads the user's access right, sizes itself from its parent form and loads data. It
' then adds columns to the step tables, sets the SMS licence and reads the serial port names.
' Closing asks the user to confirm and shows the main form's ribbon again, and the closed handler
' releases the SMS object.
Imports System.Globalization
Imports System.Threading
Imports DevExpress.Data.ExpressionEditor
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Nodes
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports JMPUB.Pub1
Imports System.Drawing.Image
Imports System.Net.Sockets
Imports mCore

Partial Class frmGRDBchildGrid
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Main grid view. Its columns without a prefix are mirrored in GridView2 by the J-prefixed
    ''' columns below, so a column added to one grid usually needs a twin in the other.
    ''' </summary>
    Private WithEvents GridView1 As MyXtraGrid.MyGridView
    Private WithEvents GoodGrid As MyXtraGrid.MyGridControl
    Private WithEvents Fee As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Credit As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents RepositoryItemGridLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Private WithEvents AdvBandedGridView1 As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Private WithEvents Creditdays As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents Reds As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents NReds As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents gridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Private WithEvents gridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Private WithEvents BGoodCode As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents MRed As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents MReds As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Datecred As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Datecredstr As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Stock As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Price As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents valcmred As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents valcmreds As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GoodgridJavayez As MyXtraGrid.MyGridControl
    Private WithEvents GridView2 As MyXtraGrid.MyGridView
    Private WithEvents JRowId As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JGoodCode As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JGoodName As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JCountUnit As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JFee As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JAmount As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Private WithEvents JCredit As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JStock As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JPrice As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JDatecred As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JDatecredstr As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JMRed As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JMReds As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridSplitContainer1 As DevExpress.XtraGrid.GridSplitContainer
    Private WithEvents UnitsRatio As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents JUnitsRatio As DevExpress.XtraGrid.Columns.GridColumn

    Public Sub New()
        ' This call is required by Windows Form Designer.
        DevExpress.Utils.AppearanceObject.DefaultFont = New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont.FontFamily, 10)
        DevExpress.Utils.AppearanceObject.ControlAppearance.CalcDefaultTextSize()
        InitializeComponent()
        ' Both views get touch scrolling, and the field keeps the GridView2 helper.
        TempTouchScrollHelper = New TouchScrollHelper(GridView1)
        TempTouchScrollHelper = New TouchScrollHelper(GridView2)

    End Sub
    Private Sub frmGRDBchildGrid_FormClosed(
      ByVal sender As Object,
      ByVal e As System.Windows.Forms.FormClosedEventArgs) _
      Handles Me.FormClosed


        ' Disconnect runs only when the SMS object exists.
        If Not objSMS Is Nothing Then objSMS.Disconnect()

        objSMS.Dispose()


        objSMS = Nothing
    End Sub
    ''' <summary>
    ''' Created together with the form instance, so it exists before Load sets its licence.
    ''' </summary>
    Private WithEvents objSMS As New mCore.SMS

    Private Sub frmGRDBchildGrid_FormClosing(
  ByVal sender As Object,
  ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' Answering No sets e.Cancel, which keeps the form open, and answering Yes lets closing go
        ' on.
        If MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            e.Cancel = True
        End If

        ' Finds the main form by name in OpenForms and un-minimizes its ribbon, whatever answer
        ' was given above.
        Dim frmMain1 As frmMain
        frmMain1 = Application.OpenForms("frmMain")
        frmMain1.C1Ribbon1.Minimized = False

    End Sub

    Private Sub frmGRDBchildGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Numbers and dates on this thread follow fa-IR rules from here on, and the UI culture is
        ' set to match.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fa-IR")
        Thread.CurrentThread.CurrentUICulture = Thread.CurrentThread.CurrentCulture

        ' Stores the user's access right for code 101 of the current system in UserAcR.
        UserAcR = JMPUB.UserAccess.AccessRight(CInt(MyUserCode), (objConnect.SystemCode), 101)

        txtFinancYear.Text = JMPUB.Pub1.objYear.Financyear


        ' The size comes from the parent, so a 1200x900 parent gives 1170x700. Me.ParentForm must
        ' not be Nothing here.
        Me.Width = Me.ParentForm.Width - 30
        Me.Height = Me.ParentForm.Height - 200
        JMPUB.Tools.CFP(DirectCast(Me, Form))
        Call GetData()

        ' StrDate can be edited only when the developer flag is set.
        If objConnect.DeveloperFlag = True Then
            StrDate.Enabled = True
        Else
            StrDate.Enabled = False
        End If
        buildCreditComboforGoodGrid()

        GridView1.ZoomView()


        ' Cstate is set to 2 only after data, the credit combo and zoom are ready.
        Cstate = 2

        Inv.Focus()

        ' Columns are added once per form instance in Load. Adding an existing column name again
        ' to a DataTable throws DuplicateNameException.
        JASteps.Columns.Add("GoodCode", Type.GetType("System.String"))
        JASteps.Columns.Add("Step", Type.GetType("System.Int16"))
        JASteps.Columns.Add("Agcount", Type.GetType("System.Int16"))
        JASteps.Columns.Add("Agaward", Type.GetType("System.Int16"))

        JRSteps.Columns.Add("GoodCode", Type.GetType("System.String"))
        JRSteps.Columns.Add("Step", Type.GetType("System.Int16"))
        JRSteps.Columns.Add("ARgcount", Type.GetType("System.Int16"))
        JRSteps.Columns.Add("ARgaward", Type.GetType("System.Int16"))

        ''=====SMS

        objSMS.License.Company = ("Example Licensee Ltd")
        ' The licence is set before the SMS object is used.
        objSMS.License.LicenseType = ("PRO-DISTRIBUTION")
        objSMS.License.Key = ("YOUR-LICENSE-KEY")
        Dim SerialPortnames() As String
        ' GetPortNames lists the serial ports present right now. Inside the loop port takes each
        ' name, so afterwards it holds the last name, or stays unchanged if there are no ports.
        SerialPortnames = SerialPort.GetPortNames()

        Dim items As New ArrayList
        For Each s As String In SerialPortnames
            port = s
            items.Add(port)
        Next s

    End Sub


    Private Sub cmdFilter_CheckedChanged(sender As Object, e As EventArgs) Handles cmdFilter.Click
        ' The search text is cleared first, then both grids get the same custom filter.
        ' Trim([Amount]) <> '' keeps only rows whose Amount is not blank, and the last argument is
        ' the text shown in the filter panel.
        Me.txtFind.Text = ""
        GridView1.Columns("Amount").FilterInfo = New ColumnFilterInfo(ColumnFilterType.Custom, Nothing, "Trim([Amount]) <> ''", "مقدار دارها")
        GridView2.Columns("Amount").FilterInfo = New ColumnFilterInfo(ColumnFilterType.Custom, Nothing, "Trim([Amount]) <> ''", "مقدار دارها")

    End Sub

End Class
