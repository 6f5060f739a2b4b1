Namespace JMTypesDatasetTableAdapters
    
    Partial Public Class BaseTypeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal MainClasCode As Global.System.Nullable(Of Short),  _
                    ByVal TypeDsc As String,  _
                    ByVal NoDsc As String,  _
                    ByVal InvFlag As Boolean,  _
                    ByVal DetailFlag1 As Byte,  _
                    ByVal DetailName1 As String,  _
                    ByVal BaseFlag As Boolean,  _
                    ByVal BaseName As String,  _
                    ByVal DetailFlag2 As Byte,  _
                    ByVal DetailName2 As String,  _
                    ByVal BaseTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal SerialName As String,  _
                    ByVal BaseReterive As Boolean,  _
                    ByVal SerialFlag As Boolean,  _
                    ByVal FeeFlag As Boolean,  _
                    ByVal SystemID As Byte,  _
                    ByVal _Auto As Boolean,  _
                    ByVal GoodReqFlag As Boolean,  _
                    ByVal ActiveFlag As Boolean,  _
                    ByVal CreditFlag As Short,  _
                    ByVal CreditLable As String,  _
                    ByVal CompRetFlag As Boolean,  _
                    ByVal LogicStock As Short,  _
                    ByVal BaseItemReterive As Boolean,  _
                    ByVal SecondUnitFlag As Boolean,  _
                    ByVal AddFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal RedFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal FeeRetrieveType As Short,  _
                    ByVal DescName1 As String,  _
                    ByVal DescName2 As String,  _
                    ByVal DescName3 As String,  _
                    ByVal DescName4 As String,  _
                    ByVal CustFlag As Byte,  _
                    ByVal ChapFileName As String,  _
                    ByVal classDefault1 As Global.System.Nullable(Of Short),  _
                    ByVal classDefault2 As Global.System.Nullable(Of Short),  _
                    ByVal compFlagName As String,  _
                    ByVal AllowRepeat As Boolean,  _
                    ByVal RowDescFlag As Boolean,  _
                    ByVal BaseItemEditFlag As Boolean,  _
                    ByVal ItemDesc1 As String,  _
                    ByVal ItemDesc2 As String,  _
                    ByVal ItemDesc3 As String,  _
                    ByVal ItemDesc4 As String,  _
                    ByVal CatType As Byte,  _
                    ByVal fromNo As Integer,  _
                    ByVal ToNo As Integer,  _
                    ByVal BaseControlFlag As Boolean,  _
                    ByVal BatchFlag As Boolean,  _
                    ByVal BatchEdit As Boolean,  _
                    ByVal classCode As Integer,  _
                    ByVal sortOrder As Short,  _
                    ByVal ModifyFlag As Boolean,  _
                    ByVal useAutoTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal recordCount As Integer,  _
                    ByVal sysType As Byte,  _
                    ByVal HideStock As Global.System.Nullable(Of Boolean),  _
                    ByVal orderFlag As Boolean,  _
                    ByVal creditItemFlag As Boolean,  _
                    ByVal lCaption1 As String,  _
                    ByVal lCaption2 As String,  _
                    ByVal lCaption3 As String,  _
                    ByVal lCaption4 As String,  _
                    ByVal lCaption5 As String,  _
                    ByVal lCaption6 As String,  _
                    ByVal lCaption7 As String,  _
                    ByVal lCaption8 As String,  _
                    ByVal lCaption9 As String,  _
                    ByVal lCaption10 As String,  _
                    ByVal CreditItemLable As String,  _
                    ByVal TypeGroupsDesc As String,  _
                    ByVal ProdInfoFlag As Boolean,  _
                    ByVal TypeGroupBaseRetrieve As Boolean,  _
                    ByVal CopyTo As String,  _
                    ByVal DCaption1 As String,  _
                    ByVal DCaption2 As String,  _
                    ByVal DCaption3 As String,  _
                    ByVal DCaption4 As String,  _
                    ByVal DCaption5 As String,  _
                    ByVal DCaption6 As String,  _
                    ByVal DCaption7 As String,  _
                    ByVal DCaption8 As String,  _
                    ByVal DCaption9 As String,  _
                    ByVal DCaption10 As String,  _
                    ByVal CompleteAmountUpdateFlag As Boolean,  _
                    ByVal OK1 As String,  _
                    ByVal OK2 As String,  _
                    ByVal OK3 As String,  _
                    ByVal OK4 As String,  _
                    ByVal OK5 As String,  _
                    ByVal BaseAddRedFlag As Boolean,  _
                    ByVal GoodCodeEditFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal BaseGoodCodeEditFlag As Boolean,  _
                    ByVal ItemDesc5 As String,  _
                    ByVal Original_MainClasCode As Global.System.Nullable(Of Short),  _
                    ByVal Original_TypeNo As Short,  _
                    ByVal Original_TypeDsc As String,  _
                    ByVal Original_NoDsc As String,  _
                    ByVal Original_InvFlag As Boolean,  _
                    ByVal Original_DetailFlag1 As Byte,  _
                    ByVal Original_DetailName1 As String,  _
                    ByVal Original_BaseFlag As Boolean,  _
                    ByVal Original_BaseName As String,  _
                    ByVal Original_DetailFlag2 As Byte,  _
                    ByVal Original_DetailName2 As String,  _
                    ByVal Original_BaseTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal Original_SerialName As String,  _
                    ByVal Original_BaseReterive As Boolean,  _
                    ByVal Original_SerialFlag As Boolean,  _
                    ByVal Original_FeeFlag As Boolean,  _
                    ByVal Original_SystemID As Byte,  _
                    ByVal Original_Auto As Boolean,  _
                    ByVal Original_GoodReqFlag As Boolean,  _
                    ByVal Original_ActiveFlag As Boolean,  _
                    ByVal Original_CreditFlag As Short,  _
                    ByVal Original_CreditLable As String,  _
                    ByVal Original_CompRetFlag As Boolean,  _
                    ByVal Original_LogicStock As Short,  _
                    ByVal Original_BaseItemReterive As Boolean,  _
                    ByVal Original_SecondUnitFlag As Boolean,  _
                    ByVal Original_AddFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_RedFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_FeeRetrieveType As Short,  _
                    ByVal Original_DescName1 As String,  _
                    ByVal Original_DescName2 As String,  _
                    ByVal Original_DescName3 As String,  _
                    ByVal Original_DescName4 As String,  _
                    ByVal Original_CustFlag As Byte,  _
                    ByVal Original_ChapFileName As String,  _
                    ByVal Original_classDefault1 As Global.System.Nullable(Of Short),  _
                    ByVal Original_classDefault2 As Global.System.Nullable(Of Short),  _
                    ByVal Original_compFlagName As String,  _
                    ByVal Original_AllowRepeat As Boolean,  _
                    ByVal Original_RowDescFlag As Boolean,  _
                    ByVal Original_BaseItemEditFlag As Boolean,  _
                    ByVal Original_ItemDesc1 As String,  _
                    ByVal Original_ItemDesc2 As String,  _
                    ByVal Original_ItemDesc3 As String,  _
                    ByVal Original_ItemDesc4 As String,  _
                    ByVal Original_CatType As Byte,  _
                    ByVal Original_fromNo As Integer,  _
                    ByVal Original_ToNo As Integer,  _
                    ByVal Original_BaseControlFlag As Boolean,  _
                    ByVal Original_BatchFlag As Boolean,  _
                    ByVal Original_BatchEdit As Boolean,  _
                    ByVal Original_classCode As Integer,  _
                    ByVal Original_sortOrder As Short,  _
                    ByVal Original_ModifyFlag As Boolean,  _
                    ByVal Original_useAutoTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal Original_recordCount As Integer,  _
                    ByVal Original_sysType As Byte,  _
                    ByVal Original_HideStock As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_orderFlag As Boolean,  _
                    ByVal Original_creditItemFlag As Boolean,  _
                    ByVal Original_lCaption1 As String,  _
                    ByVal Original_lCaption2 As String,  _
                    ByVal Original_lCaption3 As String,  _
                    ByVal Original_lCaption4 As String,  _
                    ByVal Original_lCaption5 As String,  _
                    ByVal Original_lCaption6 As String,  _
                    ByVal Original_lCaption7 As String,  _
                    ByVal Original_lCaption8 As String,  _
                    ByVal Original_lCaption9 As String,  _
                    ByVal Original_lCaption10 As String,  _
                    ByVal Original_CreditItemLable As String,  _
                    ByVal Original_TypeGroupsDesc As String,  _
                    ByVal Original_ProdInfoFlag As Boolean,  _
                    ByVal Original_TypeGroupBaseRetrieve As Boolean,  _
                    ByVal Original_CopyTo As String,  _
                    ByVal Original_DCaption1 As String,  _
                    ByVal Original_DCaption2 As String,  _
                    ByVal Original_DCaption3 As String,  _
                    ByVal Original_DCaption4 As String,  _
                    ByVal Original_DCaption5 As String,  _
                    ByVal Original_DCaption6 As String,  _
                    ByVal Original_DCaption7 As String,  _
                    ByVal Original_DCaption8 As String,  _
                    ByVal Original_DCaption9 As String,  _
                    ByVal Original_DCaption10 As String,  _
                    ByVal Original_CompleteAmountUpdateFlag As Boolean,  _
                    ByVal Original_OK1 As String,  _
                    ByVal Original_OK2 As String,  _
                    ByVal Original_OK3 As String,  _
                    ByVal Original_OK4 As String,  _
                    ByVal Original_OK5 As String,  _
                    ByVal Original_BaseAddRedFlag As Boolean,  _
                    ByVal Original_GoodCodeEditFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_BaseGoodCodeEditFlag As Boolean,  _
                    ByVal Original_ItemDesc5 As String) As Integer
            Return Me.Update(MainClasCode, Original_TypeNo, TypeDsc, NoDsc, InvFlag, DetailFlag1, DetailName1, BaseFlag, BaseName, DetailFlag2, DetailName2, BaseTypeNo, SerialName, BaseReterive, SerialFlag, FeeFlag, SystemID, _Auto, GoodReqFlag, ActiveFlag, CreditFlag, CreditLable, CompRetFlag, LogicStock, BaseItemReterive, SecondUnitFlag, AddFlag, RedFlag, FeeRetrieveType, DescName1, DescName2, DescName3, DescName4, CustFlag, ChapFileName, classDefault1, classDefault2, compFlagName, AllowRepeat, RowDescFlag, BaseItemEditFlag, ItemDesc1, ItemDesc2, ItemDesc3, ItemDesc4, CatType, fromNo, ToNo, BaseControlFlag, BatchFlag, BatchEdit, classCode, sortOrder, ModifyFlag, useAutoTypeNo, recordCount, sysType, HideStock, orderFlag, creditItemFlag, lCaption1, lCaption2, lCaption3, lCaption4, lCaption5, lCaption6, lCaption7, lCaption8, lCaption9, lCaption10, CreditItemLable, TypeGroupsDesc, ProdInfoFlag, TypeGroupBaseRetrieve, CopyTo, DCaption1, DCaption2, DCaption3, DCaption4, DCaption5, DCaption6, DCaption7, DCaption8, DCaption9, DCaption10, CompleteAmountUpdateFlag, OK1, OK2, OK3, OK4, OK5, BaseAddRedFlag, GoodCodeEditFlag, BaseGoodCodeEditFlag, ItemDesc5, Original_MainClasCode, Original_TypeNo, Original_TypeDsc, Original_NoDsc, Original_InvFlag, Original_DetailFlag1, Original_DetailName1, Original_BaseFlag, Original_BaseName, Original_DetailFlag2, Original_DetailName2, Original_BaseTypeNo, Original_SerialName, Original_BaseReterive, Original_SerialFlag, Original_FeeFlag, Original_SystemID, Original_Auto, Original_GoodReqFlag, Original_ActiveFlag, Original_CreditFlag, Original_CreditLable, Original_CompRetFlag, Original_LogicStock, Original_BaseItemReterive, Original_SecondUnitFlag, Original_AddFlag, Original_RedFlag, Original_FeeRetrieveType, Original_DescName1, Original_DescName2, Original_DescName3, Original_DescName4, Original_CustFlag, Original_ChapFileName, Original_classDefault1, Original_classDefault2, Original_compFlagName, Original_AllowRepeat, Original_RowDescFlag, Original_BaseItemEditFlag, Original_ItemDesc1, Original_ItemDesc2, Original_ItemDesc3, Original_ItemDesc4, Original_CatType, Original_fromNo, Original_ToNo, Original_BaseControlFlag, Original_BatchFlag, Original_BatchEdit, Original_classCode, Original_sortOrder, Original_ModifyFlag, Original_useAutoTypeNo, Original_recordCount, Original_sysType, Original_HideStock, Original_orderFlag, Original_creditItemFlag, Original_lCaption1, Original_lCaption2, Original_lCaption3, Original_lCaption4, Original_lCaption5, Original_lCaption6, Original_lCaption7, Original_lCaption8, Original_lCaption9, Original_lCaption10, Original_CreditItemLable, Original_TypeGroupsDesc, Original_ProdInfoFlag, Original_TypeGroupBaseRetrieve, Original_CopyTo, Original_DCaption1, Original_DCaption2, Original_DCaption3, Original_DCaption4, Original_DCaption5, Original_DCaption6, Original_DCaption7, Original_DCaption8, Original_DCaption9, Original_DCaption10, Original_CompleteAmountUpdateFlag, Original_OK1, Original_OK2, Original_OK3, Original_OK4, Original_OK5, Original_BaseAddRedFlag, Original_GoodCodeEditFlag, Original_BaseGoodCodeEditFlag, Original_ItemDesc5)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DSBaseTypeDelete(ByVal PTypeNo As Short) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            command.Parameters(0).Value = CType(PTypeNo,Short)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function DSBaseTypeInsert( _
                    ByVal MainClasCode As Global.System.Nullable(Of Short),  _
                    ByVal TypeNo As Short,  _
                    ByVal TypeDsc As String,  _
                    ByVal NoDsc As String,  _
                    ByVal InvFlag As Boolean,  _
                    ByVal DetailFlag1 As Byte,  _
                    ByVal DetailName1 As String,  _
                    ByVal BaseFlag As Boolean,  _
                    ByVal BaseName As String,  _
                    ByVal DetailFlag2 As Byte,  _
                    ByVal DetailName2 As String,  _
                    ByVal BaseTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal SerialName As String,  _
                    ByVal BaseReterive As Boolean,  _
                    ByVal SerialFlag As Boolean,  _
                    ByVal FeeFlag As Boolean,  _
                    ByVal SystemID As Byte,  _
                    ByVal _Auto As Boolean,  _
                    ByVal GoodReqFlag As Boolean,  _
                    ByVal ActiveFlag As Boolean,  _
                    ByVal CreditFlag As Short,  _
                    ByVal CreditLable As String,  _
                    ByVal CompRetFlag As Boolean,  _
                    ByVal LogicStock As Short,  _
                    ByVal BaseItemReterive As Boolean,  _
                    ByVal SecondUnitFlag As Boolean,  _
                    ByVal AddFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal RedFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal FeeRetrieveType As Short,  _
                    ByVal DescName1 As String,  _
                    ByVal DescName2 As String,  _
                    ByVal DescName3 As String,  _
                    ByVal DescName4 As String,  _
                    ByVal CustFlag As Byte,  _
                    ByVal ChapFileName As String,  _
                    ByVal classDefault1 As Global.System.Nullable(Of Short),  _
                    ByVal classDefault2 As Global.System.Nullable(Of Short),  _
                    ByVal compFlagName As String,  _
                    ByVal AllowRepeat As Boolean,  _
                    ByVal RowDescFlag As Boolean,  _
                    ByVal BaseItemEditFlag As Boolean,  _
                    ByVal ItemDesc1 As String,  _
                    ByVal ItemDesc2 As String,  _
                    ByVal ItemDesc3 As String,  _
                    ByVal ItemDesc4 As String,  _
                    ByVal CatType As Byte,  _
                    ByVal fromNo As Integer,  _
                    ByVal ToNo As Integer,  _
                    ByVal BaseControlFlag As Boolean,  _
                    ByVal BatchFlag As Boolean,  _
                    ByVal BatchEdit As Boolean,  _
                    ByVal classCode As Integer,  _
                    ByVal sortOrder As Short,  _
                    ByVal ModifyFlag As Boolean,  _
                    ByVal useAutoTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal recordCount As Integer,  _
                    ByVal sysType As Byte,  _
                    ByVal HideStock As Global.System.Nullable(Of Boolean),  _
                    ByVal orderFlag As Boolean,  _
                    ByVal creditItemFlag As Boolean,  _
                    ByVal lCaption1 As String,  _
                    ByVal lCaption2 As String,  _
                    ByVal lCaption3 As String,  _
                    ByVal lCaption4 As String,  _
                    ByVal lCaption5 As String,  _
                    ByVal lCaption6 As String,  _
                    ByVal lCaption7 As String,  _
                    ByVal lCaption8 As String,  _
                    ByVal lCaption9 As String,  _
                    ByVal lCaption10 As String,  _
                    ByVal CreditItemLable As String,  _
                    ByVal TypeGroupsDesc As String,  _
                    ByVal ProdInfoFlag As Boolean,  _
                    ByVal TypeGroupBaseRetrieve As Boolean,  _
                    ByVal CopyTo As String,  _
                    ByVal DCaption1 As String,  _
                    ByVal DCaption2 As String,  _
                    ByVal DCaption3 As String,  _
                    ByVal DCaption4 As String,  _
                    ByVal DCaption5 As String,  _
                    ByVal DCaption6 As String,  _
                    ByVal DCaption7 As String,  _
                    ByVal DCaption8 As String,  _
                    ByVal DCaption9 As String,  _
                    ByVal DCaption10 As String,  _
                    ByVal CompleteAmountUpdateFlag As Boolean,  _
                    ByVal OK1 As String,  _
                    ByVal OK2 As String,  _
                    ByVal OK3 As String,  _
                    ByVal OK4 As String,  _
                    ByVal OK5 As String,  _
                    ByVal BaseAddRedFlag As Boolean,  _
                    ByVal GoodCodeEditFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal BaseGoodCodeEditFlag As Boolean,  _
                    ByVal ItemDesc5 As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(2)
            If (MainClasCode.HasValue = true) Then
                command.Parameters(0).Value = CType(MainClasCode.Value,Short)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            command.Parameters(1).Value = CType(TypeNo,Short)
            If (TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TypeDsc")
            Else
                command.Parameters(2).Value = CType(TypeDsc,String)
            End If
            If (NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NoDsc")
            Else
                command.Parameters(3).Value = CType(NoDsc,String)
            End If
            command.Parameters(4).Value = CType(InvFlag,Boolean)
            command.Parameters(5).Value = CType(DetailFlag1,Byte)
            If (DetailName1 Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(DetailName1,String)
            End If
            command.Parameters(7).Value = CType(BaseFlag,Boolean)
            If (BaseName Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(BaseName,String)
            End If
            command.Parameters(9).Value = CType(DetailFlag2,Byte)
            If (DetailName2 Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(DetailName2,String)
            End If
            If (BaseTypeNo.HasValue = true) Then
                command.Parameters(11).Value = CType(BaseTypeNo.Value,Short)
            Else
                command.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SerialName Is Nothing) Then
                command.Parameters(12).Value = Global.System.DBNull.Value
            Else
                command.Parameters(12).Value = CType(SerialName,String)
            End If
            command.Parameters(13).Value = CType(BaseReterive,Boolean)
            command.Parameters(14).Value = CType(SerialFlag,Boolean)
            command.Parameters(15).Value = CType(FeeFlag,Boolean)
            command.Parameters(16).Value = CType(SystemID,Byte)
            command.Parameters(17).Value = CType(_Auto,Boolean)
            command.Parameters(18).Value = CType(GoodReqFlag,Boolean)
            command.Parameters(19).Value = CType(ActiveFlag,Boolean)
            command.Parameters(20).Value = CType(CreditFlag,Short)
            If (CreditLable Is Nothing) Then
                command.Parameters(21).Value = Global.System.DBNull.Value
            Else
                command.Parameters(21).Value = CType(CreditLable,String)
            End If
            command.Parameters(22).Value = CType(CompRetFlag,Boolean)
            command.Parameters(23).Value = CType(LogicStock,Short)
            command.Parameters(24).Value = CType(BaseItemReterive,Boolean)
            command.Parameters(25).Value = CType(SecondUnitFlag,Boolean)
            If (AddFlag.HasValue = true) Then
                command.Parameters(26).Value = CType(AddFlag.Value,Boolean)
            Else
                command.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (RedFlag.HasValue = true) Then
                command.Parameters(27).Value = CType(RedFlag.Value,Boolean)
            Else
                command.Parameters(27).Value = Global.System.DBNull.Value
            End If
            command.Parameters(28).Value = CType(FeeRetrieveType,Short)
            If (DescName1 Is Nothing) Then
                command.Parameters(29).Value = Global.System.DBNull.Value
            Else
                command.Parameters(29).Value = CType(DescName1,String)
            End If
            If (DescName2 Is Nothing) Then
                command.Parameters(30).Value = Global.System.DBNull.Value
            Else
                command.Parameters(30).Value = CType(DescName2,String)
            End If
            If (DescName3 Is Nothing) Then
                command.Parameters(31).Value = Global.System.DBNull.Value
            Else
                command.Parameters(31).Value = CType(DescName3,String)
            End If
            If (DescName4 Is Nothing) Then
                command.Parameters(32).Value = Global.System.DBNull.Value
            Else
                command.Parameters(32).Value = CType(DescName4,String)
            End If
            command.Parameters(33).Value = CType(CustFlag,Byte)
            If (ChapFileName Is Nothing) Then
                command.Parameters(34).Value = Global.System.DBNull.Value
            Else
                command.Parameters(34).Value = CType(ChapFileName,String)
            End If
            If (classDefault1.HasValue = true) Then
                command.Parameters(35).Value = CType(classDefault1.Value,Short)
            Else
                command.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (classDefault2.HasValue = true) Then
                command.Parameters(36).Value = CType(classDefault2.Value,Short)
            Else
                command.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("compFlagName")
            Else
                command.Parameters(37).Value = CType(compFlagName,String)
            End If
            command.Parameters(38).Value = CType(AllowRepeat,Boolean)
            command.Parameters(39).Value = CType(RowDescFlag,Boolean)
            command.Parameters(40).Value = CType(BaseItemEditFlag,Boolean)
            If (ItemDesc1 Is Nothing) Then
                command.Parameters(41).Value = Global.System.DBNull.Value
            Else
                command.Parameters(41).Value = CType(ItemDesc1,String)
            End If
            If (ItemDesc2 Is Nothing) Then
                command.Parameters(42).Value = Global.System.DBNull.Value
            Else
                command.Parameters(42).Value = CType(ItemDesc2,String)
            End If
            If (ItemDesc3 Is Nothing) Then
                command.Parameters(43).Value = Global.System.DBNull.Value
            Else
                command.Parameters(43).Value = CType(ItemDesc3,String)
            End If
            If (ItemDesc4 Is Nothing) Then
                command.Parameters(44).Value = Global.System.DBNull.Value
            Else
                command.Parameters(44).Value = CType(ItemDesc4,String)
            End If
            command.Parameters(45).Value = CType(CatType,Byte)
            command.Parameters(46).Value = CType(fromNo,Integer)
            command.Parameters(47).Value = CType(ToNo,Integer)
            command.Parameters(48).Value = CType(BaseControlFlag,Boolean)
            command.Parameters(49).Value = CType(BatchFlag,Boolean)
            command.Parameters(50).Value = CType(BatchEdit,Boolean)
            command.Parameters(51).Value = CType(classCode,Integer)
            command.Parameters(52).Value = CType(sortOrder,Short)
            command.Parameters(53).Value = CType(ModifyFlag,Boolean)
            If (useAutoTypeNo.HasValue = true) Then
                command.Parameters(54).Value = CType(useAutoTypeNo.Value,Short)
            Else
                command.Parameters(54).Value = Global.System.DBNull.Value
            End If
            command.Parameters(55).Value = CType(recordCount,Integer)
            command.Parameters(56).Value = CType(sysType,Byte)
            If (HideStock.HasValue = true) Then
                command.Parameters(57).Value = CType(HideStock.Value,Boolean)
            Else
                command.Parameters(57).Value = Global.System.DBNull.Value
            End If
            command.Parameters(58).Value = CType(orderFlag,Boolean)
            command.Parameters(59).Value = CType(creditItemFlag,Boolean)
            If (lCaption1 Is Nothing) Then
                command.Parameters(60).Value = Global.System.DBNull.Value
            Else
                command.Parameters(60).Value = CType(lCaption1,String)
            End If
            If (lCaption2 Is Nothing) Then
                command.Parameters(61).Value = Global.System.DBNull.Value
            Else
                command.Parameters(61).Value = CType(lCaption2,String)
            End If
            If (lCaption3 Is Nothing) Then
                command.Parameters(62).Value = Global.System.DBNull.Value
            Else
                command.Parameters(62).Value = CType(lCaption3,String)
            End If
            If (lCaption4 Is Nothing) Then
                command.Parameters(63).Value = Global.System.DBNull.Value
            Else
                command.Parameters(63).Value = CType(lCaption4,String)
            End If
            If (lCaption5 Is Nothing) Then
                command.Parameters(64).Value = Global.System.DBNull.Value
            Else
                command.Parameters(64).Value = CType(lCaption5,String)
            End If
            If (lCaption6 Is Nothing) Then
                command.Parameters(65).Value = Global.System.DBNull.Value
            Else
                command.Parameters(65).Value = CType(lCaption6,String)
            End If
            If (lCaption7 Is Nothing) Then
                command.Parameters(66).Value = Global.System.DBNull.Value
            Else
                command.Parameters(66).Value = CType(lCaption7,String)
            End If
            If (lCaption8 Is Nothing) Then
                command.Parameters(67).Value = Global.System.DBNull.Value
            Else
                command.Parameters(67).Value = CType(lCaption8,String)
            End If
            If (lCaption9 Is Nothing) Then
                command.Parameters(68).Value = Global.System.DBNull.Value
            Else
                command.Parameters(68).Value = CType(lCaption9,String)
            End If
            If (lCaption10 Is Nothing) Then
                command.Parameters(69).Value = Global.System.DBNull.Value
            Else
                command.Parameters(69).Value = CType(lCaption10,String)
            End If
            If (CreditItemLable Is Nothing) Then
                command.Parameters(70).Value = Global.System.DBNull.Value
            Else
                command.Parameters(70).Value = CType(CreditItemLable,String)
            End If
            If (TypeGroupsDesc Is Nothing) Then
                command.Parameters(71).Value = Global.System.DBNull.Value
            Else
                command.Parameters(71).Value = CType(TypeGroupsDesc,String)
            End If
            command.Parameters(72).Value = CType(ProdInfoFlag,Boolean)
            command.Parameters(73).Value = CType(TypeGroupBaseRetrieve,Boolean)
            If (CopyTo Is Nothing) Then
                command.Parameters(74).Value = Global.System.DBNull.Value
            Else
                command.Parameters(74).Value = CType(CopyTo,String)
            End If
            If (DCaption1 Is Nothing) Then
                command.Parameters(75).Value = Global.System.DBNull.Value
            Else
                command.Parameters(75).Value = CType(DCaption1,String)
            End If
            If (DCaption2 Is Nothing) Then
                command.Parameters(76).Value = Global.System.DBNull.Value
            Else
                command.Parameters(76).Value = CType(DCaption2,String)
            End If
            If (DCaption3 Is Nothing) Then
                command.Parameters(77).Value = Global.System.DBNull.Value
            Else
                command.Parameters(77).Value = CType(DCaption3,String)
            End If
            If (DCaption4 Is Nothing) Then
                command.Parameters(78).Value = Global.System.DBNull.Value
            Else
                command.Parameters(78).Value = CType(DCaption4,String)
            End If
            If (DCaption5 Is Nothing) Then
                command.Parameters(79).Value = Global.System.DBNull.Value
            Else
                command.Parameters(79).Value = CType(DCaption5,String)
            End If
            If (DCaption6 Is Nothing) Then
                command.Parameters(80).Value = Global.System.DBNull.Value
            Else
                command.Parameters(80).Value = CType(DCaption6,String)
            End If
            If (DCaption7 Is Nothing) Then
                command.Parameters(81).Value = Global.System.DBNull.Value
            Else
                command.Parameters(81).Value = CType(DCaption7,String)
            End If
            If (DCaption8 Is Nothing) Then
                command.Parameters(82).Value = Global.System.DBNull.Value
            Else
                command.Parameters(82).Value = CType(DCaption8,String)
            End If
            If (DCaption9 Is Nothing) Then
                command.Parameters(83).Value = Global.System.DBNull.Value
            Else
                command.Parameters(83).Value = CType(DCaption9,String)
            End If
            If (DCaption10 Is Nothing) Then
                command.Parameters(84).Value = Global.System.DBNull.Value
            Else
                command.Parameters(84).Value = CType(DCaption10,String)
            End If
            command.Parameters(85).Value = CType(CompleteAmountUpdateFlag,Boolean)
            If (OK1 Is Nothing) Then
                command.Parameters(86).Value = Global.System.DBNull.Value
            Else
                command.Parameters(86).Value = CType(OK1,String)
            End If
            If (OK2 Is Nothing) Then
                command.Parameters(87).Value = Global.System.DBNull.Value
            Else
                command.Parameters(87).Value = CType(OK2,String)
            End If
            If (OK3 Is Nothing) Then
                command.Parameters(88).Value = Global.System.DBNull.Value
            Else
                command.Parameters(88).Value = CType(OK3,String)
            End If
            If (OK4 Is Nothing) Then
                command.Parameters(89).Value = Global.System.DBNull.Value
            Else
                command.Parameters(89).Value = CType(OK4,String)
            End If
            If (OK5 Is Nothing) Then
                command.Parameters(90).Value = Global.System.DBNull.Value
            Else
                command.Parameters(90).Value = CType(OK5,String)
            End If
            command.Parameters(91).Value = CType(BaseAddRedFlag,Boolean)
            If (GoodCodeEditFlag.HasValue = true) Then
                command.Parameters(92).Value = CType(GoodCodeEditFlag.Value,Boolean)
            Else
                command.Parameters(92).Value = Global.System.DBNull.Value
            End If
            command.Parameters(93).Value = CType(BaseGoodCodeEditFlag,Boolean)
            If (ItemDesc5 Is Nothing) Then
                command.Parameters(94).Value = Global.System.DBNull.Value
            Else
                command.Parameters(94).Value = CType(ItemDesc5,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
    End Class
    
End Namespace
