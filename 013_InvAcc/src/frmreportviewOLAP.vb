' Runs a query, labels the resulting columns, binds the table to a grid and shows the form
' modally. outcall is the entry point: it stores the caller forms and title in fields, loads SData
' through JMPUB.SQLLib.SelectX, sets captions and shows the dialog. Any raised error jumps to
' LbErrTrap, which reports through SQLLib's checkers and QueryErrors instead of showing the form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic
Imports DevExpress.XtraCharts
Imports C1.Win.Olap

Friend Class frmreportviewOLAP
    Inherits DevExpress.XtraEditors.XtraForm
    Private PointOptions1 As New PointOptions
    Dim reportTitle As String
    Dim specialViewForm As Form
    Dim callerForm As frmReportGenerator
    Dim SData As New DataTable
    Private Const TYP_VW_or_FUNC As Short = 0
    Private Const TYP_SP As Short = 1

    Dim Lidx As Integer

    Public Sub outcall(ByVal queryStr As String, ByRef columnName() As String, Optional ByVal caption As String = "", Optional ByRef pReportTitle As String = "", Optional ByRef viewForm As Form = Nothing, Optional ByRef repGenForm As frmReportGenerator = Nothing, Optional ByRef ViewType As Short = TYP_VW_or_FUNC)
        Dim CurrLogin As String = ""
        Dim TransType As String = ""
        Dim ErrCode As Integer
        Dim ir As Short

        On Error GoTo LbErrTrap

        txtMessageShow.Visible = True
        ' ir is set before any query so the error trap can pass it to the SQLLib error checkers.
        ir = 1

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        txtQuery.Text = queryStr

        specialViewForm = viewForm
        callerForm = repGenForm
        reportTitle = pReportTitle
        ViewreportTitle.Text = reportTitle


        System.Windows.Forms.Application.DoEvents()

        Select Case ViewType
            ' The two view types differ only in the fifth SelectX argument: ir + 1 (that is, 2)
            ' here, and 0 for stored procedures.
            Case TYP_VW_or_FUNC
                System.Windows.Forms.Application.DoEvents()
                Me.SData = JMPUB.SQLLib.SelectX(queryStr, Nothing, CurrLogin, True, ir + 1, 0, False, False, 3600)
                ' A negative SqlError raises error 1 so control jumps to LbErrTrap.
                If JMPUB.SQLLib.SqlError < 0 Then Err.Raise(1)

            Case TYP_SP
                System.Windows.Forms.Application.DoEvents()
                Me.SData = JMPUB.SQLLib.SelectX(queryStr, Nothing, CurrLogin, True, 0, 0, False, False, 3600)
                If JMPUB.SQLLib.SqlError < 0 Then Err.Raise(1)

        End Select

        If SData.Rows.Count = 0 Then
            txtMessageShow.Text = "اطلاعاتي  موجود نمي باشد"
        End If

        If ViewType <> TYP_SP Then
            ErrCode = 0
            If Not IsNothing(columnName) Then
                ' Captions are assigned by position. Three names label columns 0 to 2; more names
                ' than columns fails and goes to the trap.
                For ErrCode = 0 To UBound(columnName, 1)
                    SData.Columns(ErrCode).Caption = columnName(ErrCode)
                Next ErrCode
            End If
        Else
            ErrCode = 0
            For Each DataColumn As DataColumn In SData.Columns
                System.Windows.Forms.Application.DoEvents()
                SData.Columns(ErrCode).Caption = DataColumn.Caption
                ErrCode += 1
            Next DataColumn
        End If
        ' After the caption loop, ErrCode is UBound + 1, so three names give Lidx = 3. If
        ' columnName is Nothing, Lidx is 0.
        Lidx = ErrCode

        viewGrid.DataSource = SData

        If caption <> "" Then
            Me.Text = caption
        End If

        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The message label stays visible only when the query returned no rows.
        txtMessageShow.Visible = (SData.Rows.Count = 0)
        Me.ShowDialog()
        ' Exit Sub keeps the normal path from falling into the trap.
        Exit Sub

LbErrTrap:
        ' The ADO check runs first, then the VB check. Only if neither claims the error is a
        ' generic message pushed.
        If JMPUB.SQLLib.CheckAdoErr(Err, ir, False) Then
        ElseIf JMPUB.SQLLib.CheckVBErr(ir) Then
        Else
            TransType = "CmdSave: Unknown Error! "
            JMPUB.SQLLib.PushErr(TransType, ir)
        End If
        txtMessageShow.Visible = False
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub returnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closing the form ends the ShowDialog call in outcall.
        Me.Close()
    End Sub

End Class
