-- Seed: the systems, one company, one financial year, one inventory and the admin user (password admin) with every system.
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (1, N'سيستم فروش', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (2, N'سيستم خريد', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (3, N'سيستم حسابداري انبار', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (4, N'سيستم دريافت و پرداخت', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (5, N'سيستم انبار', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (6, N'سيستم توليد', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (8, N'سيستم حقوق و دستمزد', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (12, N'سيستم پرسنلي', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (15, N'سيستم اموال و دارايي ثابت', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (16, N'سيستم ويزيتور', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (20, N'سيستم مالي', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (21, N'سيستم پيكربندي', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (31, N'سيستم بازاريابي', 1, 0, 0)
INSERT INTO Z_Systems (SysCode, SysDesc, SysType, minorVersion, revision) VALUES (40, N'سيستم مديريت', 1, 0, 0)
GO
INSERT INTO Z_Users (UserCode, UserName, UserID, Password, DeveloperFlag, Died, kos, ReaderAll) VALUES (1, N'مدير سيستم', N'admin', N'eispq', 1, 0, 0, 0)
GO
INSERT INTO Z_UserType (SysCode, UserTypeCode, UserTypeDesc) SELECT SysCode, 1, N'مدير سيستم' FROM Z_Systems
INSERT INTO Z_Usersys (SysCode, UserTypeCode, UserCode) SELECT SysCode, 1, 1 FROM Z_Systems
GO
-- The operations whose rights the screens read (AccessRight / MenuAccess / GetPermision), under the system each check reads
-- (the program runs as system 3; a check of system 0 reads the running one), named after the screen or action that checks it;
-- 801, 806, 820 and 880 stand with the salary rows (15_Salary.sql), the reports' operations with the reports (13_Reports.sql).
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES
(3, 1, N'رسيد انبار / دريافت / بخشنامه / ارزيابي رسيد / پورسانت شعب'),
(3, 2, N'حواله انبار / پرداخت / قيمت گذاري رسيد و حواله / صدور فاکتور'),
(3, 3, N'معرفي طبقه كالا / تغيير وضعيت'),
(3, 6, N'دفتر كل'),
(3, 10, N'حذف تگ'),
(3, 11, N'تعدیل بخشنامه / تعدیلات محاسبه نشده / ثبت سند اختلاف بین راهی انبار / سند تبدیل امانی به قطعی / زمان شروع انبار گرداني / آنالیز قیمت گذاری رسید ها و تحویل های انبار'),
(3, 20, N'تراز تفصيل / تراز حسابها'),
(3, 50, N'اطلاعات تکمیلی رسید / تحویل'),
(3, 52, N'رسيد انبار / حواله انبار - تاريخ'),
(3, 96, N'نمایش بخشنامه های قیمت فعال / اعمال قیمت'),
(3, 97, N'معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس'),
(3, 100, N'بازپرداخت مبلغ تامین کنندگان'),
(3, 101, N'ثبت درخواست کالا'),
(3, 102, N'ساخت ديسك وزارتخانه'),
(3, 103, N'کالا در یک نگاه... / جدول تسهيم اسناد'),
(3, 104, N'معرفي كالا / معرفي خدمات / تولید کد کالا براساس ویژگی ها'),
(3, 105, N'سهامداران / اطلاعات تكميلي مشتریان شعب'),
(3, 106, N'تغيير كد تفصیل / تغيير كد كالا / تعريف سري ساخت'),
(3, 107, N'معرفي طبقات تفصیل'),
(3, 108, N'معرفي حسابهاي تفصيل'),
(3, 109, N'تغيير كد كالا / ساختار درختي طبقات كالا'),
(3, 110, N'نرخ استاندارد / اعمال نرخ استاندارد اصلاحي / اصلاح فرآیند خریدو ثبت های مرتبط  با خرید'),
(3, 112, N'بخشنامه خرید'),
(3, 122, N'بازپرداخت مبلغ تامین کنندگان - سند'),
(3, 123, N'وضعیت فاکتورها / پورسانت ویزیتورها'),
(3, 124, N'وضعیت فاکتورها / پورسانت ویزیتورها - سند'),
(3, 203, N'سهامداران / اطلاعات تكميلي مشتریان شعب - اعتبارات'),
(3, 405, N'تغییر وضعیت فاکتورها'),
(3, 512, N'سهمیه بندی کالا'),
(3, 529, N'سهمیه بندی کالا - مشتریان'),
(3, 530, N'سهمیه بندی کالا - ویزیتورها'),
(3, 531, N'سهمیه بندی کالا - شعب'),
(3, 601, N'اصلاح سري ساخت ...'),
(3, 602, N'تعیین استقرار کالا در انبار'),
(3, 603, N'مدیریت مکان های کالا ...'),
(3, 700, N'اطلاعات پایه'),
(3, 702, N'معرفی دارایی ثابت'),
(3, 709, N'الحاق یا تعمیرات'),
(3, 710, N'اسقاط یا حذف یا فروش دارایی ثابت'),
(3, 711, N'محاسبه استهلاک دارایی ثابت'),
(3, 712, N'ذخیره و صدور سند استهلاک'),
(3, 713, N'برگشت آخرین سند استهلاک / حذف آخرین سند'),
(3, 714, N'ورود مشخصات اموال و دارایی'),
(3, 715, N'ورود اطلاعات حواله های انبار'),
(3, 716, N'ورود اطلاعات از اکسل'),
(3, 717, N'ذخیره اطلاعات دارایی ها'),
(3, 720, N'محاسبه استهلاک دارایی ثابت - محاسبه از تاریخ'),
(3, 721, N'توزیع کالا'),
(3, 722, N'توزیع کالا - حسابداری'),
(3, 802, N'محاسبه بازخريد سنوات گروهي / تطبيق  اطلاعات'),
(3, 803, N'مقادير ثابت'),
(3, 804, N'انفصال از خدمت'),
(3, 809, N'محاسبه مساعده كاركنان'),
(3, 810, N'كاركرد پرسنل / برگشت مساعده'),
(3, 812, N'توليد خودكار احكام / خواندن اطلاعات كاركرد از پرونده -جديد'),
(3, 816, N'سند مساعده / صدور سند حسابداري مساعده / گزارش ليست حقوق و مزايا / مدیریت شیفت پرسنل'),
(3, 822, N'تاييد احكام پيش نويس'),
(3, 823, N'حذف احكام پيش نويس'),
(3, 824, N'حذف احكام حقوقي اضافي'),
(3, 826, N'افزايش سنواتي حقوق / فرم چک کردن مازاد رتبه پرسنل'),
(3, 827, N'پيش نويس احكام - صدور'),
(3, 828, N'احكام حقوقي - صدور'),
(3, 832, N'شعب بيمه / سند عيدي / سند بازخريد / سند ذخيره مرخصي'),
(3, 833, N'حوزه هاي مالياتي'),
(3, 840, N'محاسبه عيدي / برگشت محاسبات عيدي / برگشت محاسبات بازخرید'),
(3, 841, N'فرم اصلاح عيدي / فرم اصلاح مانده مرخصی'),
(3, 851, N'جدول بيمه'),
(3, 852, N'جدول ماليات'),
(3, 860, N'مزايا و كسور غير مستمر / انواع مطالبات و ديون يا غير مستمر'),
(3, 861, N'مطالبات و ديون  پرسنل'),
(3, 862, N'مزايا و كسور غير مستمر ماهانه'),
(3, 863, N'مزاياي غيرمستمر'),
(3, 871, N'ساخت دیسک مالیات / ساخت ديسك بيمه / ساخت ديسك بانک / انتقال اطلاعات خرید و فروش'),
(3, 882, N'سند حقوق'),
(3, 896, N'فرم حذف اسناد حسابداري'),
(3, 900, N'طراحي گزارش'),
(3, 901, N'معرفي قيمت محصول براي گروه مشتريان'),
(3, 902, N'ساختار سازماني / ساختار درختي طبقات تفصيل'),
(3, 2001, N'تغيير كد تفصيل'),
(3, 4111, N'معرفي منابع / معرفي مصارف'),
(3, 4112, N'معرفي گروه منابع مصارف'),
(3, 4115, N'معرفي طبقه'),
(3, 4116, N'ثبت در دفاتر قانوني'),
(3, 4118, N'برگشت دفاتر قانوني'),
(3, 4122, N'تاييد حساب تفصيل'),
(3, 10177, N'روشهاي سيستم / ساختار اموال / روشهاي خدمات'),
(3, 10255, N'روشهاي گردش اطلاعات'),
(3, 105124, N'مغايرت بانكي'),
(3, 105125, N'معرفي نرخ ارز'),
(3, 920002, N'انتقال اسناد حسابداري'),
(20, 1, N'تراز تفصيل'),
(20, 4, N'تراز حسابها / دفاتر حسابها'),
(20, 6, N'تراز طبقه تفصيل / تراز معين / دفتر تفصيل'),
(20, 7, N'نمودار درختي حسابها'),
(20, 13, N'صدور سند'),
(20, 4116, N'صدور سند'),
(20, 105119, N'فرم معرفي حسابها'),
(1, 501, N'مديريت فروش'),
(1, 515, N'تعریف مشتریان'),
(1, 522, N'مدیریت فاکتورهای برگشتی'),
(1, 523, N'مدیریت ممنوعیت دریافت جایزه'),
(1, 524, N'مدیریت درخواست های مشتری (چاپ پیش فاکتور بدون کنترل موجودی)'),
(1, 532, N'اعتبارات مشتریان'),
(2, 505, N'ليست جوايز و تخفيفات'),
(2, 525, N'تعریف جوایز و تخفیفات'),
(2, 527, N'ليست جوايز و تخفيفات / تعریف جوایز و تخفیفات')
GO
INSERT INTO Z_Config (CompanyName, CompanyShareType, Version, majorVersion, MaxReqActDays, TabletLogicalAmountDateCount, InvMaxSerialCheck, AutoDocChap, InvStockFlag)
VALUES (N'شركت نمونه', N'سهامي خاص', N'1.0', 0, 30, 0, 0, 0, 0)
GO
INSERT INTO A_FinancYearInf (FinancYear, StartDocNo, EndDocNo, CloseDocNo, StartDate, EndDate, FinancRow, closeFlag) VALUES (N'1405', 0, 0, 0, 20090, 20454, 1405, 0)
GO
INSERT INTO I_InvClass (invClassCode, invClassName) VALUES (1, N'انبار')
INSERT INTO I_InvClass (invClassCode, invClassName) VALUES (2, N'شعبه')
INSERT INTO A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass, GroupId) VALUES (1001, N'انبار مركزي', 1, NULL)
INSERT INTO Inventory (InvCode, InvName, Address, DetailCode, InvType, virtualFlag, InvClass, Stockflag, SalesAllow) VALUES (1, N'انبار مركزي', N'', 1001, 1, 0, 1, 1, 0)
INSERT INTO I_UserTypeInvAllow (SysCode, UserTypeCode, InvCode, AllowFlag) SELECT SysCode, 1, 1, 1 FROM Z_Systems
GO
