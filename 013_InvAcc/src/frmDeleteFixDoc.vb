' Lists the latest inventory fix document of each bucket for a financial year, lets the user tick
' rows in a grid, and deletes the ticked ones in one transaction. The Load button and a successful
' delete both call LoadData, which refills the grid and clears the ticks. ColSelectNumber is
' shared by the select-all handler, the grid edit handlers and LoadData, and whether it is above
' zero decides if the delete button is enabled.
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic

Friend Class frmDeleteFixDoc
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Running count of ticked data rows, kept in step with the tick cells.
    ''' </summary>
    Private ColSelectNumber As Double

    ''' <summary>
    ''' Grid column positions read through TextMatrix and ValueMatrix; BalanceId is hidden on load
    ''' but still read as part of the delete key.
    ''' </summary>
    Private Const ClBucketNo As Short = 0
    Private Const ClSelect As Short = 1
    Private Const ClTempDocNo As Short = 2
    Private Const clIdAutoDoc As Short = 3
    Private Const ClLastRdDate As Short = 4
    Private Const ClDocDate As Short = 5
    Private Const clBalanceId As Short = 6

    Private Sub chkAllSelect_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAllSelect.CheckStateChanged

        With vsArticle

            ' Only the checked state acts; unchecking, even when AfterEdit or LoadData clear the
            ' box in code, leaves the row ticks and the count as they are.
            If chkAllSelect.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' Row 0 is the header, so Rows = 5 gives 4 data rows, all ticked.
                ColSelectNumber = .Rows - 1
                cmdAction(1).Enabled = True
                Dim i As Double
                For i = 1 To .Rows - 1
                    ' "-1" is the ticked value that the delete loop and AfterEdit test for.
                    Call .set_TextMatrix(CInt(i), 1, "-1")
                Next i
            End If
        End With

    End Sub

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        Dim Index As Short = cmdAction.GetIndex(eventSender)

        On Error GoTo Err_Renamed
        Dim strADO As String
        Dim ErrObj As ErrObject

        Dim Err_Renamed As Short = 1
        Dim MyTs As SqlClient.SqlTransaction
        Dim Flg As Boolean

        Select Case Index

            Case 0 'Exit
                Me.Close()

            Case 1 'ok

                Me.Cursor = Windows.Forms.Cursors.WaitCursor

                ' Every delete shares MyTs, so the rows are committed together.
                MyTs = MyCn.BeginTransaction

                Flg = True

                With vsArticle
                    Dim I As Short
                    For I = 1 To .Rows - 1
                        If .get_ValueMatrix(I, clSelect) = -1 Then
                            ' BucketNo plus BalanceId picks out the one listed row, which is the
                            ' highest BalanceId in its bucket.
                            strADO = "Delete From C_InvFixDocs Where BucketNo =" & Trim(.get_TextMatrix(I, clBucketNo)) & " And BalanceId =" & Trim(.get_TextMatrix(I, clBalanceId))

                            ' A -1 result jumps to Err1, which reports the operation as
                            ' incomplete.
                            If SQLLib.ExecuteX(strADO, False, 200, False, True, Err.Number, MyTs) = -1 Then GoTo Err1
                        End If
                    Next I
                End With

                Flg = False
                ' Commit comes before the reload, so the grid shows the rows that are left.
                MyTs.Commit()

                MsgBox("حذف اسناد مغايرت مورد نظر انجام شد.")

                Call LoadData(Trim(txtFinance.Text))

                Me.Cursor = Windows.Forms.Cursors.Default

            Case 2 'Load
                Me.Cursor = Windows.Forms.Cursors.WaitCursor

                Call LoadData(Trim(txtFinance.Text))

                Me.Cursor = Windows.Forms.Cursors.Default

        End Select
        Exit Sub

Err_Renamed:
        ' A runtime error rolls back, is sorted into an ADO, VB or unknown error, and then falls
        ' into Err1 for the general message and QueryErrors.
        MyTs.Rollback()
        ErrObj = Err

        If Not SQLLib.CheckAdoErr(ErrObj, Err_Renamed, False) Then
            If Not SQLLib.CheckVBErr(Err_Renamed) Then Call SQLLib.PushErr("CmdSave: Unknown Error! ", Err_Renamed)
        End If
Err1:
        Call SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Err_Renamed)
        QueryErrors(False)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub


    Private Sub frmDeleteFixDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtFinance.Text = objYear.Financyear
        ColSelectNumber = 0
        vsArticle.set_ColHidden(clBalanceId, True)

        Call CFP(Me)
    End Sub


    Public Sub LoadData(ByRef FinancYear_ As String)

        On Error GoTo Err_Renamed

        Dim Err_Renamed As Short = 1
        Dim strADO As String


        cmdAction(1).Enabled = False

        ' With an empty year the grid stays as it is, but the delete button is already off.
        If Trim(FinancYear_) = "" Then Exit Sub

        ' Derived table T keeps, per FinancYear and BucketNo, only the row with Max(BalanceId);
        ' for example, bucket 7 with BalanceIds 3 and 5 lists only 5, and every row starts with
        ' clSelect 0 (unticked).
        strADO = " ( SELECT     NC.BalanceId , C.FinancYear, 0 as clSelect , C.BucketNo, C.IdAutoDoc, dbo.ntod(C.LastRdDate) as LastRdDate, C.TempDocNo, dbo.ntod(A.DocDate) as DocDate  "
        strADO = strADO & " FROM A_AccDocuments A INNER JOIN C_InvFixDocs C ON A.FinancYear = C.FinancYear AND A.TempDocNo = C.TempDocNo  "
        strADO = strADO & " Inner   Join (Select FinancYear , BucketNo ,Max(BalanceId) as BalanceId From C_InvFixDocs Group By FinancYear , BucketNo ) NC "
        strADO = strADO & "  ON  NC.FinancYear = C.FinancYear and NC.BucketNo = C.BucketNo and NC.BalanceId = C.BalanceId ) T "

        ' The year goes into the filter with its single quotes doubled.
        If Not ReportFGOLE(strADO, vsArticle, " FinancYear='" & Replace(Trim(FinancYear_), "'", "''") & "'", False, True, False, -1, Err_Renamed, Nothing, "") Then GoTo Err1
        ' The reloaded rows come unticked: the count and the select-all box start again with them.
        ColSelectNumber = 0
        chkAllSelect.CheckState = System.Windows.Forms.CheckState.Unchecked
        Exit Sub
Err_Renamed:
        Dim ErrObj As ErrObject
        ErrObj = Err

        If Not SQLLib.CheckAdoErr(ErrObj, Err_Renamed, False) Then
            If Not SQLLib.CheckVBErr(Err_Renamed) Then Call SQLLib.PushErr("CmdSave: Unknown Error! ", Err_Renamed)
        End If
Err1:
        Call SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Err_Renamed)
        QueryErrors(False)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub vsArticle_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsArticle.AfterEdit
        With vsArticle
            ' With 3 data rows, a third tick makes the count 3, which equals Rows - 1 and checks
            ' the box; that in turn re-ticks every row and sets the count to 3 again.
            If Trim(.get_TextMatrix(e.Row, clSelect)) = "-1" Then
                ColSelectNumber = ColSelectNumber + 1
                If ColSelectNumber = .Rows - 1 Then
                    chkAllSelect.CheckState = System.Windows.Forms.CheckState.Checked
                End If

            Else
                ColSelectNumber = ColSelectNumber - 1
                chkAllSelect.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            If ColSelectNumber > 0 Then
                cmdAction(1).Enabled = True
            Else
                cmdAction(1).Enabled = False
            End If

        End With
    End Sub

    Private Sub vsArticle_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsArticle.BeforeEdit
        ' Only the tick column can be edited, so AfterEdit always sees a tick change.
        If e.Col <> clSelect Then
            e.Cancel = True
        End If
    End Sub

End Class
