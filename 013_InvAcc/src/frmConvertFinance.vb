' Moves an inventory's stock into a financial year by calling the I_spBLDGRDlvFin procedure, and
' undoes that move with I_spBLDGRDlvFinDel. On load the combo is filled from the Inventory table.
' Choosing an entry copies its code into TxtInv, and ActionEnabled then sets the save and delete
' buttons. cmdAction_Click runs save and delete inside a transaction on the shared connection, and
' its L1 handler rolls back on any error. SendFinance, DeleteFinance and FindMaxRdNo are public
' helpers that build their SQL from their arguments or from TxtInv and the shared year.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmConvertFinance
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Inventory code/name rows loaded in Load and bound as the combo's data source; the reference
    ''' is dropped when the form closes.
    ''' </summary>
    Private rs1 As DataTable

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' Position of the clicked button in the control array: 0 saves, 1 deletes, 2 closes the
        ' form.
        Dim Index As Short = cmdAction.GetIndex(eventSender)
        Dim Rs As DataTable
        Dim strSQL As String
        Dim InTransaction As Boolean
        Dim RDNoc As Short
        Dim ErrLevel As Short
        Dim Tn As SqlClient.SqlTransaction
        ErrLevel = 1

        ' Any runtime error jumps to L1, which logs the error and rolls back if InTransaction is
        ' still set.
        On Error GoTo L1
        'Cursor is an hour glass
        Me.Cursor = Cursors.WaitCursor

        Select Case Index
            Case 0 'save
                'Begin the outer transaction.
                Tn = JMPUB.Pub1.MyCn.BeginTransaction()
                ' Set right after BeginTransaction so that L1 knows there is an open transaction
                ' to roll back.
                InTransaction = True
                If cmbObject.Text = "" Then
                    MsgBox(" لطفا انبار را انتخاب نماييد.")
                    TxtInv.Focus()
                Else
                    ' An inventory with invClass 6 needs the user's consent, and that choice
                    ' becomes RDNoc. For example, class 6 with Yes passes 1, and any other class
                    ' passes 0.
                    strSQL = "SELECT invClass FROM  Inventory WHERE (invClass=" & 6 & ") and (InvCode = " & TxtInv.Text & ")"
                    Rs = JMPUB.SQLLib.SelectX(strSQL, Tn, "", True, ErrLevel, 200, False, False, 3600)

                    If Rs.Rows.Count > 0 Then
                        Dim ret As MsgBoxResult
                        ret = MsgBox("براى انبار مذكور رسيد و تحويل به تفكيك تفصيل خواهد خورد.آيا ادامه ميدهيد؟", MsgBoxStyle.YesNo, "انتقال موجودى انبار")
                        If ret = MsgBoxResult.Yes Then
                            RDNoc = 1
                        Else
                            Me.Cursor = Cursors.Default
                            Rs.Dispose()
                            ' Declining rolls back here because Exit Sub skips both the commit and
                            ' the L1 handler.
                            Tn.Rollback()
                            InTransaction = False
                            Exit Sub
                        End If
                    Else
                        RDNoc = 0
                    End If
                    Rs.Dispose()


                    strSQL = "SELECT invClass FROM dbo.Inventory WHERE  InvCode =" & TxtInv.Text
                    Rs = JMPUB.SQLLib.SelectX(strSQL, Tn, "", True, 0, 200, False, False, 3600)
                    Dim f As Integer
                    ' Reads the first row only. If the code matches no inventory, this indexing
                    ' throws, and On Error sends control to L1, which rolls back.
                    f = CInt(Rs.Rows(0).Item("invClass"))
                    ' The class picks the fifth procedure argument. For example, invClass 150
                    ' passes 0, and invClass 6 passes 1, with RDNoc possibly also 1. Quotes in the
                    ' year are doubled so it stays a valid SQL string literal.
                    If f >= 100 Then
                        'Iterm Inv

                        strSQL = "I_spBLDGRDlvFin '" & Replace(Trim(TxtFinancyear.Text), "'", "''") & "'," & TxtInv.Text & _
                                    ",DEFAULT,DEFAULT,0," & RDNoc & ",DEFAULT,DEFAULT"
                        ' An ExecuteX result below -1 counts as failure and jumps to L1 so the
                        ' transaction is rolled back.
                        If JMPUB.SQLLib.ExecuteX(strSQL, False, -1, False, True, 1, Tn) < -1 Then
                            GoTo L1
                        End If
                    Else
                        strSQL = "I_spBLDGRDlvFin '" & Replace(Trim(TxtFinancyear.Text), "'", "''") & "'," & TxtInv.Text & _
                                    ",DEFAULT,DEFAULT,1," & RDNoc & ",DEFAULT,DEFAULT"
                        If JMPUB.SQLLib.ExecuteX(strSQL, False, -1, False, True, 1, Tn) < -1 Then
                            GoTo L1
                        End If
                    End If
                End If

                ' Reached only when neither procedure call jumped to L1.
                Tn.Commit()
                MsgBox("عملیات انتقال موجودی انجام شد")

                'Kill transaction warning
                InTransaction = False
            Case 1 'DeLETE

                ' The selection is checked before the transaction begins, so Exit Select leaves no
                ' open transaction.
                If cmbObject.Text = "" Then
                    MsgBox(" لطفا انبار را انتخاب نماييد.")
                    TxtInv.Focus()
                    Exit Select
                End If
                'Begin the outer transaction.
                Tn = JMPUB.Pub1.MyCn.BeginTransaction()
                InTransaction = True
                ' Delete takes the year from JMPUB.Pub1.objYear, while save reads the
                ' TxtFinancyear textbox.
                strSQL = "I_spBLDGRDlvFinDel '" & Replace(JMPUB.Pub1.objYear.Financyear, "'", "''") & "'," & TxtInv.Text
                If JMPUB.SQLLib.ExecuteX(strSQL, False, -1, False, True, 1, Tn) < -1 Then
                    GoTo L1
                End If
                Tn.Commit()
                MsgBox("عملیات حذف انجام شد")

                'Kill transaction warning
                InTransaction = False
            Case 2 'Exit
                Me.Cursor = Cursors.Default
                Me.Close()
                Exit Sub
        End Select
        ' Normal path: restore the cursor and leave before falling into the L1 handler.
        Me.Cursor = Cursors.Default
        Exit Sub

