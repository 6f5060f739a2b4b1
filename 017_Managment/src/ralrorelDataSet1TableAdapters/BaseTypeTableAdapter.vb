' The adapter, connection and command-collection members of the generated ralrorelDataSet1 BaseType table adapter (its other pieces are the .Designer files).
Namespace ralrorelDataSet1TableAdapters

    Partial Public Class BaseTypeTableAdapter
        Private _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me.InitAdapter()
                Return Me._adapter
            End Get
        End Property

        ' The program's own database, on a connection of the adapter's own.
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then Me._connection = New Global.System.Data.SqlClient.SqlConnection(JMPUB.Pub1.MyCn.ConnectionString)
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlConnection)
                Me._connection = value
            End Set
        End Property

        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then Me.InitCommandCollection()
                Return Me._commandCollection
            End Get
        End Property
    End Class

End Namespace
