Namespace JMTypesDatasetTableAdapters
    
    Partial Public Class BaseTypeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overridable Overloads Function Insert( _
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
            If (MainClasCode.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(MainClasCode.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(TypeNo, Short)
            If (TypeDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TypeDsc")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TypeDsc, String)
            End If
            If (NoDsc Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NoDsc")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(NoDsc, String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(InvFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(DetailFlag1, Byte)
            If (DetailName1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(DetailName1, String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(BaseFlag, Boolean)
            If (BaseName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(BaseName, String)
            End If
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(DetailFlag2, Byte)
            If (DetailName2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(DetailName2, String)
            End If
            If (BaseTypeNo.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(BaseTypeNo.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SerialName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(SerialName, String)
            End If
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(BaseReterive, Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(SerialFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(FeeFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(SystemID, Byte)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(_Auto, Boolean)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(GoodReqFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(ActiveFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(CreditFlag, Short)
            If (CreditLable Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(CreditLable, String)
            End If
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(CompRetFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(LogicStock, Short)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(BaseItemReterive, Boolean)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(SecondUnitFlag, Boolean)
            If (AddFlag.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(AddFlag.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (RedFlag.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(RedFlag.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(FeeRetrieveType, Short)
            If (DescName1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(DescName1, String)
            End If
            If (DescName2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(DescName2, String)
            End If
            If (DescName3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(DescName3, String)
            End If
            If (DescName4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(DescName4, String)
            End If
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(CustFlag, Byte)
            If (ChapFileName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(ChapFileName, String)
            End If
            If (classDefault1.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(classDefault1.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (classDefault2.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(classDefault2.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (compFlagName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("compFlagName")
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(compFlagName, String)
            End If
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(AllowRepeat, Boolean)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(RowDescFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(BaseItemEditFlag, Boolean)
            If (ItemDesc1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(ItemDesc1, String)
            End If
            If (ItemDesc2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(ItemDesc2, String)
            End If
            If (ItemDesc3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(ItemDesc3, String)
            End If
            If (ItemDesc4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(ItemDesc4, String)
            End If
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(CatType, Byte)
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(fromNo, Integer)
            Me.Adapter.InsertCommand.Parameters(47).Value = CType(ToNo, Integer)
            Me.Adapter.InsertCommand.Parameters(48).Value = CType(BaseControlFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(BatchFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(50).Value = CType(BatchEdit, Boolean)
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(classCode, Integer)
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(sortOrder, Short)
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(ModifyFlag, Boolean)
            If (useAutoTypeNo.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(useAutoTypeNo.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(recordCount, Integer)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(sysType, Byte)
            If (HideStock.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(HideStock.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(58).Value = CType(orderFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(59).Value = CType(creditItemFlag, Boolean)
            If (lCaption1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(lCaption1, String)
            End If
            If (lCaption2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(lCaption2, String)
            End If
            If (lCaption3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(lCaption3, String)
            End If
            If (lCaption4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(lCaption4, String)
            End If
            If (lCaption5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(lCaption5, String)
            End If
            If (lCaption6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(lCaption6, String)
            End If
            If (lCaption7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(lCaption7, String)
            End If
            If (lCaption8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(lCaption8, String)
            End If
            If (lCaption9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(lCaption9, String)
            End If
            If (lCaption10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(lCaption10, String)
            End If
            If (CreditItemLable Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(CreditItemLable, String)
            End If
            If (TypeGroupsDesc Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(TypeGroupsDesc, String)
            End If
            Me.Adapter.InsertCommand.Parameters(72).Value = CType(ProdInfoFlag, Boolean)
            Me.Adapter.InsertCommand.Parameters(73).Value = CType(TypeGroupBaseRetrieve, Boolean)
            If (CopyTo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(CopyTo, String)
            End If
            If (DCaption1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(DCaption1, String)
            End If
            If (DCaption2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(DCaption2, String)
            End If
            If (DCaption3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(DCaption3, String)
            End If
            If (DCaption4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(DCaption4, String)
            End If
            If (DCaption5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(DCaption5, String)
            End If
            If (DCaption6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(DCaption6, String)
            End If
            If (DCaption7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(DCaption7, String)
            End If
            If (DCaption8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(DCaption8, String)
            End If
            If (DCaption9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(DCaption9, String)
            End If
            If (DCaption10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(DCaption10, String)
            End If
            Me.Adapter.InsertCommand.Parameters(85).Value = CType(CompleteAmountUpdateFlag, Boolean)
            If (OK1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(OK1, String)
            End If
            If (OK2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(OK2, String)
            End If
            If (OK3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(OK3, String)
            End If
            If (OK4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(OK4, String)
            End If
            If (OK5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(90).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(90).Value = CType(OK5, String)
            End If
            Me.Adapter.InsertCommand.Parameters(91).Value = CType(BaseAddRedFlag, Boolean)
            If (GoodCodeEditFlag.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(92).Value = CType(GoodCodeEditFlag.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(93).Value = CType(BaseGoodCodeEditFlag, Boolean)
            If (ItemDesc5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(94).Value = CType(ItemDesc5, String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
