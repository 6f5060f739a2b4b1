Option Strict Off
Option Explicit On

Namespace JMTypesDatasetTableAdapters
    
    Partial Public Class BaseTypeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function DSBaseTypeUpdate( _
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
                    ByVal IsNull_MainClasCode As Global.System.Nullable(Of Integer),  _
                    ByVal Original_MainClasCode As Global.System.Nullable(Of Short),  _
                    ByVal Original_TypeNo As Short,  _
                    ByVal Original_TypeDsc As String,  _
                    ByVal Original_NoDsc As String,  _
                    ByVal Original_InvFlag As Boolean,  _
                    ByVal Original_DetailFlag1 As Byte,  _
                    ByVal IsNull_DetailName1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DetailName1 As String,  _
                    ByVal Original_BaseFlag As Boolean,  _
                    ByVal IsNull_BaseName As Global.System.Nullable(Of Integer),  _
                    ByVal Original_BaseName As String,  _
                    ByVal Original_DetailFlag2 As Byte,  _
                    ByVal IsNull_DetailName2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DetailName2 As String,  _
                    ByVal IsNull_BaseTypeNo As Global.System.Nullable(Of Integer),  _
                    ByVal Original_BaseTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal IsNull_SerialName As Global.System.Nullable(Of Integer),  _
                    ByVal Original_SerialName As String,  _
                    ByVal Original_BaseReterive As Boolean,  _
                    ByVal Original_SerialFlag As Boolean,  _
                    ByVal Original_FeeFlag As Boolean,  _
                    ByVal Original_SystemID As Byte,  _
                    ByVal Original_Auto As Boolean,  _
                    ByVal Original_GoodReqFlag As Boolean,  _
                    ByVal Original_ActiveFlag As Boolean,  _
                    ByVal Original_CreditFlag As Short,  _
                    ByVal IsNull_CreditLable As Global.System.Nullable(Of Integer),  _
                    ByVal Original_CreditLable As String,  _
                    ByVal Original_CompRetFlag As Boolean,  _
                    ByVal Original_LogicStock As Short,  _
                    ByVal Original_BaseItemReterive As Boolean,  _
                    ByVal Original_SecondUnitFlag As Boolean,  _
                    ByVal IsNull_AddFlag As Global.System.Nullable(Of Integer),  _
                    ByVal Original_AddFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal IsNull_RedFlag As Global.System.Nullable(Of Integer),  _
                    ByVal Original_RedFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_FeeRetrieveType As Short,  _
                    ByVal IsNull_DescName1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DescName1 As String,  _
                    ByVal IsNull_DescName2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DescName2 As String,  _
                    ByVal IsNull_DescName3 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DescName3 As String,  _
                    ByVal IsNull_DescName4 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DescName4 As String,  _
                    ByVal Original_CustFlag As Byte,  _
                    ByVal IsNull_ChapFileName As Global.System.Nullable(Of Integer),  _
                    ByVal Original_ChapFileName As String,  _
                    ByVal IsNull_classDefault1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_classDefault1 As Global.System.Nullable(Of Short),  _
                    ByVal IsNull_classDefault2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_classDefault2 As Global.System.Nullable(Of Short),  _
                    ByVal Original_compFlagName As String,  _
                    ByVal Original_AllowRepeat As Boolean,  _
                    ByVal Original_RowDescFlag As Boolean,  _
                    ByVal Original_BaseItemEditFlag As Boolean,  _
                    ByVal IsNull_ItemDesc1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_ItemDesc1 As String,  _
                    ByVal IsNull_ItemDesc2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_ItemDesc2 As String,  _
                    ByVal IsNull_ItemDesc3 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_ItemDesc3 As String,  _
                    ByVal IsNull_ItemDesc4 As Global.System.Nullable(Of Integer),  _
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
                    ByVal IsNull_useAutoTypeNo As Global.System.Nullable(Of Integer),  _
                    ByVal Original_useAutoTypeNo As Global.System.Nullable(Of Short),  _
                    ByVal Original_recordCount As Integer,  _
                    ByVal Original_sysType As Byte,  _
                    ByVal IsNull_HideStock As Global.System.Nullable(Of Integer),  _
                    ByVal Original_HideStock As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_orderFlag As Boolean,  _
                    ByVal Original_creditItemFlag As Boolean,  _
                    ByVal IsNull_lCaption1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption1 As String,  _
                    ByVal IsNull_lCaption2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption2 As String,  _
                    ByVal IsNull_lCaption3 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption3 As String,  _
                    ByVal IsNull_lCaption4 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption4 As String,  _
                    ByVal IsNull_lCaption5 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption5 As String,  _
                    ByVal IsNull_lCaption6 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption6 As String,  _
                    ByVal IsNull_lCaption7 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption7 As String,  _
                    ByVal IsNull_lCaption8 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption8 As String,  _
                    ByVal IsNull_lCaption9 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption9 As String,  _
                    ByVal IsNull_lCaption10 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_lCaption10 As String,  _
                    ByVal IsNull_CreditItemLable As Global.System.Nullable(Of Integer),  _
                    ByVal Original_CreditItemLable As String,  _
                    ByVal IsNull_TypeGroupsDesc As Global.System.Nullable(Of Integer),  _
                    ByVal Original_TypeGroupsDesc As String,  _
                    ByVal Original_ProdInfoFlag As Boolean,  _
                    ByVal Original_TypeGroupBaseRetrieve As Boolean,  _
                    ByVal IsNull_CopyTo As Global.System.Nullable(Of Integer),  _
                    ByVal Original_CopyTo As String,  _
                    ByVal IsNull_DCaption1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption1 As String,  _
                    ByVal IsNull_DCaption2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption2 As String,  _
                    ByVal IsNull_DCaption3 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption3 As String,  _
                    ByVal IsNull_DCaption4 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption4 As String,  _
                    ByVal IsNull_DCaption5 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption5 As String,  _
                    ByVal IsNull_DCaption6 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption6 As String,  _
                    ByVal IsNull_DCaption7 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption7 As String,  _
                    ByVal IsNull_DCaption8 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption8 As String,  _
                    ByVal IsNull_DCaption9 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption9 As String,  _
                    ByVal IsNull_DCaption10 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_DCaption10 As String,  _
                    ByVal Original_CompleteAmountUpdateFlag As Boolean,  _
                    ByVal IsNull_OK1 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_OK1 As String,  _
                    ByVal IsNull_OK2 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_OK2 As String,  _
                    ByVal IsNull_OK3 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_OK3 As String,  _
                    ByVal IsNull_OK4 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_OK4 As String,  _
                    ByVal IsNull_OK5 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_OK5 As String,  _
                    ByVal Original_BaseAddRedFlag As Boolean,  _
                    ByVal IsNull_GoodCodeEditFlag As Global.System.Nullable(Of Integer),  _
                    ByVal Original_GoodCodeEditFlag As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_BaseGoodCodeEditFlag As Boolean,  _
                    ByVal IsNull_ItemDesc5 As Global.System.Nullable(Of Integer),  _
                    ByVal Original_ItemDesc5 As String,  _
                    ByVal TypeNo As Short) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(3)
            If (MainClasCode.HasValue = true) Then
                command.Parameters(0).Value = CType(MainClasCode.Value,Short)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TypeDsc")
            Else
                command.Parameters(1).Value = CType(TypeDsc,String)
            End If
            If (NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NoDsc")
            Else
                command.Parameters(2).Value = CType(NoDsc,String)
            End If
            command.Parameters(3).Value = CType(InvFlag,Boolean)
            command.Parameters(4).Value = CType(DetailFlag1,Byte)
            If (DetailName1 Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(DetailName1,String)
            End If
            command.Parameters(6).Value = CType(BaseFlag,Boolean)
            If (BaseName Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(BaseName,String)
            End If
            command.Parameters(8).Value = CType(DetailFlag2,Byte)
            If (DetailName2 Is Nothing) Then
                command.Parameters(9).Value = Global.System.DBNull.Value
            Else
                command.Parameters(9).Value = CType(DetailName2,String)
            End If
            If (BaseTypeNo.HasValue = true) Then
                command.Parameters(10).Value = CType(BaseTypeNo.Value,Short)
            Else
                command.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (SerialName Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(SerialName,String)
            End If
            command.Parameters(12).Value = CType(BaseReterive,Boolean)
            command.Parameters(13).Value = CType(SerialFlag,Boolean)
            command.Parameters(14).Value = CType(FeeFlag,Boolean)
            command.Parameters(15).Value = CType(SystemID,Byte)
            command.Parameters(16).Value = CType(_Auto,Boolean)
            command.Parameters(17).Value = CType(GoodReqFlag,Boolean)
            command.Parameters(18).Value = CType(ActiveFlag,Boolean)
            command.Parameters(19).Value = CType(CreditFlag,Short)
            If (CreditLable Is Nothing) Then
                command.Parameters(20).Value = Global.System.DBNull.Value
            Else
                command.Parameters(20).Value = CType(CreditLable,String)
            End If
            command.Parameters(21).Value = CType(CompRetFlag,Boolean)
            command.Parameters(22).Value = CType(LogicStock,Short)
            command.Parameters(23).Value = CType(BaseItemReterive,Boolean)
            command.Parameters(24).Value = CType(SecondUnitFlag,Boolean)
            If (AddFlag.HasValue = true) Then
                command.Parameters(25).Value = CType(AddFlag.Value,Boolean)
            Else
                command.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (RedFlag.HasValue = true) Then
                command.Parameters(26).Value = CType(RedFlag.Value,Boolean)
            Else
                command.Parameters(26).Value = Global.System.DBNull.Value
            End If
            command.Parameters(27).Value = CType(FeeRetrieveType,Short)
            If (DescName1 Is Nothing) Then
                command.Parameters(28).Value = Global.System.DBNull.Value
            Else
                command.Parameters(28).Value = CType(DescName1,String)
            End If
            If (DescName2 Is Nothing) Then
                command.Parameters(29).Value = Global.System.DBNull.Value
            Else
                command.Parameters(29).Value = CType(DescName2,String)
            End If
            If (DescName3 Is Nothing) Then
                command.Parameters(30).Value = Global.System.DBNull.Value
            Else
                command.Parameters(30).Value = CType(DescName3,String)
            End If
            If (DescName4 Is Nothing) Then
                command.Parameters(31).Value = Global.System.DBNull.Value
            Else
                command.Parameters(31).Value = CType(DescName4,String)
            End If
            command.Parameters(32).Value = CType(CustFlag,Byte)
            If (ChapFileName Is Nothing) Then
                command.Parameters(33).Value = Global.System.DBNull.Value
            Else
                command.Parameters(33).Value = CType(ChapFileName,String)
            End If
            If (classDefault1.HasValue = true) Then
                command.Parameters(34).Value = CType(classDefault1.Value,Short)
            Else
                command.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (classDefault2.HasValue = true) Then
                command.Parameters(35).Value = CType(classDefault2.Value,Short)
            Else
                command.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("compFlagName")
            Else
                command.Parameters(36).Value = CType(compFlagName,String)
            End If
            command.Parameters(37).Value = CType(AllowRepeat,Boolean)
            command.Parameters(38).Value = CType(RowDescFlag,Boolean)
            command.Parameters(39).Value = CType(BaseItemEditFlag,Boolean)
            If (ItemDesc1 Is Nothing) Then
                command.Parameters(40).Value = Global.System.DBNull.Value
            Else
                command.Parameters(40).Value = CType(ItemDesc1,String)
            End If
            If (ItemDesc2 Is Nothing) Then
                command.Parameters(41).Value = Global.System.DBNull.Value
            Else
                command.Parameters(41).Value = CType(ItemDesc2,String)
            End If
            If (ItemDesc3 Is Nothing) Then
                command.Parameters(42).Value = Global.System.DBNull.Value
            Else
                command.Parameters(42).Value = CType(ItemDesc3,String)
            End If
            If (ItemDesc4 Is Nothing) Then
                command.Parameters(43).Value = Global.System.DBNull.Value
            Else
                command.Parameters(43).Value = CType(ItemDesc4,String)
            End If
            command.Parameters(44).Value = CType(CatType,Byte)
            command.Parameters(45).Value = CType(fromNo,Integer)
            command.Parameters(46).Value = CType(ToNo,Integer)
            command.Parameters(47).Value = CType(BaseControlFlag,Boolean)
            command.Parameters(48).Value = CType(BatchFlag,Boolean)
            command.Parameters(49).Value = CType(BatchEdit,Boolean)
            command.Parameters(50).Value = CType(classCode,Integer)
            command.Parameters(51).Value = CType(sortOrder,Short)
            command.Parameters(52).Value = CType(ModifyFlag,Boolean)
            If (useAutoTypeNo.HasValue = true) Then
                command.Parameters(53).Value = CType(useAutoTypeNo.Value,Short)
            Else
                command.Parameters(53).Value = Global.System.DBNull.Value
            End If
            command.Parameters(54).Value = CType(recordCount,Integer)
            command.Parameters(55).Value = CType(sysType,Byte)
            If (HideStock.HasValue = true) Then
                command.Parameters(56).Value = CType(HideStock.Value,Boolean)
            Else
                command.Parameters(56).Value = Global.System.DBNull.Value
            End If
            command.Parameters(57).Value = CType(orderFlag,Boolean)
            command.Parameters(58).Value = CType(creditItemFlag,Boolean)
            If (lCaption1 Is Nothing) Then
                command.Parameters(59).Value = Global.System.DBNull.Value
            Else
                command.Parameters(59).Value = CType(lCaption1,String)
            End If
            If (lCaption2 Is Nothing) Then
                command.Parameters(60).Value = Global.System.DBNull.Value
            Else
                command.Parameters(60).Value = CType(lCaption2,String)
            End If
            If (lCaption3 Is Nothing) Then
                command.Parameters(61).Value = Global.System.DBNull.Value
            Else
                command.Parameters(61).Value = CType(lCaption3,String)
            End If
            If (lCaption4 Is Nothing) Then
                command.Parameters(62).Value = Global.System.DBNull.Value
            Else
                command.Parameters(62).Value = CType(lCaption4,String)
            End If
            If (lCaption5 Is Nothing) Then
                command.Parameters(63).Value = Global.System.DBNull.Value
            Else
                command.Parameters(63).Value = CType(lCaption5,String)
            End If
            If (lCaption6 Is Nothing) Then
                command.Parameters(64).Value = Global.System.DBNull.Value
            Else
                command.Parameters(64).Value = CType(lCaption6,String)
            End If
            If (lCaption7 Is Nothing) Then
                command.Parameters(65).Value = Global.System.DBNull.Value
            Else
                command.Parameters(65).Value = CType(lCaption7,String)
            End If
            If (lCaption8 Is Nothing) Then
                command.Parameters(66).Value = Global.System.DBNull.Value
            Else
                command.Parameters(66).Value = CType(lCaption8,String)
            End If
            If (lCaption9 Is Nothing) Then
                command.Parameters(67).Value = Global.System.DBNull.Value
            Else
                command.Parameters(67).Value = CType(lCaption9,String)
            End If
            If (lCaption10 Is Nothing) Then
                command.Parameters(68).Value = Global.System.DBNull.Value
            Else
                command.Parameters(68).Value = CType(lCaption10,String)
            End If
            If (CreditItemLable Is Nothing) Then
                command.Parameters(69).Value = Global.System.DBNull.Value
            Else
                command.Parameters(69).Value = CType(CreditItemLable,String)
            End If
            If (TypeGroupsDesc Is Nothing) Then
                command.Parameters(70).Value = Global.System.DBNull.Value
            Else
                command.Parameters(70).Value = CType(TypeGroupsDesc,String)
            End If
            command.Parameters(71).Value = CType(ProdInfoFlag,Boolean)
            command.Parameters(72).Value = CType(TypeGroupBaseRetrieve,Boolean)
            If (CopyTo Is Nothing) Then
                command.Parameters(73).Value = Global.System.DBNull.Value
            Else
                command.Parameters(73).Value = CType(CopyTo,String)
            End If
            If (DCaption1 Is Nothing) Then
                command.Parameters(74).Value = Global.System.DBNull.Value
            Else
                command.Parameters(74).Value = CType(DCaption1,String)
            End If
            If (DCaption2 Is Nothing) Then
                command.Parameters(75).Value = Global.System.DBNull.Value
            Else
                command.Parameters(75).Value = CType(DCaption2,String)
            End If
            If (DCaption3 Is Nothing) Then
                command.Parameters(76).Value = Global.System.DBNull.Value
            Else
                command.Parameters(76).Value = CType(DCaption3,String)
            End If
            If (DCaption4 Is Nothing) Then
                command.Parameters(77).Value = Global.System.DBNull.Value
            Else
                command.Parameters(77).Value = CType(DCaption4,String)
            End If
            If (DCaption5 Is Nothing) Then
                command.Parameters(78).Value = Global.System.DBNull.Value
            Else
                command.Parameters(78).Value = CType(DCaption5,String)
            End If
            If (DCaption6 Is Nothing) Then
                command.Parameters(79).Value = Global.System.DBNull.Value
            Else
                command.Parameters(79).Value = CType(DCaption6,String)
            End If
            If (DCaption7 Is Nothing) Then
                command.Parameters(80).Value = Global.System.DBNull.Value
            Else
                command.Parameters(80).Value = CType(DCaption7,String)
            End If
            If (DCaption8 Is Nothing) Then
                command.Parameters(81).Value = Global.System.DBNull.Value
            Else
                command.Parameters(81).Value = CType(DCaption8,String)
            End If
            If (DCaption9 Is Nothing) Then
                command.Parameters(82).Value = Global.System.DBNull.Value
            Else
                command.Parameters(82).Value = CType(DCaption9,String)
            End If
            If (DCaption10 Is Nothing) Then
                command.Parameters(83).Value = Global.System.DBNull.Value
            Else
                command.Parameters(83).Value = CType(DCaption10,String)
            End If
            command.Parameters(84).Value = CType(CompleteAmountUpdateFlag,Boolean)
            If (OK1 Is Nothing) Then
                command.Parameters(85).Value = Global.System.DBNull.Value
            Else
                command.Parameters(85).Value = CType(OK1,String)
            End If
            If (OK2 Is Nothing) Then
                command.Parameters(86).Value = Global.System.DBNull.Value
            Else
                command.Parameters(86).Value = CType(OK2,String)
            End If
            If (OK3 Is Nothing) Then
                command.Parameters(87).Value = Global.System.DBNull.Value
            Else
                command.Parameters(87).Value = CType(OK3,String)
            End If
            If (OK4 Is Nothing) Then
                command.Parameters(88).Value = Global.System.DBNull.Value
            Else
                command.Parameters(88).Value = CType(OK4,String)
            End If
            If (OK5 Is Nothing) Then
                command.Parameters(89).Value = Global.System.DBNull.Value
            Else
                command.Parameters(89).Value = CType(OK5,String)
            End If
            command.Parameters(90).Value = CType(BaseAddRedFlag,Boolean)
            If (GoodCodeEditFlag.HasValue = true) Then
                command.Parameters(91).Value = CType(GoodCodeEditFlag.Value,Boolean)
            Else
                command.Parameters(91).Value = Global.System.DBNull.Value
            End If
            command.Parameters(92).Value = CType(BaseGoodCodeEditFlag,Boolean)
            If (ItemDesc5 Is Nothing) Then
                command.Parameters(93).Value = Global.System.DBNull.Value
            Else
                command.Parameters(93).Value = CType(ItemDesc5,String)
            End If
            If (IsNull_MainClasCode.HasValue = true) Then
                command.Parameters(94).Value = CType(IsNull_MainClasCode.Value,Integer)
            Else
                command.Parameters(94).Value = Global.System.DBNull.Value
            End If
            If (Original_MainClasCode.HasValue = true) Then
                command.Parameters(95).Value = CType(Original_MainClasCode.Value,Short)
            Else
                command.Parameters(95).Value = Global.System.DBNull.Value
            End If
            command.Parameters(96).Value = CType(Original_TypeNo,Short)
            If (Original_TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TypeDsc")
            Else
                command.Parameters(97).Value = CType(Original_TypeDsc,String)
            End If
            If (Original_NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_NoDsc")
            Else
                command.Parameters(98).Value = CType(Original_NoDsc,String)
            End If
            command.Parameters(99).Value = CType(Original_InvFlag,Boolean)
            command.Parameters(100).Value = CType(Original_DetailFlag1,Byte)
            If (IsNull_DetailName1.HasValue = true) Then
                command.Parameters(101).Value = CType(IsNull_DetailName1.Value,Integer)
            Else
                command.Parameters(101).Value = Global.System.DBNull.Value
            End If
            If (Original_DetailName1 Is Nothing) Then
                command.Parameters(102).Value = Global.System.DBNull.Value
            Else
                command.Parameters(102).Value = CType(Original_DetailName1,String)
            End If
            command.Parameters(103).Value = CType(Original_BaseFlag,Boolean)
            If (IsNull_BaseName.HasValue = true) Then
                command.Parameters(104).Value = CType(IsNull_BaseName.Value,Integer)
            Else
                command.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (Original_BaseName Is Nothing) Then
                command.Parameters(105).Value = Global.System.DBNull.Value
            Else
                command.Parameters(105).Value = CType(Original_BaseName,String)
            End If
            command.Parameters(106).Value = CType(Original_DetailFlag2,Byte)
            If (IsNull_DetailName2.HasValue = true) Then
                command.Parameters(107).Value = CType(IsNull_DetailName2.Value,Integer)
            Else
                command.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Original_DetailName2 Is Nothing) Then
                command.Parameters(108).Value = Global.System.DBNull.Value
            Else
                command.Parameters(108).Value = CType(Original_DetailName2,String)
            End If
            If (IsNull_BaseTypeNo.HasValue = true) Then
                command.Parameters(109).Value = CType(IsNull_BaseTypeNo.Value,Integer)
            Else
                command.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (Original_BaseTypeNo.HasValue = true) Then
                command.Parameters(110).Value = CType(Original_BaseTypeNo.Value,Short)
            Else
                command.Parameters(110).Value = Global.System.DBNull.Value
            End If
            If (IsNull_SerialName.HasValue = true) Then
                command.Parameters(111).Value = CType(IsNull_SerialName.Value,Integer)
            Else
                command.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_SerialName Is Nothing) Then
                command.Parameters(112).Value = Global.System.DBNull.Value
            Else
                command.Parameters(112).Value = CType(Original_SerialName,String)
            End If
            command.Parameters(113).Value = CType(Original_BaseReterive,Boolean)
            command.Parameters(114).Value = CType(Original_SerialFlag,Boolean)
            command.Parameters(115).Value = CType(Original_FeeFlag,Boolean)
            command.Parameters(116).Value = CType(Original_SystemID,Byte)
            command.Parameters(117).Value = CType(Original_Auto,Boolean)
            command.Parameters(118).Value = CType(Original_GoodReqFlag,Boolean)
            command.Parameters(119).Value = CType(Original_ActiveFlag,Boolean)
            command.Parameters(120).Value = CType(Original_CreditFlag,Short)
            If (IsNull_CreditLable.HasValue = true) Then
                command.Parameters(121).Value = CType(IsNull_CreditLable.Value,Integer)
            Else
                command.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_CreditLable Is Nothing) Then
                command.Parameters(122).Value = Global.System.DBNull.Value
            Else
                command.Parameters(122).Value = CType(Original_CreditLable,String)
            End If
            command.Parameters(123).Value = CType(Original_CompRetFlag,Boolean)
            command.Parameters(124).Value = CType(Original_LogicStock,Short)
            command.Parameters(125).Value = CType(Original_BaseItemReterive,Boolean)
            command.Parameters(126).Value = CType(Original_SecondUnitFlag,Boolean)
            If (IsNull_AddFlag.HasValue = true) Then
                command.Parameters(127).Value = CType(IsNull_AddFlag.Value,Integer)
            Else
                command.Parameters(127).Value = Global.System.DBNull.Value
            End If
            If (Original_AddFlag.HasValue = true) Then
                command.Parameters(128).Value = CType(Original_AddFlag.Value,Boolean)
            Else
                command.Parameters(128).Value = Global.System.DBNull.Value
            End If
            If (IsNull_RedFlag.HasValue = true) Then
                command.Parameters(129).Value = CType(IsNull_RedFlag.Value,Integer)
            Else
                command.Parameters(129).Value = Global.System.DBNull.Value
            End If
            If (Original_RedFlag.HasValue = true) Then
                command.Parameters(130).Value = CType(Original_RedFlag.Value,Boolean)
            Else
                command.Parameters(130).Value = Global.System.DBNull.Value
            End If
            command.Parameters(131).Value = CType(Original_FeeRetrieveType,Short)
            If (IsNull_DescName1.HasValue = true) Then
                command.Parameters(132).Value = CType(IsNull_DescName1.Value,Integer)
            Else
                command.Parameters(132).Value = Global.System.DBNull.Value
            End If
            If (Original_DescName1 Is Nothing) Then
                command.Parameters(133).Value = Global.System.DBNull.Value
            Else
                command.Parameters(133).Value = CType(Original_DescName1,String)
            End If
            If (IsNull_DescName2.HasValue = true) Then
                command.Parameters(134).Value = CType(IsNull_DescName2.Value,Integer)
            Else
                command.Parameters(134).Value = Global.System.DBNull.Value
            End If
            If (Original_DescName2 Is Nothing) Then
                command.Parameters(135).Value = Global.System.DBNull.Value
            Else
                command.Parameters(135).Value = CType(Original_DescName2,String)
            End If
            If (IsNull_DescName3.HasValue = true) Then
                command.Parameters(136).Value = CType(IsNull_DescName3.Value,Integer)
            Else
                command.Parameters(136).Value = Global.System.DBNull.Value
            End If
            If (Original_DescName3 Is Nothing) Then
                command.Parameters(137).Value = Global.System.DBNull.Value
            Else
                command.Parameters(137).Value = CType(Original_DescName3,String)
            End If
            If (IsNull_DescName4.HasValue = true) Then
                command.Parameters(138).Value = CType(IsNull_DescName4.Value,Integer)
            Else
                command.Parameters(138).Value = Global.System.DBNull.Value
            End If
            If (Original_DescName4 Is Nothing) Then
                command.Parameters(139).Value = Global.System.DBNull.Value
            Else
                command.Parameters(139).Value = CType(Original_DescName4,String)
            End If
            command.Parameters(140).Value = CType(Original_CustFlag,Byte)
            If (IsNull_ChapFileName.HasValue = true) Then
                command.Parameters(141).Value = CType(IsNull_ChapFileName.Value,Integer)
            Else
                command.Parameters(141).Value = Global.System.DBNull.Value
            End If
            If (Original_ChapFileName Is Nothing) Then
                command.Parameters(142).Value = Global.System.DBNull.Value
            Else
                command.Parameters(142).Value = CType(Original_ChapFileName,String)
            End If
            If (IsNull_classDefault1.HasValue = true) Then
                command.Parameters(143).Value = CType(IsNull_classDefault1.Value,Integer)
            Else
                command.Parameters(143).Value = Global.System.DBNull.Value
            End If
            If (Original_classDefault1.HasValue = true) Then
                command.Parameters(144).Value = CType(Original_classDefault1.Value,Short)
            Else
                command.Parameters(144).Value = Global.System.DBNull.Value
            End If
            If (IsNull_classDefault2.HasValue = true) Then
                command.Parameters(145).Value = CType(IsNull_classDefault2.Value,Integer)
            Else
                command.Parameters(145).Value = Global.System.DBNull.Value
            End If
            If (Original_classDefault2.HasValue = true) Then
                command.Parameters(146).Value = CType(Original_classDefault2.Value,Short)
            Else
                command.Parameters(146).Value = Global.System.DBNull.Value
            End If
            If (Original_compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_compFlagName")
            Else
                command.Parameters(147).Value = CType(Original_compFlagName,String)
            End If
            command.Parameters(148).Value = CType(Original_AllowRepeat,Boolean)
            command.Parameters(149).Value = CType(Original_RowDescFlag,Boolean)
            command.Parameters(150).Value = CType(Original_BaseItemEditFlag,Boolean)
            If (IsNull_ItemDesc1.HasValue = true) Then
                command.Parameters(151).Value = CType(IsNull_ItemDesc1.Value,Integer)
            Else
                command.Parameters(151).Value = Global.System.DBNull.Value
            End If
            If (Original_ItemDesc1 Is Nothing) Then
                command.Parameters(152).Value = Global.System.DBNull.Value
            Else
                command.Parameters(152).Value = CType(Original_ItemDesc1,String)
            End If
            If (IsNull_ItemDesc2.HasValue = true) Then
                command.Parameters(153).Value = CType(IsNull_ItemDesc2.Value,Integer)
            Else
                command.Parameters(153).Value = Global.System.DBNull.Value
            End If
            If (Original_ItemDesc2 Is Nothing) Then
                command.Parameters(154).Value = Global.System.DBNull.Value
            Else
                command.Parameters(154).Value = CType(Original_ItemDesc2,String)
            End If
            If (IsNull_ItemDesc3.HasValue = true) Then
                command.Parameters(155).Value = CType(IsNull_ItemDesc3.Value,Integer)
            Else
                command.Parameters(155).Value = Global.System.DBNull.Value
            End If
            If (Original_ItemDesc3 Is Nothing) Then
                command.Parameters(156).Value = Global.System.DBNull.Value
            Else
                command.Parameters(156).Value = CType(Original_ItemDesc3,String)
            End If
            If (IsNull_ItemDesc4.HasValue = true) Then
                command.Parameters(157).Value = CType(IsNull_ItemDesc4.Value,Integer)
            Else
                command.Parameters(157).Value = Global.System.DBNull.Value
            End If
            If (Original_ItemDesc4 Is Nothing) Then
                command.Parameters(158).Value = Global.System.DBNull.Value
            Else
                command.Parameters(158).Value = CType(Original_ItemDesc4,String)
            End If
            command.Parameters(159).Value = CType(Original_CatType,Byte)
            command.Parameters(160).Value = CType(Original_fromNo,Integer)
            command.Parameters(161).Value = CType(Original_ToNo,Integer)
            command.Parameters(162).Value = CType(Original_BaseControlFlag,Boolean)
            command.Parameters(163).Value = CType(Original_BatchFlag,Boolean)
            command.Parameters(164).Value = CType(Original_BatchEdit,Boolean)
            command.Parameters(165).Value = CType(Original_classCode,Integer)
            command.Parameters(166).Value = CType(Original_sortOrder,Short)
            command.Parameters(167).Value = CType(Original_ModifyFlag,Boolean)
            If (IsNull_useAutoTypeNo.HasValue = true) Then
                command.Parameters(168).Value = CType(IsNull_useAutoTypeNo.Value,Integer)
            Else
                command.Parameters(168).Value = Global.System.DBNull.Value
            End If
            If (Original_useAutoTypeNo.HasValue = true) Then
                command.Parameters(169).Value = CType(Original_useAutoTypeNo.Value,Short)
            Else
                command.Parameters(169).Value = Global.System.DBNull.Value
            End If
            command.Parameters(170).Value = CType(Original_recordCount,Integer)
            command.Parameters(171).Value = CType(Original_sysType,Byte)
            If (IsNull_HideStock.HasValue = true) Then
                command.Parameters(172).Value = CType(IsNull_HideStock.Value,Integer)
            Else
                command.Parameters(172).Value = Global.System.DBNull.Value
            End If
            If (Original_HideStock.HasValue = true) Then
                command.Parameters(173).Value = CType(Original_HideStock.Value,Boolean)
            Else
                command.Parameters(173).Value = Global.System.DBNull.Value
            End If
            command.Parameters(174).Value = CType(Original_orderFlag,Boolean)
            command.Parameters(175).Value = CType(Original_creditItemFlag,Boolean)
            If (IsNull_lCaption1.HasValue = true) Then
                command.Parameters(176).Value = CType(IsNull_lCaption1.Value,Integer)
            Else
                command.Parameters(176).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption1 Is Nothing) Then
                command.Parameters(177).Value = Global.System.DBNull.Value
            Else
                command.Parameters(177).Value = CType(Original_lCaption1,String)
            End If
            If (IsNull_lCaption2.HasValue = true) Then
                command.Parameters(178).Value = CType(IsNull_lCaption2.Value,Integer)
            Else
                command.Parameters(178).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption2 Is Nothing) Then
                command.Parameters(179).Value = Global.System.DBNull.Value
            Else
                command.Parameters(179).Value = CType(Original_lCaption2,String)
            End If
            If (IsNull_lCaption3.HasValue = true) Then
                command.Parameters(180).Value = CType(IsNull_lCaption3.Value,Integer)
            Else
                command.Parameters(180).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption3 Is Nothing) Then
                command.Parameters(181).Value = Global.System.DBNull.Value
            Else
                command.Parameters(181).Value = CType(Original_lCaption3,String)
            End If
            If (IsNull_lCaption4.HasValue = true) Then
                command.Parameters(182).Value = CType(IsNull_lCaption4.Value,Integer)
            Else
                command.Parameters(182).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption4 Is Nothing) Then
                command.Parameters(183).Value = Global.System.DBNull.Value
            Else
                command.Parameters(183).Value = CType(Original_lCaption4,String)
            End If
            If (IsNull_lCaption5.HasValue = true) Then
                command.Parameters(184).Value = CType(IsNull_lCaption5.Value,Integer)
            Else
                command.Parameters(184).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption5 Is Nothing) Then
                command.Parameters(185).Value = Global.System.DBNull.Value
            Else
                command.Parameters(185).Value = CType(Original_lCaption5,String)
            End If
            If (IsNull_lCaption6.HasValue = true) Then
                command.Parameters(186).Value = CType(IsNull_lCaption6.Value,Integer)
            Else
                command.Parameters(186).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption6 Is Nothing) Then
                command.Parameters(187).Value = Global.System.DBNull.Value
            Else
                command.Parameters(187).Value = CType(Original_lCaption6,String)
            End If
            If (IsNull_lCaption7.HasValue = true) Then
                command.Parameters(188).Value = CType(IsNull_lCaption7.Value,Integer)
            Else
                command.Parameters(188).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption7 Is Nothing) Then
                command.Parameters(189).Value = Global.System.DBNull.Value
            Else
                command.Parameters(189).Value = CType(Original_lCaption7,String)
            End If
            If (IsNull_lCaption8.HasValue = true) Then
                command.Parameters(190).Value = CType(IsNull_lCaption8.Value,Integer)
            Else
                command.Parameters(190).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption8 Is Nothing) Then
                command.Parameters(191).Value = Global.System.DBNull.Value
            Else
                command.Parameters(191).Value = CType(Original_lCaption8,String)
            End If
            If (IsNull_lCaption9.HasValue = true) Then
                command.Parameters(192).Value = CType(IsNull_lCaption9.Value,Integer)
            Else
                command.Parameters(192).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption9 Is Nothing) Then
                command.Parameters(193).Value = Global.System.DBNull.Value
            Else
                command.Parameters(193).Value = CType(Original_lCaption9,String)
            End If
            If (IsNull_lCaption10.HasValue = true) Then
                command.Parameters(194).Value = CType(IsNull_lCaption10.Value,Integer)
            Else
                command.Parameters(194).Value = Global.System.DBNull.Value
            End If
            If (Original_lCaption10 Is Nothing) Then
                command.Parameters(195).Value = Global.System.DBNull.Value
            Else
                command.Parameters(195).Value = CType(Original_lCaption10,String)
            End If
            If (IsNull_CreditItemLable.HasValue = true) Then
                command.Parameters(196).Value = CType(IsNull_CreditItemLable.Value,Integer)
            Else
                command.Parameters(196).Value = Global.System.DBNull.Value
            End If
            If (Original_CreditItemLable Is Nothing) Then
                command.Parameters(197).Value = Global.System.DBNull.Value
            Else
                command.Parameters(197).Value = CType(Original_CreditItemLable,String)
            End If
            If (IsNull_TypeGroupsDesc.HasValue = true) Then
                command.Parameters(198).Value = CType(IsNull_TypeGroupsDesc.Value,Integer)
            Else
                command.Parameters(198).Value = Global.System.DBNull.Value
            End If
            If (Original_TypeGroupsDesc Is Nothing) Then
                command.Parameters(199).Value = Global.System.DBNull.Value
            Else
                command.Parameters(199).Value = CType(Original_TypeGroupsDesc,String)
            End If
            command.Parameters(200).Value = CType(Original_ProdInfoFlag,Boolean)
            command.Parameters(201).Value = CType(Original_TypeGroupBaseRetrieve,Boolean)
            If (IsNull_CopyTo.HasValue = true) Then
                command.Parameters(202).Value = CType(IsNull_CopyTo.Value,Integer)
            Else
                command.Parameters(202).Value = Global.System.DBNull.Value
            End If
            If (Original_CopyTo Is Nothing) Then
                command.Parameters(203).Value = Global.System.DBNull.Value
            Else
                command.Parameters(203).Value = CType(Original_CopyTo,String)
            End If
            If (IsNull_DCaption1.HasValue = true) Then
                command.Parameters(204).Value = CType(IsNull_DCaption1.Value,Integer)
            Else
                command.Parameters(204).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption1 Is Nothing) Then
                command.Parameters(205).Value = Global.System.DBNull.Value
            Else
                command.Parameters(205).Value = CType(Original_DCaption1,String)
            End If
            If (IsNull_DCaption2.HasValue = true) Then
                command.Parameters(206).Value = CType(IsNull_DCaption2.Value,Integer)
            Else
                command.Parameters(206).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption2 Is Nothing) Then
                command.Parameters(207).Value = Global.System.DBNull.Value
            Else
                command.Parameters(207).Value = CType(Original_DCaption2,String)
            End If
            If (IsNull_DCaption3.HasValue = true) Then
                command.Parameters(208).Value = CType(IsNull_DCaption3.Value,Integer)
            Else
                command.Parameters(208).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption3 Is Nothing) Then
                command.Parameters(209).Value = Global.System.DBNull.Value
            Else
                command.Parameters(209).Value = CType(Original_DCaption3,String)
            End If
            If (IsNull_DCaption4.HasValue = true) Then
                command.Parameters(210).Value = CType(IsNull_DCaption4.Value,Integer)
            Else
                command.Parameters(210).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption4 Is Nothing) Then
                command.Parameters(211).Value = Global.System.DBNull.Value
            Else
                command.Parameters(211).Value = CType(Original_DCaption4,String)
            End If
            If (IsNull_DCaption5.HasValue = true) Then
                command.Parameters(212).Value = CType(IsNull_DCaption5.Value,Integer)
            Else
                command.Parameters(212).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption5 Is Nothing) Then
                command.Parameters(213).Value = Global.System.DBNull.Value
            Else
                command.Parameters(213).Value = CType(Original_DCaption5,String)
            End If
            If (IsNull_DCaption6.HasValue = true) Then
                command.Parameters(214).Value = CType(IsNull_DCaption6.Value,Integer)
            Else
                command.Parameters(214).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption6 Is Nothing) Then
                command.Parameters(215).Value = Global.System.DBNull.Value
            Else
                command.Parameters(215).Value = CType(Original_DCaption6,String)
            End If
            If (IsNull_DCaption7.HasValue = true) Then
                command.Parameters(216).Value = CType(IsNull_DCaption7.Value,Integer)
            Else
                command.Parameters(216).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption7 Is Nothing) Then
                command.Parameters(217).Value = Global.System.DBNull.Value
            Else
                command.Parameters(217).Value = CType(Original_DCaption7,String)
            End If
            If (IsNull_DCaption8.HasValue = true) Then
                command.Parameters(218).Value = CType(IsNull_DCaption8.Value,Integer)
            Else
                command.Parameters(218).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption8 Is Nothing) Then
                command.Parameters(219).Value = Global.System.DBNull.Value
            Else
                command.Parameters(219).Value = CType(Original_DCaption8,String)
            End If
            If (IsNull_DCaption9.HasValue = true) Then
                command.Parameters(220).Value = CType(IsNull_DCaption9.Value,Integer)
            Else
                command.Parameters(220).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption9 Is Nothing) Then
                command.Parameters(221).Value = Global.System.DBNull.Value
            Else
                command.Parameters(221).Value = CType(Original_DCaption9,String)
            End If
            If (IsNull_DCaption10.HasValue = true) Then
                command.Parameters(222).Value = CType(IsNull_DCaption10.Value,Integer)
            Else
                command.Parameters(222).Value = Global.System.DBNull.Value
            End If
            If (Original_DCaption10 Is Nothing) Then
                command.Parameters(223).Value = Global.System.DBNull.Value
            Else
                command.Parameters(223).Value = CType(Original_DCaption10,String)
            End If
            command.Parameters(224).Value = CType(Original_CompleteAmountUpdateFlag,Boolean)
            If (IsNull_OK1.HasValue = true) Then
                command.Parameters(225).Value = CType(IsNull_OK1.Value,Integer)
            Else
                command.Parameters(225).Value = Global.System.DBNull.Value
            End If
            If (Original_OK1 Is Nothing) Then
                command.Parameters(226).Value = Global.System.DBNull.Value
            Else
                command.Parameters(226).Value = CType(Original_OK1,String)
            End If
            If (IsNull_OK2.HasValue = true) Then
                command.Parameters(227).Value = CType(IsNull_OK2.Value,Integer)
            Else
                command.Parameters(227).Value = Global.System.DBNull.Value
            End If
            If (Original_OK2 Is Nothing) Then
                command.Parameters(228).Value = Global.System.DBNull.Value
            Else
                command.Parameters(228).Value = CType(Original_OK2,String)
            End If
            If (IsNull_OK3.HasValue = true) Then
                command.Parameters(229).Value = CType(IsNull_OK3.Value,Integer)
            Else
                command.Parameters(229).Value = Global.System.DBNull.Value
            End If
            If (Original_OK3 Is Nothing) Then
                command.Parameters(230).Value = Global.System.DBNull.Value
            Else
                command.Parameters(230).Value = CType(Original_OK3,String)
            End If
            If (IsNull_OK4.HasValue = true) Then
                command.Parameters(231).Value = CType(IsNull_OK4.Value,Integer)
            Else
                command.Parameters(231).Value = Global.System.DBNull.Value
            End If
            If (Original_OK4 Is Nothing) Then
                command.Parameters(232).Value = Global.System.DBNull.Value
            Else
                command.Parameters(232).Value = CType(Original_OK4,String)
            End If
            If (IsNull_OK5.HasValue = true) Then
                command.Parameters(233).Value = CType(IsNull_OK5.Value,Integer)
            Else
                command.Parameters(233).Value = Global.System.DBNull.Value
            End If
            If (Original_OK5 Is Nothing) Then
                command.Parameters(234).Value = Global.System.DBNull.Value
            Else
                command.Parameters(234).Value = CType(Original_OK5,String)
            End If
            command.Parameters(235).Value = CType(Original_BaseAddRedFlag,Boolean)
            If (IsNull_GoodCodeEditFlag.HasValue = true) Then
                command.Parameters(236).Value = CType(IsNull_GoodCodeEditFlag.Value,Integer)
            Else
                command.Parameters(236).Value = Global.System.DBNull.Value
            End If
            If (Original_GoodCodeEditFlag.HasValue = true) Then
                command.Parameters(237).Value = CType(Original_GoodCodeEditFlag.Value,Boolean)
            Else
                command.Parameters(237).Value = Global.System.DBNull.Value
            End If
            command.Parameters(238).Value = CType(Original_BaseGoodCodeEditFlag,Boolean)
            If (IsNull_ItemDesc5.HasValue = true) Then
                command.Parameters(239).Value = CType(IsNull_ItemDesc5.Value,Integer)
            Else
                command.Parameters(239).Value = Global.System.DBNull.Value
            End If
            If (Original_ItemDesc5 Is Nothing) Then
                command.Parameters(240).Value = Global.System.DBNull.Value
            Else
                command.Parameters(240).Value = CType(Original_ItemDesc5,String)
            End If
            command.Parameters(241).Value = CType(TypeNo,Short)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = command.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
