' The DataSet-level members, the column fields and the row-change event of the generated JMTypesDataset (its other pieces are the .Designer files).
Partial Public Class JMTypesDataset
    ''' <summary>
    ''' Holds the single BaseType table this DataSet creates. The same object is also placed in the
    ''' DataSet's Tables collection, so the BaseType property and a lookup of Tables("BaseType")
    ''' reach one instance, and a row added through either path is visible from both.
    ''' </summary>
    Private tableBaseType As BaseTypeDataTable

    ''' <summary>
    ''' Builds the DataSet with its table already in place: it names the DataSet, creates the typed
    ''' table and registers it, so callers never add the BaseType table themselves. A second Add of
    ''' a table with the same name and namespace would make the Tables collection throw a
    ''' DuplicateNameException.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName becomes the root element name when the DataSet is written as XML, so
        ' changing this string changes the shape of any XML produced by WriteXml and expected by
        ' ReadXml.
        Me.DataSetName = "JMTypesDataset"
        ' The table's own constructor sets TableName to "BaseType" before this line returns, so
        ' the table already carries its name when it is added below. A table added without a name
        ' would be given a default one such as "Table1" instead.
        Me.tableBaseType = New BaseTypeDataTable()
        ' Adding the table links it to this DataSet, so its DataSet property then returns this
        ' object. A DataTable can belong to only one DataSet at a time, so adding this same
        ' instance to another DataSet would throw an ArgumentException.
        MyBase.Tables.Add(Me.tableBaseType)
    End Sub

    ''' <summary>
    ''' Gives typed access to the table without a name lookup or a cast. It returns the field that
    ''' the constructor set, the same object on every call.
    ''' </summary>
    Public ReadOnly Property BaseType() As BaseTypeDataTable
        Get
            Return Me.tableBaseType
        End Get
    End Property

    ''' <summary>
    ''' Every handler of the three BaseType row events must match this signature. The sender is
    ''' typed only as Object, while the affected row and the action travel in the
    ''' BaseTypeRowChangeEvent argument.
    ''' </summary>
    Public Delegate Sub BaseTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As BaseTypeRowChangeEvent)

    Partial Public Class BaseTypeDataTable
        ''' <summary>
        ''' Because this event uses the typed delegate, a handler receives the row as a BaseTypeRow
        ''' through e.Row and does not need to cast a plain DataRow.
        ''' </summary>
        Public Event BaseTypeRowChanging As BaseTypeRowChangeEventHandler
        ''' <summary>
        ''' Shares its delegate with BaseTypeRowChanging, so one handler method can be attached to
        ''' several of these events and can read e.Action to see what happened to the row.
        ''' </summary>
        Public Event BaseTypeRowChanged As BaseTypeRowChangeEventHandler
        ''' <summary>
        ''' Uses the same delegate as the other two events, so handlers for it take the same
        ''' BaseTypeRowChangeEvent argument.
        ''' </summary>
        Public Event BaseTypeRowDeleted As BaseTypeRowChangeEventHandler
        ''' <summary>
        ''' Each column field holds the reference that its matching Column property returns
        ''' unchanged. A field is Nothing until a DataColumn is assigned to it, and a property read
        ''' before that returns Nothing rather than throwing.
        ''' </summary>
        Private columnMainClasCode As Global.System.Data.DataColumn
        Private columnTypeNo As Global.System.Data.DataColumn
        Private columnTypeDsc As Global.System.Data.DataColumn
        Private columnNoDsc As Global.System.Data.DataColumn
        Private columnInvFlag As Global.System.Data.DataColumn
        Private columnDetailFlag1 As Global.System.Data.DataColumn
        Private columnDetailName1 As Global.System.Data.DataColumn
        Private columnBaseFlag As Global.System.Data.DataColumn
        Private columnBaseName As Global.System.Data.DataColumn
        Private columnDetailFlag2 As Global.System.Data.DataColumn
        Private columnDetailName2 As Global.System.Data.DataColumn
        Private columnBaseTypeNo As Global.System.Data.DataColumn
        Private columnSerialName As Global.System.Data.DataColumn
        Private columnBaseReterive As Global.System.Data.DataColumn
        Private columnSerialFlag As Global.System.Data.DataColumn
        Private columnFeeFlag As Global.System.Data.DataColumn
        Private columnSystemID As Global.System.Data.DataColumn
        Private columnAuto As Global.System.Data.DataColumn
        Private columnGoodReqFlag As Global.System.Data.DataColumn
        Private columnActiveFlag As Global.System.Data.DataColumn
        Private columnCreditFlag As Global.System.Data.DataColumn
        Private columnCreditLable As Global.System.Data.DataColumn
        Private columnCompRetFlag As Global.System.Data.DataColumn
        Private columnLogicStock As Global.System.Data.DataColumn
        Private columnBaseItemReterive As Global.System.Data.DataColumn
        Private columnSecondUnitFlag As Global.System.Data.DataColumn
        Private columnAddFlag As Global.System.Data.DataColumn
        Private columnRedFlag As Global.System.Data.DataColumn
        Private columnFeeRetrieveType As Global.System.Data.DataColumn
        Private columnDescName1 As Global.System.Data.DataColumn
        Private columnDescName2 As Global.System.Data.DataColumn
        Private columnDescName3 As Global.System.Data.DataColumn
        Private columnDescName4 As Global.System.Data.DataColumn
        Private columnCustFlag As Global.System.Data.DataColumn
        Private columnChapFileName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Field names keep the column names exactly, including lower-case first letters. Visual
        ''' Basic ignores case in identifiers, so two columns whose names differed only by case
        ''' could not both have fields in this class.
        ''' </summary>
        Private columnclassDefault1 As Global.System.Data.DataColumn
        Private columnclassDefault2 As Global.System.Data.DataColumn
        Private columncompFlagName As Global.System.Data.DataColumn
        Private columnAllowRepeat As Global.System.Data.DataColumn
        Private columnRowDescFlag As Global.System.Data.DataColumn
        Private columnBaseItemEditFlag As Global.System.Data.DataColumn
        Private columnItemDesc1 As Global.System.Data.DataColumn
        Private columnItemDesc2 As Global.System.Data.DataColumn
        Private columnItemDesc3 As Global.System.Data.DataColumn
        Private columnItemDesc4 As Global.System.Data.DataColumn
        Private columnCatType As Global.System.Data.DataColumn
        Private columnfromNo As Global.System.Data.DataColumn
        Private columnToNo As Global.System.Data.DataColumn
        Private columnBaseControlFlag As Global.System.Data.DataColumn
        Private columnBatchFlag As Global.System.Data.DataColumn
        Private columnBatchEdit As Global.System.Data.DataColumn
        Private columnclassCode As Global.System.Data.DataColumn
        Private columnsortOrder As Global.System.Data.DataColumn
        Private columnModifyFlag As Global.System.Data.DataColumn
        Private columnuseAutoTypeNo As Global.System.Data.DataColumn
        Private columnrecordCount As Global.System.Data.DataColumn
        Private columnsysType As Global.System.Data.DataColumn
        Private columnHideStock As Global.System.Data.DataColumn
        Private columnorderFlag As Global.System.Data.DataColumn
        Private columncreditItemFlag As Global.System.Data.DataColumn
        ''' <summary>
        ''' lCaption1 to lCaption10 form a numbered series of ten. Nothing here reaches them by
        ''' index, so an eleventh caption would need both a new field and a new property.
        ''' </summary>
        Private columnlCaption1 As Global.System.Data.DataColumn
        Private columnlCaption2 As Global.System.Data.DataColumn
        Private columnlCaption3 As Global.System.Data.DataColumn
        Private columnlCaption4 As Global.System.Data.DataColumn
        Private columnlCaption5 As Global.System.Data.DataColumn
        Private columnlCaption6 As Global.System.Data.DataColumn
        Private columnlCaption7 As Global.System.Data.DataColumn
        Private columnlCaption8 As Global.System.Data.DataColumn
        Private columnlCaption9 As Global.System.Data.DataColumn
        Private columnlCaption10 As Global.System.Data.DataColumn
        Private columnCreditItemLable As Global.System.Data.DataColumn
        Private columnTypeGroupsDesc As Global.System.Data.DataColumn
        Private columnProdInfoFlag As Global.System.Data.DataColumn
        Private columnTypeGroupBaseRetrieve As Global.System.Data.DataColumn
        Private columnCopyTo As Global.System.Data.DataColumn
        ''' <summary>
        ''' DCaption1 to DCaption10 are a separate ten-member series from the lCaption fields above;
        ''' the two series differ only in their first letter, so take care to pick the right one
        ''' when editing.
        ''' </summary>
        Private columnDCaption1 As Global.System.Data.DataColumn
        Private columnDCaption2 As Global.System.Data.DataColumn
        Private columnDCaption3 As Global.System.Data.DataColumn
        Private columnDCaption4 As Global.System.Data.DataColumn
        Private columnDCaption5 As Global.System.Data.DataColumn
        Private columnDCaption6 As Global.System.Data.DataColumn
        Private columnDCaption7 As Global.System.Data.DataColumn
        Private columnDCaption8 As Global.System.Data.DataColumn
        Private columnDCaption9 As Global.System.Data.DataColumn
        Private columnDCaption10 As Global.System.Data.DataColumn
        Private columnCompleteAmountUpdateFlag As Global.System.Data.DataColumn
        ''' <summary>
        ''' OK1 to OK5 form a five-member series, each with its own field and property like every
        ''' other column.
        ''' </summary>
        Private columnOK1 As Global.System.Data.DataColumn
        Private columnOK2 As Global.System.Data.DataColumn
        Private columnOK3 As Global.System.Data.DataColumn
        Private columnOK4 As Global.System.Data.DataColumn
        Private columnOK5 As Global.System.Data.DataColumn
        Private columnBaseAddRedFlag As Global.System.Data.DataColumn
        Private columnGoodCodeEditFlag As Global.System.Data.DataColumn
        Private columnBaseGoodCodeEditFlag As Global.System.Data.DataColumn
        ''' <summary>
        ''' ItemDesc5 stands apart from ItemDesc1 to ItemDesc4 in this list. Field declaration order
        ''' has no effect on column order in the table, which follows the order columns are added to
        ''' its Columns collection.
        ''' </summary>
        Private columnItemDesc5 As Global.System.Data.DataColumn

        ''' <summary>
        ''' Sets the table's name first and then builds its schema inside a BeginInit and EndInit
        ''' pair. That pairing lets the DataTable postpone work such as resolving constraints until
        ''' EndInit, instead of doing it as each piece is added.
        ''' </summary>
        Public Sub New()
            Me.TableName = "BaseType"
            ' BeginInit must come before InitClass and EndInit after it. If InitClass throws,
            ' EndInit is never reached and the exception leaves New, so no table is returned to
            ' the caller.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Returns the field itself, the same DataColumn object on every call. Setting its
        ''' properties, such as Caption, DefaultValue or AllowDBNull, therefore changes that column
        ''' for all code that uses it.
        ''' </summary>
        Public ReadOnly Property MainClasCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainClasCode
            End Get
        End Property

        ''' <summary>
        ''' A column reference can index rows directly, as row(table.TypeNoColumn). The DataRow
        ''' indexer throws an ArgumentException if the column does not belong to that row's table,
        ''' so use these references only with rows of this table.
        ''' </summary>
        Public ReadOnly Property TypeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeNo
            End Get
        End Property

        Public ReadOnly Property TypeDscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeDsc
            End Get
        End Property

        Public ReadOnly Property NoDscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoDsc
            End Get
        End Property

        Public ReadOnly Property InvFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvFlag
            End Get
        End Property

        Public ReadOnly Property DetailFlag1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailFlag1
            End Get
        End Property

        Public ReadOnly Property DetailName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailName1
            End Get
        End Property

        Public ReadOnly Property BaseFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFlag
            End Get
        End Property

        Public ReadOnly Property BaseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseName
            End Get
        End Property

        Public ReadOnly Property DetailFlag2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailFlag2
            End Get
        End Property

        Public ReadOnly Property DetailName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailName2
            End Get
        End Property

        ''' <summary>
        ''' Pass this column to row.IsNull before reading a value. Converting DBNull.Value to a
        ''' typed value such as a String or Integer throws an InvalidCastException.
        ''' </summary>
        Public ReadOnly Property BaseTypeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseTypeNo
            End Get
        End Property

        Public ReadOnly Property SerialNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialName
            End Get
        End Property

        Public ReadOnly Property BaseReteriveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseReterive
            End Get
        End Property

        Public ReadOnly Property SerialFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialFlag
            End Get
        End Property

        Public ReadOnly Property FeeFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeeFlag
            End Get
        End Property

        Public ReadOnly Property SystemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSystemID
            End Get
        End Property

        Public ReadOnly Property AutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuto
            End Get
        End Property

        Public ReadOnly Property GoodReqFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoodReqFlag
            End Get
        End Property

        Public ReadOnly Property ActiveFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActiveFlag
            End Get
        End Property

        Public ReadOnly Property CreditFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditFlag
            End Get
        End Property

        Public ReadOnly Property CreditLableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditLable
            End Get
        End Property

        Public ReadOnly Property CompRetFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompRetFlag
            End Get
        End Property

        Public ReadOnly Property LogicStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogicStock
            End Get
        End Property

        Public ReadOnly Property BaseItemReteriveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseItemReterive
            End Get
        End Property

        Public ReadOnly Property SecondUnitFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondUnitFlag
            End Get
        End Property

        Public ReadOnly Property AddFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddFlag
            End Get
        End Property

        Public ReadOnly Property RedFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedFlag
            End Get
        End Property

        Public ReadOnly Property FeeRetrieveTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeeRetrieveType
            End Get
        End Property

        Public ReadOnly Property DescName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescName1
            End Get
        End Property

        Public ReadOnly Property DescName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescName2
            End Get
        End Property

        Public ReadOnly Property DescName3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescName3
            End Get
        End Property

        Public ReadOnly Property DescName4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescName4
            End Get
        End Property

        Public ReadOnly Property CustFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustFlag
            End Get
        End Property

        Public ReadOnly Property ChapFileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChapFileName
            End Get
        End Property

        ''' <summary>
        ''' The lower-case "class" prefix is kept as the column is named; callers in case-sensitive
        ''' languages must match it exactly.
        ''' </summary>
        Public ReadOnly Property classDefault1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassDefault1
            End Get
        End Property

        Public ReadOnly Property classDefault2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassDefault2
            End Get
        End Property

        Public ReadOnly Property compFlagNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompFlagName
            End Get
        End Property

        Public ReadOnly Property AllowRepeatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllowRepeat
            End Get
        End Property

        Public ReadOnly Property RowDescFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRowDescFlag
            End Get
        End Property

        Public ReadOnly Property BaseItemEditFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseItemEditFlag
            End Get
        End Property

        Public ReadOnly Property ItemDesc1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc1
            End Get
        End Property

        Public ReadOnly Property ItemDesc2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc2
            End Get
        End Property

        Public ReadOnly Property ItemDesc3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc3
            End Get
        End Property

        Public ReadOnly Property ItemDesc4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc4
            End Get
        End Property

        Public ReadOnly Property CatTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatType
            End Get
        End Property

        ''' <summary>
        ''' fromNo and ToNo differ in the case of their first letter. Visual Basic callers may write
        ''' FromNoColumn and still compile, while a C# caller must use fromNoColumn exactly.
        ''' </summary>
        Public ReadOnly Property fromNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfromNo
            End Get
        End Property

        ''' <summary>
        ''' Returned the same way as fromNoColumn; pairing the two columns in a range check means
        ''' reading both through IsNull first, since either may hold DBNull.
        ''' </summary>
        Public ReadOnly Property ToNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToNo
            End Get
        End Property

        Public ReadOnly Property BaseControlFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseControlFlag
            End Get
        End Property

        Public ReadOnly Property BatchFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatchFlag
            End Get
        End Property

        Public ReadOnly Property BatchEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatchEdit
            End Get
        End Property

        Public ReadOnly Property classCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassCode
            End Get
        End Property

        Public ReadOnly Property sortOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsortOrder
            End Get
        End Property

        Public ReadOnly Property ModifyFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyFlag
            End Get
        End Property

        Public ReadOnly Property useAutoTypeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuseAutoTypeNo
            End Get
        End Property

        Public ReadOnly Property recordCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecordCount
            End Get
        End Property

        Public ReadOnly Property sysTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsysType
            End Get
        End Property

        Public ReadOnly Property HideStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHideStock
            End Get
        End Property

        Public ReadOnly Property orderFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnorderFlag
            End Get
        End Property

        ''' <summary>
        ''' creditItemFlagColumn and CreditItemLableColumn start with different letter cases. Case
        ''' makes no difference to Visual Basic callers, but it matters when this table is used from
        ''' a case-sensitive language.
        ''' </summary>
        Public ReadOnly Property creditItemFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncreditItemFlag
            End Get
        End Property

        Public ReadOnly Property lCaption1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption1
            End Get
        End Property

        Public ReadOnly Property lCaption2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption2
            End Get
        End Property

        Public ReadOnly Property lCaption3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption3
            End Get
        End Property

        Public ReadOnly Property lCaption4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption4
            End Get
        End Property

        Public ReadOnly Property lCaption5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption5
            End Get
        End Property

        Public ReadOnly Property lCaption6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption6
            End Get
        End Property

        Public ReadOnly Property lCaption7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption7
            End Get
        End Property

        Public ReadOnly Property lCaption8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption8
            End Get
        End Property

        Public ReadOnly Property lCaption9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption9
            End Get
        End Property

        Public ReadOnly Property lCaption10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlCaption10
            End Get
        End Property

        Public ReadOnly Property CreditItemLableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditItemLable
            End Get
        End Property

        Public ReadOnly Property TypeGroupsDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeGroupsDesc
            End Get
        End Property

        Public ReadOnly Property ProdInfoFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProdInfoFlag
            End Get
        End Property

        Public ReadOnly Property TypeGroupBaseRetrieveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeGroupBaseRetrieve
            End Get
        End Property

        Public ReadOnly Property CopyToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCopyTo
            End Get
        End Property

        ''' <summary>
        ''' A DataColumn's Ordinal gives its position in the table's Columns collection and is -1
        ''' while the column is in no collection. Code that mixes index-based and reference-based
        ''' access should read Ordinal rather than assume a position.
        ''' </summary>
        Public ReadOnly Property DCaption1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption1
            End Get
        End Property

        Public ReadOnly Property DCaption2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption2
            End Get
        End Property

        Public ReadOnly Property DCaption3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption3
            End Get
        End Property

        Public ReadOnly Property DCaption4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption4
            End Get
        End Property

        Public ReadOnly Property DCaption5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption5
            End Get
        End Property

        Public ReadOnly Property DCaption6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption6
            End Get
        End Property

        Public ReadOnly Property DCaption7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption7
            End Get
        End Property

        Public ReadOnly Property DCaption8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption8
            End Get
        End Property

        Public ReadOnly Property DCaption9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption9
            End Get
        End Property

        Public ReadOnly Property DCaption10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCaption10
            End Get
        End Property

        Public ReadOnly Property CompleteAmountUpdateFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompleteAmountUpdateFlag
            End Get
        End Property

        ''' <summary>
        ''' The DataColumn's Table property leads back to the owning table, so code that holds only
        ''' this reference can still reach the table and its other columns.
        ''' </summary>
        Public ReadOnly Property OK1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOK1
            End Get
        End Property

        Public ReadOnly Property OK2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOK2
            End Get
        End Property

        Public ReadOnly Property OK3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOK3
            End Get
        End Property

        Public ReadOnly Property OK4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOK4
            End Get
        End Property

        Public ReadOnly Property OK5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOK5
            End Get
        End Property

        Public ReadOnly Property BaseAddRedFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseAddRedFlag
            End Get
        End Property

        Public ReadOnly Property GoodCodeEditFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoodCodeEditFlag
            End Get
        End Property

        Public ReadOnly Property BaseGoodCodeEditFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseGoodCodeEditFlag
            End Get
        End Property

        ''' <summary>
        ''' Last of the column properties; like the others it only returns the stored field, so
        ''' adding a column means a matching field and a property written in the same pattern.
        ''' </summary>
        Public ReadOnly Property ItemDesc5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc5
            End Get
        End Property
    End Class

    Partial Public Class BaseTypeRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' DataRow has no public constructor: rows are built from a DataRowBuilder that a DataTable
        ''' supplies. Friend limits this constructor to the same assembly, so outside code must get
        ''' BaseType rows from the table rather than calling New.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Passing the builder on to the DataRow base is what ties the new row to its table and
            ' its column layout; a row cannot exist without it.
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the BaseType row events, pairing the typed row with the DataRowAction that
    ''' describes the change, such as Add, Change or Delete.
    ''' </summary>
    Public Class BaseTypeRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' ReadOnly lets only the constructor assign this field, so a handler cannot swap the row
        ''' another handler will see, although it can still change the row's values through this
        ''' reference.
        ''' </summary>
        Public ReadOnly Row As BaseTypeRow
        ''' <summary>
        ''' The action is fixed when the argument is built. Handlers that react differently to
        ''' additions, changes and deletions should branch on this value.
        ''' </summary>
        Public ReadOnly Action As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both arguments as given without checking them, so a Nothing row passed in reaches
        ''' handlers as Nothing in e.Row.
        ''' </summary>
        Public Sub New(ByVal row As BaseTypeRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub
    End Class
End Class
