' Lets the user pick a system from a combo filled from Z_Systems, then lists that system's BaseDoc
' rows in a grid and flips the current row's DocFlag on Enter, Space or double-click. Picking a
' system binds adcBaseDoc to the grid, and the toggle needs a current row from that binding before
' it writes the new flag back by OpCode.
Imports JMPUB
Imports System.Data
Imports System.Windows.Forms

Friend Class frmAccDoc
    Inherits DevExpress.XtraEditors.XtraForm

    Dim FLoad As Boolean
    Dim rs1 As DataView
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmAccDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        rs1 = New DataView(SQLLib.SelectX("SELECT SysCode  as InvCode, SysDesc as InvName  FROM  Z_Systems"))
        ' The combo gets a data source only when Z_Systems returns rows, so an empty table leaves
        ' it without items and the grid is never filled.
        If rs1.Count > 0 Then DataCombo1.DataSource = rs1
        Tools.CFP(Me)
    End Sub

    Private Sub Update_()
        If adcBaseDoc.Current Is Nothing Then Exit Sub
        If adcBaseDoc.Current.Item("DocFlag") Then
            adcBaseDoc.Current.Item("DocFlag") = False
        Else
            adcBaseDoc.Current.Item("DocFlag") = True
        End If
        ' EndEdit commits the toggled value to the bound row before the UPDATE reads it back.
        adcBaseDoc.EndEdit()
        ' The rows are a copy of BaseDoc: the toggled flag is written to the table.
        DevTools.ParamExec("UPDATE BaseDoc SET DocFlag = @p0 WHERE OpCode = @p1", CBool(adcBaseDoc.Current.Item("DocFlag")), CInt(adcBaseDoc.Current.Item("OpCode")))
    End Sub

    Private Sub frmAccDoc_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        rs1.Dispose()
        adcBaseDoc.Dispose()
    End Sub

    Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.Space Then
            Update_()
        End If
    End Sub

    Private Sub DataGrid1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDoubleClick
        Update_()
    End Sub

    Private Sub DataCombo1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataCombo1.TextChanged
        ' An index of -1 means no list item is selected, so the grid is not rebound then.
        If DataCombo1.SelectedIndex <> -1 Then
            adcBaseDoc.DataSource = SQLLib.UseX("BaseDoc", "sysId = " & DataCombo1.SelectedValue, , "opCode")
            DataGrid1.DataSource = adcBaseDoc
        End If
    End Sub

End Class
