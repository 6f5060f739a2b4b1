''' <summary>
''' Holds shared public fields for login, permission and color settings, plus helpers for dates,
''' times and alerts. DateIsCorrect checks a ten-character date string by its month and day fields.
''' ConvertDateToFarsi and ConvertDateToEnglish convert between a date string and a day number
''' through SQL queries run by JMPUB.SQLLib, and they apply the same constant offset in opposite
''' directions. ConvertDateToEnglish pads month and day with Doublex. CorrectTime turns 12-hour text
''' into 24-hour "HH:MM", and the two Declare lines bind Win32 profile and default-printer
''' functions.
''' </summary>
Module mduParameter
    Public Master_ As Boolean
    Public TempString As String
    Public UserLoginIn, UserPassWordIn, Permission_, UserId As String
    Public Takhfif As Boolean
    Public Authority As Boolean
    Public EditAccess As AccessType
    Public SelectColor_, UndoColor_, FixedColor_ As Integer
    Public m_prns As Collection

    Enum enmDocumentDetails
        enm_1_Detaile1 = 1
        enm_2_Detaile2 = 2
        enm_3_Detaile3 = 3
        enm_3_Ast = 4
    End Enum

    Enum enmCodeRealOrCoding
        enm_1_Real = 1
        enm_2_Coding = 2
    End Enum


    Function DateIsCorrect(ByRef StrDate As String) As Boolean
        DateIsCorrect = True
        If (Len(StrDate) <> 10) Then
            DateIsCorrect = False
        End If
        ' Right(StrDate, 5) holds "mm/dd", so the month is its first two characters and the day is
        ' the last two. A value ending in "07/31" is rejected because months 7 to 11 allow at most
        ' 30 days, month 12 allows 29, and any month outside 1 to 12 fails.
        Select Case Val(Left(Right(StrDate, 5), 2))
            Case (1) To (6)
                If CShort(Right(StrDate, 2)) > 31 Then DateIsCorrect = False
            Case (7) To (11)
                If CShort(Right(StrDate, 2)) > 30 Then DateIsCorrect = False
            Case (12)
                If CShort(Right(StrDate, 2)) > 29 Then DateIsCorrect = False
            Case Else
                DateIsCorrect = False
        End Select
    End Function

    Sub Alarm(ByRef obj_ As System.Windows.Forms.Form, ByRef stralarm_ As String, ByRef forecolor_ As System.Drawing.Color, ByRef backcolor_ As System.Drawing.Color)
        With obj_
            ' Refresh repaints the form at once, so the alert shows even while the calling code
            ' keeps the UI thread busy.
            .Visible = True
            .Text = stralarm_
            .ForeColor = forecolor_
            .BackColor = backcolor_
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' The AM hour check compares text, not numbers, so the result depends on the exact length and
    ''' padding of strTime.
    ''' </summary>
    Public Function CorrectTime(ByRef strTime As String) As String
        If Right(strTime, 2) = "PM" Then
            ' For hours above 9, Mod 12 maps 12 PM to 12 and 11 PM to 23. For example, "11:30 PM"
            ' gives 23 plus ":30", which is "23:30".
            If Val(Left(strTime, 2)) > 9 Then
                CorrectTime = CStr(CShort(Left(strTime, 2)) Mod 12 + 12) + Right(Left(strTime, 5), 3)
            Else
                CorrectTime = CStr(CShort(Left(Trim(strTime), 1)) + 12) + Right(Left(strTime, 5), 3)
            End If
        Else
            ' For example, "09:30 AM" takes its first five characters, "09:30". Because that sorts
            ' below "10:00", the result is "0" plus "9:30", which is "09:30".
            If Left(strTime, 5) < "10:00" Then
                CorrectTime = "0" + Right(Left(strTime, 5), 4)
            Else
                CorrectTime = Left(strTime, 5)
            End If
        End If
    End Function

    Function ConvertDateToFarsi(ByRef Language_ As String, ByRef strDate_ As String) As String
        If strDate_ = "" Or strDate_ = "____/__/__" Then
            ConvertDateToFarsi = "____/__/__"
        ElseIf (Language_ = "FA") Then
            ConvertDateToFarsi = strDate_
        Else
            Dim dt As DataTable

            ' The date text has its quotes doubled and is turned into a day count from a fixed
            ' base date. The constant is added, and dbo.ntod formats the result. On a SQL error a
            ' message box is shown and the function returns Nothing.
            dt = JMPUB.SQLLib.SelectX("select dbo.ntod(datediff(day ,  '2002/08/25' ,  '" & Replace(strDate_, "'", "''") & "'   )+11481) as X", Nothing, "", True, 16)
            If JMPUB.SQLLib.SqlError Then
                MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
            Else
                If dt.Rows.Count Then
                    ConvertDateToFarsi = Trim(dt.Rows(0)("X"))
                End If
                dt.Dispose()
            End If
        End If
    End Function

    Function ConvertDateToEnglish(ByRef Language_ As String, ByRef strDblDate_ As Double) As String
        If strDblDate_ <= 0 Then
            ConvertDateToEnglish = "____/__/__"
        ElseIf (Language_ <> "FA") Then
            ConvertDateToEnglish = JMPUB.DateConvert.NtoD(strDblDate_)
        Else
            Dim dt As DataTable
            ' This reverses the day arithmetic of ConvertDateToFarsi: it subtracts the same
            ' constant, adds the days to the same base date, and returns year, month and day as
            ' separate columns.
            dt = JMPUB.SQLLib.SelectX( _
                    "select datepart(year,(DATEADD(day," & strDblDate_ & " -11481,'2002/08/25'))) as Y, " &
                       "datepart(month,(DATEADD(day, " & strDblDate_ & " -11481,'2002/08/25'))) as M, " &
                       "datepart(day,(DATEADD(day, " & strDblDate_ & " -11481,'2002/08/25'))) as D")


            If JMPUB.SQLLib.SqlError Then
                MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
            Else
                If dt.Rows.Count Then
                    ' Month and day are zero-padded by Doublex, so month 3 and day 5 become
                    ' "/03/05".
                    ConvertDateToEnglish = Trim(dt.Rows(0)("Y")) & "/" & Doublex(dt.Rows(0)("M")) & "/" & Doublex(dt.Rows(0)("d"))
                End If
                dt = Nothing
            End If
        End If
    End Function

    Function Doublex(ByRef strValue_ As String) As String
        If strValue_ = "" Then
            Return ""
        ElseIf Trim(strValue_) < 10 Then
            Return "0" & Trim(strValue_)
        Else
            Return strValue_
        End If
    End Function

    Enum AccessType
        FullAccess = 0
        TypicalAccess = 1
        FullReadOnly = 2
        TypicalReadOnly = 3
    End Enum


    ''' <summary>
    ''' This is the ANSI form of the Win32 call. The caller must pass lpReturnedString already sized
    ''' to nSize characters, and the return value is the number of characters copied.
    ''' </summary>
    Public Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer
    ''' <summary>
    ''' This sets the system default printer by name. A nonzero return means success.
    ''' </summary>
    Public Declare Function SetDefaultPrinter Lib "winspool.drv" Alias "SetDefaultPrinterA" (ByVal pszPrinter As String) As Integer

End Module
