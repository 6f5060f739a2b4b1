' Filters the INA_vwEstimatableRec view by date range, RDType, number range and optional
' inventory, type and fee conditions, and loads the rows into fgList through ReportFGOLE. outcall
' must run before the form is used: it sets GoodRecOrDlv, binds the two lookup lists and fills the
' default dates. cmdView_Click builds the filter into Str_2 and runs the report. The Activated
' handler reruns the report with that same stored Str_2 whenever Changed is True.
Option Strict Off
Option Explicit On
Imports JMPUB

Friend Class frmEstRep
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Receipt/delivery kind set by outcall; it goes into both the lookup filter and every report
    ''' filter as RDType.
    ''' </summary>
    Public GoodRecOrDlv As Short
    ''' <summary>
    ''' Cleared by outcall and after each successful report; when True on activation, the grid is
    ''' reloaded.
    ''' </summary>
    Dim Changed As Boolean
    ''' <summary>
    ''' Last WHERE text built by cmdView_Click, kept so the Activated handler can rerun the
    ''' identical query.
    ''' </summary>
    Dim Str_2 As String
    ''' <summary>
    ''' Grid column indexes; clFee and clInvCode match the literal 9 and 8 that outcall hides.
    ''' </summary>
    Const clRecDlvTypeDsc As Short = 1
    Const clInvName As Short = 2
    Const clEstimated As Short = 5
    Const clFee As Short = 9
    Const clInvCode As Short = 8
    Const clRDNo As Short = 3
    Public FeeType As Short
    Public InvAccCall As Boolean
    Private Sub chkMerge_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMerge.CheckStateChanged

        ' Toggles MergeCells between settings 0 and 2, so each check change flips merging of the
        ' columns outcall marks with MergeCol.
        If fgList.MergeCells = CType(0, C1.Win.C1FlexGrid.Classic.MergeSettings) Then
            fgList.MergeCells = CType(2, C1.Win.C1FlexGrid.Classic.MergeSettings)
        Else
            fgList.MergeCells = CType(0, C1.Win.C1FlexGrid.Classic.MergeSettings)
        End If
    End Sub
    Private Sub chkInv_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkInv.CheckStateChanged
        ' The inventory lookup can only be picked while its checkbox is ticked, and cmdView_Click
        ' also requires the tick before filtering on it.
        If chkInv.CheckState = System.Windows.Forms.CheckState.Checked Then
            Inv.Enabled = True
        Else
            Inv.Enabled = False
        End If
    End Sub
    Private Sub chkRecDlvType_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRecDlvType.CheckStateChanged
        If chkRecDlvType.CheckState = System.Windows.Forms.CheckState.Checked Then
            RecDlvType.Enabled = True
        Else
            RecDlvType.Enabled = False
        End If
    End Sub
    Private Sub cmdView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdView.Click
        Dim SDate, EDate As Integer
        Dim Msg As String
        SDate = DtoN(FromDate.Text)
        EDate = DtoN(ToDate.Text)
        ' Comparison uses the DtoN values, so it is only meaningful when both fields convert in
        ' the same form; the Leave handlers replace inputs that yield negative values.
        If SDate > EDate Then
            Msg = "تاريخ ابتدا نبايد بزرگتر از تاريخ انتها باشد"
            Message.Msg(Msg, MsgBoxStyle.OkOnly)
        Else
            ' Unhide the three columns first, so a column hidden by a filter on an earlier run
            ' reappears when that filter is dropped.
            fgList.ColHidden(clEstimated) = False
            fgList.ColHidden(clRecDlvTypeDsc) = False
            fgList.ColHidden(clInvName) = False
            Str_2 = " RDDate Between  " & Str(SDate) & " And " & Str(EDate)
            Str_2 = Str_2 & " and RDType = " & CStr(GoodRecOrDlv)
            ' Blank bounds widen to 0 and 999999999, and Val keeps only the leading number; for
            ' example, an empty RDNo and a toRDNo of "120" give "RDNo Between 0 And 120".
            Str_2 = Str_2 & " AND RDNo Between  " & IIf(RDNo.Text <> "", CStr(Val(RDNo.Text)), "0") & " And " & IIf(toRDNo.Text <> "", CStr(Val(toRDNo.Text)), "999999999")
            If Inv.SelectedIndex <> -1 And chkInv.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' With one inventory chosen every row shares the same name, so its column is
                ' hidden.
                fgList.ColHidden(clInvName) = True
                Str_2 = Str_2 & " And InvCode = " & Inv.SelectedValue
            End If
            If RecDlvType.SelectedIndex <> -1 And chkRecDlvType.CheckState = System.Windows.Forms.CheckState.Checked Then
                fgList.ColHidden(clRecDlvTypeDsc) = True
                Str_2 = Str_2 & " And TypeNo = " & RecDlvType.SelectedValue
            End If
            ' Option 0 keeps rows whose Fee is not NULL and option 1 rows where it is NULL; with
            ' neither checked, no fee condition is added and the estimated column stays visible.
            If optPriceType(0).Checked Or optPriceType(1).Checked Then
                fgList.ColHidden(clEstimated) = True
                Str_2 = Str_2 & " And Fee is " & IIf(optPriceType(0).Checked, " not ", "") & " NULL "
            End If
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Changed is cleared only on success, so after a failure the next activation tries the
            ' same query again.
            If ReportFGOLE("INA_vwEstimatableRec", fgList, Str_2, False, True, False, -1, 1, Nothing, "") = False Then
                Msg = "اشتباه در گزارش گيري"
                Message.Msg(Msg, MsgBoxStyle.OkOnly)
            Else
                Changed = False
            End If
            Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub fgList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.DoubleClick
    End Sub

    Private Sub frmEstRep_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Msg As String
        If Changed Then
            ' Uses the Str_2 left by the last cmdView_Click run rather than the current field
            ' values.
            If ReportFGOLE("INA_vwEstimatableRec", fgList, Str_2, False, True, False, -1, 1, Nothing, "") = False Then
                Msg = "اشتباه در گزارش گيري"
                Message.Msg(Msg, MsgBoxStyle.OkOnly)
            Else
                Changed = False
            End If
        End If
    End Sub
    Private Sub frmEstRep_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
    End Sub
    Public Sub outcall(ByRef pRDType As Short)
        Dim Str_1 As String
        GoodRecOrDlv = pRDType
        ' The type lookup only offers active, estimable types of the kind passed in.
        Str_1 = " RdType = " & CStr(GoodRecOrDlv) & " AND ActiveFlag = 1 and estimate = 1"
        adcRecDlvTypeSource.DataSource = SQLLib.UseX("GoodRDType", Str_1, Nothing, "", 0, 200, False, 3600)
        adcInvSource.DataSource = SQLLib.UseX("Inventory", "", Nothing, "", 0, 200, False, 3600)

        ' The start date defaults to objYear.StartDate, and the end date to sdate.
        FromDate.Text = NtoD(objYear.StartDate)

        ToDate.Text = sdate
        Inv.Enabled = False
        RecDlvType.Enabled = False
        Changed = False

        ' Hide the fee and inventory-code columns and mark the type and inventory name columns for
        ' merging when chkMerge enables it.
        fgList.ColHidden(9) = True
        fgList.ColHidden(8) = True
        fgList.MergeCol(1) = True
        fgList.MergeCol(2) = True
    End Sub
    Private Sub Inv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Inv.KeyDown

    End Sub
    Private Sub RDNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RDNo.Enter
        RDNo.SelectAll()
    End Sub

    Private Sub RDNo_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles RDNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only the key code goes to MoveHandle.
        MoveHandle(KeyCode)
    End Sub


    Private Sub RDNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RDNo.Leave
        ' Text rejected by IsNormal is cleared, so the report falls back to the lower bound 0.
        If Not IsNormal(RDNo.Text) Then RDNo.Text = ""
    End Sub
    Private Sub FromDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FromDate.Enter
        FromDate.SelectAll()
    End Sub

    Private Sub FromDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FromDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    Private Sub FromDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FromDate.Leave
        ' A negative DtoN result replaces the text with the first four characters of curDate
        ' followed by "/01/01".
        If DtoN(FromDate.Text) < 0 Then
            FromDate.Text = Microsoft.VisualBasic.Left(curDate, 4) & "/01/01"
        End If
    End Sub

    Private Sub RecDlvType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RecDlvType.KeyDown

    End Sub
    Private Sub ToDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToDate.Enter
        ToDate.SelectAll()
    End Sub

    Private Sub ToDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ToDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub


    Private Sub ToDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToDate.Leave
        ' An end date giving a negative DtoN result is replaced by curDate.
        If DtoN(ToDate.Text) < 0 Then
            ToDate.Text = curDate
        End If
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
