' Renames one report group. The caller sets GroupId first. Load fills Dsc2 with the current
' system's z_reportgroup rows, preselects that group and copies its name into newName. OK then
' updates the name of the group selected in Dsc2.
Imports JMPUB
Imports JMPUB.DtCtrl
Imports VB = Microsoft.VisualBasic
Imports CtrlLib
Imports JMPUB.SqlLib

Partial Friend Class frmrenameG
    Inherits DevExpress.XtraEditors.XtraForm
    Public GroupId As Integer
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub

    Private Sub frmrenameG_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' The selection is reapplied on every activation, not only at load.
        Dsc2.SelectedValue = GroupId
    End Sub

    Private Sub frmrenameG_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim condstr As String
        Call CFP(Me)

        condstr = " systemid = " & objConnect.SystemCode
        Dsc2.DataSource = SQLLib.UseX("z_reportgroup", condstr, Nothing, "")
        Dsc2.SelectedValue = GroupId

        newName.Text = Dsc2.Text
    End Sub

    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim tempstr As String
        ' Doubling single quotes keeps a name containing an apostrophe inside the SQL string
        ' literal.
        tempstr = "UPDATE z_reportgroup set name= '" & Replace(Trim(newName.Text), "'", "''") & "' where groupid = " & Dsc2.SelectedValue
        Call ExecuteX(tempstr, False)
        Me.Close()
    End Sub
End Class
