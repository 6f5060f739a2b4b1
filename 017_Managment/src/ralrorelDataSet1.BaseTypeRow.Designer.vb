Option Strict Off
Option Explicit On

Partial Public Class ralrorelDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BaseTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of BaseTypeRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BaseTypeRowDeleting As BaseTypeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BaseTypeRowDeletingEvent) Is Nothing) Then
                RaiseEvent BaseTypeRowDeleting(Me, New BaseTypeRowChangeEvent(CType(e.Row,BaseTypeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveBaseTypeRow(ByVal row As BaseTypeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ralrorelDataSet1 = New ralrorelDataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BaseTypeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BaseTypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableBaseType As BaseTypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBaseType = CType(Me.Table,BaseTypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainClasCode() As Short
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.MainClasCodeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainClasCode' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.MainClasCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TypeNo() As Short
            Get
                Return CType(Me(Me.tableBaseType.TypeNoColumn),Short)
            End Get
            Set
                Me(Me.tableBaseType.TypeNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TypeDsc() As String
            Get
                Return CType(Me(Me.tableBaseType.TypeDscColumn),String)
            End Get
            Set
                Me(Me.tableBaseType.TypeDscColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NoDsc() As String
            Get
                Return CType(Me(Me.tableBaseType.NoDscColumn),String)
            End Get
            Set
                Me(Me.tableBaseType.NoDscColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.InvFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.InvFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DetailFlag1() As Byte
            Get
                Return CType(Me(Me.tableBaseType.DetailFlag1Column),Byte)
            End Get
            Set
                Me(Me.tableBaseType.DetailFlag1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DetailName1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DetailName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailName1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DetailName1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BaseFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BaseFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.BaseNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseName' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.BaseNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DetailFlag2() As Byte
            Get
                Return CType(Me(Me.tableBaseType.DetailFlag2Column),Byte)
            End Get
            Set
                Me(Me.tableBaseType.DetailFlag2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DetailName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DetailName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailName2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DetailName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseTypeNo() As Short
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.BaseTypeNoColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseTypeNo' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.BaseTypeNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SerialName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.SerialNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialName' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.SerialNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseReterive() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BaseReteriveColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BaseReteriveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SerialFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.SerialFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.SerialFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FeeFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.FeeFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.FeeFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SystemID() As Byte
            Get
                Return CType(Me(Me.tableBaseType.SystemIDColumn),Byte)
            End Get
            Set
                Me(Me.tableBaseType.SystemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Auto() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.AutoColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.AutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GoodReqFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.GoodReqFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.GoodReqFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActiveFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.ActiveFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.ActiveFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CreditFlag() As Short
            Get
                Return CType(Me(Me.tableBaseType.CreditFlagColumn),Short)
            End Get
            Set
                Me(Me.tableBaseType.CreditFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CreditLable() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.CreditLableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditLable' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.CreditLableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompRetFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.CompRetFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.CompRetFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LogicStock() As Short
            Get
                Return CType(Me(Me.tableBaseType.LogicStockColumn),Short)
            End Get
            Set
                Me(Me.tableBaseType.LogicStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseItemReterive() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BaseItemReteriveColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BaseItemReteriveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SecondUnitFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.SecondUnitFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.SecondUnitFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AddFlag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.AddFlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddFlag' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.AddFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RedFlag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.RedFlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RedFlag' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.RedFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FeeRetrieveType() As Short
            Get
                Return CType(Me(Me.tableBaseType.FeeRetrieveTypeColumn),Short)
            End Get
            Set
                Me(Me.tableBaseType.FeeRetrieveTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescName1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DescName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescName1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DescName1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DescName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescName2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DescName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescName3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DescName3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescName3' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DescName3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescName4() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DescName4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescName4' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DescName4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustFlag() As Byte
            Get
                Return CType(Me(Me.tableBaseType.CustFlagColumn),Byte)
            End Get
            Set
                Me(Me.tableBaseType.CustFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ChapFileName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.ChapFileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChapFileName' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.ChapFileNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property classDefault1() As Short
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.classDefault1Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'classDefault1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.classDefault1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property classDefault2() As Short
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.classDefault2Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'classDefault2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.classDefault2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property compFlagName() As String
            Get
                Return CType(Me(Me.tableBaseType.compFlagNameColumn),String)
            End Get
            Set
                Me(Me.tableBaseType.compFlagNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllowRepeat() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.AllowRepeatColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.AllowRepeatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RowDescFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.RowDescFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.RowDescFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseItemEditFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BaseItemEditFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BaseItemEditFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ItemDesc1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.ItemDesc1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.ItemDesc1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ItemDesc2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.ItemDesc2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.ItemDesc2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
