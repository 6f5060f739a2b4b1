Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports J = Tests.ZenriRiaJobsTests

Public Class ProbeTmp
    <Fact>
    Public Sub Probe()
        J.Parties()
        J.Invoiced()
        Dim Out As New List(Of String)
        For Each B In {"فروش مراکز توزیع", "آنالیز فروش و وصول روزانه", "گزارش فروش کالا", "گزارش تاخیر و تعجیل", "گزارش کلی تامین کنندگان", "گزارش فروش و موجودی در سطح مراکز و کالا", "گزارش اهداف مراکز", "گزارش موجودی - جوایز - فروش", "گزارش فروش - موجودی - جوایز", "گزارش گردش کالا", "گزارش کلی مالی و خزانه", "کاردکس تعدادی و ریالی", "گزارش خرید و فروش ماهیانه", "موجودی مرکز توزیع"}
            Try
                J.Screen(Of Form)(B,
                    Sub(F)
                        Dim Flds = F.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        For Each Fl In Flds
                            Dim V = Fl.GetValue(F)
                            If TypeOf V Is JALNETIXCalendar Then CType(V, JALNETIXCalendar).TextDate = Pub1.curDate
                        Next
                        Dim Ok = Flds.FirstOrDefault(Function(X) X.Name = "btnOk")
                        Dim Msgs As List(Of String) = Nothing
                        If Ok IsNot Nothing Then Msgs = Dialogs.Answering(Sub() CType(Ok.GetValue(F), Object).PerformClick())
                        For I = 1 To 40 : Application.DoEvents() : Threading.Thread.Sleep(50) : Next
                        Out.Add(B & " | " & F.GetType.Name & " | msgs: " & If(Msgs Is Nothing, "no btnOk", String.Join(" / ", Msgs)) & " | " &
                                String.Join(", ", Flds.Where(Function(X) TypeOf X.GetValue(F) Is Janus.Windows.GridEX.GridEX).Select(Function(X) X.Name & "=" & CType(X.GetValue(F), Janus.Windows.GridEX.GridEX).RowCount)))
                    End Sub)
            Catch Ex As Exception
                Out.Add(B & " | EXC " & Ex.Message)
            End Try
        Next
        IO.File.WriteAllLines("/tmp/i23/probe.txt", Out)
    End Sub
End Class
