Option Strict Off
Option Explicit On
Imports JMPUB
Module Return_calc
    Private Const MaxQ As Short = 350  'Max of report Queris
    Private Const ReCount As Short = 9

    ''' <summary>
    ''' The bound is inclusive, so there are MaxQ + 1 = 351 slots, indices 0 to 350.
    ''' </summary>
    Private QList(MaxQ) As String
End Module
