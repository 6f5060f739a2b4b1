Namespace JMTypesDatasetTableAdapters
    
    Partial Public Class BaseTypeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal MainClasCode As Global.System.Nullable(Of Short), ByVal TypeNo As Short, ByVal TypeDsc As String, ByVal NoDsc As String, ByVal InvFlag As Boolean, ByVal DetailFlag1 As Byte, ByVal DetailName1 As String, ByVal BaseFlag As Boolean, ByVal BaseName As String, ByVal DetailFlag2 As Byte, ByVal DetailName2 As String, ByVal BaseTypeNo As Global.System.Nullable(Of Short), ByVal SerialName As String, ByVal BaseReterive As Boolean, ByVal SerialFlag As Boolean, ByVal FeeFlag As Boolean, ByVal SystemID As Byte, ByVal _Auto As Boolean, ByVal GoodReqFlag As Boolean, ByVal ActiveFlag As Boolean, ByVal CreditFlag As Short, ByVal CreditLable As String, ByVal CompRetFlag As Boolean, ByVal LogicStock As Short, ByVal BaseItemReterive As Boolean, ByVal SecondUnitFlag As Boolean, ByVal AddFlag As Global.System.Nullable(Of Boolean), ByVal RedFlag As Global.System.Nullable(Of Boolean), ByVal FeeRetrieveType As Short, ByVal DescName1 As String, ByVal DescName2 As String, ByVal DescName3 As String, ByVal DescName4 As String, ByVal CustFlag As Byte, ByVal ChapFileName As String, ByVal classDefault1 As Global.System.Nullable(Of Short), ByVal classDefault2 As Global.System.Nullable(Of Short), ByVal compFlagName As String, ByVal AllowRepeat As Boolean, ByVal RowDescFlag As Boolean, ByVal BaseItemEditFlag As Boolean, ByVal ItemDesc1 As String, ByVal ItemDesc2 As String, ByVal ItemDesc3 As String, ByVal ItemDesc4 As String, ByVal CatType As Byte, ByVal fromNo As Integer, ByVal ToNo As Integer, ByVal BaseControlFlag As Boolean, ByVal BatchFlag As Boolean, ByVal BatchEdit As Boolean, ByVal classCode As Integer, ByVal sortOrder As Short, ByVal ModifyFlag As Boolean, ByVal useAutoTypeNo As Global.System.Nullable(Of Short), ByVal recordCount As Integer, ByVal sysType As Byte, ByVal HideStock As Global.System.Nullable(Of Boolean), ByVal orderFlag As Boolean, ByVal creditItemFlag As Boolean, ByVal lCaption1 As String, ByVal lCaption2 As String, ByVal lCaption3 As String, ByVal lCaption4 As String, ByVal lCaption5 As String, ByVal lCaption6 As String, ByVal lCaption7 As String, ByVal lCaption8 As String, ByVal lCaption9 As String, ByVal lCaption10 As String, ByVal CreditItemLable As String, ByVal TypeGroupsDesc As String, ByVal ProdInfoFlag As Boolean, ByVal TypeGroupBaseRetrieve As Boolean, ByVal CopyTo As String, ByVal DCaption1 As String, ByVal DCaption2 As String, ByVal DCaption3 As String, ByVal DCaption4 As String, ByVal DCaption5 As String, ByVal DCaption6 As String, ByVal DCaption7 As String, ByVal DCaption8 As String, ByVal DCaption9 As String, ByVal DCaption10 As String, ByVal CompleteAmountUpdateFlag As Boolean, ByVal OK1 As String, ByVal OK2 As String, ByVal OK3 As String, ByVal OK4 As String, ByVal OK5 As String, ByVal BaseAddRedFlag As Boolean, ByVal GoodCodeEditFlag As Global.System.Nullable(Of Boolean), ByVal BaseGoodCodeEditFlag As Boolean, ByVal ItemDesc5 As String, ByVal Original_MainClasCode As Global.System.Nullable(Of Short), ByVal Original_TypeNo As Short, ByVal Original_TypeDsc As String, ByVal Original_NoDsc As String, ByVal Original_InvFlag As Boolean, ByVal Original_DetailFlag1 As Byte, ByVal Original_DetailName1 As String, ByVal Original_BaseFlag As Boolean, ByVal Original_BaseName As String, ByVal Original_DetailFlag2 As Byte, ByVal Original_DetailName2 As String, ByVal Original_BaseTypeNo As Global.System.Nullable(Of Short), ByVal Original_SerialName As String, ByVal Original_BaseReterive As Boolean, ByVal Original_SerialFlag As Boolean, ByVal Original_FeeFlag As Boolean, ByVal Original_SystemID As Byte, ByVal Original_Auto As Boolean, ByVal Original_GoodReqFlag As Boolean, ByVal Original_ActiveFlag As Boolean, ByVal Original_CreditFlag As Short, ByVal Original_CreditLable As String, ByVal Original_CompRetFlag As Boolean, ByVal Original_LogicStock As Short, ByVal Original_BaseItemReterive As Boolean, ByVal Original_SecondUnitFlag As Boolean, ByVal Original_AddFlag As Global.System.Nullable(Of Boolean), ByVal Original_RedFlag As Global.System.Nullable(Of Boolean), ByVal Original_FeeRetrieveType As Short, ByVal Original_DescName1 As String, ByVal Original_DescName2 As String, ByVal Original_DescName3 As String, ByVal Original_DescName4 As String, ByVal Original_CustFlag As Byte, ByVal Original_ChapFileName As String, ByVal Original_classDefault1 As Global.System.Nullable(Of Short), ByVal Original_classDefault2 As Global.System.Nullable(Of Short), ByVal Original_compFlagName As String, ByVal Original_AllowRepeat As Boolean, ByVal Original_RowDescFlag As Boolean, ByVal Original_BaseItemEditFlag As Boolean, ByVal Original_ItemDesc1 As String, ByVal Original_ItemDesc2 As String, ByVal Original_ItemDesc3 As String, ByVal Original_ItemDesc4 As String, ByVal Original_CatType As Byte, ByVal Original_fromNo As Integer, ByVal Original_ToNo As Integer, ByVal Original_BaseControlFlag As Boolean, ByVal Original_BatchFlag As Boolean, ByVal Original_BatchEdit As Boolean, ByVal Original_classCode As Integer, ByVal Original_sortOrder As Short, ByVal Original_ModifyFlag As Boolean, ByVal Original_useAutoTypeNo As Global.System.Nullable(Of Short), ByVal Original_recordCount As Integer, ByVal Original_sysType As Byte, ByVal Original_HideStock As Global.System.Nullable(Of Boolean), ByVal Original_orderFlag As Boolean, ByVal Original_creditItemFlag As Boolean, ByVal Original_lCaption1 As String, ByVal Original_lCaption2 As String, ByVal Original_lCaption3 As String, ByVal Original_lCaption4 As String, ByVal Original_lCaption5 As String, ByVal Original_lCaption6 As String, ByVal Original_lCaption7 As String, ByVal Original_lCaption8 As String, ByVal Original_lCaption9 As String, ByVal Original_lCaption10 As String, ByVal Original_CreditItemLable As String, ByVal Original_TypeGroupsDesc As String, ByVal Original_ProdInfoFlag As Boolean, ByVal Original_TypeGroupBaseRetrieve As Boolean, ByVal Original_CopyTo As String, ByVal Original_DCaption1 As String, ByVal Original_DCaption2 As String, ByVal Original_DCaption3 As String, ByVal Original_DCaption4 As String, ByVal Original_DCaption5 As String, ByVal Original_DCaption6 As String, ByVal Original_DCaption7 As String, ByVal Original_DCaption8 As String, ByVal Original_DCaption9 As String, ByVal Original_DCaption10 As String, ByVal Original_CompleteAmountUpdateFlag As Boolean, ByVal Original_OK1 As String, ByVal Original_OK2 As String, ByVal Original_OK3 As String, ByVal Original_OK4 As String, ByVal Original_OK5 As String, ByVal Original_BaseAddRedFlag As Boolean, ByVal Original_GoodCodeEditFlag As Global.System.Nullable(Of Boolean), ByVal Original_BaseGoodCodeEditFlag As Boolean, ByVal Original_ItemDesc5 As String) As Integer
            If (MainClasCode.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(MainClasCode.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(TypeNo,Short)
            If (TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TypeDsc")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(TypeDsc,String)
            End If
            If (NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NoDsc")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(NoDsc,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(InvFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(DetailFlag1,Byte)
            If (DetailName1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(DetailName1,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(BaseFlag,Boolean)
            If (BaseName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(BaseName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DetailFlag2,Byte)
            If (DetailName2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(DetailName2,String)
            End If
            If (BaseTypeNo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(BaseTypeNo.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SerialName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(SerialName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(BaseReterive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(SerialFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(FeeFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(SystemID,Byte)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(_Auto,Boolean)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(GoodReqFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(ActiveFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(CreditFlag,Short)
            If (CreditLable Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(CreditLable,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(CompRetFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(LogicStock,Short)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(BaseItemReterive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(SecondUnitFlag,Boolean)
            If (AddFlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(AddFlag.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (RedFlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(RedFlag.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(FeeRetrieveType,Short)
            If (DescName1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(DescName1,String)
            End If
            If (DescName2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(DescName2,String)
            End If
            If (DescName3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(DescName3,String)
            End If
            If (DescName4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(DescName4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(CustFlag,Byte)
            If (ChapFileName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(ChapFileName,String)
            End If
            If (classDefault1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(classDefault1.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (classDefault2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(classDefault2.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("compFlagName")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(compFlagName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(AllowRepeat,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(RowDescFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(BaseItemEditFlag,Boolean)
            If (ItemDesc1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(ItemDesc1,String)
            End If
            If (ItemDesc2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(ItemDesc2,String)
            End If
            If (ItemDesc3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(ItemDesc3,String)
            End If
            If (ItemDesc4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(ItemDesc4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(CatType,Byte)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(fromNo,Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(ToNo,Integer)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(BaseControlFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(BatchFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(BatchEdit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(classCode,Integer)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(sortOrder,Short)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(ModifyFlag,Boolean)
            If (useAutoTypeNo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(useAutoTypeNo.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(recordCount,Integer)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(sysType,Byte)
            If (HideStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(HideStock.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(orderFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(creditItemFlag,Boolean)
            If (lCaption1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(lCaption1,String)
            End If
            If (lCaption2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(lCaption2,String)
            End If
            If (lCaption3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(lCaption3,String)
            End If
            If (lCaption4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(lCaption4,String)
            End If
            If (lCaption5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(lCaption5,String)
            End If
            If (lCaption6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(lCaption6,String)
            End If
            If (lCaption7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(lCaption7,String)
            End If
            If (lCaption8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(lCaption8,String)
            End If
            If (lCaption9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(lCaption9,String)
            End If
            If (lCaption10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(lCaption10,String)
            End If
            If (CreditItemLable Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(CreditItemLable,String)
            End If
            If (TypeGroupsDesc Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(TypeGroupsDesc,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(ProdInfoFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(TypeGroupBaseRetrieve,Boolean)
            If (CopyTo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(CopyTo,String)
            End If
            If (DCaption1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(DCaption1,String)
            End If
            If (DCaption2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(DCaption2,String)
            End If
            If (DCaption3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(DCaption3,String)
            End If
            If (DCaption4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(DCaption4,String)
            End If
            If (DCaption5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(DCaption5,String)
            End If
            If (DCaption6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(DCaption6,String)
            End If
            If (DCaption7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(DCaption7,String)
            End If
            If (DCaption8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(DCaption8,String)
            End If
            If (DCaption9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(DCaption9,String)
            End If
            If (DCaption10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(DCaption10,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(CompleteAmountUpdateFlag,Boolean)
            If (OK1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(OK1,String)
            End If
            If (OK2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(OK2,String)
            End If
            If (OK3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(OK3,String)
            End If
            If (OK4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(OK4,String)
            End If
            If (OK5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(OK5,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(BaseAddRedFlag,Boolean)
            If (GoodCodeEditFlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(GoodCodeEditFlag.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(BaseGoodCodeEditFlag,Boolean)
            If (ItemDesc5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(ItemDesc5,String)
            End If
            If (Original_MainClasCode.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_MainClasCode.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_TypeNo,Short)
            If (Original_TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TypeDsc")
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_TypeDsc,String)
            End If
            If (Original_NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_NoDsc")
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_NoDsc,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_InvFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_DetailFlag1,Byte)
            If (Original_DetailName1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_DetailName1,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_BaseFlag,Boolean)
            If (Original_BaseName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_BaseName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_DetailFlag2,Byte)
            If (Original_DetailName2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_DetailName2,String)
            End If
            If (Original_BaseTypeNo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_BaseTypeNo.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_SerialName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_SerialName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_BaseReterive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_SerialFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_FeeFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_SystemID,Byte)
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_Auto,Boolean)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_GoodReqFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_ActiveFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_CreditFlag,Short)
            If (Original_CreditLable Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_CreditLable,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_CompRetFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_LogicStock,Short)
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_BaseItemReterive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_SecondUnitFlag,Boolean)
            If (Original_AddFlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_AddFlag.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            End If
            If (Original_RedFlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_RedFlag.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_FeeRetrieveType,Short)
            If (Original_DescName1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_DescName1,String)
            End If
            If (Original_DescName2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_DescName2,String)
            End If
            If (Original_DescName3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_DescName3,String)
            End If
            If (Original_DescName4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_DescName4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_CustFlag,Byte)
            If (Original_ChapFileName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_ChapFileName,String)
            End If
            If (Original_classDefault1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_classDefault1.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            End If
            If (Original_classDefault2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_classDefault2.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            If (Original_compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_compFlagName")
            Else
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_compFlagName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_AllowRepeat,Boolean)
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_RowDescFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_BaseItemEditFlag,Boolean)
            If (Original_ItemDesc1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_ItemDesc1,String)
            End If
            If (Original_ItemDesc2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(155).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_ItemDesc2,String)
            End If
            If (Original_ItemDesc3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(157).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_ItemDesc3,String)
            End If
            If (Original_ItemDesc4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_ItemDesc4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_CatType,Byte)
            Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_fromNo,Integer)
            Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_ToNo,Integer)
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_BaseControlFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_BatchFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_BatchEdit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_classCode,Integer)
            Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_sortOrder,Short)
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_ModifyFlag,Boolean)
            If (Original_useAutoTypeNo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_useAutoTypeNo.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_recordCount,Integer)
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_sysType,Byte)
            If (Original_HideStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_HideStock.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_orderFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_creditItemFlag,Boolean)
            If (Original_lCaption1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_lCaption1,String)
            End If
            If (Original_lCaption2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_lCaption2,String)
            End If
            If (Original_lCaption3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_lCaption3,String)
            End If
            If (Original_lCaption4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_lCaption4,String)
            End If
            If (Original_lCaption5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_lCaption5,String)
            End If
            If (Original_lCaption6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_lCaption6,String)
            End If
            If (Original_lCaption7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(Original_lCaption7,String)
            End If
            If (Original_lCaption8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(Original_lCaption8,String)
            End If
            If (Original_lCaption9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(Original_lCaption9,String)
            End If
            If (Original_lCaption10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(Original_lCaption10,String)
            End If
            If (Original_CreditItemLable Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(198).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(Original_CreditItemLable,String)
            End If
            If (Original_TypeGroupsDesc Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(Original_TypeGroupsDesc,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(201).Value = CType(Original_ProdInfoFlag,Boolean)
            Me.Adapter.UpdateCommand.Parameters(202).Value = CType(Original_TypeGroupBaseRetrieve,Boolean)
            If (Original_CopyTo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(Original_CopyTo,String)
            End If
            If (Original_DCaption1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(Original_DCaption1,String)
            End If
            If (Original_DCaption2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(Original_DCaption2,String)
            End If
            If (Original_DCaption3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(Original_DCaption3,String)
            End If
            If (Original_DCaption4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(Original_DCaption4,String)
            End If
            If (Original_DCaption5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(214).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(Original_DCaption5,String)
            End If
            If (Original_DCaption6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(Original_DCaption6,String)
            End If
            If (Original_DCaption7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(Original_DCaption7,String)
            End If
            If (Original_DCaption8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(Original_DCaption8,String)
            End If
            If (Original_DCaption9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(Original_DCaption9,String)
            End If
            If (Original_DCaption10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(Original_DCaption10,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(225).Value = CType(Original_CompleteAmountUpdateFlag,Boolean)
            If (Original_OK1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(227).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(Original_OK1,String)
            End If
            If (Original_OK2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(229).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(Original_OK2,String)
            End If
            If (Original_OK3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(231).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(Original_OK3,String)
            End If
            If (Original_OK4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(233).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(Original_OK4,String)
            End If
            If (Original_OK5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(235).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(Original_OK5,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(236).Value = CType(Original_BaseAddRedFlag,Boolean)
            If (Original_GoodCodeEditFlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = CType(Original_GoodCodeEditFlag.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(239).Value = CType(Original_BaseGoodCodeEditFlag,Boolean)
            If (Original_ItemDesc5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(241).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(Original_ItemDesc5,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
