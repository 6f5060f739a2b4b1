' Shared codes, globals and helpers for the salary forms: base-list kinds, a year test, a
' per-month value and a message helper. MoonthLength relies on IsKabiseh and on the P_Constant
' table read through JMPUB.SQLLib.
Option Strict Off
Module PP_Public
    Public Const Department_ As Short = 1
    Public Const Banks_ As Short = 2
    Public Const CutCause_ As Short = 3
    Public Const Job_ As Short = 4
    Public Const CostCenter_ As Short = 5
    Public Const Sold_ As Short = 6
    Public Const Graduate_ As Short = 7
    Public Const Leader_ As Short = 0
    Public BranchType As Short

    Public Const Forign_ErrNo As Integer = -2147217873
    Public OpCode_ As Short

    ' P_Base.BaseType of each list that frmBases edits (values as the other forms read them).
    Enum BaseKindType As Short
        Office = 1 : Title = 2 : SeparateReason = 3 : Job = 4 : CostCenter = 5 : FinalDuty = 6 : Certificate = 7
        Bank = 9 : Arank = 14 : Education = 15 : Service = 16 : Shift = 21 : Post = 22
    End Enum
    Public BaseKind As BaseKindType

    Public Function IsKabiseh(ByRef YearNo As Short) As Boolean
        Dim Y As Short = YearNo
        ' Years below 1375 are shifted up by one before the every-fourth-year test: 1379 and 1374
        ' give True, while 1371 gives False.
        If Y < 1375 Then Y = Y + 1
        If (Y - 1375) Mod 4 = 0 Then
            IsKabiseh = True
        Else
            IsKabiseh = False
            Exit Function
        End If
    End Function
    Public Function MoonthLength(ByRef YeNo As Short, ByRef MnNo As Short) As Double
        ' On any error, control jumps to err_1 and the value set so far is returned. If P_Constant
        ' has no rows, the computed value is also kept after the message.
        On Error GoTo err_1
        If MnNo < 7 Then
            MoonthLength = 227.334
        Else
            If MnNo = 12 Then
                If IsKabiseh(YeNo) Then
                    MoonthLength = 220
                Else
                    MoonthLength = 212.67
                End If
            Else
                MoonthLength = 220
            End If
        End If
        Dim MyDataTableX As DataTable
        MyDataTableX = JMPUB.SQLLib.UseX("P_Constant", "")
        If MyDataTableX.Rows.Count = 0 Then MsgBox("error reading p_constant") : Exit Function
        ' A MaxDayInMonth12 value of 30 overrides the year test for month 12 with 220.
        If MnNo = 12 And MyDataTableX.Rows(0).Item("MaxDayInMonth12") = 30 Then MoonthLength = 220
        MyDataTableX.Dispose()
err_1:
    End Function
    Public Function MsgPer(ByRef MsgType As Short, ByRef Prompt As String) As MsgBoxResult
        ' MsgType is compared with MsgBoxResult.Yes for an OK-only box and with MsgBoxStyle.YesNo
        ' for a Yes/No box. Any other value shows nothing and returns zero.
        If MsgType = MsgBoxResult.Yes Then
            MsgPer = MsgBox(Prompt, MsgBoxStyle.OkOnly)
        Else
            If MsgType = MsgBoxStyle.YesNo Then MsgPer = MsgBox(Prompt, MsgBoxStyle.YesNo)
        End If
    End Function
End Module