' Tries ADO error decoding first, then VB error decoding, and records a generic message only if
' neither recognised the error. Queued errors are shown by DevTools.QueryErrors after any
' rollback.
L1:
        'Do VB and Ado error checking here
        Dim Er As ErrObject = Err()
        If Not JMPUB.SQLLib.CheckAdoErr(Er, ErrLevel, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrLevel) Then
                'Unkown Error!
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If

        'Abort transaction if still OPEN!
        If InTransaction Then
            Tn.Rollback()
            InTransaction = False
        End If


        'Sample of error handling code
        DevTools.QueryErrors(False)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the year selection dialog modally, then copies JMPUB.Pub1.objYear.Financyear, read
    ''' after the dialog closes, into the textbox.
    ''' </summary>
    Private Sub cmdFinance_Click()
        Dim Myform As New frmFinancYearSelect
        Myform.ShowDialog()
        TxtFinancyear.Text = JMPUB.Pub1.objYear.Financyear
    End Sub

    Private Sub frmConvertFinance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        TxtFinancyear.Text = JMPUB.Pub1.objYear.Financyear
        ' Runs without a transaction; DISTINCT keeps each code/name pair once in the combo.
        rs1 = JMPUB.SQLLib.SelectX("SELECT DISTINCT InvCode , InvName FROM  Inventory ", Nothing, "", True, 0, 200, False, False, 3600)
        If rs1.Rows.Count > 0 Then
            cmbObject.DataSource = rs1
        Else
            MsgBox(" هيچ انباري تعريف نشده است")
        End If
        ' Both buttons start disabled until ActionEnabled sees an inventory code or a running
        ' alarm timer.
        cmdAction(0).Enabled = False
        cmdAction(1).Enabled = False

        JMPUB.Tools.CFP(Me)
    End Sub

    'Send Finance
    Function SendFinance(ByRef Finance_ As String, ByRef InveCode_ As String, ByRef DetailMode_ As Short, ByRef ErrLevel_ As Short) As Boolean

        ' A running tmrAlarm is read as a prior transfer. Then, unless DetailMode_ is -1, the user
        ' may delete it and re-send with 0 as third argument; answering No returns True with no
        ' change. Without the timer the procedure runs with 1. DetailMode_ = -1 returns False.
        On Error GoTo L1
        SendFinance = False
        Dim str As String
        If tmrAlarm.Enabled And DetailMode_ <> -1 Then
            If MsgBox("رسيد انتقالى قبلا ثبت شده است . آيا رسيدوتحويل قبلى حذف و رسيدوتحويل جديد ثبت شود", MsgBoxStyle.YesNo, "ثبت رسيد انتقالى") = MsgBoxResult.Yes Then
                str = "I_spBLDGRDlvFinDel '" & Replace(JMPUB.Pub1.objYear.Financyear, "'", "''") & "'," & TxtInv.Text & _
                            "," & 6
                ' Here an ExecuteX result of exactly -1 is treated as failure and goes to L1,
                ' which returns False.
                If JMPUB.SQLLib.ExecuteX(str, False, 0, False, True, 1, Nothing) = -1 Then GoTo L1

                str = "I_spBLDGRDlvFin '" & Replace(JMPUB.Pub1.objYear.Financyear, "'", "''") & "'," & TxtInv.Text & _
                            ",0," & DetailMode_ & "," & 6
                If JMPUB.SQLLib.ExecuteX(str, False, 0, False, True, 1, Nothing) = -1 Then GoTo L1
                MsgBox("انتقال با موفقيت انجام شد.")
                Return (True)
            Else
                Return (True)
            End If
        Else
            'convert finance
            If DetailMode_ <> -1 Then
                str = "I_spBLDGRDlvFin '" & Replace(JMPUB.Pub1.objYear.Financyear, "'", "''") & "'," & TxtInv.Text & _
                            ",1," & DetailMode_ & "," & 6
                If JMPUB.SQLLib.ExecuteX(str, False, 0, False, True, 1, Nothing) = -1 Then GoTo L1
                MsgBox("انتقال با موفقيت انجام شد.")
                Return (True)
            Else
                ' SendFinance is still False at this point, so a DetailMode_ of -1 reports
                ' failure.
                Return (SendFinance)
            End If
        End If

