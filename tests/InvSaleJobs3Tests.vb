' Drives receipt screens of the application end to end from its ribbon, seeding and deleting
' database rows under this file's own numbers so a rerun starts from the same state, then
' asserting both what the screens show and what lands in the tables. C reads a form's private
' field, Rows runs a query on the UI thread and flattens it to strings, FromRibbon opens a screen
' and closes the main form even when a check fails, and Listed reads and closes an error list
' form. Dialogs raised by each click are caught through Dialogs.Answering, whose returned message
' texts are asserted empty wherever nothing should appear.
Imports JMPUB
Imports Xunit

' 005_Inv and 006_Sale screens as their users take them (third file); codes 919x are this file's own.
Public Class InvSaleJobs3Tests
    ''' <summary>
    ''' The name is given without its underscore, so C(F, "cmdSave") reads the field "_cmdSave"; the
    ''' result is Object, and its members are reached late-bound.
    ''' </summary>
    Private Shared Function C(ByVal F As Object, ByVal Name As String) As Object
        Return Members.Field(F, "_" & Name)
    End Function

    Private Shared Function Rows(ByVal Sql As String) As String()
        ' T is filled inside the Ui.Run lambda and read once Ui.Run has returned.
        Dim T As DataTable = Nothing
        Ui.Run(Sub() T = SQLLib.SelectX(Sql))
        ' Each row becomes its values joined by single spaces, so a row (1002, 7) reads "1002 7";
        ' a NULL becomes an empty string, because DBNull converts to "".
        Return T.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray
    End Function

    ' As MainTests.FromRibbon, for a screen that asks before it closes: the closing questions are answered.
    Private Shared Sub FromRibbon(ByVal Tab As String, ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' A new main form is made for each call.
                   Dim M As New InvAcc.frmMain
                   Try
                       ' Showing the main form is wrapped, so any dialog it raises on startup is
                       ' answered instead of blocking.
                       Dialogs.Answering(Sub() M.Show())
                       ' Single requires exactly one tab with that caption; the button is the
                       ' first item with that text in the tab's first group only.
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = Tab).Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = Button)
                       ' Opening the screen must raise no dialog at all.
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       ' Single requires exactly one MDI child, which is the screen the button
                       ' opened.
                       Check(M.MdiChildren.Single)
                   Finally
                       ' Closing is wrapped so the screen's closing questions are answered, and
                       ' being in Finally it also runs when Check fails.
                       Dialogs.Answering(Sub() M.Close())
                   End Try
               End Sub)
    End Sub

    ' The lines of the error list (Errdlg) a modal form shows, which is then closed.
    Private Shared Function Listed(ByVal F As Form) As String()
        ' The search is recursive, so list boxes inside nested containers are found too, and the
        ' items of every list box named lstErrors are collected.
        Dim L = F.Controls.Find("lstErrors", True).Cast(Of ListBox).SelectMany(Function(B) B.Items.Cast(Of Object).Select(Function(O) CStr(O))).ToArray
        ' The form is closed only after its lines are read, which ends its modal display.
        F.Close()
        Return L
    End Function

    ' Save-as of a receipt (frmGoodInOutSaveAs): the lines on screen are saved under the new number chosen in the dialog,
    ' beside the receipt they were loaded from (entered on the receipt screen).
    <Fact>
    Public Sub ReceiptSavedAsANewNumberKeepsItsLines()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' The number the lines are saved as is cleared first, so the save-as dialog
                   ' does not refuse it as already taken.
                   SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, 9192")
               End Sub)
        Dim RNo = GoodInOutTests.Entered("رسيد انبار", "", "1002", "7")
        Dim Saved As List(Of String) = Nothing
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار",
                             Sub(F)
                                 Dim G = CType(F, InvAcc.frmGoodInOut)
                                 G.mseRDNo.Text = RNo
                                 ' The screen's Enter handler is called directly to load the
                                 ' receipt by the number typed.
                                 Dialogs.Answering(Sub() Members.Invoke(G, "mseRDNo_KeyDown", G.mseRDNo, New KeyEventArgs(Keys.Enter)))
                                 Dim Errs As New List(Of String)
                                 Dim Boxes = Dialogs.Answering(Of Form)(Sub() G.TlbSaveAs.PerformClick(),
                                     Sub(D)
                                         ' Any form other than the save-as dialog is taken as an
                                         ' error list: its lines are kept and it is closed.
                                         If D.GetType.Name <> "frmGoodInOutSaveAs" Then Errs.AddRange(Listed(D)) : Exit Sub
                                         ' The first receipt type is picked, and OnLeave is raised
                                         ' as it would be when the user leaves the box.
                                         C(D, "cmbRDType").SelectedIndex = 0 : Members.Invoke(C(D, "cmbRDType"), "OnLeave", EventArgs.Empty)
                                         C(D, "dcmTypeNo").SelectedIndex = 0
                                         C(D, "txtRDNo").Text = "9192"
                                         C(D, "Command1").PerformClick()
                                     End Sub)
                                 ' Neither a message box nor an error line may appear during the
                                 ' save-as.
                                 Assert.Empty(Boxes.Concat(Errs))
                                 ' Error lists raised by the save are gathered as well, so Saved
                                 ' holds every text the save showed.
                                 Saved = Dialogs.Answering(Of Form)(Sub() G.cmdSave.PerformClick(), Sub(E) Errs.AddRange(Listed(E)))
                                 Saved.AddRange(Errs)
                             End Sub)
        Assert.Empty(Saved)
        ' The new number holds the copied line...
        Assert.Equal({"1002 7"}, Rows("Select GoodCode, Amount From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9192"))
        ' ...and the receipt it was loaded from still holds its own.
        Assert.Equal({"1002 7"}, Rows("Select GoodCode, Amount From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = " & RNo))
        Ui.Run(Sub()
                   ' Both receipts are removed, the loaded one by its number turned into an
                   ' integer.
                   For Each No In {CInt(RNo), 9192}
                       SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, " & No)
                   Next
               End Sub)
    End Sub
    ' Items of a receipt from an accounting document (frmRecPay_new's import button opens 006 FrmImportRecPayItems): the document's
    ' lines on the chosen account are listed by the query and handed to the receipt's grid, one row each.
    <Fact>
    Public Sub ReceiptTakesItsItemsFromAnAccountingDocument()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Both deletes run as one batch, removing the two customer accounts and the
                   ' source a previous run left behind.
                   SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode In (9193, 9194) Delete From RecPayType Where RPID = 9193")
               End Sub)
        ' the two customers (class 3) on the detail account screen, class 3 allowed on 11301 and the warehouses' on 11101 on 014's list,
        ' source 9193 on 11301 on "معرفي منابع", and the voucher typed on 012's "صدور سند"
        ZenriRiaJobs5Tests.Account(3, 9193, "مشتري اول") : ZenriRiaJobs5Tests.Account(3, 9194, "مشتري دوم")
        FreshDbJobs2Tests.WarehousesAllowed()
        AssetJobsTests.Screen("پيكربندي", "طبقات تفصيل مجاز حسابهاي معين", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "vsfGoodList")
            ' The single grid row for account 11301 and detail class 3 gets True typed into column
            ' 5; Single fails unless exactly one such row exists.
            BuyConfigJobsTests.Typed(G, Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "11301" AndAlso G.get_TextMatrix(X, 3) = "3"), 5, "True")
            Assert.Equal({"عمليات ثبت به درستي انجام شد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
        RPJobsTests.FromRibbon("معرفي منابع", 0, Sub(G)
            Dim S = CType(G, RP.frmSUse)
            ' Insert is clicked only when its caption reads that text; any other caption leaves
            ' the screen as it is.
            If S.cmdIns.Text = "اضافه" Then S.cmdIns.PerformClick()
            S.RPID.Text = "9193" : S.RPDsc.Text = "وصول از سند"
            Assert.Empty(RPJobsTests.Accounted(S, "حسابهاي دريافتني تجاري"))
            Assert.Empty(RPJobsTests.Shown(Sub() S.cmdSave.PerformClick()))
        End Sub)
        Dim Doc = ""
        MaliJobsTests.FromRibbon("صدور سند", Sub(F)
            Dim A = CType(F, Mali.frmAccDocuments)
            ' Typing that word and pressing Return starts a new document.
            A.TempDocNo.Text = "جديد"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(A.TempDocNo, "OnKeyDown", New KeyEventArgs(Keys.Return))))
            A.SemiDocDate.Text = "1405/01/11" : Members.Invoke(A.SemiDocDate, "OnLeave", EventArgs.Empty)
            A.DocDesc.Text = "مطالبات"
            Assert.Empty(Dialogs.Answering(Sub()
                                               ' Each line holds the grid row, account, detail
                                               ' code, description ("_" stands for a space), the
                                               ' column for the amount, and the amount. "1 11301
                                               ' 9193 فاكتور_1 5 120000" puts 11301 in column 2,
                                               ' 9193 in column 1, "فاكتور 1" in column 3, and
                                               ' 120000 in both columns 5 and 11. The two customer
                                               ' amounts add up to the 200000 of the cash line.
                                               For Each L In {"1 11301 9193 فاكتور_1 5 120000", "2 11301 9194 فاكتور_2 5 80000", "3 11101 1001 صندوق 4 200000"}
                                                   Dim V = L.Split(" "c), R = CInt(V(0))
                                                   BuyConfigJobsTests.Typed(A.fgList, R, 2, V(1)) : BuyConfigJobsTests.Typed(A.fgList, R, 1, V(2)) : BuyConfigJobsTests.Typed(A.fgList, R, 3, V(3).Replace("_", " "))
                                                   BuyConfigJobsTests.Typed(A.fgList, R, CInt(V(4)), V(5)) : BuyConfigJobsTests.Typed(A.fgList, R, 11, V(5))
                                               Next
                                           End Sub))
            Assert.Equal({".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() A.cmdSave.PerformClick()))
            ' The number the screen shows after saving is the one the import dialog later searches
            ' by.
            Doc = A.TempDocNo.Text
        End Sub)
        ' This file's own FromRibbon is used because this screen asks questions before it closes.
        FromRibbon("دريافت و پرداخت", "دريافت نقدي",
                             Sub(G)
                                 Dim F = CType(G, RP.frmRecPay_new)
                                 Dim Listed As String() = Nothing
                                 Dim Shown = Dialogs.Answering(Of Form)(Sub() F.CmdLoadExcel.PerformClick(),
                                     Sub(D)
                                         Dim Acc = C(D, "CmbAstCode")
                                         ' The account box is set to the row of its data table
                                         ' whose AstAccCode is 11301.
                                         Acc.SelectedIndex = CType(Acc.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CStr(R("AstAccCode")) = "11301")
                                         C(D, "TxtDocNo").Text = Doc
                                         Assert.Empty(Dialogs.Answering(Sub() C(D, "cmdRet").PerformClick()))
                                         Dim Found = C(D, "fgList")
                                         ' Columns 8, 9 and 13 give detail code, amount and name;
                                         ' Val makes the amount a number, so a text such as
                                         ' 120000.00 still reads 120000.
                                         Listed = Enumerable.Range(1, Found.Rows - 1).Select(Function(R) CStr(Found(R, 8) & " " & Val(Found(R, 9)) & " " & Found(R, 13))).ToArray
                                         ' Row save hands the found lines to the receipt, and
                                         ' Cancel then closes the dialog.
                                         C(D, "cmdRowSave").PerformClick()
                                         C(D, "cmdCancel").PerformClick()
                                     End Sub)
                                 Assert.Empty(Shown)
                                 ' Only the two lines on 11301 are listed; the cash line on 11101
                                 ' is not.
                                 Assert.Equal({"9193 120000 مشتري اول", "9194 80000 مشتري دوم"}, Listed)
                                 ' Col finds a grid column's index by its name, and First fails if
                                 ' no column has it.
                                 Dim L = F.fgList, Col = Function(N As String) Enumerable.Range(0, F.fgList.Cols).First(Function(K) F.fgList.ColumnCollection(K).Name = N)
                                 Assert.Equal({"9193 9193 120000 فاكتور 1", "9193 9194 80000 فاكتور 2"},
                                              Enumerable.Range(1, L.Rows - 1).Where(Function(R) CStr(L(R, Col("RPID"))) <> "").
                                              Select(Function(R) L(R, Col("RPID")) & " " & L(R, Col("DetailCode1")) & " " & Val(L(R, Col("RowPrice"))) & " " & L(R, Col("RowDesc"))).ToArray)
                             End Sub)
    End Sub
    ' A receipt's picture (frmRecPay_new's scan button opens 006 frmScanMain): a picture file loaded for a saved receipt is stored
    ' in R_RPPhoto and shown again when the screen reopens; the open dialog cancelled loads nothing, and a file that is no picture
    ' (picked under "All files") is refused on the error list; scanning stops at the TWAIN source manager (twain_32.dll, a Windows DLL).
    <Fact>
    Public Sub ReceiptPictureLoadedFromAFileIsStoredAndScanningFindsNoSourceManager()
        ' The files stand in a folder of their own: the open dialog lists the folder it returns to in a second thread, and a cancel while it
        ' still lists a large folder (the temp folder) can hang under Mono.
        Dim Dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "InvSaleJobs3")).FullName
        Dim Pic = IO.Path.Combine(Dir, "receipt.png"), Txt = IO.Path.Combine(Dir, "receipt.txt")
        ' A 40 by 20 picture with one red pixel, so its size shows whether it was later turned.
        Using B As New Bitmap(40, 20)
            B.SetPixel(3, 4, Color.Red)
            B.Save(Pic, Imaging.ImageFormat.Png)
        End Using
        ' A file with a picture extension missing, used for the refused load.
        IO.File.WriteAllText(Txt, "no picture")
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Photos are deleted before their receipt, since the inner select finds them
                   ' through RecPay.
                   SQLLib.ExecuteX("Delete From R_RPPhoto Where idRP In (Select idRP From RecPay Where ReceiveNo = 9195) Delete From RecPay Where ReceiveNo = 9195")
               End Sub)
        FromRibbon("دريافت و پرداخت", "دريافت نقدي",
                   Sub(G)
                       Dim F = CType(G, RP.frmRecPay_new)
                       ' The receipt is inserted with the device chosen on the open screen, so the
                       ' screen finds it when its number is entered.
                       SQLLib.ExecuteX("Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, SerialNo, Price, MaliatPrice, lastStatus, Description, DetailCode2, Account, RPPerson, strCheqDate, BankName, CheqNo, Branch)" &
                                       " Values (N'1405', " & CInt(F.DeviceType.SelectedValue) & ", 9195, 1, " & DateConvert.DtoN("1405/02/01") & ", N'1405/02/01', N'', 50000, 0, 1, N'دريافت 9195', 0, N'', N'', N'', N'', 0, 1)")
                       F.ReceiveNo.Text = "9195"
                       Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F, "ReceiveNo_KeyDown", F.ReceiveNo, New KeyEventArgs(Keys.Enter))))
                       Dim Scan = Function() As Form
                                      CType(Members.Field(F, "_CmdAquire"), Button).PerformClick()
                                      ' Last returns the most recently opened scan screen, so
                                      ' reopening it gives the new instance.
                                      Return Application.OpenForms.Cast(Of Form).Last(Function(X) X.GetType.Name = "frmScanMain")
                                  End Function
                       Dim S = Scan()
                       ' A receipt with nothing stored shows no picture.
                       Assert.Null(C(S, "RecImage").Image)
                       ' the file typed into the open dialog and opened (Nothing: the dialog cancelled); the messages and error lines shown
                       Dim Loaded = Function(Path As String) As List(Of String)
                                        Dim Errs As New List(Of String), Dlg = C(S, "CommonDialog1Open")
                                        Return Dialogs.Answering(Of Form)(Sub() C(S, "CmdLoadFrom").PerformClick(),
                                                                          Sub(D)
                                                                              ' A form with an error list is read and closed; any
                                                                              ' other form is the open dialog, either cancelled or
                                                                              ' given the path and opened.
                                                                              Dim L = D.Controls.Find("lstErrors", True)
                                                                              If L.Length > 0 Then
                                                                                  Errs.AddRange(CType(L(0), ListBox).Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                                                  D.Close()
                                                                              ElseIf Path Is Nothing Then
                                                                                  CType(SalaryJobsTests.Own(Dlg, "cancelButton"), Button).PerformClick()
                                                                              Else
                                                                                  CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = Path
                                                                                  CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                                              End If
                                                                          End Sub).Concat(Errs).ToList()
                                    End Function
                       ' The first load shows the loaded-and-saved message.
                       Assert.Equal({"بارگداری و دخیره انجام شد"}, Loaded(Pic))
                       Assert.Empty(Loaded(Nothing))
                       Dim Refused = Loaded(Txt)
                       ' The text file gives an error line beginning "Error: " and no success
                       ' message.
                       Assert.Contains(Refused, Function(M) M.StartsWith("Error: "))
                       Assert.DoesNotContain("بارگداری و دخیره انجام شد", Refused)
                       ' The refused file leaves the picture loaded from the PNG, still 40 by 20.
                       Assert.Equal("40x20", C(S, "RecImage").Image.Width & "x" & C(S, "RecImage").Image.Height)
                       ' turned a quarter and saved as shown
                       C(S, "Cmdrotateright").PerformClick()
                       Assert.Equal({"بارگداری و دخیره انجام شد"}, Dialogs.Answering(Sub() C(S, "CmdSave").PerformClick()))
                       ' no source manager here: nothing is acquired
                       Assert.Empty(Dialogs.Answering(Sub() C(S, "CmdScan").PerformClick()))
                       ' ...and opens no child form.
                       Assert.Empty(S.MdiChildren)
                       S.Close()
                       S = Scan()
                       Dim Img As Image = C(S, "RecImage").Image
                       ' The reopened screen shows 20 by 40, so the turned picture is the one that
                       ' was stored.
                       Assert.Equal("20x40", Img.Width & "x" & Img.Height)
                       S.Close()
                   End Sub)
        ' Loading and saving again leave one photo row for the receipt, not two.
        Assert.Equal({"1"}, Rows("Select Count(*) From R_RPPhoto Where idRP In (Select idRP From RecPay Where ReceiveNo = 9195)"))
    End Sub
End Class
