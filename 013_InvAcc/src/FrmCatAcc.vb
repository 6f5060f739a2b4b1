' Shows goods categories in a grid and lets the user change the account code in column 2 of each
' row. Load only raises FLoad. The first Activated then checks modify rights, binds the grid to
' the INA_vwGoodCat view and clears the flag, so this setup runs once. BeforeEdit saves the cell's
' old code in AstCode, and AfterEdit uses it to restore the cell or to decide whether the database
' needs an update.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports JMPUB
Imports JMPUB.UserAccess
Imports C1.Win.C1FlexGrid.Classic

Partial Friend Class frmCatAcc
    Inherits DevExpress.XtraEditors.XtraForm
    Dim FLoad As Boolean
    Dim AstCode As String
    Dim UserAcR As JMPUB.Pub1.typAccess

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub Command1_Click()
        DateConvert.NtoD(10987)

    End Sub
    Private Sub dgList_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles dgList.AfterEdit
        On Error Resume Next
        If e.Col = 2 Then
            ' The cell holds a number: its length is taken as text.
            If Len(Trim(dgList.Item(e.Row, 3))) = 0 Or Len(CStr(dgList.Item(e.Row, 2))) > 4 Then
                dgList.Item(e.Row, 2) = AstCode
            ElseIf CStr(dgList.Item(e.Row, 2)) <> AstCode Then
                ' The grid shows a view, which nothing writes back: the category's account is written here and the view read again.
                DevTools.ParamExec("UPDATE GoodCategory SET AstCode = @p0 WHERE CatCode = @p1", CInt(Val(dgList.Item(e.Row, 2))), CInt(dgList.Item(e.Row, 0)))
                adcCatSource.DataSource = UseX("INA_vwGoodCat")
            End If
            If Err.Number = 6160 Then
                Err.Clear()
            End If
        End If

    End Sub

    Private Sub dgList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles dgList.BeforeEdit
        On Error Resume Next
        If e.Col = 2 Then
            ' The code from before the edit is kept so AfterEdit can compare against it; if the
            ' read fails with error 6160, it is left empty.
            AstCode = dgList.Item(e.Row, 2)
            If Err.Number = 6160 Then
                AstCode = ""
                Err.Clear()
            End If
        End If

    End Sub
    Private Sub frmCatAcc_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If FLoad Then

            UserAcR = AccessRight(0, 0, 3)
            ' Without modify rights the grid is read-only, so neither edit handler can change a
            ' category.
            If Not UserAcR.IsMod Then dgList.AllowEditing = False

            adcCatSource.DataSource = UseX("INA_vwGoodCat")
            dgList.Col = 2
            FLoad = False
        End If

    End Sub

    Private Sub frmCatAcc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        FLoad = True

    End Sub

End Class
