' Message: the program's message boxes, right-to-left, and its coded messages.
Public Module Message
    Public Enum MessageCodes
        msgSaveChanges = 1
    End Enum

    ' 14 no write, 15 no modify, 16 no delete, 17 no access: the numbers callers also pass bare.
    Public Enum enmMssg
        ConectionFail = 1
        InvalidCode = 2
        NoEnoughFacility = 3
        NormalString = 4
        Req_Inventory = 5
        SaveComplete = 6
        SaveNotComplete = 7
        Under_General_Accounts = 8
        eValInvalid = 9
        AcWrite = 14
        CantWriteAcr = 14
        IsNotWrite = 14
        MssgNotWriteErr = 14
        NAccesFor_Write = 14
        NoAccessWrite = 14
        NoInsertAccess = 14
        NoWriteAccess = 14
        enmNoIns = 14
        messNoHasWritePermis = 14
        seccancelwrite = 14
        M14_NoPermission = 14
        inputDenied = 14
        enmNoMod = 15
        AcDel = 16
        DeleteDenied = 16
        MssgNotDelErr = 16
        NoDeleteAccess = 16
        enmNoDel = 16
        AccessDenide = 17
        AccessDenied = 17
        Access_Denied = 17
        Access_Forbiden = 17
        ErrAccess = 17
        HasNotPermision = 17
        IsDeny = 17
        IsNoAccess = 17
        NA = 17
        NoAccess = 17
        NoPermision = 17
        NoPermission = 17
        NoPrevilege = 17
        NoRight = 17
        NotAccess = 17
        NotAuthorized = 17
        Notallowed2 = 17
        PermisionError = 17
        PermissionDenied = 17
        UNoAcR = 17
        denie = 17
        eNoAccessRight = 17
        enuNoAccess = 17
        msgNoRight = 17
        msgUsrAccessDenied = 17
        Message17 = 17
        NoLoginLevel = 17
        nel = 17
    End Enum

    Public Function Msg(ByVal Prompt As String, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = "توجه") As MsgBoxResult
        Return MsgBox(Prompt, Style Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight, Title)
    End Function

    ' Coded messages: 1 (MessageCodes.msgSaveChanges) asks to save, 4 reports success, 5 failure.
    Public Function Msg(ByVal Code As Integer) As MsgBoxResult
        Select Case Code
            Case MessageCodes.msgSaveChanges
                Return Msg("آيا تغييرات ذخيره شود؟", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            Case 4 : Return Msg(".عمليات با موفقيت انجام شد")
            Case 5 : Return Msg(".عمليات انجام نشد", MsgBoxStyle.Critical)
        End Select
        Return Msg("پيام شماره " & Code)
    End Function

    ' A coded message (enmMssg) or a text.
    Public Function eMsg(ByVal Code As Object, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        Dim S As String
        If TypeOf Code Is String Then Return Msg(Code, Style)
        Select Case CInt(Code)
            Case 1 : S = "خطا در برقراري ارتباط با سرور"
            Case 2 : S = "كد نامعتبر است."
            Case 3 : S = "امكانات لازم براي اين عمل وجود ندارد."
            Case 5 : S = ".انبار را وارد كنيد"
            Case 6 : S = ".ثبت انجام شد"
            Case 7 : S = "خطا در ثبت"
            Case 8 : S = "حساب بايد زير مجموعه حسابهاي كل باشد."
            Case 9 : S = "مقدار نامعتبر است."
            Case 14 : S = "شما اجازه ثبت نداريد."
            Case 15 : S = "شما اجازه اصلاح نداريد."
            Case 16 : S = "شما اجازه حذف نداريد."
            Case 17 : S = "شما اجازه دسترسي به اين قسمت را نداريد."
            Case Else : S = "پيام شماره " & Code
        End Select
        Return Msg(S, Style)
    End Function
End Module
