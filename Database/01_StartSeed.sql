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
