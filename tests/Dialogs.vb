' Test helper: runs an action on the UI thread and answers each message box it opens (Mono draws MsgBox in its own form).
Friend Module Dialogs
    Friend Function Answering(ByVal Act As Action) As List(Of String)
        Return Answering(Of Form)(Act, Nothing)
    End Function

    ' Also hands each modal form of type T that opens to Answer, once (a dialog the action shows).
    Friend Function Answering(Of T As Form)(ByVal Act As Action, ByVal Answer As Action(Of T)) As List(Of String)
        Dim Texts As New List(Of String), Seen As New HashSet(Of Form)
        Ui.Run(Sub()
                   Dim Tm As New Timer With {.Interval = 300}
                   AddHandler Tm.Tick, Sub()
                                           For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                               If F.GetType.Name.Contains("MessageBox") Then
                                                   Dim Fld = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                   Texts.Add(If(Fld Is Nothing, F.Text, CStr(Fld.GetValue(F))))
                                                   F.Close()
                                               ElseIf Answer IsNot Nothing AndAlso TypeOf F Is T AndAlso F.Modal AndAlso Seen.Add(F) Then
                                                   Answer(CType(F, T))
                                               End If
                                           Next
                                       End Sub
                   Tm.Start()
                   Try
                       Act()
                   Finally
                       Tm.Dispose()
                   End Try
               End Sub)
        Return Texts
    End Function
End Module

' Test helper: calls a member the form keeps private (an event handler, or a control's protected On... raiser).
Friend Module Members
    Friend Function Invoke(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Dim T As Type = Target.GetType
        Do Until T.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly) IsNot Nothing
            T = T.BaseType
        Loop
        Return T.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly).Invoke(Target, Args)
    End Function

    Friend Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType.GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Target)
    End Function
End Module