L1:
        'Do VB and Ado error checking here
        Dim Er As ErrObject = Err()
        If Not JMPUB.SQLLib.CheckAdoErr(Er, ErrLevel_, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrLevel_) Then
                'Unkown Error!
                str = "CmdSave: Unknown Error! "
                JMPUB.SQLLib.PushErr(str, ErrLevel_)
            End If
        End If
        Return False

    End Function

    ''' <summary>
    ''' Deletes the detail rows in GoodRecDlv before the headers in GoodRecDlvH, limited to one
    ''' RDType, inventory and year, and to types with RDClassCode 6. The detail subquery joins
    ''' through the headers, so deleting headers first would leave it matching nothing. Any error
    ''' shows a message and returns False.
    ''' </summary>
    Function DeleteFinance(ByRef RDType_ As String, ByRef Finance_ As String, ByRef InveCode_ As String, Optional ByRef Msgable_ As Boolean = True) As Boolean
        Dim Rec As DataView
        On Error GoTo L0
        DeleteFinance = False
        Me.Cursor = Cursors.WaitCursor
        Dim SQLstr As String

        SQLstr = "Delete from  GoodRecDlv where RD_UID " _
                        & " in(SELECT     GoodRecDlv.RD_UID " _
                        & "FROM         GoodRecDlvH LEFT OUTER JOIN  " _
                        & " GoodRDType ON GoodRecDlvH.TypeNo = GoodRDType.RecDlvType AND GoodRecDlvH.RDType = GoodRDType.RDType " _
                        & "LEFT OUTER JOIN GoodRecDlv ON GoodRecDlvH.InvCode = GoodRecDlv.InvCode " _
                        & "AND GoodRecDlvH.FinancYear = GoodRecDlv.FinancYear AND GoodRecDlvH.RDType = GoodRecDlv.RDType " _
                        & "AND GoodRecDlvH.idRD = GoodRecDlv.idRD " _
                        & "WHERE (GoodRecDlvH.RDType = " & RDType_ & ") AND (GoodRecDlvH.InvCode = " & InveCode_ _
                        & ") AND (GoodRecDlvH.FinancYear = '" & Replace(Finance_, "'", "''") & "') " _
                        & "AND (GoodRDType.RDClassCode = " & 6 & "))"
        JMPUB.mduRS.prcRecordset(Rec, SQLstr)
        SQLstr = "Delete from  GoodRecDlvH where idRD" _
                        & " in(SELECT     GoodRecDlvH.idRD " _
                        & " FROM         GoodRecDlvH LEFT OUTER JOIN " _
                        & " GoodRDType ON GoodRecDlvH.TypeNo = GoodRDType.RecDlvType AND GoodRecDlvH.RDType = GoodRDType.RDType " _
                        & "WHERE (GoodRecDlvH.RDType = " & RDType_ & ") AND (GoodRecDlvH.InvCode = " & InveCode_ _
                        & ") AND (GoodRecDlvH.FinancYear = '" & Replace(Finance_, "'", "''") & "') AND (GoodRDType.RDClassCode = " & 6 & "))"
        JMPUB.mduRS.prcRecordset(Rec, SQLstr)
        Rec.Dispose()

        Me.Cursor = Cursors.Default
        Return (True)
