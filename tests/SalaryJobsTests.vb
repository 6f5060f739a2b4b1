' Drives the payroll and personnel screens through their own controls, as a user would, and checks
' what they leave in the database, in files and in message texts. OnScreen does the work for every
' test: it opens frmMain, clicks a button in the first group of a ribbon tab, gives the single MDI
' child to the test's action and collects every message-box text along the way. Box, Enter, Click,
' TypeCell and Own find controls by name, using reflection where they must. Lines turns query rows
' into strings that can be compared. TwoEmployees builds the shared fixture for staff 9951 and
' 9952 and re-enters only the parts a test has changed since its last run, keeping snapshots in
' Entered. Most payroll tests start from that fixture and delete the month rows they wrote.
Imports JMPUB
Imports Xunit

' 015_Salary's payroll jobs from the ribbon's "حقوق و دستمزد" tab, and 004_Personel's from "پرسنلي"; staff codes 9951-9959, payroll month 1405/1.
Public Class SalaryJobsTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test begins by logging in through
    ''' TestDb.LoggedIn. The voucher-split rights test logs in as another user and logs back in
    ''' during its own cleanup, so later tests still start from the usual login.
    ''' </summary>
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' Opens the screen of the ribbon button and hands it to Act, closing each message box (or with YesToAll answering its first button; their
    ' texts come back), then closes frmMain.
    Friend Shared Function OnScreen(ByVal Tab As String, ByVal Button As String, ByVal Act As Action(Of Form), Optional ByVal YesToAll As Boolean = False) As List(Of String)
        ' Texts gathers the texts of the click's message boxes first and then those of Act, in the
        ' order they appeared. Callers compare it with whole arrays, so every box a screen raises
        ' counts, including ones a test does not care about.
        Dim Texts As New List(Of String)
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       ' Showing frmMain can raise message boxes of its own. They are handled here
                       ' and their texts are dropped, so only what the chosen screen says reaches
                       ' the caller.
                       Dialogs.Answering(Sub() M.Show())
                       ' Single fails when no tab, or more than one tab, has the given text. Only
                       ' Groups(0) is searched, and First takes the first item with the button
                       ' text, so the lookup depends on the button being in the tab's first group.
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = Tab).Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = Button)
                       ' With YesToAll, confirmations raised while the screen opens are answered
                       ' with their first button, so the screen carries on past them. Screens that
                       ' ask a question on opening or on saving (the insurance defaults,
                       ' approvals, undos) therefore need YesToAll.
                       Texts.AddRange(If(YesToAll, Yes(Sub() Btn.PerformClick()), Dialogs.Answering(Sub() Btn.PerformClick())))
                       ' The click must leave exactly one MDI child. When a screen refuses to
                       ' open, for example because a message box stopped it, the exception shows
                       ' the button text and every message seen so far, so the test's failure says
                       ' why.
                       If M.MdiChildren.Length <> 1 Then Throw New Exception(Button & ": " & String.Join(" | ", Texts))
                       Dim F As Form = M.MdiChildren.Single
                       Dim Acting As Action = Sub()
                                                  ' DoEvents lets the window messages the new child
                                                  ' has queued run before Act touches its controls.
                                                  ' Anything the screen fills in while it loads is
                                                  ' then already in place and will not overwrite what
                                                  ' Act types.
                                                  Application.DoEvents()
                                                  Act(F)
                                              End Sub
                       Texts.AddRange(If(YesToAll, Yes(Acting), Dialogs.Answering(Acting)))
                   Finally
                       ' Closing frmMain in Finally also closes its MDI children. A failed
                       ' assertion inside Act therefore leaves no screen open to get in the way of
                       ' the next OnScreen call.
                       M.Close()
                   End Try
               End Sub)
        Return Texts
    End Function

    ' The control by its Name, or by the form's member of that name (screens whose controls carry no Name).
    Friend Shared Function Box(ByVal F As Control, ByVal Name As String) As Object
        ' Find with searchAllChildren set to True also looks inside nested containers such as tab
        ' pages and frames. When several controls share the name, the first match is used.
        Dim Found = F.Controls.Find(Name, True)
        If Found.Length > 0 Then Return Found(0)
        ' This is the fallback for controls that Controls.Find cannot reach under that name, such
        ' as components or controls held only as form members. It reads a property of the form's
        ' type at any visibility, ignoring case. If no property matches either, GetProperty gives
        ' Nothing and the call throws, so a misspelt name stops the test at that line.
        Return F.GetType.GetProperty(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase).GetValue(F, Nothing)
    End Function

    ' Types the text into the box and presses Enter in it, as the user does.
    Friend Shared Sub Enter(ByVal F As Control, ByVal Name As String, ByVal Text As String)
        ' Box returns Object, so Text is set late-bound. OnKeyDown is protected, which is why
        ' Members.Invoke raises it. Pressing Enter is what starts a screen's lookup on that box,
        ' such as calling up a file or checking a code. Several tests set Text alone on purpose so
        ' that the lookup does not run.
        Dim B = Box(F, Name)
        B.Text = Text
        Members.Invoke(B, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ' A control the object keeps in a private field of its own or of a base class (the file dialog's name box and button).
    Friend Shared Function Own(ByVal O As Object, ByVal Name As String) As Object
        ' GetField with NonPublic does not return private fields declared on base classes, so the
        ' loop climbs BaseType until some class in the chain declares the field. The file-dialog
        ' tests use this to fill the dialog's name box and press its open button while the dialog
        ' is modal.
        Dim T As Type = O.GetType
        Do Until T.GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) IsNot Nothing
            T = T.BaseType
        Loop
        Return T.GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(O)
    End Function

    ''' <summary>
    ''' PerformClick runs the button's Click handlers just as a real click would. The cast requires
    ''' the named control to be a Button; a control found only through the property fallback has to
    ''' be a Button as well.
    ''' </summary>
    Friend Shared Sub Click(ByVal F As Control, ByVal Name As String)
        CType(Box(F, Name), Button).PerformClick()
    End Sub

    Friend Shared Function Lines(ByVal Sql As String) As String()
        ' Each row becomes its column values joined by single spaces, in the order the columns
        ' were selected. A DBNull value joins as an empty string, which is why some expected
        ' strings start or end with a space: " 25000000" has a blank daily wage, " 0 0" a cleared
        ' cause.
        Return SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray()
    End Function

    ' The staff files, their orders, the tax and insurance tables of 1405 as TwoEmployees' screens left them ("-": not entered yet).
    Private Shared Entered As String() = {"-", "-", "-", "-"}

    ' Two employees with orders (fix pay 100M and 60M, cost group 1) and the insurance and tax tables of 1405, entered on their screens once,
    ' and again where a test changed them since: the staff detail accounts (class 3), an order type, job and unit (code 9950) for the orders,
    ' the staff files (9951 taking advances, chosen once his file is saved), their final orders (cost centre 0 typed without Enter, which
    ' would look it up: no cost centre), the private tax table's two brackets (the upper one closed at 1000M: the screen drops a bracket
    ' without upper limit) and the insurance table's defaults.
    Friend Shared Sub TwoEmployees()
        ' Work sheets and payslips of the two codes are deleted on every call, even when nothing
        ' else is re-entered. Each test that uses the fixture therefore starts with no hours
        ' worked and no pay for them.
        SQLLib.ExecuteX("Delete From P_Action Where Pcode In (9951, 9952) Delete From P_Fish Where Pcode In (9951, 9952)")
        ' The four snapshot sources, in the order of Entered: the staff files, the final orders,
        ' the 1405 private tax table (sorted by lower limit) and the 1405 insurance table. Any
        ' change to these rows, even in a column the fixture does not type, such as a bank chosen
        ' by Banked, makes that part be entered again.
        Dim Parts = {"P_Personel Where Pcode In (9951, 9952) Order By Pcode", "P_SalaryOrderLast Where Pcode In (9951, 9952) Order By Pcode",
                     "P_TaxTable Where Yeeaar = 1405 Order By LowLimit", "P_InsurTable Where Yeeaar = 1405"}
        Dim Held = Function(I As Integer) String.Join("|", Lines("Select * From " & Parts(I)))
        For Each P In {"9951 علي رضايي", "9952 مريم احمدي"}
            ' A staff file can only be saved for a code that already exists as a detail account,
            ' as PersonnelFileSavesANewEmployee shows, so the two accounts are created first in
            ' class 3. Substring(5) skips the four-digit code and the space that follows it and
            ' leaves the name.
            If Lines("Select 1 From A_DetailAccIdent Where DetailAccCode = " & P.Split(" "c)(0)).Length = 0 Then ZenriRiaJobs5Tests.Account(3, CInt(P.Split(" "c)(0)), P.Substring(5))
        Next
        ' The orders typed below pick order type, job and unit 9950, so these base rows must exist
        ' before the order screen opens.
        OrderNames("9950", "كارمند", "اداري")
        If Held(0) <> Entered(0) Then
            ' The files are deleted rather than edited, so saving creates them again with only the
            ' fields typed here.
            SQLLib.ExecuteX("Delete From P_Personel Where Pcode In (9951, 9952)")
            OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                           ' The third entry is the bare code 9951. Enter then
                                                           ' calls up the file just saved, and the Else branch
                                                           ' is skipped, so this pass only ticks the advance
                                                           ' option and saves the same file again.
                                                           For Each P In {"9951 علي رضايي 1001", "9952 مريم احمدي 1002", "9951"}
                                                               Click(F, "m_new")
                                                               Enter(F, "Pcode", P.Split(" "c)(0))
                                                               If P = "9951" Then
                                                                   CType(Box(F, "_IsAdvance_1"), RadioButton).Checked = True
                                                               Else
                                                                   Box(F, "Fname").Text = P.Split(" "c)(1)
                                                                   Box(F, "Lname").Text = P.Split(" "c)(2)
                                                                   Box(F, "Account").Text = P.Split(" "c)(3)
                                                                   ' EmpType index 1 is stored as EmpType 1, the value
                                                                   ' the final assertion of this method expects for
                                                                   ' both employees.
                                                                   CType(Box(F, "EmpType"), ComboBox).SelectedIndex = 1
                                                               End If
                                                               Click(F, "m_Save")
                                                           Next
                                                       End Sub)
        End If
        If Held(1) <> Entered(1) Then
            SQLLib.ExecuteX("Delete From P_SalaryOrderLast Where Pcode In (9951, 9952)")
            OnScreen("حقوق و دستمزد", "حكم قطعي", Sub(F)
                                                      ' The string for 9952 ends in a space, so Split
                                                      ' gives an empty third field. Sal2 is typed empty
                                                      ' and stored as 0. The fixed pay is therefore 80M +
                                                      ' 20M = 100M for 9951 and 60M for 9952.
                                                      For Each P In {"9951 80000000 20000000", "9952 60000000 "}
                                                          Click(F, "m_new")
                                                          Enter(F, "Pcode", P.Split(" "c)(0))
                                                          ' The order type is chosen by its idBase, read from
                                                          ' P_Base where OrderNames keeps order types under
                                                          ' BaseType 2.
                                                          CType(Box(F, "idOrderType"), ComboBox).SelectedValue = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 2 And BaseCode = 9950"))
                                                          CType(Box(F, "AstGroupCode"), ComboBox).SelectedIndex = 0
                                                          CType(Box(F, "salaryType"), ComboBox).SelectedIndex = 0
                                                          Enter(F, "JobCode", "9950")
                                                          Enter(F, "Depcode", "9950")
                                                          ' CostCode gets its text without Enter, so the
                                                          ' cost-centre lookup never runs and the order keeps
                                                          ' cost centre 0. TypeOrder, by contrast, presses
                                                          ' Enter on CostCode and stores a real cost centre.
                                                          Box(F, "CostCode").Text = "0"
                                                          Box(F, "OrderDate").Text = "1405/01/01"
                                                          Box(F, "ActDate").Text = "1405/01/01"
                                                          ' CalcDate 1405/01 is stored as CalcYear 1405 and
                                                          ' CalcMonth 1, as the final assertion shows. From
                                                          ' that month the payroll run counts the order as in
                                                          ' force.
                                                          Box(F, "CalcDate").Text = "1405/01"
                                                          Box(F, "Sal1").Text = P.Split(" "c)(1)
                                                          Box(F, "Sal2").Text = P.Split(" "c)(2)
                                                          ' Setting Text moves no focus, so the Leave handling
                                                          ' of Sal2 is raised by hand before saving, as it
                                                          ' would be when the user tabs out of the box.
                                                          Members.Invoke(Box(F, "Sal2"), "OnLeave", EventArgs.Empty)
                                                          Click(F, "m_Save")
                                                      Next
                                                  End Sub)
        End If
        If Held(2) <> Entered(2) Then
            SQLLib.ExecuteX("Delete From P_TaxTable Where Yeeaar = 1405")
            OnScreen("حقوق و دستمزد", "جدول مالياتي-بخش خصوصي", Sub(F)
                                                                   Dim G = CType(Box(F, "vsfList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                   Click(F, "cmdLoad")
                                                                   ' Column 4 takes the rate and column 3 the upper
                                                                   ' limit: 0% up to 50M, then 10% up to 1000M. With 7%
                                                                   ' employee insurance, 9951's tax is (100M − 7M −
                                                                   ' 50M) × 10% = 4.3M, the figure
                                                                   ' PayrollRunWritesPayslips expects.
                                                                   TypeCell(G, 1, 4, "0")
                                                                   TypeCell(G, 1, 3, "50000000")
                                                                   TypeCell(G, 2, 4, "10")
                                                                   TypeCell(G, 2, 3, "1000000000")
                                                                   ' Command1 saves the grid. The load button above
                                                                   ' fills the grid before the cells are typed, so rows
                                                                   ' 1 and 2 exist.
                                                                   Click(F, "Command1")
                                                               End Sub)
        End If
        If Held(3) <> Entered(3) Then
            SQLLib.ExecuteX("Delete From P_InsurTable Where Yeeaar = 1405")
            ' YesToAll answers the defaults question with yes. The year then gets InsurType 0 with
            ' EmpIns 7, BossIns 20 and IdelIns 3, as InsuranceTableTakesTheDefaultsForTheYear
            ' checks. EmpIns 7 is the source of the 7M and 2.1M employee insurance in the payroll
            ' assertions.
            OnScreen("حقوق و دستمزد", "جدول بيمه", Sub(F) Click(F, "Command1"), True)
        End If
        ' The whole fixture is checked before it is cached. IsAdvance is 1 only for 9951, Account
        ' is 1001 and 1002, and both orders start in 1405/1. If this assertion fails, Entered
        ' keeps its old snapshots, so the next call enters the parts that differ again.
        Assert.Equal({"9951 1 1 1001 80000000 20000000 1405 1", "9952 0 1 1002 60000000 0 1405 1"}, Lines("Select P.Pcode, IsAdvance, EmpType, Account, Sal1, Sal2, CalcYear, CalcMonth From P_Personel P Join P_SalaryOrderLast O On O.Pcode = P.Pcode Where P.Pcode In (9951, 9952) Order By P.Pcode"))
        ' The snapshots are taken only after the assertion passes, so Entered never records a
        ' fixture that was wrong. Enumerable.Range(0, 4) lines the four snapshots up with the four
        ' parts.
        Entered = Enumerable.Range(0, 4).Select(Held).ToArray
    End Sub

    ' The order type, job and unit of the code an order names, entered where missing on انواع حكم, شناسايي مشاغل and ساختار سازماني.
    Private Shared Sub OrderNames(ByVal Code As String, ByVal Job As String, ByVal Unit As String)
        For Each B In {"انواع حكم|2|استخدام", "شناسايي مشاغل|4|" & Job}
            ' Each entry is "button|BaseType|description", split on "|". Order types go under
            ' BaseType 2 with a fixed description and jobs under BaseType 4 with Job. Based opens
            ' the base list and adds the row only when P_Base lacks that type and code.
            If Lines("Select 1 From P_Base Where BaseType = " & B.Split("|"c)(1) & " And BaseCode = " & Code).Length = 0 Then Based(B.Split("|"c)(0), Code, B.Split("|"c)(2))
        Next
        ' Units are kept in P_Chart and are added through the organisation tree, not a base list.
        ' NewUnit puts Code under the tree's first root node, and its list of texts is created
        ' here and thrown away.
        If Lines("Select 1 From P_Chart Where DepCode = " & Code).Length = 0 Then OnScreen("حقوق و دستمزد", "ساختار سازماني", Sub(F) NewUnit(F, CType(Box(F, "TreeView1"), TreeView).Nodes(0), Code, Unit, New List(Of String)))
    End Sub

    ' Detail accounts "code|name|total|total's name|subgroup" entered where missing on 006's account tree (نمودار درختي حسابها), right-clicked
    ' as the user does: the total under its subgroup where it is missing too, then the account under the total.
    Friend Shared Sub Charted(ByVal ParamArray Accounts() As String)
        MainTests.FromRibbon("فروش", "نمودار درختي حسابها", Sub(F)
                                                               ' The account tree is opened from the sales tab. F
                                                               ' is cast to its form type so the tree and the two
                                                               ' insert items of its context menu can be reached as
                                                               ' members.
                                                               Dim T = CType(F, Sale.frmAccTree)
                                                               Dim Picked = Sub(Key As String, Item As ToolStripMenuItem, Code As String, Desc As String)
                                                                                ' Tree keys are "SG" plus the subgroup for a
                                                                                ' subgroup node and "T" plus the code for a total
                                                                                ' node. Find searches every level, and (0) takes the
                                                                                ' first match, which must exist or the call throws.
                                                                                Dim N = T.TreeView1.Nodes.Find(Key, True)(0)
                                                                                N.EnsureVisible()
                                                                                ' EnsureVisible makes the node's Bounds real. The
                                                                                ' right mouse-down lands two pixels in and at half
                                                                                ' the node's height, so the tree's hit test picks
                                                                                ' that node before the menu item acts on it.
                                                                                Members.Invoke(T.TreeView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, N.Bounds.X + 2, N.Bounds.Y + N.Bounds.Height \ 2, 0))
                                                                                Dialogs.Answering(Of Form)(Sub() Item.PerformClick(), Sub(D)
                                                                                                                                         ' A "T" key means an account is being inserted under
                                                                                                                                         ' a total, so the account boxes are filled. Any
                                                                                                                                         ' other key means a total under a subgroup, so the
                                                                                                                                         ' total boxes are filled.
                                                                                                                                         Box(D, If(Key.StartsWith("T"), "txtAstAccCode", "txtTotalAccCode")).Text = Code
                                                                                                                                         Box(D, If(Key.StartsWith("T"), "txtAstAccDesc", "txtTotalAccDesc")).Text = Desc
                                                                                                                                         ' The two detail-level boxes are ticked only for an
                                                                                                                                         ' account. Message boxes raised by ticking them are
                                                                                                                                         ' answered with their first button, so they do not
                                                                                                                                         ' block the dialog.
                                                                                                                                         If Key.StartsWith("T") Then Yes(Sub()
                                                                                                                                                                            CType(Box(D, "chkDetailCode2"), CheckBox).Checked = True
                                                                                                                                                                            CType(Box(D, "chkDetailCode3"), CheckBox).Checked = True
                                                                                                                                                                        End Sub)
                                                                                                                                         Click(D, "cmdSave")
                                                                                                                                         ' When save leaves the dialog showing, it is closed
                                                                                                                                         ' here, so the menu click that opened it can return
                                                                                                                                         ' and the loop can go on.
                                                                                                                                         If D.Visible Then D.Close()
                                                                                                                                     End Sub)
                                                                            End Sub
                                                               For Each A In Accounts.Select(Function(X) X.Split("|"c))
                                                                   ' Accounts that already exist are skipped
                                                                   ' completely, so running Charted again changes
                                                                   ' nothing. This is what lets VoucherAccounts run at
                                                                   ' the start of several tests.
                                                                   If Lines("Select 1 From A_AstAccIdent Where AstAccCode = " & A(0)).Length > 0 Then Continue For
                                                                   ' A missing total is inserted first, under its
                                                                   ' subgroup. The "T" node for that total must exist
                                                                   ' before the account under it can be right-clicked
                                                                   ' on the next line.
                                                                   If Lines("Select 1 From A_TotalAccIdent Where TotalAccCode = " & A(2)).Length = 0 Then Picked("SG" & A(4), T.mInsertTotal, A(2), A(3))
                                                                   Picked("T" & A(2), T.mInsertAst, A(0), A(1))
                                                               Next
                                                           End Sub)
    End Sub

    ' Row Code (Desc, and a shift's bounds) added to the base list of the ribbon button (Salary's frmBases) and saved.
    Friend Shared Sub Based(ByVal Button As String, ByVal Code As String, ByVal Desc As String, ByVal ParamArray Bounds() As String)
        OnScreen("حقوق و دستمزد", Button, Sub(F)
                                              Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                              ' _Command1_3 adds an empty row at the bottom of the
                                              ' grid. Every cell below is therefore typed in row
                                              ' G.Rows − 1.
                                              Click(F, "_Command1_3")
                                              TypeCell(G, G.Rows - 1, 0, Code)
                                              TypeCell(G, G.Rows - 1, 1, Desc)
                                              For I = 0 To Bounds.Length - 1
                                                  ' Bounds fill the columns from 2 onward, in order,
                                                  ' after the code in column 0 and the description in
                                                  ' column 1.
                                                  TypeCell(G, G.Rows - 1, 2 + I, Bounds(I))
                                              Next
                                              ' _Command1_1 saves the whole grid into P_Base under
                                              ' the list's own BaseType: 2 for order types, 4 for
                                              ' jobs, 9 for banks and 3 for separation causes, as
                                              ' the tests that use them read back.
                                              Click(F, "_Command1_1")
                                          End Sub)
    End Sub

    ' The staff files of the codes, each called up (or begun) on مشخصات پرسنل, typed into by Act and saved.
    Friend Shared Sub Filed(ByVal Act As Action(Of Form, Integer), ByVal ParamArray Pcodes() As Integer)
        OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                       For Each P In Pcodes
                                                           ' m_new before each code clears what the previous
                                                           ' code left on the screen. Enter on Pcode then calls
                                                           ' up an existing file or starts a new one, and Act
                                                           ' types into it before the save.
                                                           Click(F, "m_new")
                                                           Enter(F, "Pcode", CStr(P))
                                                           Act(F, P)
                                                           Click(F, "m_Save")
                                                       Next
                                                   End Sub)
    End Sub

    ' Bank 9951 (Desc) entered on بانكها and chosen in the files of 9951 and 9952.
    Friend Shared Sub Banked(ByVal Desc As String)
        ' The bank row is deleted first, so it is entered again with the description asked for.
        ' Its idBase may differ each time, so it is read back below, not assumed.
        SQLLib.ExecuteX("Delete From P_Base Where BaseType = 9 And BaseCode = 9951")
        Based("بانكها", "9951", Desc)
        Dim Id = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 9 And BaseCode = 9951"))
        ' Both staff files are saved with the new BankCode. This changes P_Personel, so the next
        ' TwoEmployees call sees a different snapshot and enters the files again.
        Filed(Sub(F, P) CType(Box(F, "BankCode"), ComboBox).SelectedValue = Id, 9951, 9952)
    End Sub

    ' Work of the payroll month typed on كاركرد پرسنل for each "code leave [absence paid-leave mission]": the month's hours less those hours.
    Friend Shared Sub Worked(ByVal ParamArray Leaves() As String)
        OnScreen("پرسنلي", "كاركرد پرسنل", Sub(F)
                                              For Each A In Leaves
                                                  Click(F, "m_new")
                                                  ' V(0) is the code. Up to four numbers follow and
                                                  ' fill, in this order, VacNonS, Absence, VacWithS
                                                  ' and Mision; a shorter entry leaves the later boxes
                                                  ' as the screen set them. For example, "9952 0 0 8
                                                  ' 8" types 0 unpaid leave, 0 absence, 8 hours of
                                                  ' paid leave and 8 hours of mission.
                                                  Dim V = A.Split(" "c)
                                                  Enter(F, "Pcode", V(0))
                                                  For I = 1 To V.Length - 1
                                                      Dim B = Box(F, {"VacNonS", "Absence", "VacWithS", "Mision"}(I - 1))
                                                      B.Text = V(I)
                                                      ' Leave is raised on each box after its text is set,
                                                      ' so the screen recalculates the work hours before
                                                      ' saving. WorkSheetSavesTheMonthsHours shows that
                                                      ' work becomes the month's hours less the absence.
                                                      Members.Invoke(B, "OnLeave", EventArgs.Empty)
                                                  Next
                                                  Click(F, "m_Save")
                                              Next
                                          End Sub)
    End Sub

    ' Non-continuous earnings of the month typed on مزاياي غيرمستمر, each "code item amount".
    Friend Shared Sub Earned(ByVal Month As Integer, ByVal ParamArray Items() As String)
        For Each I In Items
            OnScreen("حقوق و دستمزد", "مزاياي غيرمستمر", Sub(F)
                                                             ' The month box is indexed from 0, so month M is
                                                             ' index M − 1: month 10 is index 9. _pdtype_0
                                                             ' chooses the earning kind, and PayDef takes the
                                                             ' item code as its SelectedValue.
                                                             CType(Box(F, "Moonth"), ComboBox).SelectedIndex = Month - 1
                                                             CType(Box(F, "_pdtype_0"), RadioButton).Checked = True
                                                             CType(Box(F, "PayDef"), ComboBox).SelectedValue = CInt(I.Split(" "c)(1))
                                                             ' The code is entered with Enter, so the employee is
                                                             ' looked up. NonContinuousItemIsEnteredForAnEmployee
                                                             ' shows that a code typed without Enter is refused
                                                             ' at save.
                                                             Enter(F, "pcode", I.Split(" "c)(0))
                                                             Box(F, "Amount").Text = I.Split(" "c)(2)
                                                             Click(F, "m_save")
                                                         End Sub)
        Next
    End Sub

    ' A new employee is saved from the personnel file once the code is a staff detail account; a code that is not one is refused.
    <Fact>
    Public Sub PersonnelFileSavesANewEmployee()
        ' 9953 is deleted and made again as a class-3 detail account. 9959 is never made one, so
        ' the screen must refuse it.
        SQLLib.ExecuteX("Delete From P_Personel Where Pcode In (9953, 9959) Delete From A_DetailAccIdent Where DetailAccCode = 9953")
        ZenriRiaJobs5Tests.Account(3, 9953, "حسن كريمي")
        Dim Texts = OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                                   Click(F, "m_new")
                                                                   ' The refusal raised for 9959 ends up in Texts, and
                                                                   ' the screen stays open for the second code. 9953 is
                                                                   ' then entered on the same screen and saved.
                                                                   Enter(F, "Pcode", "9959")
                                                                   Enter(F, "Pcode", "9953")
                                                                   Box(F, "Fname").Text = "حسن"
                                                                   Box(F, "Lname").Text = "كريمي"
                                                                   Box(F, "Account").Text = "2001"
                                                                   Click(F, "m_Save")
                                                               End Sub)
        Assert.Contains(Texts, Function(T) T.StartsWith("كد پرسنل بايد در حسابهاي تفصيل"))
        ' Fname, Lname and Account are typed. TaxType 0 and the two branches set to 1 are filled
        ' in by the screen, since this test types none of them.
        Assert.Equal({"حسن كريمي 2001 0 1 1"}, Lines("Select Fname, Lname, Account, TaxType, InsurBranch, TaxBranch From P_Personel Where Pcode = 9953"))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_Personel Where Pcode = 9959")))
    End Sub

    ' The payroll run gives each employee with an order and work days a payslip whose net pay follows from the order, the insurance and the tax table.
    <Fact>
    Public Sub PayrollRunWritesPayslips()
        TwoEmployees()
        ' 9951 works the full month. 9952 has 113.667 hours of unpaid leave, about half of the
        ' month's 227.334 hours (220 worked + 7.334 absent in WorkSheetSavesTheMonthsHours), so
        ' his gross pay is half of 60M.
        Worked("9951 0", "9952 113.667")
        Try
            ' m_save on the calculation screen runs the payroll for the current calculation month,
            ' 1405/1, which the orders set as their CalcMonth.
            Dim Texts = OnScreen("حقوق و دستمزد", "محاسبات حقوق", Sub(F) Click(F, "m_save"))
            Assert.Contains("محاسبات با موفقيت انجام شد ", Texts)
            ' 9951: gross 100M, insurance 7% = 7M, tax (100M − 7M − 50M) × 10% = 4.3M, net 88.7M.
            ' 9952: gross 30M, insurance 2.1M, taxable 27.9M below the 50M bracket so tax 0, net
            ' 27.9M.
            Assert.Equal({"9951 100000000 7000000 4300000 88700000", "9952 30000000 2100000 0 27900000"},
                         Lines("Select Pcode, Round(GrossPay, 0), EmpIns, Tax, NetPay From P_Fish Where Yeeaar = 1405 And Moonth = 1 And Pcode In (9951, 9952) Order By Pcode"))
        Finally
            ' The month's payslips and work are deleted, and P_CalcMonth is set back to 1404/12
            ' whatever the run left there, so the next test that runs the payroll starts from the
            ' same calculation month.
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 1 Delete From P_Action Where Pcode In (9951, 9952) Update P_CalcMonth Set Yeeaar = 1404, Moonth = 12")
        End Try
    End Sub

    ' With work days for someone who has no order in force the run stops and lists him.
    <Fact>
    Public Sub PayrollRunStopsOnAnEmployeeWithoutOrder()
        TwoEmployees()
        ' Only 9952 gets a work sheet. His order is then moved to CalcMonth 2, so in month 1 he
        ' has work but no order in force. This update also makes the next TwoEmployees call enter
        ' the orders again.
        Worked("9952 127.334")
        SQLLib.ExecuteX("Update P_SalaryOrderLast Set CalcMonth = 2 Where Pcode = 9952")
        Try
            Dim Listed As String = ""
            ' The handler records the type name of the dialog the run opens and closes it, so the
            ' run can return. The name shows which list came up.
            Dim Texts = OnScreen("حقوق و دستمزد", "محاسبات حقوق", Sub(F) Dialogs.Answering(Of Form)(Sub() Click(F, "m_save"), Sub(D)
                                                                                                                                 Listed = D.GetType.Name
                                                                                                                                 D.Close()
                                                                                                                             End Sub))
            Assert.Equal("frmOrderTest", Listed)
            ' No payslip at all is written for 1405/1 once the run stops, including for 9951, who
            ' has an order.
            Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_Fish Where Yeeaar = 1405 And Moonth = 1")))
        Finally
            SQLLib.ExecuteX("Delete From P_Action Where Pcode In (9951, 9952)")
        End Try
    End Sub

    ' The run pays the hours the work sheet keeps apart once each: worked, paid leave and mission paid, the absence paid and taken off again by
    ' the seeded CoeAbsence 1. Half a month absent pays about half the month; 8 h paid leave and 8 h mission pay the whole order.
    ' The work days (the insurance list's days) count the paid hours but not the absence: half a month and the whole month.
    <Fact>
    Public Sub PayrollRunTakesAbsenceOffOnceAndPaysLeaveAndMission()
        TwoEmployees()
        ' 9951 has 113.667 hours of absence and no unpaid leave. 9952 has 8 hours of paid leave
        ' and 8 hours of mission.
        Worked("9951 0 113.667", "9952 0 0 8 8")
        Try
            Assert.Contains("محاسبات با موفقيت انجام شد ", OnScreen("حقوق و دستمزد", "محاسبات حقوق", Sub(F) Click(F, "m_save")))
            ' 9951's work pay is the full 100M; the absence takes off 50M (113.667 of about
            ' 227.334 hours), leaving gross 50M and WorkDays 15 of 30. 9952 is paid in full, 60M,
            ' with all 30 work days, because paid leave and mission both count as paid hours.
            Assert.Equal({"9951 100000000 50000000 50000000 15", "9952 60000000 0 60000000 30"},
                         Lines("Select Pcode, Round(WorkPay, 0), Round(AbsenceDed, 0), Round(GrossPay, 0), Round(WorkDays, 2) From P_Fish Where Yeeaar = 1405 And Moonth = 1 And Pcode In (9951, 9952) Order By Pcode"))
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 1 Delete From P_Action Where Pcode In (9951, 9952) Update P_CalcMonth Set Yeeaar = 1404, Moonth = 12")
        End Try
    End Sub

    ' Work days of the month: the hours typed, Friday hours with them, land in P_Action (work is the month's hours less the absence).
    <Fact>
    Public Sub WorkSheetSavesTheMonthsHours()
        TwoEmployees()
        Dim Next_ As String = ""
        Dim Texts = OnScreen("پرسنلي", "كاركرد پرسنل", Sub(F)
                                                           Click(F, "m_new")
                                                           ' Enter calls up 9951, who must have a staff file
                                                           ' and an order for the work sheet to accept him,
                                                           ' which TwoEmployees provides.
                                                           Enter(F, "Pcode", "9951")
                                                           Box(F, "Over").Text = "10"
                                                           Box(F, "Friday").Text = "8"
                                                           Box(F, "Absence").Text = "7.334"
                                                           ' Over and Friday are only typed. Absence gets its
                                                           ' Leave handling, which recalculates work as the
                                                           ' month's hours less the 7.334 absent: 220 is
                                                           ' stored.
                                                           Members.Invoke(Box(F, "Absence"), "OnLeave", EventArgs.Empty)
                                                           Click(F, "m_Save")
                                                       End Sub)
        ' Saving a valid sheet raises no message box, so an empty list shows that the save went
        ' through without a warning.
        Assert.Empty(Texts)
        Assert.Equal({"220 10 8 7.334"}, Lines("Select [Work], [Over], Friday, absence From P_Action Where Yeeaar = 1405 And Moonth = 1 And Pcode = 9951"))
        SQLLib.ExecuteX("Delete From P_Action Where Pcode In (9951, 9952)")
    End Sub

    ' Clicks the tree node and picks "new" from its menu; the unit dialog gets the code and description (first, if asked, none) and OK.
    Friend Shared Sub NewUnit(ByVal F As Form, ByVal Node As TreeNode, ByVal Code As String, ByVal Desc As String, ByVal Texts As List(Of String), Optional ByVal EmptyFirst As Boolean = False)
        Dim Tree = CType(Box(F, "TreeView1"), TreeView)
        Node.EnsureVisible()
        ' The left mouse-down is two pixels inside the node, so the tree selects it. The new unit
        ' is then created under this node.
        Members.Invoke(Tree, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Node.Bounds.X + 2, Node.Bounds.Y + 2, 0))
        ' Tries counts how many times the dialog handler has run. On the first run with
        ' EmptyFirst, OK is pressed with the code but no description, which gives the refusal
        ' OrgTreeAddsUnits expects; the same dialog then gets the description and OK again.
        Dim Tries = 0
        ' The context menu is reached through Box as an Object, so its Items and PerformClick are
        ' called late-bound by name. The dialog that "new" opens is handed to the handler below.
        Texts.AddRange(Dialogs.Answering(Of Form)(Sub() CType(Box(F, "contextpop_gcat"), Object).Items("contextpop_new").PerformClick(),
                                                   Sub(D)
                                                       Box(D, "DepCode").Text = Code
                                                       ' AndAlso keeps the empty OK to the first pass only.
                                                       ' Without Tries, a second call of the handler would
                                                       ' press OK empty again.
                                                       If Tries = 0 AndAlso EmptyFirst Then Click(D, "cmdOk")
                                                       Box(D, "DepDesc").Text = Desc
                                                       Click(D, "cmdOk")
                                                       Tries += 1
                                                   End Sub))
    End Sub

    ' The organisation tree opens on the company, takes a unit under it and one under that unit (a unit without description is refused),
    ' and one more below; the first unit deleted takes all the units below it.
    <Fact>
    Public Sub OrgTreeAddsUnits()
        SQLLib.ExecuteX("Delete From P_Chart Where DepCode In (9951, 9952, 9953)")
        Dim Texts As New List(Of String)
        ' Texts collects both what NewUnit passes back and what OnScreen returns. The test then
        ' expects the single refusal for the missing description and nothing else.
        Texts.AddRange(OnScreen("حقوق و دستمزد", "ساختار سازماني", Sub(F)
                                                                     Dim Tree = CType(Box(F, "TreeView1"), TreeView)
                                                                     NewUnit(F, Tree.Nodes(0), "9951", "مالي", Texts, True)
                                                                     ' Tree keys are "R" plus the unit's DepId. The DepId
                                                                     ' of 9951 only exists once the previous NewUnit has
                                                                     ' saved it, so each later unit depends on the order
                                                                     ' of these calls.
                                                                     NewUnit(F, Tree.Nodes.Find("R" & TestDb.Scalar("Select DepId From P_Chart Where DepCode = 9951").ToString, True).Single, "9952", "حسابداري", Texts)
                                                                     NewUnit(F, Tree.Nodes.Find("R" & TestDb.Scalar("Select DepId From P_Chart Where DepCode = 9952").ToString, True).Single, "9953", "دفترداري", Texts)
                                                                 End Sub))
        Assert.Equal({"شرح وارد نشده"}, Texts.ToArray)
        ' The left join gives each unit's parent code. The top unit's parent has no matching
        ' P_Chart row, so its parent column is blank and the string ends in a space.
        Assert.Equal({"9951 مالي ", "9952 حسابداري 9951", "9953 دفترداري 9952"}, Lines("Select C.DepCode, C.DepDesc, P.DepCode From P_Chart C Left Join P_Chart P On P.DepId = C.PDepId Where C.DepCode In (9951, 9952, 9953) Order By C.DepCode"))
        OnScreen("حقوق و دستمزد", "ساختار سازماني", Sub(F)
                                                      Dim Tree = CType(Box(F, "TreeView1"), TreeView)
                                                      ' R0 is the company's root node and is clicked
                                                      ' first. The second click, on 9951, leaves 9951
                                                      ' selected, and the delete item acts on that
                                                      ' selection.
                                                      For Each Key In {"R0", "R" & TestDb.Scalar("Select DepId From P_Chart Where DepCode = 9951").ToString}
                                                          Dim N = Tree.Nodes.Find(Key, True).Single
                                                          Members.Invoke(Tree, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, N.Bounds.X + 2, N.Bounds.Y + 2, 0))
                                                      Next
                                                      ' With YesToAll the deletion is confirmed. The
                                                      ' assertion below shows that 9952 and 9953, which
                                                      ' sit below 9951, are deleted with it.
                                                      CType(Box(F, "contextpop_gcat"), Object).Items("contextpop_del").PerformClick()
                                                  End Sub, True)
        Assert.Empty(Lines("Select DepCode From P_Chart Where DepCode In (9951, 9952, 9953)"))
    End Sub

    ' The payslip report, opened first thing, offers the payroll year and previews the month's slips of the code ranges typed.
    <Fact>
    Public Sub PayslipReportPreviewsTheMonthsSlips()
        TwoEmployees()
        ' The month's payslips as a payroll run leaves them (a run's output; no screen types them).
        SQLLib.ExecuteX("Insert Into P_Fish (Yeeaar, Moonth, Pcode, CostCode, GrossPay, NetPay) Values (1405, 2, 9951, 0, 100000000, 88700000) " &
                        "Insert Into P_Fish (Yeeaar, Moonth, Pcode, CostCode, GrossPay, NetPay) Values (1405, 2, 9952, 0, 30000000, 27900000)")
        Try
            Dim Year As String = "", Slips As DataTable = Nothing
            Dim Texts = OnScreen("حقوق و دستمزد", "صدور فيش حقوق", Sub(F)
                                                                     ' The year box is read before anything is typed, so
                                                                     ' it holds what the screen offered when it opened:
                                                                     ' the payroll year.
                                                                     Year = Box(F, "yeeaar").Text
                                                                     ' Index 1 is month 2, the month of the rows inserted
                                                                     ' above. The code range 9951 to 9952 and cost centre
                                                                     ' 0 select both slips.
                                                                     CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 1
                                                                     Box(F, "FCoCode").Text = "0"
                                                                     Box(F, "FPcode").Text = "9951"
                                                                     Box(F, "TPcode").Text = "9952"
                                                                     Click(F, "m_save")
                                                                     ' The preview is found as an open form whose title
                                                                     ' ends in report40.rpt. Single fails if there is
                                                                     ' none or more than one, so earlier previews must
                                                                     ' already be closed.
                                                                     Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text.EndsWith("report40.rpt"))
                                                                     ' The preview's only DataGridView is bound to a
                                                                     ' DataTable, and the report's rows are read from it
                                                                     ' directly.
                                                                     Slips = CType(V.Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
                                                                     V.Close()
                                                                 End Sub)
            Assert.Empty(Texts)
            Assert.Equal("1405", Year)
            ' Lname is not among the columns inserted into P_Fish, so the report takes it from the
            ' staff files. NetPay comes from the inserted slips.
            Assert.Equal({"9951 رضايي 88700000", "9952 احمدي 27900000"}, Slips.Rows.Cast(Of DataRow).Select(Function(R) R("Pcode") & " " & R("Lname") & " " & R("NetPay")).ToArray())
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 2")
        End Try
    End Sub

    ' The bank disk (Melli) writes FL<date>.PAY into the folder the user picks: a header with the count and the total, then account and net pay per slip.
    <Fact>
    Public Sub BankDiskWritesThePayFileWhereTheUserChose()
        TwoEmployees()
        ' The folder name includes the process id, so runs side by side do not share it. Finally
        ' deletes the folder with everything in it.
        Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "salaryDisk" & Process.GetCurrentProcess.Id)
        IO.Directory.CreateDirectory(Dir)
        Banked("بانك ملي")
        ' The month's payslips as a payroll run leaves them (a run's output; no screen types them).
        SQLLib.ExecuteX("Insert Into P_Fish (Yeeaar, Moonth, Pcode, Account, NetPay) Values (1405, 3, 9951, N'1001', 88700000) Insert Into P_Fish (Yeeaar, Moonth, Pcode, Account, NetPay) Values (1405, 3, 9952, N'1002', 27900000)")
        Try
            Dim Texts = OnScreen("حقوق و دستمزد", "ديسك بانك ملي", Sub(F)
                                                                    CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 2
                                                                    ' BranchCode takes the bank's idBase, the bank
                                                                    ' Banked has just entered and chosen in both staff
                                                                    ' files.
                                                                    CType(Box(F, "BranchCode"), ComboBox).SelectedValue = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 9 And BaseCode = 9951"))
                                                                    ' The folder dialog is never shown. Its SelectedPath
                                                                    ' is set through the form's private field, so the
                                                                    ' screen writes into Dir.
                                                                    CType(Members.Field(F, "_FolderBrowserDialogTextDBF"), FolderBrowserDialog).SelectedPath = Dir
                                                                    ' The save opens a dialog, which is closed with its
                                                                    ' OK button, found by text among its buttons.
                                                                    Dialogs.Answering(Of Form)(Sub() Click(F, "m_saveText"), Sub(D) D.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick())
                                                                End Sub)
            ' The name is FL, then Pub1.curDate without its first two characters and without
            ' slashes, then .PAY. The test builds the same name to find the file.
            Dim File = IO.Path.Combine(Dir, "FL" & Pub1.curDate.Substring(2).Replace("/", "") & ".PAY")
            Assert.True(IO.File.Exists(File), String.Join("|", Texts))
            ' The header holds the count and the total: ten digits for 2, then fifteen for 88.7M +
            ' 27.9M = 116.6M. Each slip line holds the account in ten digits and the net pay in
            ' fifteen, zero-padded.
            Assert.Equal({"0000000002000000116600000", "0000001001000000088700000", "0000001002000000027900000"}, IO.File.ReadAllLines(File))
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 3")
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub

    ' A person without order, and the order type, job, unit and cost centre an order names (entered on their own screens).
    Friend Shared Sub OrderBases(ByVal Pcode As Integer)
        ' The staff file is inserted by SQL with no draft or final order. Any orders from an
        ' earlier run are deleted first, so the order screens start clean for this code.
        SQLLib.ExecuteX("Delete From P_Personel Where Pcode = " & Pcode & " Delete From P_SalaryOrderLast Where Pcode = " & Pcode & " Delete From P_PreSalaryOrder Where Pcode = " & Pcode &
            " Insert Into P_Personel (Pcode, Fname, Lname, TaxType, InsurType, EmpType) Values (" & Pcode & ", N'رضا', N'نوري', 0, 0, 1)")
        OrderNames("9954", "حسابدار", "مالي")
        ' 9954 is also made a cost centre, as a detail account in a class that
        ' FreshDbJobsTests.NewClass creates. That lets Enter on CostCode in TypeOrder find it.
        If CInt(TestDb.Scalar("Select Count(*) From A_DetailAccIdent Where DetailAccCode = 9954")) = 0 Then FreshDbJobsTests.NewClass(9954, "مراكز هزينه", 7, 9954, "اداري")
    End Sub

    ' Types an order for the person into the order screen and saves it.
    Friend Shared Sub TypeOrder(ByVal F As Form, ByVal Pcode As String)
        Click(F, "m_new")
        Enter(F, "Pcode", Pcode)
        ' The order type is chosen by the idBase of code 9954, which OrderNames has just made sure
        ' exists.
        CType(Box(F, "idOrderType"), ComboBox).SelectedValue = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 2 And BaseCode = 9954"))
        CType(Box(F, "AstGroupCode"), ComboBox).SelectedIndex = 0
        CType(Box(F, "salaryType"), ComboBox).SelectedIndex = 0
        Enter(F, "JobCode", "9954")
        Enter(F, "Depcode", "9954")
        ' Unlike TwoEmployees, the cost centre is entered with Enter, so the lookup runs and 9954
        ' is stored as the order's CostCode.
        Enter(F, "CostCode", "9954")
        Box(F, "OrderDate").Text = "1405/01/05"
        ' OrderDate and ActDate differ on purpose. The final order keeps ActDate, 1405/01/01, as
        ' its ActDatestr, which FinalOrderIsSavedForTheEmployee checks.
        Box(F, "ActDate").Text = "1405/01/01"
        Box(F, "CalcDate").Text = "1405/01"
        Box(F, "Sal1").Text = "70000000"
        Box(F, "Sal2").Text = "15000000"
        Members.Invoke(Box(F, "Sal2"), "OnLeave", EventArgs.Empty)
        Click(F, "m_Save")
    End Sub

    ' A final order for a new employee: job, unit, cost centre, pay items and calculation month typed in; a code that is no employee is refused.
    <Fact>
    Public Sub FinalOrderIsSavedForTheEmployee()
        OrderBases(9954)
        Dim Texts = OnScreen("حقوق و دستمزد", "حكم قطعي", Sub(F)
                                                          ' 9950 is no staff file, so entering it gives the
                                                          ' refusal checked below. TypeOrder then begins with
                                                          ' m_new, so the rejected code does not carry over.
                                                          Enter(F, "Pcode", "9950")
                                                          TypeOrder(F, "9954")
                                                      End Sub)
        Assert.Equal({"كد پرسنلي معتبر وارد كنيد"}, Texts.ToArray)
        ' The joins check, through the stored ids, that the order points at job 9954 and unit
        ' 9954. SalaryType 0 comes from the first item of salaryType.
        Assert.Equal({"9954 70000000 15000000 0 1405 1 1405/01/01"}, Lines("Select O.CostCode, O.Sal1, O.Sal2, O.SalaryType, O.CalcYear, O.CalcMonth, O.ActDatestr From P_SalaryOrderLast O " &
                     "Join P_Base J On J.idBase = O.idJobCode And J.BaseCode = 9954 Join P_Chart C On C.DepId = O.DepId And C.DepCode = 9954 Where O.Pcode = 9954"))
    End Sub

    ' Answers each message box of the action with its first button (Yes, OK), returning their texts; an error list (Errdlg) is closed.
    Private Shared Function Yes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        ' This is a Windows Forms timer, so its Tick runs on the message loop. It fires while a
        ' modal message box inside Act pumps messages, and nothing else has to be threaded.
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.GetType.Name.Contains("MessageBox")).ToList()
                                    ' The box's text is read from its private msgbox_text field,
                                    ' so texts come back in the order the boxes were closed.
                                    Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                    ' The first button of a box is Yes or OK. That is how
                                    ' confirmations such as approvals, deletions and undos are
                                    ' accepted.
                                    B.Controls.OfType(Of Button).First.PerformClick()
                                Next
                                ' An error dialog named Errdlg is closed, and "Errdlg" is added in
                                ' place of a text, so a test's assertions on Texts show that it
                                ' appeared.
                                For Each E As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.Modal AndAlso X.GetType.Name = "Errdlg").ToList()
                                    Texts.Add("Errdlg") : E.Close()
                                Next
                            End Sub
        Tm.Start()
        Try
            Act()
        Finally
            ' The timer is disposed in Finally, so no later Tick answers boxes that belong to
            ' another action.
            Tm.Dispose()
        End Try
        Return Texts
    End Function

    ' A draft order typed on the draft screen waits in P_PreSalaryOrder; approved (ticked, confirmed) it becomes the person's final order.
    <Fact>
    Public Sub DraftOrderIsApprovedIntoAFinalOrder()
        OrderBases(9955)
        ' The same TypeOrder used for final orders, typed on the draft screen, puts the order in
        ' P_PreSalaryOrder.
        OnScreen("حقوق و دستمزد", "حكم پيش نويس", Sub(F) TypeOrder(F, "9955"))
        Assert.Equal({"70000000 1405 1"}, Lines("Select Sal1, CalcYear, CalcMonth From P_PreSalaryOrder Where Pcode = 9955"))
        Dim Texts = OnScreen("پرسنلي", "تاييد احكام پيش نويس", Sub(F)
                                                      Box(F, "Pcode1").Text = "9955"
                                                      Box(F, "Pcode2").Text = "9955"
                                                      ' An Enter key press on Pcode2 lists the drafts in
                                                      ' the code range 9955 to 9955.
                                                      Members.Invoke(Box(F, "Pcode2"), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
                                                      Dim G = CType(Box(F, "fgPreSal"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                      ' Two rows means the header row and exactly one
                                                      ' draft. Ticking column 1 of row 1 selects that
                                                      ' draft for approval.
                                                      Assert.Equal(2, G.Rows)
                                                      G.SetCellCheck(1, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
                                                      Click(F, "CmdOk")
                                                  End Sub, True)
        ' YesToAll answers the confirmation question. The second text reports that one person's
        ' orders were approved.
        Assert.Equal({"آيا احكام پيش نويسي را كه انتخاب كرده ايد, تاييد شوند؟", " براي 1 نفر تائيد احكام انجام شد"}, Texts.ToArray)
        Assert.Equal({"70000000 15000000 1405 1"}, Lines("Select Sal1, Sal2, CalcYear, CalcMonth From P_SalaryOrderLast Where Pcode = 9955"))
        ' Approval moves the draft: the final order holds its pay and month, and no draft is left.
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_PreSalaryOrder Where Pcode = 9955")))
    End Sub

    ' The attendance file: its field widths (Config "فرمت فایلTEXT") and expressions (Config "عبارات ورود كاركرد از فايل") set as the user types them,
    ' then a file with two employees' lines is read and moved into their work days of the month typed; with three header lines set, the file is
    ' too short and its load is refused.
    <Fact>
    Public Sub AttendanceFileIsReadIntoTheWorkDays()
        TwoEmployees()
        Dim File = IO.Path.Combine(IO.Path.GetTempPath(), "action" & Process.GetCurrentProcess.Id & ".txt")
        ' With the widths set below (5, 3, 3, 3), "09951227010000" reads as code 09951, work 227,
        ' overtime 010 and absence 000, and the second line as 09952, 227, 000, 016.
        IO.File.WriteAllLines(File, {"09951227010000", "09952227000016"})
        Try
            Dim Layout = Sub(Header As String) OnScreen("پيكربندي", "فرمت فایلTEXT", Sub(F)
                                                     ' Every width and option box is set to 0 first, so
                                                     ' only the four fields typed below count. Header
                                                     ' takes the number of header lines to skip.
                                                     For Each B In {"IsYMinText", "HourORMinute", "Header", "RecordLen", "f5L", "f6L", "f7L", "f8L", "f9L", "f10L", "f11L", "f12L", "f13L", "f14L", "f15L", "f16L", "f17L", "f18L", "f19L", "f20L"}
                                                         Box(F, B).Text = "0"
                                                     Next
                                                     Box(F, "HourORMinute").Text = "1"
                                                     Box(F, "Header").Text = Header
                                                     Box(F, "f1L").Text = "5" : Box(F, "f2L").Text = "3" : Box(F, "f3L").Text = "3" : Box(F, "f4L").Text = "3"
                                                     Click(F, "cmdUpdate")
                                                 End Sub)
            ' With no header lines, both lines are data lines.
            Layout("0")
            OnScreen("پيكربندي", "عبارات ورود كاركرد از فايل", Sub(F)
                                                                  For Each B In {"Yeeaar", "Moonth", "Night", "DefWork", "VacWiths", "VacNons", "Friday", "Disease", "Trafic", "Lunch", "DefLunch", "Mision", "PrePay", "Shift", "Seek", "IsCalc", "OverHoliday", "ShiftTime"}
                                                                      Box(F, B).Text = "0"
                                                                  Next
                                                                  ' Expressions c1 to c4 map the file's four fields to
                                                                  ' Pcode, Work, Over and Absence. Every other target
                                                                  ' is 0.
                                                                  Box(F, "Pcode").Text = "c1" : Box(F, "Work").Text = "c2" : Box(F, "Over").Text = "c3" : Box(F, "Absence").Text = "c4"
                                                                  Click(F, "cmdUpdate")
                                                              End Sub)
            Dim Info As String = ""
            OnScreen("پرسنلي", "خواندن اطلاعات كاركرد از پرونده -جديد", Sub(F)
                                                                           Box(F, "yeeaar").Text = "1405"
                                                                           Box(F, "Moonth").Text = "1"
                                                                           ' The open-file dialog is a member of the form. Own
                                                                           ' reaches its private name box and open button, so
                                                                           ' the file is picked while the dialog is modal.
                                                                           Dim Dlg = Box(F, "ExpDlg")
                                                                           Dialogs.Answering(Of Form)(Sub() Click(F, "CmdRet"), Sub(D)
                                                                                                                                  CType(Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                                                                                                  CType(Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                                                                                              End Sub)
                                                                           Click(F, "m_Save")
                                                                           Info = Box(F, "InfLabel").Text
                                                                       End Sub, True)
            Assert.Equal("اطلاعات كاركرد براي  2  نفر منتقل شد", Info)
            ' The work stored is not the file's 227 but the month's hours less the absence: 227.33
            ' for 9951 and 227.33 − 16 = 211.33 for 9952. The overtime and absence are taken as
            ' read.
            Assert.Equal({"9951 227.33 10 0", "9952 211.33 0 16"}, Lines("Select Pcode, Round([Work], 2), [Over], absence From P_Action Where Yeeaar = 1405 And Moonth = 1 And Pcode In (9951, 9952) Order By Pcode"))
            ' With three header lines the two-line file has no data left, and loading is refused.
            Layout("3")
            OnScreen("پرسنلي", "خواندن اطلاعات كاركرد از پرونده -جديد", Sub(F)
                                                                           Dim Dlg = Box(F, "ExpDlg")
                                                                           Dialogs.Answering(Of Form)(Sub() Click(F, "CmdRet"), Sub(D)
                                                                                                                                  CType(Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                                                                                                  CType(Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                                                                                              End Sub)
                                                                           Info = Box(F, "InfLabel").Text
                                                                       End Sub, True)
            Assert.Equal("خطا !!!بارگذاری فایل اطلاعات انجام نشد", Info)
        Finally
            IO.File.Delete(File)
            SQLLib.ExecuteX("Delete From P_Action Where Pcode In (9951, 9952)")
        End Try
    End Sub

    ' Accounts the payroll vouchers post to: expense 81101 (seeded) for the bonus, severance and leave debits, pay 31101, tax 31201 (entered on
    ' the account tree), set as 014's salary voucher accounts by SQL: typed on its two lists, the vouchers stopped with an error dialog (open).
    Private Shared Sub VoucherAccounts()
        ' Each entry is "code|name|total|total's name|subgroup". Both totals go under subgroup 32,
        ' and Charted skips accounts that already exist, so calling this again does no harm.
        Charted("31101|حقوق پرداختني|311|حقوق پرداختني|32", "31201|بيمه و ماليات پرداختني|312|بيمه و ماليات پرداختني|32")
        ' The rows are chosen by FName: the bonus, severance and leave amounts on p_DSalaryAcc1,
        ' and tax and net pay on p_DSalaryAcc2.
        SQLLib.ExecuteX("Update p_DSalaryAcc1 Set Ast = 81101 Where FName In (N'Gift3', N'CostAmount', N'RVacPrice') Update p_DSalaryAcc2 Set Ast = 31201 Where FName = N'Tax' Update p_DSalaryAcc2 Set Ast = 31101 Where FName = N'NetPay'")
    End Sub

    ' The lines of the voucher the rows of Table for the month point to, with the employees' own lines and the debit and credit totals.
    Private Shared Function Voucher(ByVal Table As String, ByVal Month As Integer) As String()
        ' The voucher is found through the DocNo the table's rows for the month point to. Max
        ' picks one when there are several, and the next assertion fails when none has a voucher.
        Dim No = TestDb.Scalar("Select Max(DocNo) From " & Table & " Where Yeeaar = 1405 And Moonth = " & Month)
        Assert.False(IsDBNull(No), Table & " has no voucher")
        ' The employees' own lines come first, then one line with debit minus credit over the
        ' whole voucher and its DocOpCode. A balanced voucher of operation 606 gives "0 606".
        Return Lines("Select AstAccCode, DetailAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " And DetailAccCode In (9951, 9952) Order By DetailAccCode").
            Concat(Lines("Select Sum(DebtPrice) - Sum(CredPrice), Max(D.DocOpCode) From A_AccDocItems I Join A_AccDocuments D On D.FinancYear = I.FinancYear And D.TempDocNo = I.TempDocNo Where I.FinancYear = N'1405' And I.TempDocNo = " & No)).ToArray
    End Function

    ' Leave balance: the hours typed on the work and leave correction screen (a code typed after them without Enter takes none of them) are
    ' priced on the payout screen at the order's hourly wage, the ticked row is stored, and its voucher (606) posts it from the leave account to
    ' the employee.
    <Fact>
    Public Sub LeaveBalancePayoutAndItsVoucher()
        TwoEmployees()
        VoucherAccounts()
        SQLLib.ExecuteX("Delete From P_BuyRVac Where Yeeaar = 1405 And Moonth = 4")
        OnScreen("حقوق و دستمزد", "اصلاح كاركرد و مرخصي", Sub(F)
                                                               Enter(F, "Pcode", "9951")
                                                               Box(F, "txtrvac").Text = "16"
                                                               Click(F, "cmdsave")
                                                               ' The code 9952 is typed without Enter, so the
                                                               ' screen still holds 9951's record. The save writes
                                                               ' nothing for 9952, whose RVac stays 0.
                                                               Box(F, "Pcode").Text = "9952"
                                                               Click(F, "cmdsave")
                                                           End Sub)
        Assert.Equal({"16", "0"}, Lines("Select RVac From P_Personel Where Pcode In (9951, 9952) Order By Pcode"))
        OnScreen("حقوق و دستمزد", "فرم اصلاح مانده مرخصی", Sub(F)
                                                               ' Index 3 is month 4, the month the P_BuyRVac rows
                                                               ' were deleted for above.
                                                               CType(Box(F, "cbmonth"), ComboBox).SelectedIndex = 3
                                                               Click(F, "cmdRetrieve")
                                                               Dim G = CType(Box(F, "vsfQ_RVac"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                               ' The grid row is found by the code in column 2, and
                                                               ' Single requires exactly one match. Column 1 holds
                                                               ' the tick that picks the row to save.
                                                               Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 2) = "9951")
                                                               G.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, R, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
                                                               Click(F, "cmdSave")
                                                           End Sub)
        ' The price is 16 hours at the hourly wage of the 100M fixed pay: 16 × 100,000,000 / 220 =
        ' 7,272,727 after the fraction is dropped.
        Assert.Equal({"16 100000000 7272727"}, Lines("Select RVacAmount, FixSalary, RVacPrice From P_BuyRVac Where Yeeaar = 1405 And Moonth = 4 And Pcode = 9951"))
        Dim Texts = OnScreen("حقوق و دستمزد", "سند ذخيره مرخصي", Sub(F)
                                                                 ' Yeeaar is found with Controls.Find directly, and
                                                                 ' Single requires exactly one control of that name
                                                                 ' on the form.
                                                                 F.Controls.Find("Yeeaar", True).Single.Text = "1405"
                                                                 CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 3
                                                                 Click(F, "m_save")
                                                             End Sub, True)
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        ' The voucher credits 7,272,727 to 31101 on detail 9951. The line of expense 81101 has no
        ' detail, so only the totals line shows that it balances.
        Assert.Equal({"31101 9951 0 7272727", "0 606"}, Voucher("P_BuyRVac", 4))
    End Sub

    ' Severance: the service hours typed on the tax correction screen give a year of service, the group calculation pays a month's fixed pay
    ' for it, and the severance voucher (605) posts it to the employee. Taken back, severance and voucher are gone.
    <Fact>
    Public Sub SeveranceIsCalculatedAndItsVoucherWritten()
        TwoEmployees()
        VoucherAccounts()
        OnScreen("حقوق و دستمزد", "اصلاح اطلاعات مالياتي", Sub(F)
                                                                Enter(F, "Pcode", "9952")
                                                                ' These service hours give one year of service. The
                                                                ' group calculation then pays one month's fixed pay,
                                                                ' 60M, to 9952.
                                                                Box(F, "txtTotalWork").Text = "2676.91"
                                                                Click(F, "cmdsave")
                                                            End Sub)
        Dim Texts = OnScreen("حقوق و دستمزد", "محاسبه بازخريد سنوات گروهي", Sub(F)
                                                                            Box(F, "Yeeaar").Text = "1405"
                                                                            ' Index 4 is month 5, and the calculated rows carry
                                                                            ' Moonth 5.
                                                                            CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 4
                                                                            Click(F, "m_save")
                                                                        End Sub, True)
        Assert.Contains("پايان محاسبات", Texts)
        ' 9951 gets a row with 0 because no service hours were typed for him. 9952 gets his 60M.
        Assert.Equal({"9951 0", "9952 60000000"}, Lines("Select Pcode, CostAmount From P_BuyCost Where Yeeaar = 1405 And Moonth = 5 And Pcode In (9951, 9952) Order By Pcode"))
        Texts = OnScreen("حقوق و دستمزد", "صدور سند بازخريد", Sub(F)
                                                              Box(F, "Yeeaar").Text = "1405"
                                                              CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 4
                                                              Click(F, "m_Save")
                                                          End Sub, True)
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        Assert.Equal({"31101 9952 0 60000000", "0 605"}, Voucher("P_BuyCost", 5))
        ' The voucher number is read before the undo, so after the undo the check can show that
        ' this voucher is gone too.
        Dim No = TestDb.Scalar("Select Max(DocNo) From P_BuyCost Where Yeeaar = 1405 And Moonth = 5")
        Texts = OnScreen("حقوق و دستمزد", "برگشت محاسبات بازخرید", Sub(F) Click(F, "m_RetBuyCalc"), True)
        Assert.Contains("  برگشت محاسبات بازخرید با موفقيت انجام شد", Texts)
        ' The two counts are added, so 0 means that neither a severance row nor the voucher
        ' survived the undo.
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_BuyCost Where Yeeaar = 1405 And Moonth = 5") + TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No)))
    End Sub

    ' Bonus: the year's bonus on the whole fixed pay for a full year of service, taxed above the tax-free amount; its voucher (604) posts
    ' the bonus to the account typed, the pay to each employee and the tax to the tax account; issued again from the bonus voucher screen it
    ' replaces the first. Taken back, bonus and voucher are gone.
    <Fact>
    Public Sub BonusIsCalculatedAndItsVoucherWritten()
        TwoEmployees()
        VoucherAccounts()
        Dim Texts = OnScreen("حقوق و دستمزد", "محاسبه عيدي", Sub(F)
                                                             Box(F, "yeeaar").Text = "1405"
                                                             ' Index 11 is month 12. OptAll and OptCalcTypeEmp
                                                             ' apply the calculation to all staff by their own
                                                             ' pay.
                                                             CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 11
                                                             CType(Box(F, "OptAll"), RadioButton).Checked = True
                                                             CType(Box(F, "OptCalcTypeEmp"), RadioButton).Checked = True
                                                             Box(F, "MaxGift").Text = "0"
                                                             ' MaxGift 0 sets no cap on the bonus, and MaxTax
                                                             ' 100M is the tax-free amount.
                                                             Box(F, "MaxTax").Text = "100000000"
                                                             Click(F, "m_save")
                                                         End Sub, True)
        Assert.Contains(" محاسبات عيدي با موفقيت انجام شد", Texts)
        ' 9951: bonus 2 × 100M = 200M, tax (200M − 100M) × 10% = 10M, pay 190M. 9952: 2 × 60M =
        ' 120M, tax 20M × 10% = 2M, pay 118M.
        Assert.Equal({"9951 200000000 10000000 190000000", "9952 120000000 2000000 118000000"}, Lines("Select Pcode, Gift3, Tax, GiftPay From P_PGift Where Yeeaar = 1405 And Pcode In (9951, 9952) Order By Pcode"))
        Texts = OnScreen("حقوق و دستمزد", "سند عيدي", Sub(F)
                                                      F.Controls.Find("Yeeaar", True).Single.Text = "1405"
                                                      CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 11
                                                      Box(F, "AstDebt").Text = "81101"
                                                      Box(F, "AstCred").Text = "31101"
                                                      ' The debit account 81101 and the credit account
                                                      ' 31101 are typed. DetailCred 0 leaves the credit
                                                      ' account's detail to each employee, as the lines
                                                      ' below show.
                                                      Box(F, "DetailCred").Text = "0"
                                                      Click(F, "m_save")
                                                  End Sub, True)
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        Assert.Equal({"31101 9951 0 190000000", "31101 9952 0 118000000", "0 604"}, Voucher("P_PGift", 12))
        Dim No = TestDb.Scalar("Select Max(DocNo) From P_PGift Where Yeeaar = 1405")
        Texts = OnScreen("حقوق و دستمزد", "صدور سند حسابداري", Sub(F)
                                                                Box(F, "Yeeaar").Text = "1405"
                                                                CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 11
                                                                ' Issuing again from the general voucher screen
                                                                ' gives the same lines. The count below shows that
                                                                ' the old voucher was replaced, not added to.
                                                                Click(F, "m_Save")
                                                            End Sub, True)
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        Assert.Equal({"31101 9951 0 190000000", "31101 9952 0 118000000", "0 604"}, Voucher("P_PGift", 12))
        Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And DocOpCode = 604")))
        ' The number is read again after the reissue, so the undo check looks at the voucher now
        ' linked to the bonus rows.
        No = TestDb.Scalar("Select Max(DocNo) From P_PGift Where Yeeaar = 1405")
        Texts = OnScreen("حقوق و دستمزد", "برگشت محاسبات عيدي", Sub(F) Click(F, "m_RetGift"), True)
        Assert.Contains("  برگشت محاسبات عيدي با موفقيت انجام شد", Texts)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_PGift Where Yeeaar = 1405") + TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No)))
    End Sub

    ' Types a grid cell as a user does: selects it, starts its editor, writes, ends the edit.
    Friend Shared Sub TypeCell(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.Select(Row, Col)
        ' StartEditing is called only when no editor is open yet, and it must succeed. A cell that
        ' cannot be edited fails the test here, not later.
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        ' FinishEditing commits the text through the grid's own edit events. It returns False when
        ' the screen refuses the value, which fails the test.
        Assert.True(G.FinishEditing())
    End Sub

    ' Advances of a month: calculated as a percentage of the order's fixed pay for the staff who take them (a second run is refused),
    ' one edited on the correction screen (credited to an account without detail: its detail box shows 0), then all taken back.
    <Fact>
    Public Sub AdvanceIsCalculatedEditedAndTakenBack()
        TwoEmployees()
        SQLLib.ExecuteX("Delete From P_Advance Where Yeeaar = 1405 And Moonth = 7")
        Dim Calc = Sub(F As Form)
                       Box(F, "yeeaar").Text = "1405"
                       CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 6
                       ' Text1 is the percentage of the fixed pay: 30% of 9951's 100M is 30M. 9952
                       ' gets nothing because his file does not take advances.
                       Box(F, "Text1").Text = "30"
                       Click(F, "m_save")
                   End Sub
        ' Calc is the same action for both runs. The second run, below, gets the message that the
        ' month was already calculated instead of a second set of rows.
        Assert.Equal("محاسبه با موفقيت انجام شد", OnScreen("حقوق و دستمزد", "محاسبه مساعده كاركنان", Calc).Last)
        Assert.Equal({"9951 30000000"}, Lines("Select Pcode, Advance From P_Advance Where Yeeaar = 1405 And Moonth = 7 And Pcode In (9951, 9952)"))
        Assert.Equal("  مساعده  ماه 1405/7  محاسبه شده است ", OnScreen("حقوق و دستمزد", "محاسبه مساعده كاركنان", Calc).Last)
        OnScreen("حقوق و دستمزد", "فرم اصلاح مساعده", Sub(F)
                                                          Box(F, "Yeeaar").Text = "1405"
                                                          CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 6
                                                          Click(F, "cmdRetreive")
                                                          ' Leave on the credit account lets the screen handle
                                                          ' an account without detail. Its detail box then
                                                          ' shows 0.
                                                          Box(F, "AstAccCred").Text = "11201"
                                                          Members.Invoke(Box(F, "AstAccCred"), "OnLeave", EventArgs.Empty)
                                                          Dim G = CType(Box(F, "fgAdvance"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                          ' The row is found by the code in column 1, and the
                                                          ' amount in column 4 is changed to 25M before the
                                                          ' save.
                                                          TypeCell(G, Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = "9951"), 4, "25000000")
                                                          Click(F, "CmdSave")
                                                      End Sub)
        Assert.Equal({"9951 25000000"}, Lines("Select Pcode, Advance From P_Advance Where Yeeaar = 1405 And Moonth = 7 And Pcode In (9951, 9952)"))
        OnScreen("حقوق و دستمزد", "برگشت مساعده", Sub(F)
                                                    Box(F, "yeeaar").Text = "1405"
                                                    CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 6
                                                    ' YesToAll confirms the undo, and every advance of
                                                    ' month 7 is removed, not only 9951's.
                                                    Click(F, "m_save")
                                                End Sub, True)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_Advance Where Yeeaar = 1405 And Moonth = 7")))
    End Sub

    ' A base list (banks): two rows added and typed, saved into P_Base under the list's kind; one of them deleted again.
    <Fact>
    Public Sub BaseListAddsAndDeletesRows()
        ' Codes 9961 and 9962 are deleted first, so both rows are added as new and the assertions
        ' start from a known state.
        SQLLib.ExecuteX("Delete From P_Base Where BaseType = 9 And BaseCode In (9961, 9962)")
        OnScreen("حقوق و دستمزد", "بانكها", Sub(F)
                                              Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                              For Each Bank In {"9961 بانك ملت", "9962 بانك تجارت"}
                                                  Click(F, "_Command1_3")
                                                  TypeCell(G, G.Rows - 1, 0, Bank.Split(" "c)(0))
                                                  ' Substring(5) skips the four-digit code and the
                                                  ' space that follows it, leaving the bank's name.
                                                  TypeCell(G, G.Rows - 1, 1, Bank.Substring(5))
                                              Next
                                              Click(F, "_Command1_1")
                                              ' Setting G.Row selects the row with code 9962.
                                              ' _Command1_4 deletes that row, and the second save
                                              ' writes the change to P_Base.
                                              G.Row = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 0) = "9962")
                                              Click(F, "_Command1_4")
                                              Click(F, "_Command1_1")
                                          End Sub)
        Assert.Equal({"9961 بانك ملت"}, Lines("Select BaseCode, BaseDesc From P_Base Where BaseType = 9 And BaseCode In (9961, 9962)"))
    End Sub

    ' The base rate table: a group added with its daily wage and base pay (and one added with the Insert key, its daily wage left blank),
    ' then its daily wage edited.
    <Fact>
    Public Sub BaseRateTableAddsAndEditsAGroup()
        SQLLib.ExecuteX("Delete From P_BaseRate Where [Group] In (98, 99)")
        Dim G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = Nothing
        OnScreen("حقوق و دستمزد", "جدول نرخ پايه", Sub(F)
                                                       G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                       Click(F, "_Command1_3")
                                                       ' Column 3 takes the group, 2 the daily wage, 1 the
                                                       ' base pay and 0 a 0. They are typed from the right,
                                                       ' and all four go into the row just added.
                                                       TypeCell(G, G.Rows - 1, 3, "99")
                                                       TypeCell(G, G.Rows - 1, 2, "1000000")
                                                       TypeCell(G, G.Rows - 1, 1, "30000000")
                                                       TypeCell(G, G.Rows - 1, 0, "0")
                                                       ' The Insert key adds another row. Its daily wage is
                                                       ' never typed, so it is stored as NULL, and Lines
                                                       ' shows that as the leading space in " 25000000".
                                                       Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Insert))
                                                       TypeCell(G, G.Rows - 1, 3, "98")
                                                       TypeCell(G, G.Rows - 1, 1, "25000000")
                                                       Click(F, "_Command1_1")
                                                   End Sub)
        Assert.Equal({"1000000 30000000"}, Lines("Select DaySalary, BasePrc From P_BaseRate Where [Group] = 99"))
        Assert.Equal({" 25000000"}, Lines("Select DaySalary, BasePrc From P_BaseRate Where [Group] = 98"))
        OnScreen("حقوق و دستمزد", "جدول نرخ پايه", Sub(F)
                                                       G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                       ' On the second opening the row is found by group 99
                                                       ' in column 3, and only its daily wage is changed.
                                                       TypeCell(G, Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 3) = "99"), 2, "1200000")
                                                       Click(F, "_Command1_1")
                                                   End Sub)
        Assert.Equal({"1200000 30000000"}, Lines("Select DaySalary, BasePrc From P_BaseRate Where [Group] = 99"))
    End Sub

    ' Separation: an employee is separated with a cause, date and month (a year left at 0 is refused first), his file then opens with Save off,
    ' then the separation is undone.
    <Fact>
    Public Sub SeparationIsRecordedAndUndone()
        SQLLib.ExecuteX("Delete From P_Personel Where Pcode = 9956 Delete From P_Base Where BaseType = 3 And BaseCode = 9956")
        ' The separated employee needs a file, so 9956 is made a detail account unless it already
        ' is one, and then filed through the screen.
        If Lines("Select 1 From A_DetailAccIdent Where DetailAccCode = 9956").Length = 0 Then ZenriRiaJobs5Tests.Account(3, 9956, "سارا مرادي")
        Filed(Sub(F, P)
                  Box(F, "Fname").Text = "سارا"
                  Box(F, "Lname").Text = "مرادي"
                  CType(Box(F, "EmpType"), ComboBox).SelectedIndex = 1
              End Sub, 9956)
        Based("علل انفصال", "9956", "استعفا")
        Dim Cause = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 3 And BaseCode = 9956"))
        Dim Texts = OnScreen("حقوق و دستمزد", "انفصال از خدمت", Sub(F)
                                                                 Enter(F, "Pcode", "9956")
                                                                 Box(F, "LeaveDate").Text = "1405/06/31"
                                                                 CType(Box(F, "LeaveCause"), ComboBox).SelectedValue = Cause
                                                                 CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 5
                                                                 ' The first m_Cut runs while the year box still
                                                                 ' holds its value from opening, which gives the
                                                                 ' first expected refusal. After the year is typed,
                                                                 ' the second m_Cut asks the question that YesToAll
                                                                 ' answers.
                                                                 Click(F, "m_Cut")
                                                                 Box(F, "txtYear").Text = "1405"
                                                                 Click(F, "m_Cut")
                                                             End Sub, True)
        Assert.Equal({"سال صحيح را مشخص كنيد", "ايا اين پرسنل از خدمت منفصل شده است"}, Texts.ToArray)
        Assert.Equal({Cause & " 1405 6"}, Lines("Select idLeaveCause, LeaveYear, LeaveMonth From P_Personel Where Pcode = 9956"))
        ' LeaveDate is kept as a number. dbo.DtoN converts the date typed, so both sides are
        ' compared as integers.
        Assert.Equal(CInt(TestDb.Scalar("Select dbo.DtoN(N'1405/06/31')")), CInt(TestDb.Scalar("Select LeaveDate From P_Personel Where Pcode = 9956")))
        ' The separated employee's file still opens, with the message, but with Save off.
        Dim Saving As Boolean = True
        Texts = OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                           Click(F, "m_new")
                                                           Enter(F, "Pcode", "9956")
                                                           ' The call-up shows the separation message, and the
                                                           ' Save button is read as disabled while the file is
                                                           ' shown.
                                                           Saving = CType(Box(F, "m_Save"), Button).Enabled
                                                       End Sub)
        Assert.Equal({"ابن پرسنل منفصل از خدمت شده است."}, Texts.ToArray)
        Assert.False(Saving)
        OnScreen("حقوق و دستمزد", "انفصال از خدمت", Sub(F)
                                                     Enter(F, "Pcode", "9956")
                                                     ' m_Return takes the separation back. The cause
                                                     ' becomes NULL (the leading space) and the year and
                                                     ' month become 0.
                                                     Click(F, "m_Return")
                                                 End Sub, True)
        Assert.Equal({" 0 0"}, Lines("Select idLeaveCause, LeaveYear, LeaveMonth From P_Personel Where Pcode = 9956"))
    End Sub

    ' Insurance branches: a branch added through the branch dialog (which opens on the current branch's fields) with its type and account, the
    ' description cleared first being refused; then deleted.
    <Fact>
    Public Sub InsuranceBranchIsAddedAndDeleted()
        ' The branch's account, 31201, is made sure of first, because the dialog below types it.
        VoucherAccounts()
        SQLLib.ExecuteX("Delete From P_InsurBranch Where BranchCode = 9971")
        Dim Tries = 0
        Dim Texts As New List(Of String)
        ' Texts collects both the dialog's texts and OnScreen's own. The one refusal is the only
        ' text expected.
        Texts.AddRange(OnScreen("حقوق و دستمزد", "شعب بيمه", Sub(F) Texts.AddRange(Dialogs.Answering(Of Form)(Sub() Click(F, "cmdIns"), Sub(D)
                                                                                                                 Enter(D, "BranchCode", "9971")
                                                                                                                 Box(D, "AstAcccode").Text = "31201"
                                                                                                                 CType(Box(D, "TaxType"), ComboBox).SelectedIndex = 0
                                                                                                                 Box(D, "BranchDesc").Text = ""
                                                                                                                 ' On the first run of the handler OK is pressed with
                                                                                                                 ' the description cleared, which gives the refusal.
                                                                                                                 ' Tries stops that from happening again if the
                                                                                                                 ' handler runs once more.
                                                                                                                 If Tries = 0 Then Click(D, "cmdOk")
                                                                                                                 Tries += 1
                                                                                                                 Box(D, "BranchDesc").Text = "شعبه شمال"
                                                                                                                 Click(D, "cmdOk")
                                                                                                                 ' When OK leaves the dialog showing it is closed
                                                                                                                 ' here, so the click on cmdIns can return.
                                                                                                                 If D.Visible Then D.Close()
                                                                                                             End Sub))))
        Assert.Equal({"شرح شعبه وارد نشده"}, Texts.ToArray)
        Assert.Equal({"شعبه شمال 31201"}, Lines("Select BranchDesc, astacccode From P_InsurBranch Where BranchCode = 9971"))
        OnScreen("حقوق و دستمزد", "شعب بيمه", Sub(F)
                                                Dim G = CType(Box(F, "BranchGrid"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                ' The rows are counted from FixedRows on, so header
                                                ' rows are never matched. The code sits in column 2,
                                                ' and cmdDel deletes the selected row after YesToAll
                                                ' confirms.
                                                G.Row = Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Single(Function(I) G.get_TextMatrix(I, 2) = "9971")
                                                Click(F, "cmdDel")
                                            End Sub, True)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_InsurBranch Where BranchCode = 9971")))
    End Sub

    ' The tax tables of the payroll year, each from its own button: two brackets typed (each row's lower limit and the tax below it follow
    ' from the row above) and saved, the private table's into P_TaxTable and the government table's into P_TaxTableGover.
    <Fact>
    Public Sub TaxTablesPrivateAndGovernmentSaveTheBracketsTyped()
        SQLLib.ExecuteX("Delete From P_TaxTable Where Yeeaar = 1405 Delete From P_TaxTableGover Where Yeeaar = 1405")
        For Each T In {"خصوصي", "دولتي"}
            OnScreen("حقوق و دستمزد", "جدول مالياتي-بخش " & T, Sub(F)
                                                                 Dim G = CType(Box(F, "vsfList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                 ' A year without brackets can open with only the
                                                                 ' header row. Setting Rows to 2 gives row 1 to type
                                                                 ' into.
                                                                 If G.Rows = 1 Then G.Rows = 2
                                                                 TypeCell(G, 1, 4, "0")
                                                                 TypeCell(G, 1, 3, If(T = "دولتي", "50000000", "40000000"))
                                                                 TypeCell(G, 2, 4, "10")
                                                                 TypeCell(G, 2, 3, "1000000000")
                                                                 Click(F, "Command1")
                                                             End Sub)
        Next
        ' Each lower limit comes from the upper limit of the row above: 0, then 40M. TaxLow is the
        ' tax on the brackets below, 0% of 40M = 0, so it is 0 in both rows.
        Assert.Equal({"0 40000000 0 0", "40000000 1000000000 10 0"}, Lines("Select LowLimit, UpLimit, TaxPercent, TaxLow From P_TaxTable Where Yeeaar = 1405 Order By LowLimit"))
        Assert.Equal({"0 50000000 0 0", "50000000 1000000000 10 0"}, Lines("Select LowLimit, UpLimit, TaxPercent, TaxLow From P_TaxTableGover Where Yeeaar = 1405 Order By LowLimit"))
    End Sub

    ' The insurance table of a year without one: the screen offers the insurance types' defaults (answered yes) and saves them for the year.
    <Fact>
    Public Sub InsuranceTableTakesTheDefaultsForTheYear()
        SQLLib.ExecuteX("Delete From P_InsurTable Where Yeeaar = 1405")
        Dim Texts = OnScreen("حقوق و دستمزد", "جدول بيمه", Sub(F) Click(F, "Command1"), True)
        Assert.Contains(" عمليات ثبت انجام شد.", Texts)
        ' EmpIns 7 is the employee's share of insurance that the payroll test's 7M and 2.1M come
        ' from.
        Assert.Equal({"0 7 20 3"}, Lines("Select InsurType, EmpIns, BossIns, IdelIns From P_InsurTable Where Yeeaar = 1405"))
    End Sub

    ' The payroll constants: the overtime coefficient and motto changed and saved; the payroll year read by the other screens follows the screen.
    <Fact>
    Public Sub ConstantsAreSaved()
        Try
            OnScreen("حقوق و دستمزد", "مقادير ثابت", Sub(F)
                                                       Box(F, "CoeOver").Text = "1.5"
                                                       Box(F, "motto").Text = "كار و تلاش"
                                                       Click(F, "m_save")
                                                   End Sub)
            Assert.Equal({"1405 1.5 كار و تلاش"}, Lines("Select CYear, CoeOver, Motto From P_Constant"))
            ' Pub1.CurYear is read after the save, so it shows the year the other screens read.
            Assert.Equal("1405", Pub1.CurYear)
        Finally
            ' CoeOver is set back to 1.4 in Finally, whatever happens above. The test does not
            ' restore Motto.
            SQLLib.ExecuteX("Update P_Constant Set CoeOver = 1.4")
        End Try
    End Sub

    ' A non-continuous earning paid apart, entered for one employee and month; entered again it replaces the amount.
    <Fact>
    Public Sub NonContinuousItemIsEnteredForAnEmployee()
        TwoEmployees()
        SQLLib.ExecuteX("Delete From P_NCPayDef Where Yeeaar = 1405 And Moonth = 8")
        ' The same code, month and item are entered twice. The second save replaces the amount, so
        ' only one row with 6M remains.
        For Each Amount In {"5000000", "6000000"}
            Dim Texts = OnScreen("حقوق و دستمزد", "مزاياي غيرمستمر", Sub(F)
                                                                     CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 7
                                                                     CType(Box(F, "_pdtype_0"), RadioButton).Checked = True
                                                                     CType(Box(F, "PayDef"), ComboBox).SelectedValue = 2
                                                                     Enter(F, "pcode", "9951")
                                                                     Box(F, "Amount").Text = Amount
                                                                     Click(F, "m_save")
                                                                 End Sub)
            Assert.Equal({"ثبت انجام شد"}, Texts.ToArray)
        Next
        ' A code that is no employee, typed without Enter, is refused at save.
        Assert.Equal({"كد پرسنلي را وارد كنيد"}, OnScreen("حقوق و دستمزد", "مزاياي غيرمستمر", Sub(F)
                                                                                               CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 7
                                                                                               CType(Box(F, "PayDef"), ComboBox).SelectedValue = 2
                                                                                               ' The code is typed without Enter, so the screen
                                                                                               ' never looks it up. The save then gives the message
                                                                                               ' asking for a personnel code.
                                                                                               Box(F, "pcode").Text = "9959"
                                                                                               Box(F, "Amount").Text = "5000000"
                                                                                               Click(F, "m_save")
                                                                                           End Sub).ToArray)
        ' PDType 0 comes from _pdtype_0 and PDCode 2 from PayDef. The single row also shows that
        ' the refused save stored nothing.
        Assert.Equal({"9951 0 2 6000000"}, Lines("Select PCode, PDType, PDCode, InAmount From P_NCPayDef Where Yeeaar = 1405 And Moonth = 8"))
    End Sub

    ' Lists the orders of the person on the Personel order screen (codes typed, the second left), ticks them and confirms.
    Private Shared Function TickAndConfirm(ByVal Button As String, ByVal Pcode As String, ByVal Leave As Boolean) As List(Of String)
        Return OnScreen("پرسنلي", Button, Sub(F)
                                              ' Leave selects the screen's way of listing. The
                                              ' extra orders screen lists on Leave of Pcode2, the
                                              ' draft screen on an Enter key press, and the two
                                              ' name the first box differently.
                                              Box(F, If(Leave, "pcode1", "Pcode1")).Text = Pcode
                                              Box(F, "Pcode2").Text = Pcode
                                              If Leave Then Members.Invoke(Box(F, "Pcode2"), "OnLeave", EventArgs.Empty) Else Members.Invoke(Box(F, "Pcode2"), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
                                              Dim G = CType(Box(F, "fgPreSal"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                              ' Two rows means the header and one order. Ticking
                                              ' row 1 selects it, and CmdOk acts on it once
                                              ' YesToAll has confirmed.
                                              Assert.Equal(2, G.Rows)
                                              G.SetCellCheck(1, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
                                              Click(F, "CmdOk")
                                          End Sub, True)
    End Function

    ' A draft order typed on the draft screen is deleted on the draft deletion screen.
    <Fact>
    Public Sub DraftOrderIsDeleted()
        OrderBases(9957)
        OnScreen("حقوق و دستمزد", "حكم پيش نويس", Sub(F) TypeOrder(F, "9957"))
        Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From P_PreSalaryOrder Where Pcode = 9957")))
        ' The screen asks first, YesToAll answers yes, and the question's text is among the texts
        ' returned.
        Assert.Contains("آيا احكام پيش نويسي را كه انتخاب كرده ايد حذف شوند ؟", TickAndConfirm("حذف احكام پيش نويس", "9957", False))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_PreSalaryOrder Where Pcode = 9957")))
    End Sub

    ' A final order no payroll has used is deleted on the extra orders screen.
    <Fact>
    Public Sub UnusedFinalOrderIsDeleted()
        ' A new staff file has no payroll run, so his only final order has never been used and the
        ' screen lets it be deleted.
        OrderBases(9958)
        OnScreen("حقوق و دستمزد", "حكم قطعي", Sub(F) TypeOrder(F, "9958"))
        Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From P_SalaryOrderLast Where Pcode = 9958")))
        Assert.Contains("حذف انجام شد", TickAndConfirm("حذف احكام حقوقي اضافي", "9958", True))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_SalaryOrderLast Where Pcode = 9958")))
    End Sub

    ' Job definitions (Personel): a job added with its experience and group is saved as a job of the base lists.
    <Fact>
    Public Sub JobDefinitionIsAdded()
        SQLLib.ExecuteX("Delete From P_Base Where BaseType = 4 And BaseCode = 9981")
        OnScreen("پرسنلي", "فرم شناسايي مشاغل", Sub(F)
                                                   Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                   Click(F, "_Command1_3")
                                                   TypeCell(G, G.Rows - 1, 0, "9981")
                                                   TypeCell(G, G.Rows - 1, 1, "انباردار")
                                                   ' Column 4 takes the years of experience and column
                                                   ' 5 the group. They are stored as Expyear and
                                                   ' Groupcode.
                                                   TypeCell(G, G.Rows - 1, 4, "2")
                                                   TypeCell(G, G.Rows - 1, 5, "5")
                                                   Click(F, "_Command1_1")
                                               End Sub)
        Assert.Equal({"انباردار 2 5"}, Lines("Select BaseDesc, Expyear, Groupcode From P_Base Where BaseType = 4 And BaseCode = 9981"))
    End Sub

    ' The order review lists the active staff; clicking one shows his final orders with the fixed pay.
    <Fact>
    Public Sub OrderReviewShowsTheEmployeesOrders()
        TwoEmployees()
        OnScreen("پرسنلي", "فرم مرور احكام كارگزيني", Sub(F)
                                                         Dim H = CType(Box(F, "fgListH"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         Dim G = CType(Box(F, "Fglist"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         ' The top grid is searched by the code in column 1.
                                                         ' Raising its Click fills the lower grid with that
                                                         ' person's final orders.
                                                         H.Row = Enumerable.Range(1, H.Rows - 1).Single(Function(I) H.get_TextMatrix(I, 1) = "9951")
                                                         Members.Invoke(H, "OnClick", EventArgs.Empty)
                                                         Assert.Equal("رضايي", H.get_TextMatrix(H.Row, 2))
                                                         ' Column 9 of the first order holds its fixed pay,
                                                         ' 80M + 20M = 100M, read with Val because the cell
                                                         ' holds text.
                                                         Assert.Equal(100000000, Val(G.get_TextMatrix(1, 9)))
                                                     End Sub)
    End Sub

    ' Annual raise (Personel): the rate, minimum daily wage and calculation month typed give each employee a draft order with the raised base pay.
    <Fact>
    Public Sub AnnualRaiseMakesDraftOrders()
        TwoEmployees()
        ' All drafts are deleted before and after the run, since the raise writes a draft for
        ' every active employee.
        SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
        Try
            Dim Texts = OnScreen("پرسنلي", "افزايش سنواتي حقوق", Sub(F)
                                                                  Box(F, "IncRate").Text = "10"
                                                                  Box(F, "IncAmount").Text = "0"
                                                                  Box(F, "MinDaySalary").Text = "2500000"
                                                                  Box(F, "CalcDate").Text = "1405/09"
                                                                  Click(F, "m_Save")
                                                              End Sub)
            Assert.Equal({"احكام سنوات توليد شد."}, Texts.ToArray)
            ' 9951: Sal1 80M raised by 10% gives 88M, and Sal2 20M stays. 9952: 10% would give
            ' 66M, but the minimum daily wage gives 2.5M × 30 = 75M, which is stored.
            Assert.Equal({"9951 88000000 20000000 1405 9", "9952 75000000 0 1405 9"}, Lines("Select Pcode, Sal1, Sal2, CalcYear, CalcMonth From P_PreSalaryOrder Where Pcode In (9951, 9952) Order By Pcode"))
        Finally
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
        End Try
    End Sub

    ' Every payroll report of the month previews the employees' rows: salary list, payment list, work, non-continuous items, advances,
    ' payments and bank payments.
    <Fact>
    Public Sub PayrollReportsPreviewTheMonthsRows()
        TwoEmployees()
        OnScreen("حقوق و دستمزد", "محاسبه مساعده كاركنان", Sub(F)
                                                               Box(F, "yeeaar").Text = "1405"
                                                               CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 9
                                                               ' 5% of 9951's fixed pay gives him an advance in
                                                               ' month 10. 9952 takes no advances.
                                                               Box(F, "Text1").Text = "5"
                                                               Click(F, "m_save")
                                                           End Sub)
        Earned(10, "9951 2 3000000")
        ' Month 10's payslip and work as its payroll run leaves them (a run's output; the work sheet takes the payroll month only, here 1).
        SQLLib.ExecuteX("Insert Into P_Fish (Yeeaar, Moonth, Pcode, CostCode, Account, GrossPay, NetPay) Values (1405, 10, 9951, 0, N'1001', 100000000, 88700000) " &
                        "Insert Into P_Action (Pcode, Yeeaar, Moonth, [Work]) Values (9951, 1405, 10, 220)")
        Try
            For Each R In {"ليست حقوق و مزايا|report2", "ليست پرداخت حقوق|report3", "كاركرد پرسنل|report6", "گزارش مزايا و كسور غير مستمر|report13",
                           "ليست مساعده كاركنان|report14", "گزارش پرداخت حقوق|report30", "گزارش پرداخت بانك جهت ديسك|report31"}
                Dim Rows As DataTable = Nothing
                OnScreen("حقوق و دستمزد", R.Split("|"c)(0), Sub(F)
                                                               ' Index 9 is month 10 on every report screen in the
                                                               ' list. The same code range and cost centre are
                                                               ' typed on each.
                                                               CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 9
                                                               Box(F, "FCoCode").Text = "0"
                                                               Box(F, "FPcode").Text = "9951"
                                                               Box(F, "TPcode").Text = "9952"
                                                               Click(F, "m_save")
                                                               ' The preview is found by its title ending in the
                                                               ' report file's name. Single also requires that the
                                                               ' previous report's preview has been closed.
                                                               Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text.EndsWith(R.Split("|"c)(1) & ".rpt"))
                                                               Rows = CType(V.Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
                                                               V.Close()
                                                           End Sub)
                ' The report's name is the message of the assertion, so a failure names the report
                ' that listed the wrong rows.
                Assert.True(Rows.Rows.Count = 1 AndAlso CInt(Rows.Rows(0)("Pcode")) = 9951, R)
            Next
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 10 Delete From P_Action Where Pcode In (9951, 9952) Delete From P_Advance Where Yeeaar = 1405 And Moonth = 10 Delete From P_NCPayDef Where Yeeaar = 1405 And Moonth = 10")
        End Try
    End Sub

    ' Constants (Personel): the night coefficient and the year's bonus cap typed are saved, the cap with the rest, and still shown when the screen is
    ' activated again.
    <Fact>
    Public Sub PersonelConstantsAreSaved()
        Try
            OnScreen("پرسنلي", "مقادير ثابت", Sub(F)
                                                  Box(F, "CoeNight").Text = "0.4"
                                                  Box(F, "MaxYearGift").Text = "50000000"
                                                  Click(F, "m_save")
                                                  ' Raising Activated loads the screen again from
                                                  ' storage. The boxes must still show the values
                                                  ' typed, including the bonus cap saved with the
                                                  ' rest.
                                                  Members.Invoke(F, "OnActivated", EventArgs.Empty)
                                                  Assert.Equal("0.4 50000000", Box(F, "CoeNight").Text & " " & Box(F, "MaxYearGift").Text)
                                              End Sub)
            Assert.Equal({"1405 0.4 50000000"}, Lines("Select CYear, CoeNight, MaxYearGift From P_Constant"))
        Finally
            ' CoeNight and MaxYearGift are set back in Finally, so the next run starts from the
            ' same constants.
            SQLLib.ExecuteX("Update P_Constant Set CoeNight = 0.35, MaxYearGift = 0")
        End Try
    End Sub

    ' Leave balance reconciliation (Personel): the leave balance typed in an employee's row is saved to his file.
    <Fact>
    Public Sub LeaveBalanceReconciliationSavesTheRow()
        TwoEmployees()
        OnScreen("پرسنلي", "تطبیق اطلاعات مانده مرخصی", Sub(F)
                                                              Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                              ' The row is found by the code in column 1, and the
                                                              ' leave balance is typed into column 11.
                                                              TypeCell(G, Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = "9951"), 11, "24")
                                                              Click(F, "_Command1_1")
                                                          End Sub)
        Assert.Equal({"24"}, Lines("Select RVac From P_Personel Where Pcode = 9951"))
    End Sub

    ' Non-continuous item definitions: a deduction (كسور) added through the item dialog with its account gets the next item code.
    <Fact>
    Public Sub NonContinuousDeductionIsDefined()
        VoucherAccounts()
        SQLLib.ExecuteX("Delete From P_NcPayDefId Where PDDesc = N'بيمه تكميلي'")
        Dim Texts As New List(Of String)
        Texts.AddRange(OnScreen("حقوق و دستمزد", "مزايا و كسور غير مستمر", Sub(F) Texts.AddRange(Dialogs.Answering(Of Form)(Sub() Click(F, "m_Add"), Sub(D)
                                                                                                                                          ' _pdtype_1 chooses a deduction, stored as PDType 1.
                                                                                                                                          ' Its expense account 81101 exists once
                                                                                                                                          ' VoucherAccounts has run.
                                                                                                                                          CType(Box(D, "_pdtype_1"), RadioButton).Checked = True
                                                                                                                                          Box(D, "BaseDesc").Text = "بيمه تكميلي"
                                                                                                                                          Box(D, "AstAcc").Text = "81101"
                                                                                                                                          Click(D, "cmdOk")
                                                                                                                                          If D.Visible Then D.Close()
                                                                                                                                      End Sub)), True))
        ' The Case column is 1 when the new item's code is above 3, which shows that it got a new
        ' code after the existing ones.
        Assert.Equal({"1 81101 1"}, Lines("Select PDType, AstAcc, Case When PDCode > 3 Then 1 Else 0 End From P_NcPayDefId Where PDDesc = N'بيمه تكميلي'"))
    End Sub

    ' The bank disk (Tejarat) writes the month's net pay into the Excel file the user picks: names, accounts and amounts.
    <Fact>
    Public Sub TejaratBankSheetIsWritten()
        TwoEmployees()
        Dim File = IO.Path.Combine(IO.Path.GetTempPath(), "salaryBank" & Process.GetCurrentProcess.Id & ".xls")
        ' An empty file is created first, so the dialog picks a file that exists, and Finally can
        ' always delete it.
        IO.File.WriteAllBytes(File, New Byte() {})
        Banked("بانك تجارت")
        ' The month's payslip as a payroll run leaves it (a run's output; no screen types it).
        SQLLib.ExecuteX("Insert Into P_Fish (Yeeaar, Moonth, Pcode, Account, NetPay) Values (1405, 11, 9951, N'1001', 88700000)")
        Try
            OnScreen("حقوق و دستمزد", "ديسك بانك تجارت", Sub(F)
                                                          CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 10
                                                          CType(Box(F, "BranchCode"), ComboBox).SelectedValue = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 9 And BaseCode = 9951"))
                                                          Dim Dlg = Box(F, "OpenFileDialogExcel")
                                                          ' The save opens the file dialog modally. Own fills
                                                          ' its private name box with the path and presses its
                                                          ' open button.
                                                          Dialogs.Answering(Of Form)(Sub() Click(F, "m_saveExcel"), Sub(D)
                                                                                                                      CType(Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                                                                                      CType(Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                                                                                  End Sub)
                                                      End Sub)
            Dim G As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
            ' The written file is read back with a fresh grid's LoadExcel. Columns 1 to 3 of some
            ' row must hold the name, account and net pay.
            G.LoadExcel(File)
            Assert.Contains(Enumerable.Range(0, G.Rows).Select(Function(R) G.get_TextMatrix(R, 1) & " " & G.get_TextMatrix(R, 2) & " " & G.get_TextMatrix(R, 3)), Function(L) L = "علي رضايي 1001 88700000")
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 11")
            IO.File.Delete(File)
        End Try
    End Sub

    ' The personnel-code search narrows the active staff to those whose last name holds what is typed.
    <Fact>
    Public Sub PersonnelCodeSearchFindsByLastName()
        TwoEmployees()
        OnScreen("حقوق و دستمزد", "جستجوي كد پرسنلي", Sub(F)
                                                           Box(F, "Pname").Text = "احمد"
                                                           Dim Src = CType(Box(F, "dtcPerSource"), BindingSource)
                                                           ' Only codes starting with 995 are checked, so other
                                                           ' staff in the database whose last names also match
                                                           ' do not change the result.
                                                           Assert.Equal({"9952"}, Src.List.Cast(Of DataRowView).Select(Function(R) CStr(R("Pcode"))).Where(Function(P) P.StartsWith("995")).ToArray)
                                                       End Sub)
    End Sub

    ' Bonus correction: the tax of one employee's bonus edited in the grid; the pay follows and both are saved.
    <Fact>
    Public Sub BonusRowIsCorrected()
        TwoEmployees()
        SQLLib.ExecuteX("Delete From P_PGift Where Yeeaar = 1405")
        OnScreen("حقوق و دستمزد", "محاسبه عيدي", Sub(F)
                                                 Box(F, "yeeaar").Text = "1405"
                                                 CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 11
                                                 CType(Box(F, "OptAll"), RadioButton).Checked = True
                                                 CType(Box(F, "OptCalcTypeEmp"), RadioButton).Checked = True
                                                 Box(F, "MaxGift").Text = "0"
                                                 Box(F, "MaxTax").Text = "100000000"
                                                 Click(F, "m_save")
                                             End Sub, True)
        Try
            Dim Texts = OnScreen("حقوق و دستمزد", "فرم اصلاح عيدي", Sub(F)
                                                                 CType(Box(F, "cbmonth"), ComboBox).SelectedIndex = 11
                                                                 Click(F, "cmdRetrieve")
                                                                 Dim G = CType(Box(F, "vsfQ_Gift"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                 ' The row is found by the code in column 8, and the
                                                                 ' tax in column 2 is changed to 12M. The pay
                                                                 ' follows: 200M − 12M = 188M.
                                                                 TypeCell(G, Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 8) = "9951"), 2, "12000000")
                                                                 Click(F, "cmdSave")
                                                             End Sub)
            Assert.Equal({"اصلاح با موفقيت انجام شد"}, Texts.ToArray)
            Assert.Equal({"200000000 12000000 188000000"}, Lines("Select Gift3, Tax, GiftPay From P_PGift Where Yeeaar = 1405 And Pcode = 9951"))
        Finally
            SQLLib.ExecuteX("Delete From P_PGift Where Yeeaar = 1405")
        End Try
    End Sub

    ' Severance correction: the month's rows listed under their headings, one employee's amount edited in the grid and saved.
    <Fact>
    Public Sub SeveranceRowIsCorrected()
        TwoEmployees()
        SQLLib.ExecuteX("Delete From P_BuyCost Where Yeeaar = 1405 And Moonth = 6")
        OnScreen("حقوق و دستمزد", "اصلاح اطلاعات مالياتي", Sub(F)
                                                                Enter(F, "Pcode", "9952")
                                                                Box(F, "txtTotalWork").Text = "2676.91"
                                                                Click(F, "cmdsave")
                                                            End Sub)
        OnScreen("حقوق و دستمزد", "محاسبه بازخريد سنوات گروهي", Sub(F)
                                                                    Box(F, "Yeeaar").Text = "1405"
                                                                    ' Index 5 is month 6 on the calculation screen. On
                                                                    ' the correction screen the same month 6 rows are
                                                                    ' chosen with index 6.
                                                                    CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 5
                                                                    Click(F, "m_save")
                                                                End Sub, True)
        Dim Heads = ""
        Try
            OnScreen("حقوق و دستمزد", "فرم اصلاح بازخريد خدمت گروهي", Sub(F)
                                                                          Box(F, "txtFinancyear").Text = "1405"
                                                                          CType(Box(F, "cmbMoonth"), ComboBox).SelectedIndex = 6
                                                                          Click(F, "cmdRetreive")
                                                                          Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                          ' Only the visible headers are joined, in column
                                                                          ' order, so hidden columns do not affect the
                                                                          ' expected heading list.
                                                                          Heads = String.Join("|", Enumerable.Range(0, G.Cols).Where(Function(C) Not G.get_ColHidden(C)).Select(Function(C) G.get_TextMatrix(0, C)))
                                                                          ' The row is found by the code in column 1, and the
                                                                          ' amount in column 4 is changed to 55M before the
                                                                          ' save.
                                                                          TypeCell(G, Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = "9952"), 4, "55000000")
                                                                          Click(F, "CmdSave")
                                                                      End Sub, True)
            Assert.Equal("رديف|كد پرسنلي|نام|روز كاركرد|مبلغ بازخريد", Heads)
            Assert.Equal({"55000000"}, Lines("Select CostAmount From P_BuyCost Where Yeeaar = 1405 And Moonth = 6 And Pcode = 9952"))
        Finally
            SQLLib.ExecuteX("Delete From P_BuyCost Where Yeeaar = 1405 And Moonth = 6")
        End Try
    End Sub

    ' The voucher split table: a row added with its detail, account, article and share is saved.
    <Fact>
    Public Sub VoucherSplitRowIsAdded()
        VoucherAccounts()
        ' Detail 9991 is made again by SQL, and its old split row is deleted, so the row added
        ' below is the only one.
        SQLLib.ExecuteX("Delete From P_DocTashim Where Detail = 9991 Delete From A_DetailAccIdent Where DetailAccCode = 9991 Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9991, N'پروژه الف')")
        OnScreen("حقوق و دستمزد", "جدول تسهيم اسناد", Sub(F)
                                                         Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         Click(F, "_Command1_3")
                                                         TypeCell(G, G.Rows - 1, 0, "9991")
                                                         TypeCell(G, G.Rows - 1, 2, "81101")
                                                         TypeCell(G, G.Rows - 1, 4, "سهم پروژه")
                                                         ' Column 0 takes the detail, 2 the account, 4 the
                                                         ' article and 5 the share. They are stored as
                                                         ' Detail, Ast, Article and Div.
                                                         TypeCell(G, G.Rows - 1, 5, "0.25")
                                                         Click(F, "_Command1_1")
                                                     End Sub, True)
        Assert.Equal({"81101 0.25 سهم پروژه"}, Lines("Select Ast, Div, Article From P_DocTashim Where Detail = 9991"))
    End Sub

    ' A user whose type may only read the voucher split table (operation 103) is refused its save, and the row added is not stored.
    <Fact>
    Public Sub VoucherSplitRowIsRefusedWithoutTheWriteRight()
        VoucherAccounts()
        Dim Clean = "Delete From Z_UserAccess Where UserTypeCode = 98 Delete From Z_Usersys Where UserCode = 98 Delete From I_UserTypeInvAllow Where UserTypeCode = 98" &
                    " Delete From Z_UserType Where UserTypeCode = 98 Delete From Z_Users Where UserCode = 98"
        ' User 98 gets a user type with read-only access (IsRead 1) to operation 103 of system 3,
        ' and the flag for InvCode 1 is set for that type. Clean removes all of this again.
        SQLLib.ExecuteX(Clean & " Delete From P_DocTashim Where Detail = 9991 Delete From A_DetailAccIdent Where DetailAccCode = 9991 Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9991, N'پروژه الف')" &
                        " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (98, N'كاربر حقوق', N'test98', N'')" &
                        " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 98, N'نوع حقوق') Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 98, 98)" &
                        " Update I_UserTypeInvAllow Set AllowFlag = 1 Where SysCode = 3 And UserTypeCode = 98 And InvCode = 1" &
                        " Insert Into Z_UserAccess (OpCode, SysCode, UserTypeCode, IsRead) Values (103, 3, 98, 1)")
        Try
            ' Logging in as test98 applies the read-only right. Finally logs back in as the usual
            ' user before Clean deletes the user.
            Ui.Run(Sub() BuyConfigJobs3Tests.LoggedInAs("test98", ""))
            Assert.Equal({"شما اجازه ثبت نداريد."}, OnScreen("حقوق و دستمزد", "جدول تسهيم اسناد", Sub(F)
                                                                                                    Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                                    Click(F, "_Command1_3")
                                                                                                    TypeCell(G, G.Rows - 1, 0, "9991")
                                                                                                    TypeCell(G, G.Rows - 1, 2, "81101")
                                                                                                    Click(F, "_Command1_1")
                                                                                                End Sub).ToArray)
        Finally
            Ui.Run(Sub()
                       TestDb.LoggedIn()
                       SQLLib.ExecuteX(Clean)
                   End Sub)
        End Try
        ' The check runs after the login is restored. It shows that the refused save left no split
        ' row for 9991.
        Assert.Empty(Lines("Select Ast From P_DocTashim Where Detail = 9991"))
    End Sub
End Class
