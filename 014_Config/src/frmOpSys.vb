' On load, shows each SysCode and OpCode pair from Z_OpSys, sorted by SysCode, in a grid.
Imports JMPUB

Friend Class frmOpSys
	Inherits DevExpress.XtraEditors.XtraForm


    Private Sub frmOpSys_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Adodc1Source.DataSource = SQLLib.SelectX("select SysCode,OpCode FROM Z_OpSys order by SysCode")

        ' The grid reads the rows through Adodc1Source rather than from the query result directly.
        DataGrid1.DataSource = Adodc1Source

    End Sub
End Class
