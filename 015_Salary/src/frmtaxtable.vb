' Shows and edits a bracketed tax table for the working year, using P_TaxTable or P_TaxTableGover
' depending on JMPUB.mduRS.TaxTableStatus. On load it reads the user's access rights, fills
' vsfList from the chosen table joined to P_Constant's year, and shows that year. Each grid edit
' renumbers rows, may add a blank row, and carries each row's lower limit and accumulated tax down
' from the row above. Saving drops rows with an empty upper limit, then deletes and rewrites that
' year's rows inside one transaction.
Imports Microsoft.VisualBasic.Compatibility
Imports C1.Win.C1FlexGrid

Friend Class frmtaxtable
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Filled in frmtaxtable_Load; its IsWrite flag decides whether Command1_Click may save.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Private Sub DBGrid1_BeforeUpdate(ByRef Cancel As Short)

        On Error Resume Next


    End Sub
    Private Sub cmdLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoad.Click
        Select Case JMPUB.mduRS.TaxTableStatus
            Case 1
                If JMPUB.Tools.ReportFGOLE("select T.* FROM  P_TaxTable T INNER JOIN P_Constant C ON T.Yeeaar = C.CYear ", vsfList, "", False, False, False, -1, 1, Nothing, "") Then
                End If

                ' A grid holding only its header row gets one empty row so the user has somewhere
                ' to type.
                If vsfList.Rows = 1 Then vsfList.Rows = 2
            Case Else
                If JMPUB.Tools.ReportFGOLE("select T.* FROM  P_TaxTableGover T INNER JOIN P_Constant C ON T.Yeeaar = C.CYear ", vsfList, "", False, False, False, -1, 1, Nothing, "") Then
                End If

                If vsfList.Rows = 1 Then vsfList.Rows = 2
        End Select
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim Count As Short
        Dim MYTrns As SqlClient.SqlTransaction
        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NoRight, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        On Error Resume Next
        ' Walks backwards so that removing a row does not shift rows that have not been checked
        ' yet.
        For Count = vsfList.Rows - 1 To 1 Step -1
            If Trim(vsfList.TextMatrix(Count, 3)) = "" Then
                vsfList.RemoveItem(Count)
            End If
        Next

        ' From here on, any error jumps to TerminateSQL, which rolls back the delete together with
        ' any partial insert.
        On Error GoTo TerminateSQL
        MYTrns = JMPUB.Pub1.MyCn.BeginTransaction

        Select Case JMPUB.mduRS.TaxTableStatus
            Case 1
                ' Deleting the year's rows first makes the save a full replacement of the table
                ' for that year.
                JMPUB.SQLLib.ExecuteX(" delete from P_TaxTable Where Yeeaar = " & Val(txtYeeaar.Text), False, 200, False, True, 0, MYTrns)

                ' Err.Raise turns a failed grid save into an error, so it reaches the rollback
                ' handler.
                If Not JMPUB.SQLLib.SaveFG("P_TaxTable", vsfList, "Yeeaar", txtYeeaar.Text, "LowLimit", "UpLimit", "TaxPercent", "TaxLow", "", "", "", "", "", "", "", "", "", "", "", 1, "", "", "", True, False, "", "", 0, "", "", "", "", "", "", MYTrns) Then Err.Raise(111)
            Case 0
                JMPUB.SQLLib.ExecuteX(" delete from P_TaxTableGover Where Yeeaar = " & Val(txtYeeaar.Text), False, 200, False, True, 0, MYTrns)

                If Not JMPUB.SQLLib.SaveFG("P_TaxTableGover", vsfList, "Yeeaar", txtYeeaar.Text, "LowLimit", "UpLimit", "TaxPercent", "TaxLow", "", "", "", "", "", "", "", "", "", "", "", 1, "", "", "", True, False, "", "", 0, "", "", "", "", "", "", MYTrns) Then Err.Raise(111)
        End Select


        MYTrns.Commit()


        ' Save stays off until an edit in vsfList_AfterEdit turns it back on.
        Command1.Enabled = False
        Exit Sub
TerminateSQL:
        MYTrns.Rollback()
        MsgBox(Err.Description)
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click

        Me.Close()
    End Sub
    Private Sub frmtaxtable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 852)
        Select Case JMPUB.mduRS.TaxTableStatus
            Case 0
                If JMPUB.Tools.ReportFGOLE("select T.* FROM  P_TaxTableGover T INNER JOIN P_Constant C ON T.Yeeaar = C.CYear ", vsfList, "", False, False, False, -1, 1, Nothing, "") Then
                End If

            Case 1
                If JMPUB.Tools.ReportFGOLE("select T.* FROM  P_TaxTable T INNER JOIN P_Constant C ON T.Yeeaar = C.CYear ", vsfList, "", False, False, False, -1, 1, Nothing, "") Then
                End If

        End Select

        ' The first row of P_Constant gives the working year. If the table is empty, the year box
        ' is left blank and the form is not centred.
        Dim RS As DataTable = JMPUB.SQLLib.UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
        If RS.Rows.Count = 0 Then
            MsgBox("error reading p_constant")
            Exit Sub
        End If
        txtYeeaar.Text = RS.Rows(0)("CYear")
        RS.Dispose()
        JMPUB.Tools.CntFrm(Me)
    End Sub
    Private Sub vsfList_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfList.AfterEdit
        ' A row counts as filled once its upper limit in column 3 is positive. Column 1 is then
        ' renumbered from 1, and editing the last row appends a new one.
        If Val(vsfList.TextMatrix(EventArgs.Row, 3)) > 0 Then
            Dim X As Short
            Command1.Enabled = True
            For X = 1 To vsfList.Rows - 1
                vsfList.TextMatrix(X, 1) = CStr(X)
            Next
            If EventArgs.Row = vsfList.Rows - 1 Then
                vsfList.Rows = vsfList.Rows + 1
            End If
        End If

        ' The first bracket starts at 0 with no accumulated tax.
        If EventArgs.Row = 1 Then
            vsfList.TextMatrix(1, 2) = 0
            vsfList.TextMatrix(1, 5) = 0
        Else
            ' For example, if the row above runs from 0 to 1000 at 10 percent with 0 accumulated,
            ' this row starts at 1000 with 0 + (1000 - 0) * 10 / 100 = 100.
            vsfList.TextMatrix(EventArgs.Row, 2) = vsfList.TextMatrix(EventArgs.Row - 1, 3)
            vsfList.TextMatrix(EventArgs.Row, 5) = CStr(Math.Round(CDbl(vsfList.TextMatrix(EventArgs.Row - 1, 5)) + (CDbl(vsfList.TextMatrix(EventArgs.Row - 1, 3)) - CDbl(vsfList.TextMatrix(EventArgs.Row - 1, 2))) * CDbl(vsfList.TextMatrix(EventArgs.Row - 1, 4)) / 100, 0))


        End If
    End Sub
    Private Sub vsfList_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfList.BeforeEdit
        ' Edits are allowed only in columns 1 to 5.
        If EventArgs.Col <> 3 And EventArgs.Col <> 4 And EventArgs.Col <> 2 And EventArgs.Col <> 5 And EventArgs.Col <> 1 Then EventArgs.Cancel = True
    End Sub
End Class
