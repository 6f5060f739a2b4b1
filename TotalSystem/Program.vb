' Start of the suite: login, the code's own DevTools.MakeConnection, then the MDI main window frmMain.
Imports JMPUB
Imports InvAcc

<Assembly: System.Reflection.AssemblyVersion("1.0.0.0")>

Module Program
    <STAThread>
    Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ' An error a screen does not handle is shown and the program goes on, as WinForms' own dialog does.
        AddHandler Application.ThreadException, Sub(S, E) MsgBox(E.Exception.Message, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight, "خطا")
        ' The start runs as the inventory accounting system (InvAcc).
        Pub1.SystemID = mdlInvAcc.ThisSystem
        Dim Login As New frmLogin
        Do
            If Login.ShowDialog() <> DialogResult.OK Then Exit Sub
            Pub1.objConnect.SetUserId = Trim(Login.txtUser.Text)
            Pub1.objConnect.SetPass = Login.txtPass.Text
            If DevTools.MakeConnection() = 1 Then Exit Do
            DevTools.CloseConnection()
        Loop
        Login.Dispose()

        Pub1.rsConfig = New DataView(SQLLib.SelectX("Select * From Z_Config"))
        If Pub1.rsConfig.Count > 0 Then
            Pub1.Buyer_Company = IIf(IsDBNull(Pub1.rsConfig(0)("CompanyName")), "", Pub1.rsConfig(0)("CompanyName"))
            Pub1.objConnect.CompanyName = Pub1.Buyer_Company
            Pub1.objConnect.Version = IIf(IsDBNull(Pub1.rsConfig(0)("Version")), 0, Pub1.rsConfig(0)("Version"))
        End If
        Pub1.objYear.FinancYearLoad("")
        Pub1.curDateN = DateConvert.DtoN(Pub1.curDate)
        ' The payroll year (P_Constant.CYear) that the payroll screens read; the constants screens set it again when they save.
        Dim Pc As DataTable = SQLLib.SelectX("Select CYear From P_Constant")
        If Pc.Rows.Count > 0 Then Pub1.CurYear = Tools.NullCheck(Pc.Rows(0)("CYear"), "")

        Application.Run(New frmMain)
        DevTools.CloseConnection()
    End Sub
End Module
