Option Strict Off
Option Explicit On

Partial Public Class JMTypesDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BaseTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of BaseTypeRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMainClasCode = MyBase.Columns("MainClasCode")
            Me.columnTypeNo = MyBase.Columns("TypeNo")
            Me.columnTypeDsc = MyBase.Columns("TypeDsc")
            Me.columnNoDsc = MyBase.Columns("NoDsc")
            Me.columnInvFlag = MyBase.Columns("InvFlag")
            Me.columnDetailFlag1 = MyBase.Columns("DetailFlag1")
            Me.columnDetailName1 = MyBase.Columns("DetailName1")
            Me.columnBaseFlag = MyBase.Columns("BaseFlag")
            Me.columnBaseName = MyBase.Columns("BaseName")
            Me.columnDetailFlag2 = MyBase.Columns("DetailFlag2")
            Me.columnDetailName2 = MyBase.Columns("DetailName2")
            Me.columnBaseTypeNo = MyBase.Columns("BaseTypeNo")
            Me.columnSerialName = MyBase.Columns("SerialName")
            Me.columnBaseReterive = MyBase.Columns("BaseReterive")
            Me.columnSerialFlag = MyBase.Columns("SerialFlag")
            Me.columnFeeFlag = MyBase.Columns("FeeFlag")
            Me.columnSystemID = MyBase.Columns("SystemID")
            Me.columnAuto = MyBase.Columns("Auto")
            Me.columnGoodReqFlag = MyBase.Columns("GoodReqFlag")
            Me.columnActiveFlag = MyBase.Columns("ActiveFlag")
            Me.columnCreditFlag = MyBase.Columns("CreditFlag")
            Me.columnCreditLable = MyBase.Columns("CreditLable")
            Me.columnCompRetFlag = MyBase.Columns("CompRetFlag")
            Me.columnLogicStock = MyBase.Columns("LogicStock")
            Me.columnBaseItemReterive = MyBase.Columns("BaseItemReterive")
            Me.columnSecondUnitFlag = MyBase.Columns("SecondUnitFlag")
            Me.columnAddFlag = MyBase.Columns("AddFlag")
            Me.columnRedFlag = MyBase.Columns("RedFlag")
            Me.columnFeeRetrieveType = MyBase.Columns("FeeRetrieveType")
            Me.columnDescName1 = MyBase.Columns("DescName1")
            Me.columnDescName2 = MyBase.Columns("DescName2")
            Me.columnDescName3 = MyBase.Columns("DescName3")
            Me.columnDescName4 = MyBase.Columns("DescName4")
            Me.columnCustFlag = MyBase.Columns("CustFlag")
            Me.columnChapFileName = MyBase.Columns("ChapFileName")
            Me.columnclassDefault1 = MyBase.Columns("classDefault1")
            Me.columnclassDefault2 = MyBase.Columns("classDefault2")
            Me.columncompFlagName = MyBase.Columns("compFlagName")
            Me.columnAllowRepeat = MyBase.Columns("AllowRepeat")
            Me.columnRowDescFlag = MyBase.Columns("RowDescFlag")
            Me.columnBaseItemEditFlag = MyBase.Columns("BaseItemEditFlag")
            Me.columnItemDesc1 = MyBase.Columns("ItemDesc1")
            Me.columnItemDesc2 = MyBase.Columns("ItemDesc2")
            Me.columnItemDesc3 = MyBase.Columns("ItemDesc3")
            Me.columnItemDesc4 = MyBase.Columns("ItemDesc4")
            Me.columnCatType = MyBase.Columns("CatType")
            Me.columnfromNo = MyBase.Columns("fromNo")
            Me.columnToNo = MyBase.Columns("ToNo")
            Me.columnBaseControlFlag = MyBase.Columns("BaseControlFlag")
            Me.columnBatchFlag = MyBase.Columns("BatchFlag")
            Me.columnBatchEdit = MyBase.Columns("BatchEdit")
            Me.columnclassCode = MyBase.Columns("classCode")
            Me.columnsortOrder = MyBase.Columns("sortOrder")
            Me.columnModifyFlag = MyBase.Columns("ModifyFlag")
            Me.columnuseAutoTypeNo = MyBase.Columns("useAutoTypeNo")
            Me.columnrecordCount = MyBase.Columns("recordCount")
            Me.columnsysType = MyBase.Columns("sysType")
            Me.columnHideStock = MyBase.Columns("HideStock")
            Me.columnorderFlag = MyBase.Columns("orderFlag")
            Me.columncreditItemFlag = MyBase.Columns("creditItemFlag")
            Me.columnlCaption1 = MyBase.Columns("lCaption1")
            Me.columnlCaption2 = MyBase.Columns("lCaption2")
            Me.columnlCaption3 = MyBase.Columns("lCaption3")
            Me.columnlCaption4 = MyBase.Columns("lCaption4")
            Me.columnlCaption5 = MyBase.Columns("lCaption5")
            Me.columnlCaption6 = MyBase.Columns("lCaption6")
            Me.columnlCaption7 = MyBase.Columns("lCaption7")
            Me.columnlCaption8 = MyBase.Columns("lCaption8")
            Me.columnlCaption9 = MyBase.Columns("lCaption9")
            Me.columnlCaption10 = MyBase.Columns("lCaption10")
            Me.columnCreditItemLable = MyBase.Columns("CreditItemLable")
            Me.columnTypeGroupsDesc = MyBase.Columns("TypeGroupsDesc")
            Me.columnProdInfoFlag = MyBase.Columns("ProdInfoFlag")
            Me.columnTypeGroupBaseRetrieve = MyBase.Columns("TypeGroupBaseRetrieve")
            Me.columnCopyTo = MyBase.Columns("CopyTo")
            Me.columnDCaption1 = MyBase.Columns("DCaption1")
            Me.columnDCaption2 = MyBase.Columns("DCaption2")
            Me.columnDCaption3 = MyBase.Columns("DCaption3")
            Me.columnDCaption4 = MyBase.Columns("DCaption4")
            Me.columnDCaption5 = MyBase.Columns("DCaption5")
            Me.columnDCaption6 = MyBase.Columns("DCaption6")
            Me.columnDCaption7 = MyBase.Columns("DCaption7")
            Me.columnDCaption8 = MyBase.Columns("DCaption8")
            Me.columnDCaption9 = MyBase.Columns("DCaption9")
            Me.columnDCaption10 = MyBase.Columns("DCaption10")
            Me.columnCompleteAmountUpdateFlag = MyBase.Columns("CompleteAmountUpdateFlag")
            Me.columnOK1 = MyBase.Columns("OK1")
            Me.columnOK2 = MyBase.Columns("OK2")
            Me.columnOK3 = MyBase.Columns("OK3")
            Me.columnOK4 = MyBase.Columns("OK4")
            Me.columnOK5 = MyBase.Columns("OK5")
            Me.columnBaseAddRedFlag = MyBase.Columns("BaseAddRedFlag")
            Me.columnGoodCodeEditFlag = MyBase.Columns("GoodCodeEditFlag")
            Me.columnBaseGoodCodeEditFlag = MyBase.Columns("BaseGoodCodeEditFlag")
            Me.columnItemDesc5 = MyBase.Columns("ItemDesc5")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMainClasCode = New Global.System.Data.DataColumn("MainClasCode", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainClasCode)
            Me.columnTypeNo = New Global.System.Data.DataColumn("TypeNo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeNo)
            Me.columnTypeDsc = New Global.System.Data.DataColumn("TypeDsc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeDsc)
            Me.columnNoDsc = New Global.System.Data.DataColumn("NoDsc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoDsc)
            Me.columnInvFlag = New Global.System.Data.DataColumn("InvFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvFlag)
            Me.columnDetailFlag1 = New Global.System.Data.DataColumn("DetailFlag1", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailFlag1)
            Me.columnDetailName1 = New Global.System.Data.DataColumn("DetailName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailName1)
            Me.columnBaseFlag = New Global.System.Data.DataColumn("BaseFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFlag)
            Me.columnBaseName = New Global.System.Data.DataColumn("BaseName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseName)
            Me.columnDetailFlag2 = New Global.System.Data.DataColumn("DetailFlag2", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailFlag2)
            Me.columnDetailName2 = New Global.System.Data.DataColumn("DetailName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailName2)
            Me.columnBaseTypeNo = New Global.System.Data.DataColumn("BaseTypeNo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseTypeNo)
            Me.columnSerialName = New Global.System.Data.DataColumn("SerialName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialName)
            Me.columnBaseReterive = New Global.System.Data.DataColumn("BaseReterive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseReterive)
            Me.columnSerialFlag = New Global.System.Data.DataColumn("SerialFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialFlag)
            Me.columnFeeFlag = New Global.System.Data.DataColumn("FeeFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeeFlag)
            Me.columnSystemID = New Global.System.Data.DataColumn("SystemID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSystemID)
            Me.columnAuto = New Global.System.Data.DataColumn("Auto", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.columnAuto.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "AutoColumn")
            Me.columnAuto.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnAuto")
            Me.columnAuto.ExtendedProperties.Add("Generator_UserColumnName", "Auto")
            MyBase.Columns.Add(Me.columnAuto)
            Me.columnGoodReqFlag = New Global.System.Data.DataColumn("GoodReqFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGoodReqFlag)
            Me.columnActiveFlag = New Global.System.Data.DataColumn("ActiveFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiveFlag)
            Me.columnCreditFlag = New Global.System.Data.DataColumn("CreditFlag", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditFlag)
            Me.columnCreditLable = New Global.System.Data.DataColumn("CreditLable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditLable)
            Me.columnCompRetFlag = New Global.System.Data.DataColumn("CompRetFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompRetFlag)
            Me.columnLogicStock = New Global.System.Data.DataColumn("LogicStock", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogicStock)
            Me.columnBaseItemReterive = New Global.System.Data.DataColumn("BaseItemReterive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseItemReterive)
            Me.columnSecondUnitFlag = New Global.System.Data.DataColumn("SecondUnitFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondUnitFlag)
            Me.columnAddFlag = New Global.System.Data.DataColumn("AddFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddFlag)
            Me.columnRedFlag = New Global.System.Data.DataColumn("RedFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedFlag)
            Me.columnFeeRetrieveType = New Global.System.Data.DataColumn("FeeRetrieveType", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeeRetrieveType)
            Me.columnDescName1 = New Global.System.Data.DataColumn("DescName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescName1)
            Me.columnDescName2 = New Global.System.Data.DataColumn("DescName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescName2)
            Me.columnDescName3 = New Global.System.Data.DataColumn("DescName3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescName3)
            Me.columnDescName4 = New Global.System.Data.DataColumn("DescName4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescName4)
            Me.columnCustFlag = New Global.System.Data.DataColumn("CustFlag", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustFlag)
            Me.columnChapFileName = New Global.System.Data.DataColumn("ChapFileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChapFileName)
            Me.columnclassDefault1 = New Global.System.Data.DataColumn("classDefault1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassDefault1)
            Me.columnclassDefault2 = New Global.System.Data.DataColumn("classDefault2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassDefault2)
            Me.columncompFlagName = New Global.System.Data.DataColumn("compFlagName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompFlagName)
            Me.columnAllowRepeat = New Global.System.Data.DataColumn("AllowRepeat", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllowRepeat)
            Me.columnRowDescFlag = New Global.System.Data.DataColumn("RowDescFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRowDescFlag)
            Me.columnBaseItemEditFlag = New Global.System.Data.DataColumn("BaseItemEditFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseItemEditFlag)
            Me.columnItemDesc1 = New Global.System.Data.DataColumn("ItemDesc1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc1)
            Me.columnItemDesc2 = New Global.System.Data.DataColumn("ItemDesc2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc2)
            Me.columnItemDesc3 = New Global.System.Data.DataColumn("ItemDesc3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc3)
            Me.columnItemDesc4 = New Global.System.Data.DataColumn("ItemDesc4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc4)
            Me.columnCatType = New Global.System.Data.DataColumn("CatType", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatType)
            Me.columnfromNo = New Global.System.Data.DataColumn("fromNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfromNo)
            Me.columnToNo = New Global.System.Data.DataColumn("ToNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToNo)
            Me.columnBaseControlFlag = New Global.System.Data.DataColumn("BaseControlFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseControlFlag)
            Me.columnBatchFlag = New Global.System.Data.DataColumn("BatchFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchFlag)
            Me.columnBatchEdit = New Global.System.Data.DataColumn("BatchEdit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchEdit)
            Me.columnclassCode = New Global.System.Data.DataColumn("classCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassCode)
            Me.columnsortOrder = New Global.System.Data.DataColumn("sortOrder", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsortOrder)
            Me.columnModifyFlag = New Global.System.Data.DataColumn("ModifyFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyFlag)
            Me.columnuseAutoTypeNo = New Global.System.Data.DataColumn("useAutoTypeNo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuseAutoTypeNo)
            Me.columnrecordCount = New Global.System.Data.DataColumn("recordCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecordCount)
            Me.columnsysType = New Global.System.Data.DataColumn("sysType", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsysType)
            Me.columnHideStock = New Global.System.Data.DataColumn("HideStock", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHideStock)
            Me.columnorderFlag = New Global.System.Data.DataColumn("orderFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnorderFlag)
            Me.columncreditItemFlag = New Global.System.Data.DataColumn("creditItemFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncreditItemFlag)
            Me.columnlCaption1 = New Global.System.Data.DataColumn("lCaption1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption1)
            Me.columnlCaption2 = New Global.System.Data.DataColumn("lCaption2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption2)
            Me.columnlCaption3 = New Global.System.Data.DataColumn("lCaption3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption3)
            Me.columnlCaption4 = New Global.System.Data.DataColumn("lCaption4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption4)
            Me.columnlCaption5 = New Global.System.Data.DataColumn("lCaption5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption5)
            Me.columnlCaption6 = New Global.System.Data.DataColumn("lCaption6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption6)
            Me.columnlCaption7 = New Global.System.Data.DataColumn("lCaption7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption7)
            Me.columnlCaption8 = New Global.System.Data.DataColumn("lCaption8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption8)
            Me.columnlCaption9 = New Global.System.Data.DataColumn("lCaption9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption9)
            Me.columnlCaption10 = New Global.System.Data.DataColumn("lCaption10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlCaption10)
            Me.columnCreditItemLable = New Global.System.Data.DataColumn("CreditItemLable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditItemLable)
            Me.columnTypeGroupsDesc = New Global.System.Data.DataColumn("TypeGroupsDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeGroupsDesc)
            Me.columnProdInfoFlag = New Global.System.Data.DataColumn("ProdInfoFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProdInfoFlag)
            Me.columnTypeGroupBaseRetrieve = New Global.System.Data.DataColumn("TypeGroupBaseRetrieve", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeGroupBaseRetrieve)
            Me.columnCopyTo = New Global.System.Data.DataColumn("CopyTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopyTo)
            Me.columnDCaption1 = New Global.System.Data.DataColumn("DCaption1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption1)
            Me.columnDCaption2 = New Global.System.Data.DataColumn("DCaption2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption2)
            Me.columnDCaption3 = New Global.System.Data.DataColumn("DCaption3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption3)
            Me.columnDCaption4 = New Global.System.Data.DataColumn("DCaption4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption4)
            Me.columnDCaption5 = New Global.System.Data.DataColumn("DCaption5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption5)
            Me.columnDCaption6 = New Global.System.Data.DataColumn("DCaption6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption6)
            Me.columnDCaption7 = New Global.System.Data.DataColumn("DCaption7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption7)
            Me.columnDCaption8 = New Global.System.Data.DataColumn("DCaption8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption8)
            Me.columnDCaption9 = New Global.System.Data.DataColumn("DCaption9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption9)
            Me.columnDCaption10 = New Global.System.Data.DataColumn("DCaption10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCaption10)
            Me.columnCompleteAmountUpdateFlag = New Global.System.Data.DataColumn("CompleteAmountUpdateFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompleteAmountUpdateFlag)
            Me.columnOK1 = New Global.System.Data.DataColumn("OK1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOK1)
            Me.columnOK2 = New Global.System.Data.DataColumn("OK2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOK2)
            Me.columnOK3 = New Global.System.Data.DataColumn("OK3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOK3)
            Me.columnOK4 = New Global.System.Data.DataColumn("OK4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOK4)
            Me.columnOK5 = New Global.System.Data.DataColumn("OK5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOK5)
            Me.columnBaseAddRedFlag = New Global.System.Data.DataColumn("BaseAddRedFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseAddRedFlag)
            Me.columnGoodCodeEditFlag = New Global.System.Data.DataColumn("GoodCodeEditFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGoodCodeEditFlag)
            Me.columnBaseGoodCodeEditFlag = New Global.System.Data.DataColumn("BaseGoodCodeEditFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseGoodCodeEditFlag)
            Me.columnItemDesc5 = New Global.System.Data.DataColumn("ItemDesc5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc5)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTypeNo}, true))
            Me.columnTypeNo.AllowDBNull = false
            Me.columnTypeNo.Unique = true
            Me.columnTypeDsc.AllowDBNull = false
            Me.columnTypeDsc.MaxLength = 50
            Me.columnNoDsc.AllowDBNull = false
            Me.columnNoDsc.MaxLength = 15
            Me.columnInvFlag.AllowDBNull = false
            Me.columnDetailFlag1.AllowDBNull = false
            Me.columnDetailName1.MaxLength = 50
            Me.columnBaseFlag.AllowDBNull = false
            Me.columnBaseName.MaxLength = 50
            Me.columnDetailFlag2.AllowDBNull = false
            Me.columnDetailName2.MaxLength = 50
            Me.columnSerialName.MaxLength = 50
            Me.columnBaseReterive.AllowDBNull = false
            Me.columnSerialFlag.AllowDBNull = false
            Me.columnFeeFlag.AllowDBNull = false
            Me.columnSystemID.AllowDBNull = false
            Me.columnAuto.AllowDBNull = false
            Me.columnGoodReqFlag.AllowDBNull = false
            Me.columnActiveFlag.AllowDBNull = false
            Me.columnCreditFlag.AllowDBNull = false
            Me.columnCreditLable.MaxLength = 20
            Me.columnCompRetFlag.AllowDBNull = false
            Me.columnLogicStock.AllowDBNull = false
            Me.columnBaseItemReterive.AllowDBNull = false
            Me.columnSecondUnitFlag.AllowDBNull = false
            Me.columnFeeRetrieveType.AllowDBNull = false
            Me.columnDescName1.MaxLength = 20
            Me.columnDescName2.MaxLength = 20
            Me.columnDescName3.MaxLength = 20
            Me.columnDescName4.MaxLength = 20
            Me.columnCustFlag.AllowDBNull = false
            Me.columnChapFileName.MaxLength = 50
            Me.columncompFlagName.AllowDBNull = false
            Me.columncompFlagName.MaxLength = 20
            Me.columnAllowRepeat.AllowDBNull = false
            Me.columnRowDescFlag.AllowDBNull = false
            Me.columnBaseItemEditFlag.AllowDBNull = false
            Me.columnItemDesc1.MaxLength = 20
            Me.columnItemDesc2.MaxLength = 20
            Me.columnItemDesc3.MaxLength = 20
            Me.columnItemDesc4.MaxLength = 20
            Me.columnCatType.AllowDBNull = false
            Me.columnfromNo.AllowDBNull = false
            Me.columnToNo.AllowDBNull = false
            Me.columnBaseControlFlag.AllowDBNull = false
            Me.columnBatchFlag.AllowDBNull = false
            Me.columnBatchEdit.AllowDBNull = false
            Me.columnclassCode.AllowDBNull = false
            Me.columnsortOrder.AllowDBNull = false
            Me.columnModifyFlag.AllowDBNull = false
            Me.columnrecordCount.AllowDBNull = false
            Me.columnsysType.AllowDBNull = false
            Me.columnorderFlag.AllowDBNull = false
            Me.columncreditItemFlag.AllowDBNull = false
            Me.columnlCaption1.MaxLength = 50
            Me.columnlCaption2.MaxLength = 50
            Me.columnlCaption3.MaxLength = 50
            Me.columnlCaption4.MaxLength = 50
            Me.columnlCaption5.MaxLength = 50
            Me.columnlCaption6.MaxLength = 50
            Me.columnlCaption7.MaxLength = 50
            Me.columnlCaption8.MaxLength = 50
            Me.columnlCaption9.MaxLength = 50
            Me.columnlCaption10.MaxLength = 50
            Me.columnCreditItemLable.MaxLength = 20
            Me.columnTypeGroupsDesc.MaxLength = 20
            Me.columnProdInfoFlag.AllowDBNull = false
            Me.columnTypeGroupBaseRetrieve.AllowDBNull = false
            Me.columnCopyTo.MaxLength = 250
            Me.columnDCaption1.MaxLength = 50
            Me.columnDCaption2.MaxLength = 50
            Me.columnDCaption3.MaxLength = 50
            Me.columnDCaption4.MaxLength = 50
            Me.columnDCaption5.MaxLength = 50
            Me.columnDCaption6.MaxLength = 50
            Me.columnDCaption7.MaxLength = 50
            Me.columnDCaption8.MaxLength = 50
            Me.columnDCaption9.MaxLength = 50
            Me.columnDCaption10.MaxLength = 50
            Me.columnCompleteAmountUpdateFlag.AllowDBNull = false
            Me.columnOK1.MaxLength = 100
            Me.columnOK2.MaxLength = 100
            Me.columnOK3.MaxLength = 100
            Me.columnOK4.MaxLength = 100
            Me.columnOK5.MaxLength = 100
            Me.columnBaseAddRedFlag.AllowDBNull = false
            Me.columnBaseGoodCodeEditFlag.AllowDBNull = false
            Me.columnItemDesc5.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewBaseTypeRow() As BaseTypeRow
            Return CType(Me.NewRow,BaseTypeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BaseTypeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BaseTypeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BaseTypeRowChanged(Me, New BaseTypeRowChangeEvent(CType(e.Row,BaseTypeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BaseTypeRowChanging(Me, New BaseTypeRowChangeEvent(CType(e.Row,BaseTypeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BaseTypeRowDeleted(Me, New BaseTypeRowChangeEvent(CType(e.Row,BaseTypeRow), e.Action))
        End Sub
        
    End Class
    
End Class
