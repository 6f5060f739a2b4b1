' Runs the salary calculation as a single stored-procedure call, which may join the caller's
' transaction, and reports failure by returning False.
Option Strict Off
Option Explicit On

Module calculate_salary
    Private Const MaxQ As Short = 1000 'Max of Calculation Queris
    Private Const CaCount As Short = 50

    Private Const MaxNCIn As Short = 20
    Private Const MaxNCDef As Short = 20
    Private Const MaxLnRem As Short = 10
    Private UserAcR As JMPUB.Pub1.typAccess

    Public Function Calc_Pay(ByRef ErrLevel As Short, ByVal OwnTrans As System.Data.IDbTransaction) As Boolean
        On Error GoTo Err_Calc_Pay
        Calc_Pay = False
        Err.Clear()
        ' Lets pending window messages run before the stored-procedure call blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()

        ' Any negative result counts as failure; Err.Raise jumps to the handler, leaving Calc_Pay
        ' False.
        If JMPUB.SQLLib.ExecuteX("P_CalculateSalary", False, 5000, False, True, ErrLevel + 1, OwnTrans) < 0 Then Err.Raise(1)
        Calc_Pay = True

Exit_Calc_Pay:
        Exit Function
Err_Calc_Pay:
        ' ADO errors are checked first, then VB errors; only when neither check handles the error
        ' is a generic message pushed.
        If JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel, False) = False Then
            If JMPUB.SQLLib.CheckVBErr(ErrLevel) = False Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
        GoTo Exit_Calc_Pay
    End Function

End Module
