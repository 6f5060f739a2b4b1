' The MDI main window: one ribbon tab per system with a button per screen, the status bar and the Crystal control the screens use.
Imports System.Reflection
Imports JMPUB

''' <summary>
''' The ribbon is built from two string constants when the window is first shown, and each button
''' opens its screen by reflection from the fields of one menu row, so adding a screen only needs a
''' new row.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Each entry is "code:caption" and entries are split by "|". The code is the key that menu
    ''' rows use in their first field, and the order here is the order of the tabs.
    ''' </summary>
    Private Const SystemTabs As String = "3:حسابداري انبار|5:انبار|1:فروش|16:پخش|4:دريافت و پرداخت|20:مالي|2:خريد|12:پرسنلي|8:حقوق و دستمزد|15:اموال|21:پيكربندي|40:مديريت"

    ' system | caption | assembly | form type | call: a leading ! opens it outside the MDI window, then
    ' steps split by ; : New(args) for the constructor, Member=Value (or Type.Member=Value), and Method(args); no method shows it.
    Private Const MenuRows As String = "3|رسيد انبار|InvAcc|InvAcc.frmGoodInOut|outcall(1,1,0)
3|حواله انبار|InvAcc|InvAcc.frmGoodInOut|outcall(1,2,0)
3|برگشت رسيد|InvAcc|InvAcc.frmGoodInOut|outcall(1,1,1)
3|برگشت حواله|InvAcc|InvAcc.frmGoodInOut|outcall(1,2,1)
3|معرفي كالا|InvAcc|InvAcc.frmGood|
3|معرفي طبقه|InvAcc|InvAcc.frmCategory|outcall(1)
3|معرفي طبقه كالا|InvAcc|InvAcc.frmCatAcc|
3|معرفي شعبه /انبار|InvAcc|InvAcc.frmInv|outcall(1)
3|معرفي طبقات تفصیل|InvAcc|InvAcc.frmDetailClassIdent|outcall()
3|ساختار درختي طبقات تفصيل|InvAcc|InvAcc.frmdetailGroup|
3|تغيير كد كالا|InvAcc|InvAcc.frmGoodCodeChange|
3|تنظيم كردن فلگ موجودي در انبار|InvAcc|InvAcc.frmSetflagStock|
3|سند حسابداري|InvAcc|InvAcc.frmAccDoc|
3|اطلاعات تكميلي و پيگيري سفارشات|InvAcc|InvAcc.frmOrder|InitForm()
3|تعیین استقرار کالا در انبار|InvAcc|InvAcc.frmLocationTree|outcall(0,0,True)
3|فرم تعيين نوع قيمت گذاري کالا|InvAcc|InvAcc.frmCalculatePricingType|
3|قيمت گذاري رسيد و حواله|InvAcc|InvAcc.frmCalculatePricing|!outcall(0)
3|برگشت عمليات پايان دوره|InvAcc|InvAcc.frmCalculatePricing|!outcall(1)
3|قيمت گذاري رسيد / تحويل به تفکیک انبار ...|InvAcc|InvAcc.frmCalculatePricingInv|!outcall(0)
3|برگشت محاسبات قيمت گذاري خروجي|InvAcc|InvAcc.frmCalcDel|
3|برگشت قيمت گذاري مواد و كالا|InvAcc|InvAcc.frmCalcDelete|!outcall(1)
3|برگشت قيمت گذاري محصول|InvAcc|InvAcc.frmCalcDelete|!outcall(2)
3|قيمت گذاري محصول|InvAcc|InvAcc.frmproductpricing|
3|محاسبه سهم مواد نرخ استاندارد مواد|InvAcc|InvAcc.frmProductMaterialFix|
3|ارزيابي قيمت تمام شده خريد|InvAcc|InvAcc.frmEvaluateGoodRdPricd|
3|اعمال نرخ استاندارد اصلاحي|InvAcc|InvAcc.frmUpdateStandardFee|!outcall(1)
3|قيمت گذاري به نرخ استاندارد|InvAcc|InvAcc.frmUpdateStandardFee|!outcall(2)
3|صدور اسناد نرخ استاندارد|InvAcc|InvAcc.frmUpdateStandardFee|!outcall(3)
3|تعدیل بخشنامه|InvAcc|InvAcc.frmTadilDoc|
3|تعدیلات محاسبه نشده|InvAcc|InvAcc.frmTadilDocClosing|
3|آنالیز قیمت گذاری رسید ها و تحویل های انبار|InvAcc|InvAcc.frmGoodPricingCompare|
3|بازپرداخت مبلغ تامین کنندگان|InvAcc|InvAcc.frmTamin|
3|حذف ارزيابي هاي استاندارد|InvAcc|InvAcc.frmDocControl|!outcall(1,Me)
3|صدور اسناد انبار|InvAcc|InvAcc.frmDocControl|!outcall(2,Me)
3|صدور اسناد انبار در تكنولوژي فرآيند|InvAcc|InvAcc.frmDocControl|!outcall(3,Me)
3|حذف اسناد انبار|InvAcc|InvAcc.frmDocDeleteDev|Dsc_Srch.BackCallQuery=Select * From INA_vwGoodRDPriceDocDelFilter
3|اصلاح اسناد حسابداري انبار...|InvAcc|InvAcc.frmUpdateDocument|
3|اصلاح اسناد صورتحساب ...|InvAcc|InvAcc.frmUpdateFactDocument|
3|رفع مغايرت كلي اسناد انبار|InvAcc|InvAcc.frmBucketDoc|
3|حذف اسناد مغايرت انبار|InvAcc|InvAcc.frmDeleteFixDoc|
3|ثبت سند اختلاف بین راهی انبار(انتهای دوره مالی)|InvAcc|InvAcc.frmDocBeineRahi|
3|سند تبدیل امانی به قطعی|InvAcc|InvAcc.frmConvertDocAtoG|
3|اصلاح فرآیند خریدو ثبت های مرتبط  با خرید (تبدیل امانی به قطعی  و برعکس)|InvAcc|InvAcc.frmModifyBuyType|
3|ثبت مجدد اسناد انبار تفکیک صحیح امانی و قطعی|InvAcc|InvAcc.frmRenewInvAccDocs|
3|اصلاح اقلام رسيد / تحويل در حسابدارى انبار ...|InvAcc|InvAcc.frmAmountUpdate|
3|اصلاح سري ساخت ...|InvAcc|InvAcc.frmBatchUpdate|
3|بستن عمليات انبار|InvAcc|InvAcc.frmInvClosing|
3|انتقال موجودى از سال مالى جارى به سال آينده|InvAcc|InvAcc.frmConvertFinance|
3|زمان شروع انبار گرداني|InvAcc|InvAcc.frmInvVerify_time|
3|ايجاد برگ شمارش انبارگرداني|InvAcc|InvAcc.frmInvVerify_Generate|
3|ورود اطلاعات انبارگرداني|InvAcc|InvAcc.frmInvVerify_Ins2|
3|ورود اطلاعات انبارگرداني-تك ركورد|InvAcc|InvAcc.frmInvVerify_Ins_single|
3|حذف رسيد/تحويل انبارگرداني|InvAcc|InvAcc.frmInvVerify_DelRecDlv|
3|حذف تگ|InvAcc|InvAcc.frmDeltag|
3|گزارشها سیستم|InvAcc|InvAcc.frmReports|!showForm()
3|گزارش موجودي ريالي كالا|InvAcc|InvAcc.frmStockPrice|
3|گزارش گردش كالا در انبار|InvAcc|InvAcc.frmRDTypeGoodSumRls|
3|گزارش قيمت تمام شده استاندارد|InvAcc|InvAcc.frmStandardFeeRep|
3|وضعيت كالا|InvAcc|InvAcc.frmGoodStock|
3|مرور اسناد|InvAcc|InvAcc.frmDataView|OutCall(0,False)
3|مرور رسيدها|InvAcc|InvAcc.frmDataView|OutCall(1,False,False,,,GV.RDType = 1)
3|مرور حواله ها|InvAcc|InvAcc.frmDataView|OutCall(2,False,False,,,GV.RDType = 2)
3|مرور مبناها|InvAcc|InvAcc.frmDataView|OutCall(3,False)
3|مرور فاكتورها|InvAcc|InvAcc.frmDataView|OutCall(4,False)
3|مرور تغيير وضعيتها|InvAcc|InvAcc.frmDataView|OutCall(5,False)
3|انتقال اطلاعات خرید و فروش|InvAcc|InvAcc.frmMakeMaliatKSDisk|
3|انتخاب سال مالي فعال سيستم|InvAcc|InvAcc.frmFinancYearSelect|
3|تغيير تاريخ جاري|InvAcc|InvAcc.frmChangeCurDate|
3|تبديل تاريخ|InvAcc|InvAcc.frmDateConvertor|
5|تولید کد کالا براساس ویژگی ها|Inv|Inv.FrmGoodGen|
5|انتخاب حساب|Inv|Inv.frmAccSrch|
5|تعريف سري ساخت|Inv|Inv.frmBatch|
5|ليست مغايرت  موجودي فيزيکي طبق  برنامه و مجموع  وارده و صادره|Inv|Inv.frmDiffrenceStock|
5|توزیع کالا|Inv|Inv.frmDist|
5|برآورد رسيدها|Inv|Inv.frmEstRep|outcall(1)
5|برآورد حواله ها|Inv|Inv.frmEstRep|outcall(2)
5|تغييرات در فرمول|Inv|Inv.frmFormula|
5|ثبت درخواست کالا|Inv|Inv.frmGRDBchildGrid|
5|مدیریت مکان های کالا ...|Inv|Inv.frmLocationUpdate|
5|موجودي منطقي|Inv|Inv.frmLogicalStock|
5|داشبوردها|Inv|Inv.frmManDashboard|OutCall()
5|معرفي خدمات|Inv|Inv.frmServices|
5|اصلاح موجودي لحظه اي|Inv|Inv.frmStockMod|
5|مدیریت فروش|Inv|Inv.frmSaleMan|!
1|فرم معرفي حسابها|Sale|Sale.frmAccDefinition|
1|نمودار درختي حسابها|Sale|Sale.frmAccTree|
1|اطلاعات تكميلي مشتریان شعب|Sale|Sale.frmCompanyLimit|
1|توزیع کالا|Sale|Sale.frmDist|
1|صدور فاکتور|Sale|Sale.frmFactAuto|
1|وضعیت فاکتورها|Sale|Sale.frmFactCreditDays|
1|انتقال اطلاعات فایل وزارت بهداشت|Sale|Sale.frmImportfdo|
1|اطلاعات تکمیلی شعب|Sale|Sale.frmInvPer|outcall(2)
1|ساخت ديسك وزارتخانه|Sale|Sale.frmMakeFDODisk|
1|تخصيص پرسنل به مجموعه ها|Sale|Sale.frmPersonelSets|
1|معرفي مجموعه ها|Sale|Sale.frmSetIntroduction|
1|فرم قيمت گذاري جديد|Sale|Sale.frmUnitPricing|
1|پورسانت ویزیتورها|Sale|Sale.frmVisPorsant|
1|معرفي قيمت محصول براي گروه مشتريان|Sale|Sale.frmdetailgroupGoodFee|outcall()
4|دريافت|RP|RP.frmRecPay_new|accessOpCode=1;outcall(1,1)
4|پرداخت|RP|RP.frmRecPay_new|accessOpCode=2;outcall(2,1)
4|دريافت نقدي|RP|RP.frmRecPay_new|accessOpCode=1;outcall(1,0)
4|پرداخت نقدي|RP|RP.frmRecPay_new|accessOpCode=2;outcall(2,0)
4|تغيير وضعيت دريافتي|RP|RP.frmStatusChange|accessOpCode=3;outcall(1,-1,-1,-1,1)
4|تغيير وضعيت پرداختي|RP|RP.frmStatusChange|accessOpCode=3;outcall(2,-1,-1,-1,1)
4|تعريف دسته چك|RP|RP.frmCheqDefMain|
4|معرفي بانكها|RP|RP.frmRecBank|
4|معرفي منابع|RP|RP.frmSUse|RPCode=1
4|معرفي مصارف|RP|RP.frmSUse|RPCode=2
4|معرفي گروه منابع مصارف|RP|RP.frmSUseGroup|
4|مغايرت بانكي|RP|RP.frmBankDif|
4|مغايرت بانكي|RP|RP.frmBankDiffNew|
4|تغییر وضعیت فاکتورها|RP|RP.frmFactsStatus|
4|تعیین ارجاء با وسیله (جک واخواستی یا دایره حقوقی)|RP|RP.frmDevRef|
4|پورسانت شعب|RP|RP.frmCalcporsant|
4|ساخت دیسک کلر|AcountExplorer|CreateClearDisk.frmCreateClearDisk|New(Pub1.MyCn,Pub1.MyUserCode)
20|صدور سند|RP|RP.frmDocumentRecodring|
20|تراز حسابها|Mali|Mali.frmAccOverView|
20|صدور سند|Mali|Mali.frmAccDocuments|
20|تراز درختي|Mali|Mali.frmDocument|
20|دفتر كل|Mali|Mali.frmObvTotAllDoc|
20|مشاهده دفتر روزنامه|Mali|Mali.frmObsrvIntDaily|
20|تراز طبقه تفصيل|Mali|Mali.frmDetClasOverView|
20|تعريف سال مالي|Mali|Mali.frmAccFinYear|
20|سند اختتاميه و افتتاحيه|Mali|Mali.frmAccCloseDoc|
20|سند سود و زيان|Mali|Mali.frmSoodZianDoc|
20|سند سود و زيان انباشته|Mali|Mali.frmSoodZianAnbashteDoc|
20|ثبت در دفاتر قانوني|Mali|Mali.frmTotalDoc|
20|برگشت دفاتر قانوني|Mali|Mali.frmTotalDocBack|
20|انتقال اسناد حسابداري|Mali|Mali.frmTransfereAcc|
20|انتقال اسناد مالی و کلیه اطلاعات مرتبط|Mali|Mali.frmSyncDocs|
20|نگاشت معين|Mali|Mali.frmAstMap|
20|تغيير كد تفصيل|Mali|Mali.frmChangeDetailCode|
20|تاييد حساب تفصيل|Mali|Mali.frmOkDetail|
20|سهامداران|Mali|Mali.frmCompanyPersonIdent|
20|معرفي آرتيكل سند|Mali|Mali.frmDocArticle|
20|فرم جستجوي كالا بر حسب ويژگي|Mali|Mali.frmDetSpecSearch|
2|ارزها|Buy|Buy.frmBases|JMPUB.Pub1.BaseKind=1
2|شرايط پرداخت|Buy|Buy.frmBases|JMPUB.Pub1.BaseKind=2
2|كشورها|Buy|Buy.frmBases|JMPUB.Pub1.BaseKind=3
2|حمل و نقل|Buy|Buy.frmBases|JMPUB.Pub1.BaseKind=4
2|ترخيص كاران|Buy|Buy.frmBases|JMPUB.Pub1.BaseKind=5
2|بخشنامه جايزه تعدادي فروش|Buy|Buy.frmCircular|Outcall(GoodinAward)
2|بخشنامه جايزه ريالي فروش|Buy|Buy.frmCircular|Outcall(GoodinAwardR)
2|بخشنامه مدت اعتبار فروش|Buy|Buy.frmCircular|Outcall(GoodinCredit)
2|بخشنامه جايزه تعدادي خريد|Buy|Buy.frmBCircular|Outcall(GoodAward)
2|بخشنامه جايزه ريالي خريد|Buy|Buy.frmBCircular|Outcall(GoodAwardR)
2|بخشنامه مدت اعتبار خريد|Buy|Buy.frmBCircular|Outcall(GoodCredit)
2|نمایش بخشنامه های قیمت فعال|Buy|Buy.frmCircularPrice|
2|معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس|Buy|Buy.frmCircularPriceTemp|
2|فهرست باركد كالا|Buy|Buy.frmBarCodeGoodList|
12|كاركرد پرسنل|Personel|Personel.frmAction|
12|تاييد احكام پيش نويس|Personel|Personel.frmAccDelPreSalary|RepNo=1
12|حذف احكام پيش نويس|Personel|Personel.frmAccDelPreSalary|RepNo=2
12|توليد خودكار احكام|Personel|Personel.frmAutoSalaryOrder|
12|مقادير ثابت|Personel|Personel.frmConstant|
12|فرم شناسايي مشاغل|Personel|Personel.frmDefineJob|
12|حذف احكام حقوقي اضافي|Personel|Personel.frmDeleteSalary|
12|خواندن اطلاعات كاركرد از پرونده -جديد|Personel|Personel.frmGetActionNew|
12|افزايش سنواتي حقوق|Personel|Personel.frmIncOrder|
12|فرم مرور احكام كارگزيني|Personel|Personel.frmReviewSalaryOrder|
12|فرم چک کردن مازاد رتبه پرسنل|Personel|Personel.frmRtbCheck|
12|مدیریت شیفت پرسنل|Personel|Personel.frmShiftManage|
12|تطبیق اطلاعات مانده مرخصی|Personel|Personel.frmValueGroup|
8|مشخصات پرسنل|Salary|Salary.FrmPersonelId|
8|حكم قطعي|Salary|Salary.frmSalaryOrder|OrderCallType=1
8|حكم پيش نويس|Salary|Salary.frmSalaryOrder|OrderCallType=2
8|اصلاح كاركرد و مرخصي|Salary|Salary.Frmvalue|CallType=1
8|اصلاح اطلاعات مالياتي|Salary|Salary.Frmvalue|CallType=2
8|انفصال از خدمت|Salary|Salary.FrmCut|
8|انواع حكم|Salary|Salary.frmBases|PP_Public.BaseKind=2
8|شناسايي مشاغل|Salary|Salary.frmBases|PP_Public.BaseKind=4
8|بانكها|Salary|Salary.frmBases|PP_Public.BaseKind=9
8|شناسايي واحدها|Salary|Salary.frmBases|PP_Public.BaseKind=1
8|علل انفصال|Salary|Salary.frmBases|PP_Public.BaseKind=3
8|شناسايي مراكز هزينه|Salary|Salary.frmBases|PP_Public.BaseKind=5
8|وضعيت نظام وظيفه|Salary|Salary.frmBases|PP_Public.BaseKind=6
8|انواع مدارك تحصيلي|Salary|Salary.frmBases|PP_Public.BaseKind=7
8|رده استخدامي|Salary|Salary.frmBases|PP_Public.BaseKind=14
8|رشته هاى تحصيلى|Salary|Salary.frmBases|PP_Public.BaseKind=15
8|مسير سرويس|Salary|Salary.frmBases|PP_Public.BaseKind=16
8|شيفت|Salary|Salary.frmBases|PP_Public.BaseKind=21
8|پست سازماني|Salary|Salary.frmBases|PP_Public.BaseKind=22
8|جدول نرخ پايه|Salary|Salary.frmBaseRate|
8|شعب بيمه|Salary|Salary.frmBranches|PP_Public.BranchType=1
8|حوزه هاي مالياتي|Salary|Salary.frmBranches|PP_Public.BranchType=2
8|ساختار سازماني|Salary|Salary.frmDepTree|
8|مقادير ثابت|Salary|Salary.frmConstantpay|
8|جدول بيمه|Salary|Salary.FrmInsurTable|
8|جدول مالياتي-بخش خصوصي|Salary|Salary.frmtaxtable|JMPUB.mduRS.TaxTableStatus=1
8|جدول مالياتي-بخش دولتي|Salary|Salary.frmtaxtable|JMPUB.mduRS.TaxTableStatus=0
8|مزايا و كسور غير مستمر|Salary|Salary.frmNCPDid|
8|مزاياي غيرمستمر|Salary|Salary.frmNCPD|
8|مزايا و كسور غير مستمر ماهانه|Salary|Salary.frmNCPD1|
8|مطالبات و ديون  پرسنل|Salary|Salary.frmP_NCPDUsual|
8|محاسبه مساعده كاركنان|Salary|Salary.frmAdvance|
8|فرم اصلاح مساعده|Salary|Salary.frmP_Advance|
8|برگشت مساعده|Salary|Salary.frmDelAdvance|
8|محاسبات حقوق|Salary|Salary.frmCalc|
8|ليست حقوق و مزايا|Salary|Salary.frmCoYearMonth|RepNo=2
8|ليست پرداخت حقوق|Salary|Salary.frmCoYearMonth|RepNo=3
8|صدور فيش حقوق|Salary|Salary.frmCoYearMonth|RepNo=4
8|كاركرد پرسنل|Salary|Salary.frmCoYearMonth|RepNo=6
8|گزارش مزايا و كسور غير مستمر|Salary|Salary.frmCoYearMonth|RepNo=13
8|ليست مساعده كاركنان|Salary|Salary.frmCoYearMonth|RepNo=14
8|گزارش پرداخت حقوق|Salary|Salary.frmCoYearMonth|RepNo=30
8|گزارش پرداخت بانك جهت ديسك|Salary|Salary.frmCoYearMonth|RepNo=31
8|محاسبه عيدي|Salary|Salary.frmGift|
8|برگشت محاسبات عيدي|Salary|Salary.FrmGiftRet|
8|فرم اصلاح عيدي|Salary|Salary.frmGiftInsertUpdate|
8|محاسبه بازخريد سنوات گروهي|Salary|Salary.frmBuyCost|
8|برگشت محاسبات بازخرید|Salary|Salary.FrmReBuyCalc|
8|فرم اصلاح بازخريد خدمت گروهي|Salary|Salary.frmEditBuyCost2|
8|فرم اصلاح مانده مرخصی|Salary|Salary.frmRVacInsertUpdate|
8|سند حقوق|Salary|Salary.frmMakeDoc|outcall(1)
8|سند مساعده|Salary|Salary.frmMakeDoc|outcall(2)
8|سند عيدي|Salary|Salary.frmMakeDoc|outcall(3)
8|سند پاداش|Salary|Salary.frmMakeDoc|outcall(4)
8|سند بازخريد|Salary|Salary.frmMakeDoc|outcall(5)
8|سند ذخيره مرخصي|Salary|Salary.frmMakeDoc|outcall(6)
8|صدور سند حسابداري مساعده|Salary|Salary.frmMakeDocAdvance|
8|صدور سند حسابداري|Salary|Salary.frmMakeDoc_gift|
8|صدور سند بازخريد|Salary|Salary.frmMakeDoc_costing|
8|فرم حذف اسناد حسابداري|Salary|Salary.frmDeletPDoc|
8|ساخت ديسك بيمه|Salary|Salary.frmMakeInsDisk|
8|ديسك بانك ملي|Salary|Salary.frmMakeBankDisk|outcal(1,1)
8|ديسك بانك تجارت|Salary|Salary.frmMakeBankDisk|outcal(1,2)
8|ديسك بانك ملت|Salary|Salary.frmMakeBankDisk|outcal(1,3)
8|ديسك بانك ملي - اقلام غيرمستمر|Salary|Salary.frmMakeBankDisk|outcal(2,1)
8|ديسك بانك تجارت - اقلام غيرمستمر|Salary|Salary.frmMakeBankDisk|outcal(2,2)
8|ديسك بانك ملت - اقلام غيرمستمر|Salary|Salary.frmMakeBankDisk|outcal(2,3)
8|ساخت دیسک مالیات|Salary|Salary.frmMakeMaliatDisk|
8|جدول تسهيم اسناد|Salary|Salary.frmDocTashim|
8|جستجوي كد پرسنلي|Salary|Salary.PcodeHelp|
21|معرفي  كاربران|Config|Config.frmAddUsers|
21|انواع كاربران|Config|Config.frmUserType|
21|معرفي كاربران سيستم|Config|Config.frmUserSys|
21|تعيين حقوق دسترسي ...|Config|Config.frmUserAccess|
21|معرفي  سيستم ها|Config|Config.frmSystems|
21|معرفي عمليات سيستم ها|Config|Config.frmOpSys|
21|کنترل پیغامها|Config|Config.frmNotify|
21|اطلاعات ثابت سیستمی|Config|Config.frmConfig|
21|تنظيمات كلي سيستم جامع|Config|Config.frmConfigSetup|
21|اطلاعات ثابت|Config|Config.frmP_Constant1|
21|تنظيم پارامترهاي اقلام حكم حقوقي|Config|Config.frmP_SalSetup|
21|فرمت فایلTEXT|Config|Config.frmP_ActionSetup|
21|عبارات ورود كاركرد از فايل|Config|Config.frmP_ActionSql|
21|حساب هاي بدهكار سند حقوق|Config|Config.frmDsalaryAcc1|
21|سند حقوق- حساب بستانكار|Config|Config.frmDsalaryAcc2|
21|گروه عامل هزينه|Config|Config.frmCostAstGroup|
21|تغيير كد كالا|Config|Config.frmGoodCodeChange|
21|تغيير كد تفصیل|Config|Config.frmDetailCodeChange|
21|تنظيم انواع رسيد /تحويل|Config|Config.frmSetGoodRDType|
21|تعريف گروه|Config|Config.frmTypeGroups|
21|دسترسي به گروهها|Config|Config.frmTypeGroupAccess|
21|حذف و ثبت مجدد اسناد تغییر وضعیت دریافت و پرداخت|Config|Config.frmRenewRecpaysStatusDocs|
21|تهيه نسخه پشتيبان|Config|Config.frmBackUp|
21|ايجاد پارتيشن سال مالي|Config|Config.frmCreatePatition|
21|انبارهاي مجاز انواع كاربر|Config|Config.frmUsersTypeInvAllow|InvAcc.Dsc_Srch.BackCallQuery=Select * From I_UserTypeInvAllowV
21|طبقات تفصيل مجاز انواع كاربر|Config|Config.frmUserTypeDetailClassAllow|InvAcc.Dsc_Srch.BackCallQuery=Select * From I_vwUserTypeDetailClassAllow
21|انواع مبناي مجاز انواع كاربر|Config|Config.frmUserTypeBaseTypeAllow|InvAcc.Dsc_Srch.BackCallQuery=Select * From I_vwUserTypeBaseTypeAllow
21|طبقات كالاي مجاز انواع كاربر|Config|Config.frmUserTypeGoodCategoryAllow|InvAcc.Dsc_Srch.BackCallQuery=Select * From I_vwUserTypeGoodCategoryAllow
21|انواع صورتحساب مجاز انواع كاربر|Config|Config.frmUserTypeFactTypeAllow|InvAcc.Dsc_Srch.BackCallQuery=Select * From I_vwUserTypeFactTypeAllow
21|انواع رسيد و تحويل مجاز انواع كاربر|Config|Config.frmUserTypeRecDlvTypeAllow|backCall(Select * From I_vwUserTypeRecDlvTypeAllow)
21|طبقات تفصيل مجاز حسابهاي معين|Config|Config.frmAstIdentDetailAllow|backCall(Select * From A_vwAstDetAllow)
40|مرور تنظيمات سيستم|Managment|Managment.frmSettingsTree|
40|روشهاي سيستم|Managment|Managment.frmMethodTreeNet|outcall(1)
40|ساختار اموال|Managment|Managment.frmMethodTreeNet|outcall(2)
40|روشهاي خدمات|Managment|Managment.frmMethodTreeNet|outcall(3)
15|سيستم اموال و دارايي ثابت|Asset|Asset.MainFrmnew|
15|معرفی دارایی ثابت|Asset|Asset.Asset.Equipment.frmEquipmentInsert|
15|محاسبه استهلاک دارایی ثابت|Asset|Asset.Asset.Equipment.frmEquimentSum|
15|اطلاعات پایه|Asset|Asset.Asset.BaseInfo.frmBaseInfo|
15|طبقه دارایی|Asset|Asset.Asset.BaseInfo.frmBaseSort|
15|ورود مشخصات اموال و دارایی|Asset|Asset.frmImportData|
15|انتقال اطلاعات به بانک اطلاعاتی(اکسل)|Asset|Asset.FrmImport|
15|مصرف از انبار|Asset|Asset.FrmImportDlv|
15|دریافت از انبار|Asset|Asset.FrmImportRec|
15|تعيين مدت اعتبار فاکتور ...|Asset|Asset.frmPersonCredit|
15|معرفي نرخ ارز|Asset|Asset.frmArz_New|
15|تعريف ارز|Asset|Asset.frmA_Arz|
15|انتقال مجوز|Asset|Asset.frmMTransfer|
15|ارسال پيام|Asset|Asset.frmVOCSendMsg|
15|AKTIVASI SISTEM|Asset|Asset.Frmactivasistem|
15|تعریف کاربری ویزیتور|Asset|Asset.frmLoginCreate|!outcall(jmreports,Pub1.SisRepPassword)
16|مديريت فروش|ZenriRia|ZenriRia.FrmSalesManager|
16|مدیریت فاکتورهای فروش|ZenriRia|ZenriRia.DistributionSystem.Sales.FrmFactHeader|
16|مدیریت فاکتورهای برگشتی|ZenriRia|ZenriRia.DistributionSystem.Sales.FrmFactReturnHeader|
16|مدیریت درخواست های مشتری (چاپ پیش فاکتور بدون کنترل موجودی)|ZenriRia|ZenriRia.DistributionSystem.Sales.FrmOrderTempHeader|
16|ليست جوايز و تخفيفات|ZenriRia|ZenriRia.DistributionSystem.Commercial.FrmPromotionHeader|
16|تعریف مشتریان|ZenriRia|ZenriRia.DistributionSystem.Customer.FrmCustomerHeader|
16|اعتبارات مشتریان|ZenriRia|ZenriRia.DistributionSystem.Customer.FrmCustomerEtebarat|
16|مدیریت ممنوعیت دریافت جایزه|ZenriRia|ZenriRia.DistributionSystem.Customer.FrmDenyAssignPromotionToCustomer|
16|سهمیه بندی کالا|ZenriRia|ZenriRia.DistributionSystem.Sales.FrmLimitationGoodSaleHeader|
16|مدیریت ممنوع الفروش کالا|ZenriRia|ZenriRia.DistributionSystem.Sales.FrmProhibitGoodSaleHeader|
16|مدیریت ممنوعیت برگشت کالا|ZenriRia|ZenriRia.DistributionSystem.Sales.FrmProhibitGoodRetHeader|
16|فروش مراکز توزیع|ZenriRia|ZenriRia.DistributionSystem.Reports.Sales.FrmRptSalesOverInv|
16|آنالیز فروش و وصول روزانه|ZenriRia|ZenriRia.DistributionSystem.Reports.Sales.FrmRptSaleDaily|
16|گزارش فروش کالا|ZenriRia|ZenriRia.DistributionSystem.Reports.Sales.FrmRptProductSales|
16|گزارش عملکرد ویزیتورها|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesVisitor|
16|گزارش تاخیر و تعجیل|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesPayment|
16|گزارش کلی تامین کنندگان|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptTotalSupplier|
16|گزارش فروش و موجودی در سطح مراکز و کالا|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesAndStockOnInvCode|
16|گزارش اهداف مراکز|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptGoalOverInv|
16|گزارش موجودی - جوایز - فروش|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptPromotionAndSales|
16|گزارش فروش - موجودی - جوایز|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptGoodSalesStockPromotion|
16|گزارش گردش کالا|ZenriRia|ZenriRia.DistributionSystem.Reports.Commercial.FrmRptGoodTrans|
16|گزارش کلی مالی و خزانه|ZenriRia|ZenriRia.DistributionSystem.Reports.Payment.FrmRptPaymentAll|
16|کاردکس تعدادی و ریالی|ZenriRia|ZenriRia.DistributionSystem.Reports.Stock.FrmStockTransaction|
16|گزارش خرید و فروش ماهیانه|ZenriRia|ZenriRia.DistributionSystem.Reports.Stock.FrmRptSaleAndBuyOverMonth|
16|موجودی مرکز توزیع|ZenriRia|ZenriRia.DistributionSystem.Reports.Stock.FrmRptStockQty|"

    ''' <summary>
    ''' The ribbon is filled before the dashboards are loaded. A dashboard failure is only shown in
    ''' a message box, so the menu stays usable.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Groups As New Dictionary(Of String, C1.Win.C1Ribbon.RibbonGroup)
        ' BeginInit and EndInit batch the adding of all tabs, groups and buttons into one layout
        ' pass.
        C1Ribbon1.BeginInit()
        For Each S As String In SystemTabs.Split("|"c)
            Dim Tab As New C1.Win.C1Ribbon.RibbonTab, Grp As New C1.Win.C1Ribbon.RibbonGroup
            ' Splitting "3:caption" on ":" gives the code at index 0 and the caption at index 1.
            ' Each system gets exactly one tab with one group of the same caption.
            Tab.Text = S.Split(":"c)(1)
            Grp.Text = Tab.Text
            Tab.Groups.Add(Grp)
            C1Ribbon1.Tabs.Add(Tab)
            ' A repeated code would replace the dictionary entry, so its rows would go to the
            ' later group while the earlier tab stayed empty.
            Groups(S.Split(":"c)(0)) = Grp
        Next
        ' Rows are split on either CRLF or LF and empty lines are dropped, so the constant works
        ' whatever line endings the source file has.
        For Each Row As String In MenuRows.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' The fields are system code, caption, assembly, type name and call steps. A row
            ' ending in "|" gives an empty call field, which opens the screen with no steps.
            Dim F() As String = Row.Split("|"c)
            Dim Btn As New C1.Win.C1Ribbon.RibbonButton
            Btn.Text = F(1)
            ' F is declared inside the loop body, so each button's handler captures its own row
            ' and not the last one.
            AddHandler Btn.Click, Sub() OpenScreen(F)
            ' Every row's system code must appear in SystemTabs. Otherwise the dictionary lookup
            ' throws here while the window is first shown.
            Groups(F(0)).Items.Add(Btn)
        Next
        C1Ribbon1.EndInit()
        DevTools.RearangeStatusRibbon()
        Try
            AddDashboard()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight, "توجه")
        End Try
    End Sub

    ' Creates the screen of a menu row by its type name, so this part needs no reference to the parts above it.
    Private Sub OpenScreen(F() As String)
        ' IgnoreCase lets the call steps name members and methods in any case, for example outcall
        ' or OutCall. NonPublic lets them reach private members.
        Const BF As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        ' The name is assembly-qualified, for example "InvAcc.frmGoodInOut, InvAcc", so the
        ' assembly is loaded by its simple name. Type.GetType returns Nothing instead of throwing
        ' when the type or assembly cannot be found.
        Dim T As Type = Type.GetType(F(3) & ", " & F(2)), Frm As Form = Nothing, Method As String = "", WasShown As Boolean = False
        If T Is Nothing Then
            MsgBox(F(3) & " :فرم يافت نشد", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight, "توجه")
            Exit Sub
        End If
        Try
            ' The leading "!" is stripped before parsing, so it only affects the MDI decision
            ' below. A call field of just "!" gives no steps, and the screen is created with its
            ' parameterless constructor and shown as a top-level window.
            Dim Steps() As String = F(4).TrimStart("!"c).Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            For Each S As String In Steps
                If S.StartsWith("New(") Then
                    Dim A() As String = Args(S)
                    For Each C As ConstructorInfo In T.GetConstructors(BF)
                        ' Constructors are matched by parameter count only, and the loop does not
                        ' stop at a match, so if several constructors take that many parameters,
                        ' the last one GetConstructors returns builds the screen. For example,
                        ' New(Pub1.MyCn,Pub1.MyUserCode) picks a two-parameter constructor and
                        ' passes both Pub1 values, converted to its parameter types.
                        If C.GetParameters.Length = A.Length Then Frm = C.Invoke(Values(C.GetParameters, A))
                    Next
                End If
            Next
            ' The True argument lets a non-public parameterless constructor be used when no New
            ' step built the screen.
            If Frm Is Nothing Then Frm = Activator.CreateInstance(T, True)
            ' Member assignments run in the order of the steps, after construction and before the
            ' method call. Only the last step with a parenthesis, other than New, is kept as the
            ' method. For example, "accessOpCode=1;outcall(1,1)" sets accessOpCode on the screen
            ' and then calls outcall(1,1).
            For Each S As String In Steps
                If S.Contains("(") Then
                    If Not S.StartsWith("New(") Then Method = S
                ElseIf S.Contains(".") Then
                    ' The name is everything before the first "=", so a value may itself contain
                    ' "=". For "JMPUB.Pub1.BaseKind=1", the type part is "JMPUB.Pub1" and the
                    ' member is "BaseKind".
                    Dim N As String = S.Substring(0, S.IndexOf("="c))
                    Dim O As Type = FindType(N.Substring(0, N.LastIndexOf("."c)), T, F(2))
                    ' Target Nothing makes this a static assignment on the found type, done before
                    ' the screen is shown, so the screen can read the value while it loads.
                    SetMember(Nothing, O, N.Substring(N.LastIndexOf("."c) + 1), S.Substring(N.Length + 1))
                Else
                    SetMember(Frm, T, S.Substring(0, S.IndexOf("="c)), S.Substring(S.IndexOf("="c) + 1))
                End If
            Next
            ' A screen gets its own binding context: Mono joins a list the designer bound to its data only when the context changes, which a second screen of this window never saw (its lists stayed empty).
            If Not F(4).StartsWith("!") Then Frm.MdiParent = Me : Frm.BindingContext = New BindingContext
            ' WasShown records whether the called method showed the screen itself, for example
            ' through Show or ShowDialog, so it is not shown a second time.
            AddHandler Frm.VisibleChanged, Sub() WasShown = True
            If Method <> "" Then
                ' The method name is the text before the first "(". For "outcall(1,2,0)", that
                ' gives Name "outcall" and the arguments "1", "2" and "0".
                Dim Name As String = Method.Substring(0, Method.IndexOf("("c)), A() As String = Args(Method)
                For Each M As MethodInfo In T.GetMethods(BF)
                    Dim P() As ParameterInfo = M.GetParameters
                    ' An overload fits when it has at least as many parameters as there are
                    ' arguments and no more required parameters than that. Only the first fitting
                    ' method in GetMethods order is invoked. If none fits, the screen is just
                    ' shown.
                    If String.Equals(M.Name, Name, StringComparison.OrdinalIgnoreCase) AndAlso P.Length >= A.Length AndAlso
                       P.Count(Function(X) Not X.IsOptional) <= A.Length Then
                        M.Invoke(Frm, Values(P, A))
                        Exit For
                    End If
                Next
            End If
            ' A screen that the method closed is disposed and is not shown.
            If Not WasShown AndAlso Not Frm.IsDisposed Then Frm.Show()
        Catch Ex As Exception
            ' Reflection wraps errors thrown inside the screen's constructor or method. Unwrapping
            ' shows the screen's own message, titled with the menu caption.
            If TypeOf Ex Is TargetInvocationException AndAlso Ex.InnerException IsNot Nothing Then Ex = Ex.InnerException
            MsgBox(Ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight, F(1))
        End Try
    End Sub

    ''' <summary>
    ''' Everything after the first "(" with trailing ")" removed is split on commas. "outcall()"
    ''' gives an empty array, which matches methods with no required parameters. Commas cannot be
    ''' quoted, so an argument may not contain one.
    ''' </summary>
    Private Shared Function Args(S As String) As String()
        Dim Inner As String = S.Substring(S.IndexOf("("c) + 1).TrimEnd(")"c)
        Return If(Inner = "", New String() {}, Inner.Split(","c))
    End Function

    ''' <summary>
    ''' Parameters beyond the supplied arguments take their declared default values. For example,
    ''' with parameters (a, b, Optional c = 0), the call "outcall(1,2)" gives {1, 2, 0}.
    ''' </summary>
    Private Function Values(P() As ParameterInfo, A() As String) As Object()
        Dim V(P.Length - 1) As Object
        For I As Integer = 0 To P.Length - 1
            V(I) = If(I < A.Length, ArgValue(A(I).Trim, P(I).ParameterType), P(I).DefaultValue)
        Next
        Return V
    End Function

    ' Me is this window, Pub1.X a value of JMPUB.Pub1; anything else is converted to the parameter's type (enums by name or number).
    Private Function ArgValue(S As String, T As Type) As Object
        ' A ByRef parameter reports a reference type, so its element type is used for the
        ' conversion.
        If T.IsByRef Then T = T.GetElementType
        Dim V As Object = S
        If S = "Me" Then
            V = Me
        ElseIf S.StartsWith("Pub1.") Then
            ' A Pub1 name is looked up as a public static field first, then as a property, and its
            ' current value is read when the button is clicked.
            Dim P As Type = GetType(Pub1), Fi As FieldInfo = P.GetField(S.Substring(5))
            V = If(Fi IsNot Nothing, Fi.GetValue(Nothing), P.GetProperty(S.Substring(5)).GetValue(Nothing, Nothing))
        End If
        ' Enum values are parsed without regard to case, and a numeric string such as "1" parses
        ' as that underlying value.
        If T.IsEnum Then Return [Enum].Parse(T, V.ToString, True)
        ' A value that already fits, such as this window passed as "Me" to a Form parameter, is
        ' returned as it is, and so is Nothing.
        If V Is Nothing OrElse T.IsInstanceOfType(V) Then Return V
        ' The invariant culture makes numbers and booleans parse the same way whatever the
        ' regional settings of the machine are.
        Return Convert.ChangeType(V, T, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A field is tried before a property. The Static and Instance flags together let the same
    ''' routine serve static assignments, with Target Nothing, and instance assignments on the
    ''' screen.
    ''' </summary>
    Private Sub SetMember(Target As Object, T As Type, Name As String, Value As String)
        Const BF As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.IgnoreCase
        Dim Fi As FieldInfo = T.GetField(Name, BF)
        If Fi IsNot Nothing Then
            Fi.SetValue(Target, ArgValue(Value, Fi.FieldType))
        Else
            Dim Pi As PropertyInfo = T.GetProperty(Name, BF)
            Pi.SetValue(Target, ArgValue(Value, Pi.PropertyType), Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Lookups go in this order: the name as given in the screen's assembly, then within the
    ''' screen's namespace, then in JMPUB, and last by the bare name. For "Dsc_Srch" on
    ''' InvAcc.frmDocDeleteDev, the second lookup tries "InvAcc.Dsc_Srch, InvAcc". Nothing is
    ''' returned when every lookup fails.
    ''' </summary>
    Private Shared Function FindType(Name As String, Near As Type, Asm As String) As Type
        Dim T As Type = Type.GetType(Name & ", " & Asm)
        If T Is Nothing Then T = Type.GetType(Near.Namespace & "." & Name & ", " & Asm)
        If T Is Nothing Then T = Type.GetType(Name & ", JMPUB")
        If T Is Nothing Then T = Type.GetType(Name)
        Return T
    End Function

    ' Mono, as this window is activated again (a message box over a screen closed), makes the screen its active control anew and raises Leave on the
    ' screen's focused box, as Windows does not: a box whose Leave shows a message (a wrong date on "صدور سند") showed it again at each close.
    ' The screen's active control is set aside while Mono does so, then given back with the focus.
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H6 is WM_ACTIVATE, and a non-zero WParam means this window is being activated rather
        ' than deactivated. Only then, and only if the active MDI child has a focused control, is
        ' anything set aside.
        Dim Child As Form = If(m.Msg = &H6 AndAlso m.WParam <> IntPtr.Zero, ActiveMdiChild, Nothing), Box As Control = Child?.ActiveControl
        ' The private field is looked up by name through reflection. Where the runtime has no such
        ' field, Active stays Nothing and the message passes through unchanged.
        Dim Active As FieldInfo = If(Box Is Nothing, Nothing, GetType(ContainerControl).GetField("active_control", BindingFlags.NonPublic Or BindingFlags.Instance))
        If Active IsNot Nothing Then Active.SetValue(Child, Nothing)
        MyBase.WndProc(m)
        ' The field is restored before Focus is called, so the child's active control is the same
        ' box it was before activation.
        If Active IsNot Nothing Then Active.SetValue(Child, Box) : Box.Focus()
    End Sub

    ' Status-bar message of the screens (F2 hints and the like).
    Public Shared Sub SetsbMain(ByVal StrMsg As String)
        DevTools.stbMsg(StrMsg)
    End Sub

    ' Reloads the dashboards of this system (Z_Dashboards) as windows of the open main window.
    Public Shared Sub AddDashboard()
        ' The main window is found by name among the open forms. When it is not open, nothing is
        ' loaded.
        Dim Main As Form = Application.OpenForms("frmMain")
        If Main Is Nothing Then Exit Sub
        ' Viewers already open are closed first, so calling this again replaces the dashboards
        ' instead of duplicating them.
        For Each F As Form In Main.MdiChildren
            If TypeOf F Is frmDashboardViewer Then F.Close()
        Next
        Dim Rs As New DataTable
        ' The system code is passed as a parameter, and the rows come back ordered by OrderNo, so
        ' the dashboard windows open in that order.
        Using Cmd As New SqlClient.SqlCommand("Select ReportId, Query, Dashboard From Z_Dashboards Where SysCode = @SysCode Order By OrderNo", Pub1.MyCn)
            Cmd.Parameters.AddWithValue("@SysCode", Pub1.objConnect.SystemCode)
            ' The data adapter opens the connection for the fill if it is closed and returns it to
            ' the state it was in before.
            Call New SqlClient.SqlDataAdapter(Cmd).Fill(Rs)
        End Using
        For Each R As DataRow In Rs.Rows
            ' A row without a query or without a dashboard layout is skipped, so it opens no
            ' window.
            If IsDBNull(R("Query")) OrElse IsDBNull(R("Dashboard")) Then Continue For
            ' These shared DevTools values are overwritten for each row before that row's viewer
            ' is built, so each dashboard's data is loaded just before its viewer is created.
            DevTools.DashBoardDataSourceName = R("ReportId").ToString
            DevTools.DashBoardQuery = R("Query")
            DevTools.DashboardDataSource = SQLLib.SelectX(R("Query"))
            Dim D As New DevExpress.DashboardCommon.Dashboard
            ' The layout is stored as XML text and turned back into a UTF-8 byte stream, because
            ' LoadFromXml reads from a stream.
            D.LoadFromXml(New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(R("Dashboard").ToString)))
            Dim V As New frmDashboardViewer(D)
            V.MdiParent = Main
            V.Show()
        Next
    End Sub
End Class
