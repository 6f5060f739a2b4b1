' Main window of an asset program: ribbon buttons open child forms owned by this window, and the
' equipment grid is kept in step with the database through GridDataRefresh. GridDataRefresh
' rebuilds grid columns from a column-settings dataset only on first load or when the grid has
' none, and rebinds the equipment data on every call. Update and removal both act on the display
' text of the focused row's first grid column. Closing passes through FormClosing (confirmation,
' connection close) and then FormClosed, which ends the application.
Option Strict On
Option Explicit On
Option Infer Off

Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports Asset.Asset.BaseInfo
Imports Asset.Asset.BaseClass
Imports Asset.Asset.Equipment
Imports Asset.Asset.DataManage
Imports Asset.Asset.SystemSet
Imports System.Windows.Forms
Imports JMPUB
Imports DevExpress.XtraEditors
Public Class MainFrmnew
    ''' <summary>
    ''' Shared data access object; GridDataRefresh and the removal check get their datasets from it.
    ''' </summary>
    Dim oper As New Operation
    Private Sub BtnExit_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnExit.ItemClick
        If MessageBox.Show("آیا میخواهید خارج شوید!", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' Environment.Exit ends the process at once without raising FormClosing, so the
            ' confirmation and SQLLib.CloseX in MainFrm_FormClosing are not reached from this
            ' button.
            Environment.Exit(0)

        End If
    End Sub

    Private Sub MainFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs only if FormClosing did not cancel; Application.Exit closes any remaining forms and
        ' stops the message loop.
        Application.Exit()
    End Sub

    Private Sub MainFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With LauncherFlag set the window closes without asking; otherwise the user must confirm
        ' first.
        If LauncherFlag = False Then
            If MsgBox("آياميخواهيدازبرنامه خارج شويد؟", MsgBoxStyle.YesNo, "خروج ازبرنامه") = MsgBoxResult.Yes Then
                SQLLib.CloseX()

                ' The login form stands behind this window in the asset program of its own; the suite has none (FormClosed then ends the program).
                Application.OpenForms("frmPassWord")?.Close()
            Else
                ' Cancelling keeps the window open and leaves the SQL connection untouched, since
                ' CloseX runs only on the Yes branch.
                e.Cancel = True
            End If
        Else
            SQLLib.CloseX()

            Application.OpenForms("frmPassWord")?.Close()

        End If
    End Sub

    Private Sub BTNBaseInfo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNBaseInfo.ItemClick
        Dim frmBaseINfo As New frmBaseInfo
        frmBaseINfo.ShowInTaskbar = False
        frmBaseINfo.Show(Me)
        ' Show is non-modal and returns at once, so this refresh reflects the data as the child
        ' form opens, not after the user's edits.
        GridDataRefresh()
    End Sub

    Private Sub BTNBaseSort_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNBaseSort.ItemClick
        Dim frmBaseSort As New frmBaseSort
        frmBaseSort.ShowInTaskbar = False
        frmBaseSort.Show(Me)
        GridDataRefresh()
    End Sub

    Private Sub BTNEqInsert_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNEqInsert.ItemClick
        Dim frmEquInsert As New frmEquipmentInsert
        frmEquInsert.ShowInTaskbar = False
        ' Because Show returns before anything is inserted, this handler refreshes the grid again
        ' once the insert form closes.
        AddHandler frmEquInsert.FormClosed, Sub() GridDataRefresh()
        frmEquInsert.Show(Me)
        GridDataRefresh()
    End Sub

    Private Sub BTNEqUpdate_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNEqUpdate.ItemClick
        ' An empty first-column text means there is no usable key, and nothing is opened.
        If EqGrid.GetRowCellDisplayText(EqGrid.FocusedRowHandle, EqGrid.Columns(0)) <> "" Then
            Dim frmEquUpdate As New frmEquipmentUpdate
            ' The first-column text is passed on as the record key.
            frmEquUpdate.M_str_BH = EqGrid.GetRowCellDisplayText(EqGrid.FocusedRowHandle, EqGrid.Columns(0))
            frmEquUpdate.ShowInTaskbar = False
            frmEquUpdate.Show(Me)
        End If
    End Sub

    Private Sub BTNCalc_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNCalc.ItemClick
        RunCalc()
    End Sub

    Private Sub BTNDate_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNDate.ItemClick
        Dim frm As New frmDateConvertor
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNYear_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNYear.ItemClick
        Dim frm As New frmFinancYearSelect
        frm.ShowInTaskbar = False
        frm.Show(Me)
        GridDataRefresh()
    End Sub

    Private Sub BTNAbout_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNAbout.ItemClick
        Dim frm As New frmAbout
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' With FirstLoad False and columns already present, only the data is rebound, so column layout
    ''' changes need FirstLoad True.
    ''' </summary>
    Private Sub GridDataRefresh(Optional ByVal FirstLoad As Boolean = False)
        Dim ds As DataSet = oper.GetDataSetZC
        If FirstLoad = True Or EqGrid.Columns.Count <= 0 Then
            Dim ds2 As DataSet = oper.GetDataGridViewList
            ' The data source is detached before the columns are cleared and is attached again at
            ' the end.
            EqList.DataSource = Nothing
            EqGrid.Columns.Clear()
            ' The outer loop runs over settings rows, so the grid's column order follows the
            ' settings rows, not the data table.
            For r As Integer = 0 To ds2.Tables(0).Rows.Count - 1
                For c As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    ' Names are compared lower-cased on both sides, e.g. setting "BH" matches data
                    ' column "bh"; a data column with no settings row gets no grid column here,
                    ' and a repeated settings row adds the column twice.
                    If LCase(ds2.Tables(0).Rows(r).Item("filedName").ToString) = ds.Tables(0).Columns(c).ColumnName.ToLower = True Then
                        Dim gCol As New GridColumn
                        gCol.Caption = ds2.Tables(0).Rows(r).Item("title").ToString
                        ' Width text must parse as an Int16 and visible text as a Boolean
                        ' ("True"/"False"), or Convert throws and the column rebuild stops
                        ' partway.
                        gCol.Width = Convert.ToInt16(ds2.Tables(0).Rows(r).Item("width").ToString)
                        gCol.Visible = Convert.ToBoolean(ds2.Tables(0).Rows(r).Item("visible").ToString)
                        ' FieldName keeps the settings row's own spelling; the case-insensitive
                        ' match above is what allows it to differ from the data column's case.
                        gCol.FieldName = ds2.Tables(0).Rows(r).Item("filedname").ToString
                        gCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        EqGrid.Columns.Add(gCol)
                    End If
                Next
            Next
        End If
        ' Rebinding on every call shows fresh rows even when the existing columns are kept.
        EqList.DataSource = ds.Tables(0).DefaultView

    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        GridDataRefresh()
    End Sub

    Private Sub MainFrm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' FirstLoad True forces the column build even though the grid may already hold designer
        ' columns.
        GridDataRefresh(True)
    End Sub

    Private Sub BTNbh_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNbh.ItemClick
        Dim frm As New frmBaseNumber
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub EqList_DoubleClick(sender As Object, e As System.EventArgs) Handles EqList.DoubleClick
        ' The double-click reuses the update handler, which does not read its arguments, so
        ' Nothing is passed for both.
        Me.BTNEqUpdate_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BTNEqRemove_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNEqRemove.ItemClick
        If EqGrid.GetRowCellDisplayText(EqGrid.FocusedRowHandle, EqGrid.Columns(0)) <> "" Then
            ' The key is looked up in the database again before the clear form opens, so a row
            ' deleted elsewhere is caught here.
            Dim ds As DataSet = oper.GetDataSetZC(EqGrid.GetRowCellDisplayText(EqGrid.FocusedRowHandle, EqGrid.Columns(0)))
            If ds.Tables(0).Rows.Count > 0 Then
                Dim frmEquClear As New frmEquipmentClear
                frmEquClear.M_str_BH = EqGrid.GetRowCellDisplayText(EqGrid.FocusedRowHandle, EqGrid.Columns(0))
                frmEquClear.ShowInTaskbar = False
                frmEquClear.Show(Me)
            Else
                MessageBox.Show("! اطلاعات دارایی انتخاب شده موجود نیست", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Refreshing drops the stale row that no longer exists in the database.
                GridDataRefresh()

            End If
        End If

    End Sub

    Private Sub BTNEqCalc_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNEqCalc.ItemClick
        Dim frm As New frmEquimentSum
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNEqImport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNEqImport.ItemClick
        Dim frm As New frmImportData
        ' ShowDialog blocks until the import form closes, so the refresh below sees the imported
        ' rows.
        frm.ShowDialog(Me)
        GridDataRefresh()
    End Sub

    Private Sub BTNColumnView_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNColumnView.ItemClick
        Dim frm As New frmDataGridViewSetVisible
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)
        ' Column visibility or width may have changed in the dialog, so the columns are rebuilt
        ' rather than only rebound.
        GridDataRefresh(True)
    End Sub

    Private Sub BTNFinanceYear_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNFinanceYear.ItemClick
        Dim frm As New frmFinancYearSelect
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNDateConvert_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNDateConvert.ItemClick
        Dim frm As New frmChangeCurDate
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNPassChange_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNPassChange.ItemClick
        Dim frm As New frmFinancYearSelect
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNCalculator_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNCalculator.ItemClick
        RunCalc()
    End Sub

    Private Sub BTNDesktopChange_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNDesktopChange.ItemClick
        Dim d As New OpenFileDialog
        d.Multiselect = False
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Private Sub BTNAboutPrg_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNAboutPrg.ItemClick
        Dim frm As New frmAbout
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNODBC_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNODBC.ItemClick
        ' The system DSN is built from the current connection settings held in Pub1.objConnect.
        CreateODBCSystemDSN(Pub1.objConnect.ODBCName, Pub1.objConnect.ServerName, Pub1.objConnect.DatabaseName, "JM ODBC")
    End Sub

    Private Sub BTNBkRes_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNBkRes.ItemClick
        Dim frm As New frmBakDataBase
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNNewSystem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNNewSystem.ItemClick
        Dim frm As New frmNewSystem
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub

    Private Sub BTNVahedInfo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNVahedInfo.ItemClick
        Dim frm As New frmUnits
        frm.ShowInTaskbar = False
        frm.Show(Me)
    End Sub
End Class
