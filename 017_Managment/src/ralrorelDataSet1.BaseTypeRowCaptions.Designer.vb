Option Strict Off
Option Explicit On

Partial Public Class ralrorelDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BaseTypeRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ItemDesc3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.ItemDesc3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc3' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.ItemDesc3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ItemDesc4() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.ItemDesc4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc4' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.ItemDesc4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CatType() As Byte
            Get
                Return CType(Me(Me.tableBaseType.CatTypeColumn),Byte)
            End Get
            Set
                Me(Me.tableBaseType.CatTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fromNo() As Integer
            Get
                Return CType(Me(Me.tableBaseType.fromNoColumn),Integer)
            End Get
            Set
                Me(Me.tableBaseType.fromNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ToNo() As Integer
            Get
                Return CType(Me(Me.tableBaseType.ToNoColumn),Integer)
            End Get
            Set
                Me(Me.tableBaseType.ToNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseControlFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BaseControlFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BaseControlFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BatchFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BatchFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BatchFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BatchEdit() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.BatchEditColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.BatchEditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property classCode() As Integer
            Get
                Return CType(Me(Me.tableBaseType.classCodeColumn),Integer)
            End Get
            Set
                Me(Me.tableBaseType.classCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sortOrder() As Short
            Get
                Return CType(Me(Me.tableBaseType.sortOrderColumn),Short)
            End Get
            Set
                Me(Me.tableBaseType.sortOrderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ModifyFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.ModifyFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.ModifyFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property useAutoTypeNo() As Short
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.useAutoTypeNoColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'useAutoTypeNo' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.useAutoTypeNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property recordCount() As Integer
            Get
                Return CType(Me(Me.tableBaseType.recordCountColumn),Integer)
            End Get
            Set
                Me(Me.tableBaseType.recordCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sysType() As Byte
            Get
                Return CType(Me(Me.tableBaseType.sysTypeColumn),Byte)
            End Get
            Set
                Me(Me.tableBaseType.sysTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HideStock() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.HideStockColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HideStock' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.HideStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property orderFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.orderFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.orderFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property creditItemFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.creditItemFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.creditItemFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption3' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption4() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption4' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption5() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption5' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption6() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption6' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption7() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption7' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption8() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption8' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption9() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption9' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lCaption10() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.lCaption10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lCaption10' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.lCaption10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CreditItemLable() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.CreditItemLableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditItemLable' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.CreditItemLableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TypeGroupsDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.TypeGroupsDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypeGroupsDesc' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.TypeGroupsDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProdInfoFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.ProdInfoFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.ProdInfoFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TypeGroupBaseRetrieve() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.TypeGroupBaseRetrieveColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.TypeGroupBaseRetrieveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CopyTo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.CopyToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CopyTo' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.CopyToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption3' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption4() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption4' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption5() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption5' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption6() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption6' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption7() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption7' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption8() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption8' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption9() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption9' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCaption10() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.DCaption10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCaption10' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.DCaption10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompleteAmountUpdateFlag() As Boolean
            Get
                Return CType(Me(Me.tableBaseType.CompleteAmountUpdateFlagColumn),Boolean)
            End Get
            Set
                Me(Me.tableBaseType.CompleteAmountUpdateFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OK1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.OK1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OK1' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.OK1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OK2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.OK2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OK2' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.OK2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OK3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseType.OK3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OK3' in table 'BaseType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseType.OK3Column) = value
            End Set
        End Property
        
    End Class
    
End Class
