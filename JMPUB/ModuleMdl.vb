' ModuleMdl: the error box of the stock screens.
Public Module ModuleMdl
    Public Sub MsgError(ByVal Text As String)
        Message.Msg(Text, MsgBoxStyle.Critical, "خطا")
    End Sub
End Module
