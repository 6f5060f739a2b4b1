' Pub1: the program-wide state (connections, user, fiscal year, paths) and shared enums/types.
Imports System.Data.SqlClient
Imports System.Data.Odbc

Public Module Pub1
    ' Password of the SQL login "jmreports" that the program and its reports connect with.
    Public Const SisRepPassword As String = "JmRep1234"

    Public MyCn As New SqlConnection
    Public MyCn2 As New OdbcConnection
    Public objConnect As New clsConnect
    Public objYear As New clsFinancYear
    Public JMCacheDSPSource As New DataSet

    Public mvarSystemCode As Integer
    Public mvarsystemType As Integer
    Public mvarsystemName As String = ""
    Public mvarDeveloperFlag As Boolean
    Public mvarUserTypeCode As Integer
    Public mvarServerName As String = ""
    Public mvarDatabaseName As String = ""
    Public mvarODBCName As String = ""
    Public mvarRepCon As String = ""
    Public mvarODBCRepConnect As String = ""
    Public mvarrepPath As String = ""
    Public mvarSyncServerName As String = ""
    Public mvarSyncDatabaseName As String = ""
    Public mvarstrConnection As String = ""
    Public smscenterOP As String = ""

    Public MyUserCode As String = "0"
    Public MyUserName As String = ""
    Public MyUserID As String = ""
    Public MyPassWord As String = ""
    Public ReaderAllFlag_ As Boolean
    Public SystemID As Integer
    Public MySubSystemDevCode As Integer

    Public curDate As String = ""
    Public curDateN As Integer
    Public CurYear As String = ""
    Public ABranch As New DataTable
    Public rsConfig As DataView

    Public RepPath As String = ""
    Public PubRepPath As String = ""
    Public Mali_RepPath As String = ""
    Public Buyer_Company As String = ""

    Public cond As String = ""
    Public state As Integer
    Public HelpFlag As Integer
    Public WhichOpenForm As Integer
    Public strWhichOpenForm As String = ""
    Public SendReportGenerator_DocType As Integer
    Public Send_GroupId As Integer
    Public Send_ParentId As Integer
    Public TabParam As Integer
    Public TempState As Integer
    Public BaseKind As Integer
    Public RecOrPay As Integer
    Public DocOpCode As Integer
    Public bool1 As Boolean
    Public PossibleErrors As String = ""
    Public Global_Error As Integer
    ' Extra data of the last error for the error dialog (Errdlg): a reader and its column names.
    Public Varray As Object
    Public ErrDataFNames As String = ""

    Public ArrayMonth() As String = {"", "فروردين", "ارديبهشت", "خرداد", "تير", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"}
    ' Labels by CallTypeEnum: 1 goods, 2 assets (kept by place), 3 services.
    Public InvLabel As New List(Of String) From {"انبار", "انبار", "محل", "واحد"}
    Public GoodLabel As New List(Of String) From {"كالا", "كالا", "اموال", "خدمت"}
    Public GoodCodeLabel As New List(Of String) From {"كد كالا", "كد كالا", "كد اموال", "كد خدمت"}
    Public GoodNameLabel As New List(Of String) From {"نام كالا", "نام كالا", "نام اموال", "شرح خدمت"}

    ' The error stack of SQLLib.PushErr/PopErr.
    Public Structure ErrItem
        Public Ernum As Integer
        Public ERmsg As String
    End Structure
    Public ErrorList(100) As ErrItem
    Public ErrCount As Integer
    Public MoreErrors As Integer

    Public Structure typAccess
        Public OpCode As Integer
        Public IsRead As Boolean
        Public IsWrite As Boolean
        Public IsMod As Boolean
        Public IsDel As Boolean
        Public IsReadAll As Boolean
        Public IsWriteAll As Boolean

        ' Enables the form's buttons and menu items by these rights: names with New/Save/Ins need IsWrite, Mod/Edit IsMod, Del IsDel.
        Public Sub FindMenuItems(ByVal Frm As Control)
            For Each C As Control In Frm.Controls
                If TypeOf C Is ButtonBase Then C.Enabled = C.Enabled And Allowed(C.Name)
                If TypeOf C Is ToolStrip Then
                    For Each I As ToolStripItem In CType(C, ToolStrip).Items
                        I.Enabled = I.Enabled And Allowed(I.Name)
                    Next
                End If
                If C.HasChildren Then FindMenuItems(C)
            Next
        End Sub
        Private Function Allowed(ByVal Name As String) As Boolean
            Name = LCase(Name)
            If Name.Contains("del") Then Return IsDel
            If Name.Contains("mod") Or Name.Contains("edit") Then Return IsMod
            If Name.Contains("new") Or Name.Contains("save") Or Name.Contains("ins") Then Return IsWrite
            Return True
        End Function
    End Structure

    ' The running system's code.
    Public ReadOnly Property SysCode As Integer
        Get
            Return mvarSystemCode
        End Get
    End Property

    ' Operation codes of screens whose rights are read by name.
    Public Class modCodes
        Public Enum FormName
            frmTotalDocBack = 4118
        End Enum
    End Class

    Public Enum enmState
        StateInsert = 2
        StateModify = 3
    End Enum

    Public Enum enuState
        stAdd = 2
        stEdit = 3
    End Enum

    Public Enum RdType
        Rasid = 1
        Havale = 2
    End Enum

    Public Enum RecState
        ADD = 1
        MODI = 2
        Ret = 3
    End Enum

    Public Enum StateTypeEnum
        Detail = 1
    End Enum

    Public Enum enmAccess
        ActCircular = 1
    End Enum

    Public Enum CHECKAccessLevel
        AlloNew = 1
    End Enum

    Public Enum enmCircular
        GoodCredit = 1
        GoodAward = 2
        GoodAwardR = 3
        BGoodCredit = 4
        BGoodAward = 5
        BGoodAwardR = 6
        GoodinCredit = 7
        GoodinAward = 8
        GoodinAwardR = 9
    End Enum

    Public Enum enmScreenState
        Load = 0
        ssSrcResult = 1
        ADD = 2
        AddNew = 2
        AddState = 2
        HasAdd = 2
        NewState = 2
        sNew = 2
        ssAdd = 2
        stateAdd = 2
        EntryMode = 2
        Modify = 3
        EditMode = 3
        EditState = 3
        Editing = 3
        formEdit = 3
        sUpdate = 3
        ssEdit = 3
        ssModify = 3
        stateModify = 3
        ssfterSave = 4
        ssFilter = 5
    End Enum

    Public Enum enmFormState
        None = 0
        Normal = 0
        Ready = 0
        Main = 0
        View = 1
        Browsing = 1
        ShowMode = 1
        dsplyOnly = 1
        mView = 1
        sfsView = 1
        EnmBrowseState = 1
        EnmNavigateState = 1
        Add = 2
        ADDFS = 2
        Adding = 2
        mAddnew = 2
        sfsAddNew = 2
        EnmAppendState = 2
        dataIntering = 2
        Edit = 3
        EDITFS = 3
        MODIFY = 3
        mEdit = 3
        frmStateEditable = 3
        frmStateModify = 3
        Duplicate = 4
        Find = 5
        Search = 5
        frmStateSave = 6
    End Enum

    Public Enum enmAccTreeComState
        Insert = 0
        NewMod = 0
        enmAdd = 0
        ComStateNew = 0
        cs_Insert = 0
        Edit = 1
        ModMod = 1
        enmEdit = 1
        ComStateUpdate = 1
    End Enum

    Public Enum enmTypeOfAcc
        UnDefine = 0
        ToGroup = 1
        SubGrp = 1
        ToTotalAcc = 2
        TorAcc = 2
        ToAstAcc = 3
        AstAcc = 3
    End Enum

    Public Enum EnmAccLevel
        All = 0
        EnuAccGroup = 1
        EnuAccSubGroup = 2
        Total = 3
        Level2 = 4
        Astant = 4
        mAsstant = 4
        A_AstAccIdent = 4
        A_MoeinAccIdent = 4
        [معین] = 4
        [كل] = 3
        RPDesc = 5
    End Enum

    ' Values are the system codes of Z_Systems (see DevTools.SysAssemblyDetect).
    Public Enum enmSystemCode
        None = 0
        enmNone = 0
        e_None = 0
        All = -1
        IV = 5
        Mali = 20
        Account = 20
        ds_Financial = 20
        SanadErcal = 20
    End Enum

    ' Column indexes of the goods grid of the receipt/delivery screen.
    Public Enum CodeNameCols
        GoodCode = 5
        GoodTitle = 6
        GoodBarCod = 7
        GoodFactory = 8
        GoodPerceType = 9
        GoodPerceVol = 11
        Quantity = 13
        InvCode = 22
        TafsKol = 28
        TafsMoin = 28
        GoodSpecial = 29
        TafsLastBuyPrice = 29
        TafsLastBuyPriceDate = 29
        TafsLastBuyPriceType = 29
    End Enum

    Public Enum CallTypeEnum
        Assets = 2
        byCode = 4
        ByFilters = 5
        CallByFormName = 6
        CallByOther = 7
        CalledByMenu = 8
        CallFromForm = 9
        callmod = 10
        CalType_Dsc = 11
        Clc = 12
        ClcAcc = 13
        clInstallment = 14
        clService = 3
        Code = 15
        Common = 1
        CommonSupportCall = 16
        csSearch = 17
        cteShortCode = 18
        ctLoadSelect = 19
        ctSearch = 20
        CT_NORMAL = 21
        Determined = 22
        Dialog = 23
        DLL = 24
        Dsc = 25
        enmCallFrmForms = 26
        EnuOrderCount = 27
        EnuReceiptCount1 = 28
        Exec = 29
        e_Normal = 30
        FormNormal = 31
        frmGoodDelivery = 32
        frmNavieGoodDtInOut = 33
        frmPur = 34
        FromClick = 35
        FromForm = 36
        FromTextBox = 37
        fText = 38
        GoodSearch = 1
        GoodSearchForPurchase = 39
        GridCall = 40
        History = 41
        hrmProj = 42
        InForm = 43
        LookUp = 44
        Master = 45
        Method = 46
        Modal_Menu3 = 47
        Normal = 1
        NormalCall = 48
        RecDlvView = 49
        Record = 50
        Search = 51
        SearchCall = 52
        SearchString = 53
        Serach = 54
        Service = 3
        Services = 3
        srch = 55
    End Enum
    Public Enum enmSearchCode
        accDetail = 1
        AccID = 2
        Accounting = 3
        AccountingCodes = 4
        Acc_Code = 5
        AmalGoods = 6
        AmalYar = 7
        Asst = 8
        AsstantCode = 9
        AstAcc = 10
        ASTACCSRCH = 11
        ASTAMAN = 12
        AstCode = 13
        ASTGATI = 14
        ChartCode = 15
        CostCenter = 16
        CostCode = 17
        Costs = 18
        Detail = 19
        DetailAcc = 20
        DetailCode = 21
        DetailSrch = 22
        Detail_Acc = 23
        DscSrchBranchItem1 = 24
        DtlAcc = 25
        enm2Digit = 26
        enmACCreditFile = 27
        enmAsstant = 28
        enmBankCode = 29
        enmCost = 30
        enmCostCenter = 31
        enmDetailAcc = 32
        enmDetailCode = 33
        enmDetailSearch = 34
        enmGood = 35
        enmGoodCode = 36
        enmIS_AstAccCode = 37
        enmIS_DetailAccCode = 38
        enmIS_SubAccCode1 = 39
        enmIS_SubAccCode3 = 40
        enmIS_SubAccCode4 = 41
        enmPcode = 42
        enmPerson = 43
        enmProdCode = 44
        enmSearchAccDetail_Arm = 45
        enmSearchGood = 46
        enmTotal = 47
        enSrchAsstantAccC = 48
        enSrchDetailCode = 49
        enSrchTotalCode = 50
        e_accDetail = 51
        e_GoodName = 52
        GoodCode = 53
        GoodDsc = 54
        GoodSearch = 55
        IndexGoodCode = 56
        InqAst = 57
        InqKol = 58
        LedgerGl = 59
        mDetailAcc = 60
        ModeAcc = 61
        Moein = 62
        ncDetailAccNumber = 63
        PersonnalCode = 64
        RPSku = 65
        scDetail = 66
        scDetailAcc = 67
        SCdstGood = 68
        scGood = 69
        SCH_GOOD = 70
        scPArticl4 = 71
        scPcode = 72
        SearchAccInfo = 73
        SearchByDetail = 74
        SearchByIdent = 75
        SearchCode = 76
        SearchGoods = 77
        SearchID = 78
        SearchSanadForm = 79
        SerachByGoodCode = 80
        srchAcc = 81
        srchAccDetailLevel = 82
        srchAccIdent = 83
        SrchAllAct = 84
        SrchByAccCode = 85
        SrchByAccName = 86
        srchCustomerType = 87
        SrchDasteAsnaf = 88
        srchDetailAcc = 89
        SrchGoods = 90
        srchInGood = 91
        srchPerson = 92
        srchRPGroup = 93
        total = 94
    End Enum
    Public Enum enuSRCH_Type
        AutoSrchVchr = 1
        BaseInv = 2
        BaseSearch = 3
        enuBase = 4
        enuFact = 5
        enuRD1 = 6
        enuRD2 = 7
        e_BaseAndState = 8
        e_InvoicePurchase = 9
        e_InvoiceSales = 10
        FactSearch = 11
        GoodSearch = 12
        GoodSearchNested = 13
        SEARCHAMVAL = 14
        SEARCHHOGHUQ = 15
        SRCH_DESCCODE = 16
        SRCH_Invacc = 17
    End Enum
End Module