L0:
        MsgBox(" بعلت وجود مشكلى حذف رسيد انتفالى انجام نشد.")
        Me.Cursor = Cursors.Default
        Return (False)
    End Function


    Private Sub frmConvertFinance_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the combo's source table reference.
        rs1 = Nothing

    End Sub

    ''' <summary>
    ''' Flips shpAlarm each tick, so the shape blinks for as long as the timer runs.
    ''' </summary>
    Private Sub tmrAlarm_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrAlarm.Tick
        If shpAlarm.Visible = True Then
            shpAlarm.Visible = False
        Else
            shpAlarm.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Centres the form horizontally on frmMain and places it 1500 twips above vertical centre. For
    ''' example, a 7500-twip main form and a 3000-twip form give (7500 - 3000 - 1500) / 2 = 1500
    ''' twips. frmMain must be open, otherwise MyForm is Nothing.
    ''' </summary>
    Public Sub FormResize()

        Dim MyForm As frmMain = CType(Application.OpenForms.Item("frmMain"), frmMain)
        Me.Top = CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(MyForm.Height) - VB6.PixelsToTwipsY(Me.Height) - 1500) / 2))
        Me.Left = CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(MyForm.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2))

    End Sub

    'find the max of RDno order that select form GoodrecdlvH
    Public Function FindMaxRdNo(ByRef RDType_ As Double, ByRef Finance_ As String, ByRef InvCode_ As Double) As Double
        ' Returns the highest RDNo for the type, inventory and year; isnull turns "no rows" into
        ' 0. For example, stored numbers 3 and 7 return 7, and an empty set returns 0.
        Dim RdNo As Double
        Dim Rec1 As DataView
        Dim SQLstr As String


        SQLstr = "select isnull(MAX(RDNo),0) AS RdNo FROM  GoodRecDlvH " _
        & "WHERE  (RDType = " & RDType_ & ") AND (InvCode = " & InvCode_ & ") " _
        & "AND (FinancYear = '" & Replace(Finance_, "'", "''") & "')"
        JMPUB.mduRS.prcRecordset(Rec1, SQLstr)
        RdNo = CDbl(Rec1.Item(0).Item("RDNo"))
        Rec1.Dispose()
        FindMaxRdNo = RdNo
    End Function


    Public Sub ActionEnabled()
        ' A running alarm timer enables both buttons regardless of input; otherwise they follow
        ' whether TxtInv holds text.
        If Me.tmrAlarm.Enabled Then
            cmdAction(0).Enabled = True
            cmdAction(1).Enabled = True
        Else
            If TxtInv.Text <> "" Then

                cmdAction(1).Enabled = True
                cmdAction(0).Enabled = True
            Else
                cmdAction(1).Enabled = False
                cmdAction(0).Enabled = False
            End If
        End If
    End Sub

    Private Sub TxtInv_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtInv.Validating
        ActionEnabled()
    End Sub

    Private Sub cmbObject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObject.TextChanged
        ' Selecting an inventory copies its code into TxtInv and re-evaluates the buttons, as
        ' TxtInv_Validating also does for typed codes.
        TxtInv.Text = CStr(cmbObject.SelectedValue)
        ActionEnabled()
    End Sub
End Class
