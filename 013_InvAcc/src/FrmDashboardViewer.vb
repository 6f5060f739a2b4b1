' A dashboard viewer form that supplies a shared data table to its viewer and lets the user
' redefine the query behind that table. When the viewer asks for the source named by
' DashBoardDataSourceName, DataLoading sets Persian captions on DashboardDataSource and hands that
' table over. The query button opens a report generator that leaves its query in Dsc_Srch.fvpDesc.
' A non-empty query is saved through a stored procedure, rerun into DashboardDataSource, and the
' saved dashboard layout for the report is reloaded into the viewer.
Imports System.Data.SqlClient
Public Class frmDashboardViewer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor so the designer controls exist before the dashboard
    ''' is assigned.
    ''' </summary>
    Public Sub New(dashboard As DevExpress.DashboardCommon.Dashboard)
        Me.New()
        Me.dashboardViewer1.Dashboard = dashboard
    End Sub

    Private Sub dashboardViewer1_DataLoading(sender As Object, e As DevExpress.DashboardCommon.DataLoadingEventArgs) Handles dashboardViewer1.DataLoading

        'This Part of code execute before retriving data or after performing any button or any kind of action
        'In This Part of code we check the data source name against DashBoardDataSourceName
        'If check is True Then we make a change to translate columns into persian
        If Equals(e.DataSourceName, DashBoardDataSourceName) Then
            Cursor = Cursors.WaitCursor

            ' The captions are set on the same table object that is then given to the viewer.
            Call CreatePersianColumns(DashBoardDataSourceName, DashboardDataSource)

            e.Data = DashboardDataSource
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BtnViewQuery_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnViewQuery.ItemClick
        Dim Aresult As Integer
        Dim br As String = ""
        Cursor = Cursors.WaitCursor

        Dim frm As New frmReportGenerator
        Cursor = Cursors.Default
        ' Both fields are cleared before the generator runs, so an empty fvpDesc afterwards means
        ' no query came back rather than a leftover from an earlier run.
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""

        frm.outcall(DashBoardDataSourceName, True, "‌تعيين محدوده ", Nothing, "", True, "‌تعيين محدوده ", True)

        Cursor = Cursors.WaitCursor
        If Dsc_Srch.fvpDesc.Trim <> "" Then
            Dim ResultStatus As String = SaveDashboardQuery(DashBoardDataSourceName, Dsc_Srch.fvpDesc)
            If ResultStatus <> "-1" Then
                ' The new result replaces the shared table that DataLoading hands to the viewer.
                DashboardDataSource = SQLLib.SelectX(Dsc_Srch.fvpDesc)

                Dim DashboardMS As New System.IO.MemoryStream
                ' The stream created on the line above is replaced by LoadDashboard's result,
                ' which is Nothing when no layout row exists.
                DashboardMS = LoadDashboard(DashBoardDataSourceName)
                If DashboardMS IsNot Nothing Then
                    dashboardViewer1.Dashboard.LoadFromXml(DashboardMS)
                Else
                    br = "نبود شرط بروز رسانی"
                End If
                If DashboardMS IsNot Nothing Then
                    DashboardMS.Close()
                    DashboardMS.Dispose()
                End If

            Else
                br = "ذخیره نشدن کویری پارامتر"
                GoTo ExitErr
            End If
            Dsc_Srch.fvpCond = ""
            Dsc_Srch.fvpDesc = ""
        Else
            br = "وضعیت ذخیره نشد شرطی موجود نیست"
        End If
        Cursor = Cursors.Default
        Exit Sub
ExitErr:
        If Not SQLLib.CheckAdoErr(Err, Aresult, False) Then
            If Not SQLLib.CheckVBErr(Aresult) Then
                SQLLib.PushErr("CmdSave: خطا! -" & br & SQLLib.SqlErrorDesc, Aresult)
            End If
        End If
        QueryErrors(False)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Single quotes are doubled so the query fits inside a string literal of the procedure call,
    ''' while Reportid is inserted unquoted. The result is the affected row count as text, or -1
    ''' after the transaction is rolled back.
    ''' </summary>
    Private Function SaveDashboardQuery(ByVal Reportid As String, Query As String) As String

        Dim Aresult As Integer
        Dim cdSQL As String = ""
        Dim Scm As SqlTransaction
        Dim RCnt As Integer
        Query = Replace(Query, "'", "''")
        cdSQL = "dbo.Z_DashboardSave " & Reportid & ",'','',0,0,'" & Query & "',1"
        Scm = Pub1.MyCn.BeginTransaction
        ' The transaction runs on the shared connection Pub1.MyCn and is committed only when
        ' ExecuteX reports zero or more rows.
        RCnt = SQLLib.ExecuteX(cdSQL, , , , , , Scm)
        If RCnt >= 0 Then
            Scm.Commit() : Return RCnt.ToString
        End If

ExitErr:
        If Not SQLLib.CheckAdoErr(Err, Aresult, False) Then
            If Not SQLLib.CheckVBErr(Aresult) Then
                SQLLib.PushErr("CmdSave: Unknown Error! " & SQLLib.SqlErrorDesc, Aresult)
            End If
        End If
        If Not Scm Is Nothing Then
            Scm.Rollback()
        End If
        QueryErrors(False)
        Return -1

    End Function

    ''' <summary>
    ''' The cached table is reused when it already holds rows for this report. Otherwise it is
    ''' replaced by only this report's rows. Each column is checked against every row by trimmed
    ''' name, so a later matching row overwrites an earlier caption. Returns False when the report
    ''' has no caption rows.
    ''' </summary>
    Private Function CreatePersianColumns(Reportid As String, SData As DataTable) As Boolean
        Dim SRows() As DataRow
        Dim sql As String

        If DashboardPersianFieldsName IsNot Nothing Then
            SRows = DashboardPersianFieldsName.Select("Reportid=" + Reportid)
            If SRows.Length = 0 Then
                sql = "SELECT Reportid,fieldName,persianName FROM dbo.Z_ReportField where  Reportid=" & Reportid
                DashboardPersianFieldsName = SQLLib.SelectX(sql)
            End If
        Else
            sql = "SELECT Reportid,fieldName,persianName FROM dbo.Z_ReportField where  Reportid=" & Reportid
            DashboardPersianFieldsName = SQLLib.SelectX(sql)
        End If

        If DashboardPersianFieldsName.Rows.Count > 0 Then
            For Each column As DataColumn In SData.Columns
                For Each dr As DataRow In DashboardPersianFieldsName.Rows
                    If column.ColumnName.Trim = dr("FieldName").trim Then
                        column.Caption = dr("persianName")
                    End If
                Next
            Next
        Else
            Return False
        End If

        Return True
    End Function

    Private Function LoadDashboard(ByVal Reportid As String) As System.IO.MemoryStream

        Dim SqlData As DataTable
        Dim Sql As String = ""
        Sql = "Select Dashboard From  Z_Dashboards where ReportId=" & Reportid.ToString & " Order By OrderNo"
        SqlData = SQLLib.SelectX(Sql)
        If SqlData.Rows.Count > 0 Then
            ' Only the first row in OrderNo order is used, and its XML text is UTF-8 encoded into
            ' a new stream starting at position zero, which the caller closes.
            Dim DashboardStrXML As String = SqlData.Rows(0)("Dashboard")
            Dim BytesDashboardStrXML() As Byte = System.Text.Encoding.UTF8.GetBytes(DashboardStrXML)
            Dim stream As New System.IO.MemoryStream(BytesDashboardStrXML)
            Return stream
        Else
            Return Nothing
        End If
    End Function


End Class
