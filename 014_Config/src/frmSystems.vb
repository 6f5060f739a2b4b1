' On load, queries four columns of Z_Systems sorted by SysCode and shows them in the grid.
Option Strict On
Option Explicit On
Friend Class frmSystems
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub frmSystems_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Adodc1source.DataSource = JMPUB.SQLLib.SelectX("select SysCode,SysDesc,minorVersion,revision FROM Z_Systems" + " order by SysCode")
        ' The grid reads the rows through Adodc1source, not from the query result directly.
        DataGrid1.DataSource = Adodc1source
    End Sub
End Class
