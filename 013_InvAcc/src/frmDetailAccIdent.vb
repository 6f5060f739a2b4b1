' Shows the detail accounts of one account class in a grid and lets the user add, edit or delete
' them. A caller passes the class through OutCall, which fills the class fields before showing the
' form modally, so Load can filter its query by that code. Insert, delete and modify each check
' one flag of the access rights read at load. Insert and modify open frmDetailAcc and then reload
' the list, while delete runs its own SQL inside a transaction. The keyboard and double-click
' shortcuts call the same button handlers.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Partial Public Class frmDetailAccIdent
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Rights for access code 108, read in Load; the insert, delete and modify handlers each test
    ''' one flag before acting.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' Set in Load so the setup in Activated runs once, not on every reactivation.
    ''' </summary>
    Dim FirstFloaded As Boolean

    ''' <summary>
    ''' Shared by every instance; set to ssAdd or ssEdit just before being passed to the editor
    ''' form.
    ''' </summary>
    Public Shared det_state As Short
    ''' <summary>
    ''' Zero leaves the position text blank; set on first activation and after each delete.
    ''' </summary>
    Public RecCount As Integer
    ''' <summary>
    ''' The last binding row is treated as the adding placeholder, so the total shown is Count - 1;
    ''' for example, Count 4 and Position 1 show 2 of 3.
    ''' </summary>
    Private Sub AdcdetSource_PositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles adcdetSource.PositionChanged
        If RecCount > 0 Then
            If adcdetSource.Position = adcdetSource.Count - 1 Then
                BindingNavigatorPositionItem.Text = Space(30) & "در حال اضافه كردن طبقه حساب"
            Else
                BindingNavigatorPositionItem.Text = Space(40) & Str(adcdetsource.Position + 1) & "ý از ý" & Str(adcdetsource.Count - 1)
            End If
        Else
            BindingNavigatorPositionItem.Text = ""
        End If

    End Sub

    Private Sub frmDetailAccIdent_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        UserAcR = JMPUB.UserAccess.AccessRight(JMPUB.Pub1.MyUserCode, JMPUB.Pub1.objConnect.SystemCode, 108)
        JMPUB.Tools.CFP(Me)
        FirstFloaded = True
        det_state = 0
        ' The filter is concatenated from txtClassCode.Text, which OutCall fills before
        ' ShowDialog; the leading space that Str adds does not change the SQL.
        adcdetsource.DataSource = JMPUB.SQLLib.SelectX(" select DetailAccCode,DetailAccDesc,DetailClass from A_detailAccIdentsV Where detailclass = " & txtClassCode.Text, Nothing, "", True, 0, 200, False, False, 3600)
        ' Column 2 is hidden again after every reload because each reload replaces the data
        ' source.
        Datagrid1.ColHidden(2) = True
    End Sub
    Private Sub frmDetailAccIdent_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        If FirstFloaded Then
            If adcdetsource.Count > 0 Then
                RecCount = adcdetsource.Count
                adcdetsource.MoveFirst()
            Else
                ' With no rows, delete and modify are disabled, so the Delete, Enter and
                ' double-click shortcuts do nothing.
                adcdet.Text = ""
                cmdDel.Enabled = False
                cmdMod.Enabled = False
            End If
            FirstFloaded = False
        End If
    End Sub

    Private Sub DataGrid1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Datagrid1.MouseDoubleClick
        If cmdMod.Enabled Then
            cmdMod_Click(cmdMod, New System.EventArgs())
        End If
    End Sub

    Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGrid1.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Select Case KeyCode
            ' Insert is not gated by an enabled state; cmdIns_Click checks the write right itself.
            Case System.Windows.Forms.Keys.Insert
                cmdIns_Click(cmdIns, New System.EventArgs())
            Case System.Windows.Forms.Keys.Delete
                If cmdDel.Enabled Then
                    cmdDel_Click(cmdDel, New System.EventArgs())
                End If
            Case System.Windows.Forms.Keys.Enter
                If cmdMod.Enabled Then
                    cmdMod_Click(cmdMod, New System.EventArgs())
                End If
        End Select
    End Sub

    Private Sub cmdIns_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdIns.Click
        Dim PDetailAccDesc As String
        If Not UserAcR.IsWrite Then
            PDetailAccDesc = "اجازه ثبت اطلاعات را نداريد."
            JMPUB.Message.Msg(PDetailAccDesc, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim FrmD As New frmDetailAcc
        det_state = JMPUB.Pub1.enmScreenState.ssAdd
        ' The editor is seeded from the current row when one exists; otherwise it gets code -1 and
        ' an empty description. A null DetailClass falls back to the form's class code.
        If adcdetsource.Count > 0 Then
            FrmD.OutCall(det_state, (adcdetsource.Current!DetailAccCode), JMPUB.Tools.NullCheck(adcdetsource.Current!DetailAccDesc, ""), JMPUB.Tools.NullCheck(adcdetsource.Current!DetailClass, CShort(txtClassCode.Text)), ClassDesc.Text)
        Else
            FrmD.OutCall(det_state, -1, "", txtClassCode.Text, ClassDesc.Text)
        End If
        ' Reloads after the editor call returns, so the grid shows whatever the editor saved.
        adcdetsource.DataSource = JMPUB.SQLLib.SelectX(" select DetailAccCode,DetailAccDesc,DetailClass from A_detailAccIdentsV Where detailclass = " & Str(CDbl(txtClassCode.Text)), Nothing, "", True, 0, 200, False, False, 3600)
        Datagrid1.ColHidden(2) = True
    End Sub


    Private Sub cmdDel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdDel.Click
        Dim Aband As SqlTransaction
        Dim TavList As String, ReturnVal As Integer
        Dim PDetailAccDesc As String

        If Not UserAcR.IsDel Then
            PDetailAccDesc = "اجازه حذف اطلاعات را نداريد."
            JMPUB.Message.Msg(PDetailAccDesc, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If adcdetsource.Count = 0 Then Exit Sub
        If JMPUB.Message.Msg(3, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        On Error GoTo ErrHand
        ' ExecuteX gets this transaction; a negative return is treated as failure and sent to the
        ' rollback below.
        Aband = JMPUB.Pub1.MyCn.BeginTransaction()
        TavList = " DELETE  FROM A_DetailAccIdent WHERE DetailAccCode =" & adcdetsource.Current!DetailAccCode
        ReturnVal = JMPUB.SQLLib.ExecuteX(TavList, False, 200, False, True, 0, Aband)

        If ReturnVal < 0 Then
            GoTo ErrHand
        End If
        Aband.Commit()
        ' The row leaves the binding source only after the commit, so the grid matches the
        ' database.
        adcdetsource.RemoveCurrent()
        RecCount = adcdetsource.Count

        adcdetsource.MoveNext()
        If adcdetsource.Count = 0 And RecCount > 0 Then
            adcdetsource.Position = RecCount
        Else
            ' Once the last row is deleted, the buttons are disabled as in an empty start.
            If RecCount = 0 Then
                cmdDel.Enabled = False
                cmdMod.Enabled = False
            End If
        End If

        JMPUB.Message.Msg(4, MsgBoxStyle.OkOnly)
        Exit Sub
' Reached both from a negative ExecuteX result and from any runtime error after On Error, so the
' transaction is rolled back in either case.
ErrHand:
        Aband.Rollback()
        ' -547 is the SQL Server error number for a constraint conflict, meaning other data still
        ' references this detail account.
        If ReturnVal = -547 Then
            PDetailAccDesc = " حساب تفصيل < " & adcdetsource.Current!DetailAccCode & " > استفاده شده است "
            JMPUB.Message.Msg(PDetailAccDesc, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            MsgBox(" Error " & Str(Err.Number) & " Occured ")
        End If

    End Sub

    Private Sub cmdMod_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdMod.Click
        Dim Standing As String
        Dim PDetailAccDesc As String

        If Not UserAcR.IsMod Then
            PDetailAccDesc = "اجازه اصلاح اطلاعات را نداريد."
            JMPUB.Message.Msg(PDetailAccDesc, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        det_state = JMPUB.Pub1.enmScreenState.ssEdit
        ' The code in grid column 0 is kept before the reload so the same account can be selected
        ' again after sorting.
        Standing = Datagrid1.TextMatrix(Datagrid1.Row, 0)
        Dim newF As New frmDetailAcc
        newF.OutCall(det_state, adcdetsource.Current!DetailAccCode, adcdetsource.Current!DetailAccDesc, adcdetsource.Current!DetailClass, ClassDesc.Text)

        ' Filters by the edited row's DetailClass rather than by the text box.
        adcdetsource.DataSource = JMPUB.SQLLib.SelectX(" select DetailAccCode,DetailAccDesc,DetailClass from A_detailAccIdentsV Where detailclass = " & Str(adcdetsource.Current!DetailClass), Nothing, "", True, 0, 200, False, False, 3600)
        adcdetsource.Sort = "DetailAccCode"
        adcdetsource.Position = adcdetsource.Find("DetailAccCode", Standing)
        Datagrid1.ColHidden(2) = True
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Public Sub OutCall(ByVal PClassCode As Short, ByVal PClassDesc As String)
        txtClassCode.Text = Str(PClassCode)
        ClassDesc.Text = Trim(PClassDesc)
        ' ShowDialog blocks until the form closes, and Load runs inside it, so both fields must be
        ' set first.
        Me.ShowDialog()
    End Sub
End Class
