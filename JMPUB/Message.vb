' Message: the program's message boxes, right-to-left, and its coded messages.
Public Module Message
    ''' <summary>
    ''' Numbered messages kept apart from enmMssg; Msg gives code 100 a Yes/No question style.
    ''' </summary>
    Public Enum MessageCodes
        msgSaveChanges = 100
    End Enum

    ' The coded messages (Msg and eMsg): 1/2 saved or not, 3 delete?, 4/5 deleted or not, 7 exit?, 12 unsaved changes, 20 no connection, 21 new voucher?,
    ' 14 no write, 15 no modify, 16 no delete, 17 no access.
    Public Enum enmMssg
        SaveComplete = 1
        SaveNotComplete = 2
        ConectionFail = 20
        InvalidCode = 22
        NoEnoughFacility = 23
        NormalString = 24
        Req_Inventory = 25
        Under_General_Accounts = 28
        eValInvalid = 29
        ''' <summary>
        ''' The many names below share values, and CodeText sees only the number, so NoAccess,
        ''' PermissionDenied and every other 17 show the same text.
        ''' </summary>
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

    ''' <summary>
    ''' Maps a message number to its Persian text; any number without a case, such as 6, 13 or 0,
    ''' falls through to a generic text ending in that number.
    ''' </summary>
    Private Function CodeText(ByVal Code As Integer) As String
        Select Case Code
            Case 1 : Return ".ثبت انجام شد"
            Case 2 : Return ".ثبت انجام نشد"
            Case 3 : Return "آيا مطمئن به حذف هستيد ؟"
            Case 4 : Return ".حذف انجام شد"
            Case 5 : Return ".حذف انجام نشد"
            Case 7 : Return "آيا مي خواهيد خارج شويد ؟"
            ' Message 12 is read from Resource.var_result_item rather than written here.
            Case 12 : Return Resource.var_result_item(12)
            Case 14 : Return "شما اجازه ثبت نداريد."
            Case 15 : Return "شما اجازه اصلاح نداريد."
            Case 16 : Return "شما اجازه حذف نداريد."
            Case 17 : Return "شما اجازه دسترسي به اين قسمت را نداريد."
            Case 20 : Return "خطا در برقراري ارتباط با سرور"
            Case 21 : Return "آيا مي خواهيد سند جديد صادر كنيد ؟"
            Case 22 : Return "كد نامعتبر است."
            Case 23 : Return "امكانات لازم براي اين عمل وجود ندارد."
            Case 25 : Return ".انبار را وارد كنيد"
            Case 28 : Return "حساب بايد زير مجموعه حسابهاي كل باشد."
            Case 29 : Return "مقدار نامعتبر است."
            ' MessageCodes values sit in the same Select as the enmMssg numbers, so a new code
            ' must not reuse one of them.
            Case MessageCodes.msgSaveChanges : Return "آيا تغييرات ذخيره شود؟"
        End Select
        Return "پيام شماره " & Code
    End Function

    ' A text, or a coded message (a number, or a text of digits).
    Public Function Msg(ByVal Prompt As Object, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = "توجه") As MsgBoxResult
        Dim Text As String = If(IsNothing(Prompt) OrElse IsDBNull(Prompt), "", Prompt.ToString)
        ' Any non-String prompt (an enum member or a number) and any all-digit text such as "17"
        ' is taken as a code; "" and mixed text like "17a" are shown as written.
        If Not TypeOf Prompt Is String OrElse (Text <> "" AndAlso Text.All(Function(C) Char.IsDigit(C))) Then
            ' Only a caller that left the default OkOnly gets Yes/No for message 100; an explicit
            ' style is kept.
            If CInt(Prompt) = MessageCodes.msgSaveChanges And Style = MsgBoxStyle.OkOnly Then Style = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
            Text = CodeText(CInt(Prompt))
        End If
        ' The right-to-left flags are added to every style, so callers pass only buttons and icon.
        Return MsgBox(Text, Style Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight, Title)
    End Function

    ' A coded message (enmMssg) or a text.
    Public Function eMsg(ByVal Code As Object, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        ' No title is passed, so every eMsg box carries Msg's default title.
        Return Msg(Code, Style)
    End Function
End Module
