' Lists the G_Base rows of one base kind in a grid and lets the user insert, modify or delete
' them. Load reads the kind from Pub1.BaseKind, binds the grid through dtcBaseSource and keeps the
' kind in FormBaseKind. The first Activated sorts by BaseCode, shows the row count and disables
' the edit buttons when the list is empty. Insert and modify set Pub1.state and open frmBaseInfo
' with this form and the kind, while delete runs its SQL here and rebinds. Access rights are
' reloaded on every activation and checked before each change.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports VB = Microsoft.VisualBasic
Friend Class frmBases
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' True from Load until the first Activated finishes, so the sort and count setup runs once
    ''' rather than every time the form regains focus.
    ''' </summary>
    Private FirstFloaded As Boolean
    Private UserAcR As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' Copy of Pub1.BaseKind taken at load, so later queries and child forms use this form's kind
    ''' even if the shared value changes.
    ''' </summary>
    Private FormBaseKind As Short

    Private Sub cmdRep_Click()
        Report1.ReportFileName = Pub1.PubRepPath & "\ConstBase.rpt"
        Report1.Connect = Pub1.objConnect.RepCon
        Report1.SQLQuery = "SELECT * FROM G_Base" & " WHERE BaseType= " & CStr(Pub1.BaseKind)
        Report1.Action = 1
    End Sub
    Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Tools.CntFrm(Me)
        Me.dtcBaseSource.DataSource = SQLLib.UseX("G_Base", " BaseType = " & Str(Pub1.BaseKind))
        Me.BaseGrid.DataSource = Me.dtcBaseSource
        FirstFloaded = True
        ' The wait cursor set here is reset to the default at the end of Activated.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Kinds 1 to 5 each get their own caption; any other value leaves the caption unchanged.
        Select Case Pub1.BaseKind

            Case 1
                Me.Text = "انواع ارز"
            Case 2
                Me.Text = "شرايط پرداخت"
            Case 3
                Me.Text = "كشورها"
            Case 4
                Me.Text = "وسيله حمل"
            Case 5
                Me.Text = "گمرگ ترخيص كننده"

        End Select
        FormBaseKind = Pub1.BaseKind
    End Sub

    Private Sub frmBases_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Rights are fetched again on each activation, so the IsWrite, IsDel and IsMod checks
        ' below use the values read when the form last got focus.
        Me.UserAcR = JMPUB.UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, Pub1.MySubSystemDevCode)
        If Me.FirstFloaded Then
            Me.dtcBaseSource.Sort = "BaseCode"
            ' The total count is shown in RecCount, and the cursor is left on the first row.
            If Me.dtcBaseSource.Count > 0 Then
                Me.dtcBaseSource.MoveLast()
                Me.RecCount.Text = Me.dtcBaseSource.Count
                Me.dtcBaseSource.MoveFirst()
            Else
                Me.cmdDel.Enabled = False
                Me.cmdMod.Enabled = False
            End If
            FirstFloaded = False
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub BaseGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaseGrid.Click
        Me.BaseGrid.Refresh()
    End Sub
    Private Sub BaseGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BaseGrid.DoubleClick
        ' Double-click and Enter route through cmdMod_Click, and the Insert and Delete keys
        ' through their buttons, so the same rights checks apply to both the keyboard and the
        ' mouse.
        cmdMod_Click(cmdMod, New System.EventArgs())
    End Sub
    Private Sub BaseGrid_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseGrid.KeyDown
        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Insert
                cmdIns_Click(cmdIns, New System.EventArgs())
            Case System.Windows.Forms.Keys.Delete
                cmdDel_Click(cmdDel, New System.EventArgs())

            Case System.Windows.Forms.Keys.Enter
                cmdMod_Click(cmdMod, New System.EventArgs())
        End Select
    End Sub

    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
        If Me.UserAcR.IsWrite = False Then
            Message.eMsg(Message.enmMssg.enmNoIns)
            Exit Sub
        End If
        Pub1.state = enmState.StateInsert
        Dim frm As New frmBaseInfo
        frm.ParrentForm = Me
        frm.CurBaseKind = FormBaseKind
        frm.Show()
        ' Both buttons are enabled as soon as the insert form opens, before any row is saved.
        Me.cmdDel.Enabled = True
        Me.cmdMod.Enabled = True
    End Sub
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim deleteQuery As String
        Dim lError As Short

        If Me.UserAcR.IsDel = False Then
            Message.eMsg(Message.enmMssg.enmNoDel)
            Exit Sub
        End If

        If Me.dtcBaseSource.Count = 0 Then Exit Sub

        If Message.Msg("آيا مي خواهيد حذف شود؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        On Error GoTo DeleteError
        ' Both key values come from the current row and are joined into the SQL text. A negative
        ' result from ExecuteX is treated as a failure and jumps to the same handler as a runtime
        ' error.
        deleteQuery = "DELETE FROM G_Base" & " WHERE  BaseType =" & Me.dtcBaseSource.Current("BaseType") & " AND BaseCode =" & Me.dtcBaseSource.Current("BaseCode")
        lError = SQLLib.ExecuteX(deleteQuery)
        If lError < 0 Then
            GoTo DeleteError
        Else
            ' After rebinding, the counter is decremented rather than recounted, so 5 becomes 4.
            ' If moving next lands on the last row, the position returns to the first row, and the
            ' buttons are disabled only when no rows remain.
            Me.dtcBaseSource.DataSource = SQLLib.UseX("G_Base", " BaseType = " & FormBaseKind)
            Me.RecCount.Text = Str(Val(Me.RecCount.Text) - 1)
            Me.dtcBaseSource.MoveNext()
            If Me.dtcBaseSource.Position = Me.dtcBaseSource.Count - 1 Then
                Me.dtcBaseSource.MoveFirst()
                If Me.dtcBaseSource.Count = 0 Then
                    Me.cmdDel.Enabled = False
                    Me.cmdMod.Enabled = False
                End If
            End If
        End If
        Exit Sub
DeleteError:
        MsgBox("ERROR " & Err.Number & " Occurred.")
    End Sub
    Private Sub cmdMod_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMod.Click
        If Me.UserAcR.IsMod = False Then
            Message.eMsg(Message.enmMssg.enmNoMod)
            Exit Sub
        End If

        ' With no rows there is nothing to edit, so frmBaseInfo is not opened.
        If Me.dtcBaseSource.Count = 0 Then Return
        Pub1.state = enmState.StateModify
        Dim frm As New frmBaseInfo
        frm.ParrentForm = Me
        frm.CurBaseKind = FormBaseKind
        frm.Show()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
