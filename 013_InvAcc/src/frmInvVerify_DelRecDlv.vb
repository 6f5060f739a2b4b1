' Deletes the receipt and delivery records issued by an inventory verification for one warehouse,
' month and financial year. On load, the warehouse combo is filled from the Inventory table, and
' the year and month are set to defaults. On OK, I_InvVerify must hold a verification with an end
' date and at least one row carrying a VfyRDNo, and Tools.invaccend must not report accounting
' closed at that date. After confirmation, I_spInvVerifyRDdelete runs in a transaction on MyCn
' that is committed on success or rolled back through Exit_Err.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SQLLib

Friend Class frmInvVerify_DelRecDlv
    Inherits DevExpress.XtraEditors.XtraForm
    Dim UserAcR As typAccess
    Dim rs1 As DataTable
    Dim sqlstring As String
    Private RDNo As Short


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim FinancYear As Integer
        Dim mTrn As SqlClient.SqlTransaction
        Dim rsI As DataTable
        Dim rs As DataTable
        Dim result As Integer
        Dim CondOK As Boolean
        Dim r As Short
        On Error GoTo Err_

        r = 1


        ' With no warehouse chosen, SelectedValue is not numeric, so the check stops here before
        ' any query runs.
        If Not IsNumeric(DataCombo1.SelectedValue) Then
            MsgBox("انبار را انتخاب كنيد.")
            Exit Sub
        End If



        '1399/06/13
        'open the invverify
        rs = UseX("I_InvVerify", "FinancYear = '" & Replace(txtFinancYear.Text, "'", "''") & "' AND Month = " & Month_Renamed.SelectedIndex + 1 & " AND InvCode = " & DataCombo1.SelectedValue, Nothing, " ToDate Desc", 0, 200, False, 3600)
        'tedade satre ya in chrkht dar jadvle inVerify ra peida mikonam
        If rs.Rows.Count > 0 Then
            '   check paian tarikh
            With rs.Rows(0)

                Dim t As Object = .Item("ToDate")
                Dim t2 As Object
                t2 = 0
                Dim o As Object = Tools.NullCheck(t, t2)
                .Item("ToDate") = t
                ' The rows are sorted by ToDate descending, so row 0 is the latest verification.
                ' Its ToDate goes through Tools.NullCheck with 0 as the second argument, and a
                ' zero result stops the deletion.
                If Val(o) = 0 Then
                    MsgBox("تاريخ انبار گرداني مشخص نشده است ")
                    Exit Sub
                End If
            End With
            ' FinancYear holds this numeric end date, not a year. It is the value invaccend tests
            ' and NtoD formats in the closed-accounting message.
            FinancYear = rs.Rows(0)("ToDate")

        Else
            MsgBox("براي انبار و ماه جاري , عمليات انبار گرداني پيدا نشد.")
            Exit Sub
        End If


        'va rec to pasokh dadeh shode ra ham
        rs = UseX("I_InvVerify", "FinancYear = '" & txtFinancYear.Text & "' AND Month = " & Month_Renamed.SelectedIndex + 1 & " AND InvCode = " & DataCombo1.SelectedValue & " AND VfyRDNo IS NULL ", Nothing, "", 0, 200, False, 3600)
        'recno puchdade  satrhai ghabele hazf
        'recno puchdade  satrhai ghabele hazf
        rsI = UseX("I_InvVerify", "FinancYear = '" & txtFinancYear.Text & "' AND Month = " & Month_Renamed.SelectedIndex + 1 & " AND InvCode = " & DataCombo1.SelectedValue & " AND VfyRDNo IS  not NULL ", Nothing, "", 0, 200, False, 3600)

        With rsI

            ' Only rows with a VfyRDNo have issued receipts or deliveries, so with none there is
            ' nothing to delete.
            If .Rows.Count = 0 Then
                MsgBox("براي اين انبار در اين ماه و سال رسيد و تحويل صادر نشده است .")


                Exit Sub

            End If
        End With

        ' kole satrhai in FinancYear , Month , InvCode ba be shart eyne inv qadimitarin COM IN COUT CODE mikonim

        If Tools.invaccend(CShort(DataCombo1.SelectedValue), FinancYear) Then
            MsgBox("عمليات حسابداري انبار در تاريخ  " & DateConvert.NtoD(FinancYear) & " بسته شده است.")

            Exit Sub
        End If
        If MsgBox("آيا مطمئن به حذف هستيد ؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            mTrn = MyCn.BeginTransaction
            ' CondOK marks an open transaction, so Exit_Err rolls back only after BeginTransaction
            ' has run.
            CondOK = True
            Cursor = System.Windows.Forms.Cursors.WaitCursor


            '-------------- delete 
            result = ExecuteX("I_spInvVerifyRDdelete '" & Replace(txtFinancYear.Text, "'", "''") & " ' , " & Month_Renamed.SelectedIndex + 1 & " ," & DataCombo1.SelectedValue, False, 0, False, True, 0, mTrn)
            ' A negative result from ExecuteX counts as failure and jumps straight to Exit_Err,
            ' skipping the error classification under Err_.
            If result < 0 Then
                Cursor = System.Windows.Forms.Cursors.Default
                PushErr("can not  execute I_spInvVerifyRDDelete ", r)
                GoTo Exit_Err
            End If
            '---------------------
            MsgBox("عمليات حذف  انحام شد ")

            Cursor = System.Windows.Forms.Cursors.Default
            mTrn.Commit()

        End If

        ' Leaving here keeps a committed or cancelled run from falling into the rollback and error
        ' reporting below.
        Exit Sub
Err_:
        ' An error is checked first as a data-access error, then as a VB error, and is logged as
        ' unknown only if neither check handles it.
        If Not CheckAdoErr(Err, r, False) Then
            If Not CheckVBErr(r) Then
                PushErr("CmdSave: Unknown Error! ", r)
            End If
        End If
Exit_Err:
        If CondOK Then
            mTrn.Rollback()
            CondOK = False
        End If
        PushErr("CmdSAve: Can't Complete The Operations!", r)
        DevTools.QueryErrors(False)

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub frmInvVerify_DelRecDlv_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sqlstring2, sqlstring1 As String
        Tools.CFP(Me)
        sqlstring1 = "rdclasscode=10 and RDtype=1 "
        sqlstring2 = "rdclasscode=10 and RDtype=2 "
        ' fill invsource with name inventory 
        adcInvSource.DataSource = UseX("Inventory", "", Nothing, "", 0, 200, False, 3600)

        txtFinancYear.Text = objYear.Financyear
        ' Index 11 selects month 12, since the queries send SelectedIndex + 1.
        Month_Renamed.SelectedIndex = 11

        DataCombo1.DataSource = adcInvSource
        ' The form opens with no warehouse selected, so OK fails the IsNumeric check until one is
        ' chosen.
        DataCombo1.SelectedIndex = -1


    End Sub


End Class
