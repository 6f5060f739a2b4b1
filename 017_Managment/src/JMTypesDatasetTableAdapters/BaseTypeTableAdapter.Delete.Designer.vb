Option Strict Off
Option Explicit On

Namespace JMTypesDatasetTableAdapters
    
    Partial Public Class BaseTypeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_MainClasCode As Global.System.Nullable(Of Short), ByVal Original_TypeNo As Short, ByVal Original_TypeDsc As String, ByVal Original_NoDsc As String, ByVal Original_InvFlag As Boolean, ByVal Original_DetailFlag1 As Byte, ByVal Original_DetailName1 As String, ByVal Original_BaseFlag As Boolean, ByVal Original_BaseName As String, ByVal Original_DetailFlag2 As Byte, ByVal Original_DetailName2 As String, ByVal Original_BaseTypeNo As Global.System.Nullable(Of Short), ByVal Original_SerialName As String, ByVal Original_BaseReterive As Boolean, ByVal Original_SerialFlag As Boolean, ByVal Original_FeeFlag As Boolean, ByVal Original_SystemID As Byte, ByVal Original_Auto As Boolean, ByVal Original_GoodReqFlag As Boolean, ByVal Original_ActiveFlag As Boolean, ByVal Original_CreditFlag As Short, ByVal Original_CreditLable As String, ByVal Original_CompRetFlag As Boolean, ByVal Original_LogicStock As Short, ByVal Original_BaseItemReterive As Boolean, ByVal Original_SecondUnitFlag As Boolean, ByVal Original_AddFlag As Global.System.Nullable(Of Boolean), ByVal Original_RedFlag As Global.System.Nullable(Of Boolean), ByVal Original_FeeRetrieveType As Short, ByVal Original_DescName1 As String, ByVal Original_DescName2 As String, ByVal Original_DescName3 As String, ByVal Original_DescName4 As String, ByVal Original_CustFlag As Byte, ByVal Original_ChapFileName As String, ByVal Original_classDefault1 As Global.System.Nullable(Of Short), ByVal Original_classDefault2 As Global.System.Nullable(Of Short), ByVal Original_compFlagName As String, ByVal Original_AllowRepeat As Boolean, ByVal Original_RowDescFlag As Boolean, ByVal Original_BaseItemEditFlag As Boolean, ByVal Original_ItemDesc1 As String, ByVal Original_ItemDesc2 As String, ByVal Original_ItemDesc3 As String, ByVal Original_ItemDesc4 As String, ByVal Original_CatType As Byte, ByVal Original_fromNo As Integer, ByVal Original_ToNo As Integer, ByVal Original_BaseControlFlag As Boolean, ByVal Original_BatchFlag As Boolean, ByVal Original_BatchEdit As Boolean, ByVal Original_classCode As Integer, ByVal Original_sortOrder As Short, ByVal Original_ModifyFlag As Boolean, ByVal Original_useAutoTypeNo As Global.System.Nullable(Of Short), ByVal Original_recordCount As Integer, ByVal Original_sysType As Byte, ByVal Original_HideStock As Global.System.Nullable(Of Boolean), ByVal Original_orderFlag As Boolean, ByVal Original_creditItemFlag As Boolean, ByVal Original_lCaption1 As String, ByVal Original_lCaption2 As String, ByVal Original_lCaption3 As String, ByVal Original_lCaption4 As String, ByVal Original_lCaption5 As String, ByVal Original_lCaption6 As String, ByVal Original_lCaption7 As String, ByVal Original_lCaption8 As String, ByVal Original_lCaption9 As String, ByVal Original_lCaption10 As String, ByVal Original_CreditItemLable As String, ByVal Original_TypeGroupsDesc As String, ByVal Original_ProdInfoFlag As Boolean, ByVal Original_TypeGroupBaseRetrieve As Boolean, ByVal Original_CopyTo As String, ByVal Original_DCaption1 As String, ByVal Original_DCaption2 As String, ByVal Original_DCaption3 As String, ByVal Original_DCaption4 As String, ByVal Original_DCaption5 As String, ByVal Original_DCaption6 As String, ByVal Original_DCaption7 As String, ByVal Original_DCaption8 As String, ByVal Original_DCaption9 As String, ByVal Original_DCaption10 As String, ByVal Original_CompleteAmountUpdateFlag As Boolean, ByVal Original_OK1 As String, ByVal Original_OK2 As String, ByVal Original_OK3 As String, ByVal Original_OK4 As String, ByVal Original_OK5 As String, ByVal Original_BaseAddRedFlag As Boolean, ByVal Original_GoodCodeEditFlag As Global.System.Nullable(Of Boolean), ByVal Original_BaseGoodCodeEditFlag As Boolean, ByVal Original_ItemDesc5 As String) As Integer
            If (Original_MainClasCode.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_MainClasCode.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_TypeNo,Short)
            If (Original_TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TypeDsc")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_TypeDsc,String)
            End If
            If (Original_NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_NoDsc")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_NoDsc,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_InvFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_DetailFlag1,Byte)
            If (Original_DetailName1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_DetailName1,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_BaseFlag,Boolean)
            If (Original_BaseName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_BaseName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_DetailFlag2,Byte)
            If (Original_DetailName2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_DetailName2,String)
            End If
            If (Original_BaseTypeNo.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_BaseTypeNo.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_SerialName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_SerialName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_BaseReterive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_SerialFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_FeeFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_SystemID,Byte)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_Auto,Boolean)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_GoodReqFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_ActiveFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_CreditFlag,Short)
            If (Original_CreditLable Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_CreditLable,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_CompRetFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_LogicStock,Short)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_BaseItemReterive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_SecondUnitFlag,Boolean)
            If (Original_AddFlag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_AddFlag.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_RedFlag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_RedFlag.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_FeeRetrieveType,Short)
            If (Original_DescName1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_DescName1,String)
            End If
            If (Original_DescName2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_DescName2,String)
            End If
            If (Original_DescName3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_DescName3,String)
            End If
            If (Original_DescName4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_DescName4,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_CustFlag,Byte)
            If (Original_ChapFileName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_ChapFileName,String)
            End If
            If (Original_classDefault1.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_classDefault1.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_classDefault2.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_classDefault2.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Original_compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_compFlagName")
            Else
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_compFlagName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_AllowRepeat,Boolean)
            Me.Adapter.DeleteCommand.Parameters(55).Value = CType(Original_RowDescFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(56).Value = CType(Original_BaseItemEditFlag,Boolean)
            If (Original_ItemDesc1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(58).Value = CType(Original_ItemDesc1,String)
            End If
            If (Original_ItemDesc2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(Original_ItemDesc2,String)
            End If
            If (Original_ItemDesc3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(62).Value = CType(Original_ItemDesc3,String)
            End If
            If (Original_ItemDesc4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = CType(Original_ItemDesc4,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(65).Value = CType(Original_CatType,Byte)
            Me.Adapter.DeleteCommand.Parameters(66).Value = CType(Original_fromNo,Integer)
            Me.Adapter.DeleteCommand.Parameters(67).Value = CType(Original_ToNo,Integer)
            Me.Adapter.DeleteCommand.Parameters(68).Value = CType(Original_BaseControlFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(69).Value = CType(Original_BatchFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(70).Value = CType(Original_BatchEdit,Boolean)
            Me.Adapter.DeleteCommand.Parameters(71).Value = CType(Original_classCode,Integer)
            Me.Adapter.DeleteCommand.Parameters(72).Value = CType(Original_sortOrder,Short)
            Me.Adapter.DeleteCommand.Parameters(73).Value = CType(Original_ModifyFlag,Boolean)
            If (Original_useAutoTypeNo.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(75).Value = CType(Original_useAutoTypeNo.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(76).Value = CType(Original_recordCount,Integer)
            Me.Adapter.DeleteCommand.Parameters(77).Value = CType(Original_sysType,Byte)
            If (Original_HideStock.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(79).Value = CType(Original_HideStock.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(80).Value = CType(Original_orderFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(81).Value = CType(Original_creditItemFlag,Boolean)
            If (Original_lCaption1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(83).Value = CType(Original_lCaption1,String)
            End If
            If (Original_lCaption2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(85).Value = CType(Original_lCaption2,String)
            End If
            If (Original_lCaption3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(87).Value = CType(Original_lCaption3,String)
            End If
            If (Original_lCaption4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(89).Value = CType(Original_lCaption4,String)
            End If
            If (Original_lCaption5 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = CType(Original_lCaption5,String)
            End If
            If (Original_lCaption6 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = CType(Original_lCaption6,String)
            End If
            If (Original_lCaption7 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = CType(Original_lCaption7,String)
            End If
            If (Original_lCaption8 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(97).Value = CType(Original_lCaption8,String)
            End If
            If (Original_lCaption9 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(99).Value = CType(Original_lCaption9,String)
            End If
            If (Original_lCaption10 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(101).Value = CType(Original_lCaption10,String)
            End If
            If (Original_CreditItemLable Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(103).Value = CType(Original_CreditItemLable,String)
            End If
            If (Original_TypeGroupsDesc Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(105).Value = CType(Original_TypeGroupsDesc,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(106).Value = CType(Original_ProdInfoFlag,Boolean)
            Me.Adapter.DeleteCommand.Parameters(107).Value = CType(Original_TypeGroupBaseRetrieve,Boolean)
            If (Original_CopyTo Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(109).Value = CType(Original_CopyTo,String)
            End If
            If (Original_DCaption1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(111).Value = CType(Original_DCaption1,String)
            End If
            If (Original_DCaption2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(113).Value = CType(Original_DCaption2,String)
            End If
            If (Original_DCaption3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(115).Value = CType(Original_DCaption3,String)
            End If
            If (Original_DCaption4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(117).Value = CType(Original_DCaption4,String)
            End If
            If (Original_DCaption5 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(119).Value = CType(Original_DCaption5,String)
            End If
            If (Original_DCaption6 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(121).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(121).Value = CType(Original_DCaption6,String)
            End If
            If (Original_DCaption7 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(123).Value = CType(Original_DCaption7,String)
            End If
            If (Original_DCaption8 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(124).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(125).Value = CType(Original_DCaption8,String)
            End If
            If (Original_DCaption9 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(126).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(127).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(127).Value = CType(Original_DCaption9,String)
            End If
            If (Original_DCaption10 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(128).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(129).Value = CType(Original_DCaption10,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(130).Value = CType(Original_CompleteAmountUpdateFlag,Boolean)
            If (Original_OK1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(132).Value = CType(Original_OK1,String)
            End If
            If (Original_OK2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(134).Value = CType(Original_OK2,String)
            End If
            If (Original_OK3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(136).Value = CType(Original_OK3,String)
            End If
            If (Original_OK4 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(138).Value = CType(Original_OK4,String)
            End If
            If (Original_OK5 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(140).Value = CType(Original_OK5,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(141).Value = CType(Original_BaseAddRedFlag,Boolean)
            If (Original_GoodCodeEditFlag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(143).Value = CType(Original_GoodCodeEditFlag.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(144).Value = CType(Original_BaseGoodCodeEditFlag,Boolean)
            If (Original_ItemDesc5 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(146).Value = CType(Original_ItemDesc5,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
