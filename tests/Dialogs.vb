' Test helper: runs an action on the UI thread and answers each message box it opens (Mono draws MsgBox in its own form).
Friend Module Dialogs
    Friend Function Answering(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim T As New Timer With {.Interval = 300}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If F.GetType.Name.Contains("MessageBox") Then
                                       Dim Fld = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       Texts.Add(If(Fld Is Nothing, F.Text, CStr(Fld.GetValue(F))))
                                       F.Close()
                                   End If
                               Next
                           End Sub
        T.Start()
        Try
            Act()
        Finally
            T.Stop()
        End Try
        Return Texts
    End Function
End Module
