' Choice among the print layouts of R_RPChapType for a device (formType 0 the receipt/payment, 1 the status change), then prints it.
Namespace RP
Friend Class frmRPChap
    Inherits DevExpress.XtraEditors.XtraForm

    Private lstChap As New ListBox With {.Dock = DockStyle.Fill}
    Private WithEvents cmdOK As New Button With {.Text = "چاپ", .Dock = DockStyle.Bottom}
    Private Report1 As New AxCrystal.AxCrystalReport
    Private rs As DataTable
    ''' <summary>
    ''' Kept by outcall for the click handler.
    ''' </summary>
    Private _DevID, _FormType As Short
    Private _FinancYear As String
    Private _No As Integer

    Public Sub New()
        Text = "انتخاب فرم چاپ"
        RightToLeft = RightToLeft.Yes
        Size = New Size(360, 260)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(lstChap)
        Controls.Add(cmdOK)
        Controls.Add(Report1)
    End Sub

    ''' <summary>
    ''' Stores the device, year, number and form type for cmdOK_Click. It then binds the layouts
    ''' matching formType and DevID and blocks until the dialog closes.
    ''' </summary>
    Public Sub outcall(ByVal DevID As Short, ByVal FinancYear As String, ByVal No As Integer, ByVal formType As Short)
        _DevID = DevID : _FinancYear = FinancYear : _No = No : _FormType = formType
        rs = SQLLib.UseX("R_RPChapType", "formType = " & formType & " and DevID = " & DevID)
        lstChap.DataSource = rs
        lstChap.DisplayMember = "ChapFileName"
        ShowDialog()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        If lstChap.SelectedIndex < 0 Then Exit Sub
        ' The list is bound to rs, so the selected index is also the row index.
        Dsc_Srch.glbintChapFile = rs.Rows(lstChap.SelectedIndex)("ChapFileName")
        With Report1
            ' formType 0 reads RecPayV by ReceiveNo from the indiv folder. Any other value reads
            ' R_vwRecPayCheq by StatusSerial from sisrep\recpay.
            If _FormType = 0 Then
                .ReportFileName = Pub1.objConnect.RepPath & "\..\indiv\" & Dsc_Srch.glbintChapFile
                .SQLQuery = "select * from RecPayV where FinancYear = " & Val(_FinancYear) & " and DevID = " & _DevID & " and ReceiveNo = " & _No
            Else
                .ReportFileName = Pub1.objConnect.RepPath & "\..\sisrep\recpay\" & Dsc_Srch.glbintChapFile
                .SQLQuery = "select * from R_vwRecPayCheq where FinancYear = " & Val(_FinancYear) & " and DevID = " & _DevID & " and StatusSerial = " & _No
            End If
            .Connect = Pub1.objConnect.RepCon
            .set_Formulas(30, "UserName ='" & Trim(Pub1.MyUserName) & "'")
            ' Setting Action to 1 runs the report with the settings above.
            .Action = 1
        End With
        ' The dialog closes after one print.
        Close()
    End Sub
End Class
End Namespace
