' Each public function rolls back one inventory-accounting step for a given year and inventory
' code. Each shows a status-bar message and then either runs an INA_Back* stored procedure or, for
' the period end, updates INA_LastState directly. A function returns True only if the command runs
' without error and reports a non-negative affected count. Errors show the error text in a message
' box and return False.
Imports JMPUB

Module mdlInvAcc
    ''' <summary>
    ''' The start and end dates are integers, so BackPeriodEnd can compare them to pFDate by plain
    ''' numeric order.
    ''' </summary>
    Public Structure InvAccType		' InvAcc Year Specifications 
        Dim invaccYear As String
        Dim RealYear As Short
        Dim InvAccStartDate As Integer
        Dim invaccEndDate As Integer
    End Structure
    Public Const LocalDb_ As String = ""
    Public Const ThisSystem As Short = 3
    Public Const ThisSystemName As String = "سيستم حسابداري انبار"
    Public Function BackPreCalc(ByRef pYear As String, ByRef pInvCode As Short, ByRef pFDate As Integer) As Boolean
        Dim RecordsAffected As Short, _sql As String

        On Error GoTo Err_

        DevTools.stbMsg("برگشت مرحله مقدماتي")
        ' DoEvents lets the status text paint before the blocking database call.
        System.Windows.Forms.Application.DoEvents()
        ' Only pYear is quoted, with each single quote doubled, so a year of X'Y becomes 'X''Y';
        ' the date and code are appended as bare numbers.
        _sql = "INA_BackPreCalc '" & Replace(pYear, "'", "''") & "' , " & pFDate & " , " & pInvCode

        RecordsAffected = SQLLib.ExecuteX(_sql, False, 200, False, True, 0, Nothing)
        ' A negative count counts as failure: the function returns its default False with no
        ' message.
        If RecordsAffected < 0 Then
            Exit Function
        End If

        BackPreCalc = True
        Exit Function
Err_:
        MsgBox(Err.Description, , "ClcAvgFee")
        Exit Function

    End Function
    ''' <summary>
    ''' This follows BackPreCalc's pattern but calls INA_BackAvgCalc.
    ''' </summary>
    Public Function BackCalcAvgFee(ByRef pYear As String, ByRef pInvCode As Short, ByRef pFDate As Integer) As Boolean
        Dim RecordsAffected As Short, _sql As String

        On Error GoTo Err_

        DevTools.stbMsg("برگشت محاسبه نرخ  ميانگين")
        System.Windows.Forms.Application.DoEvents()
        _sql = "INA_BackAvgCalc '" & Replace(pYear, "'", "''") & "' , " & pFDate & " , " & pInvCode

        RecordsAffected = SQLLib.ExecuteX(_sql, False, 200, False, True, 0, Nothing)
        If RecordsAffected < 0 Then
            Exit Function
        End If

        BackCalcAvgFee = True
        Exit Function
Err_:
        MsgBox(Err.Description, , "ClcAvgFee")
        Exit Function
    End Function

    ''' <summary>
    ''' Unlike the two functions above, this one has no DoEvents, and it clears the status bar only
    ''' on success; after an error the text stays.
    ''' </summary>
    Public Function BackPricing(ByRef pYear As String, ByRef pInvCode As Short, ByRef pFDate As Integer) As Boolean
        Dim RecordsAffected As Short, _sql As String

        On Error GoTo Err_

        DevTools.stbMsg("برگشت قيمت گذاري ...")
        _sql = "INA_BackPricing '" & Replace(pYear, "'", "''") & "' , " & pFDate & " , " & pInvCode
        RecordsAffected = SQLLib.ExecuteX(_sql, False, 200, False, True, 0, Nothing)
        If RecordsAffected < 0 Then
            Exit Function
        End If

        BackPricing = True
        DevTools.stbMsg(String.Empty)
        Exit Function

Err_:
        MsgBox(Err.Description)
        Exit Function
    End Function

    Public Function BackAutoDoc(ByRef pYear As String,
                                ByRef pInvCode As Short,
                                ByRef pFDate As Integer, ByRef pRDType As Byte) As Boolean
        Dim RecordsAffected As Short, _sql As String

        On Error GoTo Err_

        DevTools.stbMsg("برگشت صدور سند ...")
        ' Here pRDType goes before pFDate in the procedure's argument list.
        _sql = " INA_BackAutoDoc '" & Replace(pYear, "'", "''") & "' , " & pRDType & " , " & pFDate & " , " & pInvCode
        RecordsAffected = SQLLib.ExecuteX(_sql, False, 200, False, True, 0, Nothing)
        If RecordsAffected < 0 Then
            Exit Function
        End If

        BackAutoDoc = True
        DevTools.stbMsg(String.Empty)
        Exit Function

Err_:
        MsgBox(Err.Description)
        Exit Function
    End Function

    Public Function BackPeriodEnd(ByRef pYear As InvAccType, ByRef pInvCode As Short, ByRef pFDate As Integer) As Boolean
        Dim RecordsAffected As Short, _sql As String

        On Error GoTo Err_

        DevTools.stbMsg("برگشت انتقال به دوره بعد ...")
        Dim _rs As DataTable = SQLLib.UseX("INA_LastState", "InvCode = " & pInvCode, Nothing, "", 0, 200, False, 3600)
        ' A from-date earlier than the year's start shows that date through DateConvert.NtoD and
        ' then a warning, and returns False without updating anything.
        If pFDate < pYear.InvAccStartDate Then
            MsgBox(DateConvert.NtoD(pFDate))
            Message.Msg("تاريخ شروع اشتباه است.", MsgBoxStyle.OkOnly)
            Exit Function
        End If
        _rs = Nothing

        ' The rollback only moves CalcFDate for this inventory code's state row back to pFDate.
        _sql = "UPDate INA_LastState SET CalcFDate =  " & pFDate & " WHERE InvCode = " & pInvCode
        RecordsAffected = SQLLib.ExecuteX(_sql, False, 200, False, True, 0, Nothing)
        If RecordsAffected < 0 Then
            Exit Function
        End If

        BackPeriodEnd = True
        DevTools.stbMsg(String.Empty)
        Exit Function

Err_:
        MsgBox(Err.Description)
        Exit Function
    End Function

End Module
