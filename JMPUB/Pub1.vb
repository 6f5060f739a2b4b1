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
    ' True when a launcher started the suite: closing a main window then asks nothing.
    Public LauncherFlag As Boolean
    Public MySubSystemDevCode As Integer

    Public Property curDate As String = ""
    Public curDateN As Integer
    Public CurYear As String = ""
    Public ABranch As New DataTable
    Public rsConfig As DataView

    Public RepPath As String = ""
    ' The report folder of the running system (objConnect.RepPath) without its closing "\".
    Public ReadOnly Property PubRepPath As String
        Get
            Return mvarrepPath.TrimEnd("\"c)
        End Get
    End Property
    Public ReadOnly Property Mali_RepPath As String
        Get
            Return mvarrepPath.TrimEnd("\"c)
        End Get
    End Property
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
    ' Labels by CallTypeEnum: 2 assets (kept by place), 3 services, any other goods.
    Public Class CallLabels
        Private ReadOnly Texts() As String
        Public Sub New(ByVal Goods As String, ByVal Assets As String, ByVal Services As String)
            Texts = {Goods, Goods, Assets, Services}
        End Sub
        Default Public ReadOnly Property Item(ByVal CallType As Integer) As String
            Get
                Return Texts(If(CallType >= 0 And CallType <= 3, CallType, 1))
            End Get
        End Property
    End Class
    Public InvLabel As New CallLabels("انبار", "محل", "واحد")
    Public GoodLabel As New CallLabels("كالا", "اموال", "خدمت")
    Public GoodCodeLabel As New CallLabels("كد كالا", "كد اموال", "كد خدمت")
    Public GoodNameLabel As New CallLabels("نام كالا", "نام اموال", "شرح خدمت")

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
        ' Ready for a voucher number (frmAccDocuments' cmdNew and delete): Find's number box open, the lines cleared.
        Ready = 5
        Main = 0
        View = 1
        Browsing = 1
        ' A voucher shown read-only: frmDocumentRecodring's SetState tells it apart from Browsing (the empty form).
        ShowMode = 7
        dsplyOnly = 7
        mView = 1
        sfsView = 3
        EnmBrowseState = 1
        EnmNavigateState = 1
        Add = 2
        ADDFS = 2
        Adding = 2
        mAddnew = 2
        sfsAddNew = 2
        EnmAppendState = 2
        dataIntering = 3
        Edit = 3
        EDITFS = 3
        MODIFY = 3
        mEdit = 3
        frmStateEditable = 2
        frmStateModify = 3
        Duplicate = 4
        Find = 5
        Search = 5
        ' After a delete or "جديد" (frmDocumentRecodring): the form cleared, its number box open, as Browsing.
        frmStateSave = 1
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
        ' frmAccTreeview writes a total account's code (its "T" node) at this level, a subsidiary's ("Ast") at A_AstAccIdent.
        A_MoeinAccIdent = 3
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

    ' Column indexes of the goods grid of the receipt/delivery screen (frmGoodInOut.vsfGoodList); the names that grid
    ' has no column for point at its hidden id columns (24 BaseItemID, 26 IdBaseRD, 27 GoodSubsString, 29 LcnID).
    Public Enum CodeNameCols
        GoodCode = 5
        GoodTitle = 6
        Quantity = 13
        GoodBarCod = 27
        GoodFactory = 24
        GoodPerceType = 24
        GoodPerceVol = 24
        InvCode = 26
        TafsKol = 29
        TafsMoin = 29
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
        Exec = 1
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
    ' Values are the search codes of Z_reportFieldSearch (fieldType): 1 total, 2 subsidiary, 3 detail account, 4 good,
    ' 6 receipt/payment group, 10 personnel, 11 cost center.
    Public Enum enmSearchCode
        accDetail = 3
        AccID = 3
        Accounting = 102
        AccountingCodes = 103
        Acc_Code = 104
        AmalGoods = 105
        AmalYar = 106
        Asst = 2
        AsstantCode = 2
        AstAcc = 2
        ASTACCSRCH = 2
        ASTAMAN = 107
        AstCode = 2
        ASTGATI = 108
        ChartCode = 109
        CostCenter = 11
        CostCode = 11
        Costs = 11
        Detail = 3
        DetailAcc = 3
        DetailCode = 3
        DetailSrch = 3
        Detail_Acc = 3
        DscSrchBranchItem1 = 110
        DtlAcc = 3
        enm2Digit = 111
        enmACCreditFile = 112
        enmAsstant = 2
        enmBankCode = 113
        enmCost = 11
        enmCostCenter = 11
        enmDetailAcc = 3
        enmDetailCode = 3
        enmDetailSearch = 3
        enmGood = 4
        enmGoodCode = 4
        ' frmOverView's kinds are the ones its caller (frmDocumentRecodring) sets: a total account's subsidiaries (InqKol), a subsidiary's
        ' detail accounts (InqAst), a detail account's (DtlAcc), a cost center's (CostCode) and a third detail's (enmBankCode) subsidiaries.
        enmIS_AstAccCode = 1
        enmIS_DetailAccCode = 3
        enmIS_SubAccCode1 = 2
        enmIS_SubAccCode3 = 11
        enmIS_SubAccCode4 = 113
        enmPcode = 10
        enmPerson = 10
        enmProdCode = 117
        enmSearchAccDetail_Arm = 3
        enmSearchGood = 4
        enmTotal = 1
        enSrchAsstantAccC = 2
        enSrchDetailCode = 118
        enSrchTotalCode = 1
        e_accDetail = 3
        e_GoodName = 4
        GoodCode = 4
        GoodDsc = 4
        GoodSearch = 4
        IndexGoodCode = 4
        InqAst = 2
        InqKol = 1
        LedgerGl = 1
        mDetailAcc = 3
        ModeAcc = 119
        Moein = 2
        ncDetailAccNumber = 3
        PersonnalCode = 10
        RPSku = 120
        scDetail = 3
        scDetailAcc = 3
        SCdstGood = 4
        scGood = 4
        SCH_GOOD = 4
        scPArticl4 = 121
        scPcode = 10
        SearchAccInfo = 122
        SearchByDetail = 3
        SearchByIdent = 123
        SearchCode = 124
        SearchGoods = 4
        SearchID = 125
        SearchSanadForm = 126
        SerachByGoodCode = 4
        srchAcc = 127
        srchAccDetailLevel = 3
        srchAccIdent = 128
        SrchAllAct = 129
        SrchByAccCode = 130
        SrchByAccName = 131
        srchCustomerType = 132
        SrchDasteAsnaf = 133
        srchDetailAcc = 3
        SrchGoods = 4
        srchInGood = 4
        srchPerson = 10
        srchRPGroup = 6
        total = 1
    End Enum
    Public Enum enuSRCH_Type
        AutoSrchVchr = 4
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
