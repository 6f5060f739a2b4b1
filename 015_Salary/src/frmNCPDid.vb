' Lists pay definition identifiers from P_NCPayDefId, filtered by PDType: tab index 1, which Load
' selects, shows PDType 0, and tab index 0 shows PDType 1. Add and edit open frmNCinfo modally and
' pass it the current row's PDType and PDCode. Delete first checks P_NCPayDef and P_NCPayDefUsual
' for rows that use the code. If none are found, it removes the code from P_NCPayDefIdAst and
' P_NCPayDefId in one transaction, then reloads the list through the tab handler. The permissions
' checked by every action are loaded once in Load.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports JMPUB.Tools
Imports JMPUB.Pub1
Imports JMPUB.UserAccess
Imports JMPUB.SQLLib
Imports JMPUB.Message

Friend Class frmNCPDid
    Dim isview As Boolean
    ''' <summary>
    ''' Filled in Load; IsWrite gates add and edit, and IsDel gates delete.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' PDType of the list currently shown, always 0 or 1 and set only by the tab handler; its
    ''' default of 0 matches the PDType 0 filter Load binds.
    ''' </summary>
    Private RDShowType As Short

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmNCPDid_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CntFrm(Me)
        SSTab1.SelectedIndex = 1
        UserAcR = AccessRight(CShort(MyUserCode), objConnect.SystemCode, 860)

        ' Binds PDType 0 directly, so the list is correct even when the index assignment above
        ' raises no change event.
        Data_ncSource.DataSource = UseX("P_NCPayDefId", " PDType = 0 ", Nothing, "", 0, 200, False, 3600)

        DBGrid1.DataSource = Data_ncSource

        isview = True
    End Sub
    Private Sub frmNCPDid_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call MoveHandle(KeyCode)
    End Sub
    Private Sub m_add_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Add.Click
        Dim frm As New frmNCinfo
        If Not UserAcR.IsWrite Then
            Call eMsg(enmMssg.Access_Denied, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        state = enuState.stAdd

        ' With rows present, the new entry is seeded with the current row's type and code; on an
        ' empty list only the shown tab's type is passed.
        If Data_ncSource.Count > 0 Then
            frm.pdType_ = Data_ncSource.Current("PDType")
            frm.pdCode_ = Data_ncSource.Current("PDCode")
        Else
            frm.pdType_ = RDShowType
        End If

        frm.ShowDialog(Me)
    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    Private Sub m_del_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_del.Click
        Dim str, err_desc As String
        Dim errnum As Double
        Dim MyTran As SqlClient.SqlTransaction
        Dim RdTmp As DataTable
        Dim Blnc, BlncU As Boolean
        If Not UserAcR.IsDel Then
            Call eMsg(enmMssg.Access_Forbiden, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Data_ncSource.Count = 0 Then Exit Sub
        If Msg("آيا ركورد جاري حذف شود؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' The current row's PDType and PDCode are concatenated into the query text to find any pay
        ' definitions using this code.
        str = "Select * from  P_NCPayDef  Where PDType = " & Data_ncSource.Current("PDType") & " And PDCode = " & Data_ncSource.Current("PDCode")
        RdTmp = SelectX(str, Nothing, "", True, 0, 200, False, False, 3600)

        ' Blnc marks use in P_NCPayDef and BlncU use in P_NCPayDefUsual; either one blocks the
        ' delete before any transaction starts.
        If RdTmp.Rows.Count > 0 Then Blnc = True

        str = "Select * from  P_NCPayDefUsual  Where PDType = " & Data_ncSource.Current("PDType") & " And PDCode = " & Data_ncSource.Current("PDCode")
        RdTmp = SelectX(str, Nothing, "", True, 0, 200, False, False, 3600)

        If RdTmp.Rows.Count > 0 Then BlncU = True

        If BlncU Or Blnc Then
            MsgBox("به علت استفاده از اين كد، امكان حذف وجود ندارد")
            Exit Sub
        End If
        ' The handler is armed only after the usage checks, so errors in those two queries are not
        ' routed to er1.
        On Error GoTo er1

        ' Both deletes share MyTran, so they commit together or er1 rolls both back.
        MyTran = MyCn.BeginTransaction
        str = " delete from P_NCPayDefIdAst  Where PDType = " & Data_ncSource.Current("PDType") & " And PDCode = " & Data_ncSource.Current("PDCode")
        ExecuteX(str, False, 200, False, True, 0, MyTran)
        ' ExecuteX reports failure through a negative SqlError; raising it sends control to er1
        ' for the rollback.
        If SqlError < 0 Then Err.Raise(SqlError, , " Sql Error ")

        str = " delete from P_NCPayDefId  Where PDType = " & Data_ncSource.Current("PDType") & " And PDCode = " & Data_ncSource.Current("PDCode")
        ExecuteX(str, False, 200, False, True, 0, MyTran)
        If SqlError < 0 Then Err.Raise(SqlError, , " Sql Error ")

        MyTran.Commit()

        ' Calling the tab handler directly re-queries the list with the filter of the tab still
        ' selected.
        SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())

        Exit Sub
er1:
        ' The number and description are captured before Rollback and CancelEdit run.
        errnum = Err.Number
        err_desc = errnum & Err.Description
        MyTran.Rollback()
        Data_ncSource.CancelEdit()

        ' Only these two error numbers show the in-use message. Any other error rolls back
        ' and shows the error number and description.
        If errnum = -2147217873 Or errnum = -547 Then
            MsgBox("به علت استفاده از اين كد، امكان حذف وجود ندارد")
        Else
            MsgBox(err_desc)
        End If
        DBGrid1.Focus()
    End Sub

    Private Sub m_mod_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_mod.Click
        Dim frm As New frmNCinfo
        If Not UserAcR.IsWrite Then
            Call eMsg(enmMssg.Access_Denied, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Data_ncSource.Count = 0 Then Exit Sub

        state = enuState.stEdit
        frm.pdType_ = Data_ncSource.Current("PDType")
        frm.pdCode_ = Data_ncSource.Current("PDCode")
        frm.ShowDialog(Me)

    End Sub


    Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        Static PreIndex As Short = SSTab1.SelectedIndex

        ' Example: selecting index 0 binds rows with PDType 1 and sets RDShowType to 1; any other
        ' index binds PDType 0.
        If SSTab1.SelectedIndex = 0 Then
            Data_ncSource.DataSource = UseX("P_NCPayDefId", " PDType = 1 ", Nothing, "", 0, 200, False, 3600)
            RDShowType = 1
        Else
            Data_ncSource.DataSource = UseX("P_NCPayDefId", " PDType = 0 ", Nothing, "", 0, 200, False, 3600)
            RDShowType = 0
        End If
        PreIndex = SSTab1.SelectedIndex

    End Sub

End Class
