' DataTableHelper: table rows to typed objects (columns to the properties of the same name).
Public Module DataTableHelper
    Public Function DataTableToList(Of T As New)(ByVal Table As DataTable) As List(Of T)
        Dim List As New List(Of T)
        Dim Props = GetType(T).GetProperties().Where(Function(P) P.CanWrite AndAlso Table.Columns.Contains(P.Name)).ToList
        For Each Row As DataRow In Table.Rows
            Dim Item As New T
            For Each P In Props
                Dim V As Object = Row(P.Name)
                If IsDBNull(V) Then Continue For
                Dim PT As Type = If(Nullable.GetUnderlyingType(P.PropertyType), P.PropertyType)
                ' A value the property's type can't take (a lettered good code into an int) is left at its default, as 003's DTOs expect.
                Try
                    P.SetValue(Item, If(PT.IsEnum, [Enum].ToObject(PT, V), Convert.ChangeType(V, PT)), Nothing)
                Catch Ex As Exception When TypeOf Ex Is FormatException OrElse TypeOf Ex Is InvalidCastException OrElse TypeOf Ex Is OverflowException
                End Try
            Next
            List.Add(Item)
        Next
        Return List
    End Function
End Module
