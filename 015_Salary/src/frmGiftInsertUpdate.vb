' A form for editing one year and month of records in the P_PGift table for each person, in a
' grid. Load fills the month list, reads the user's access rights, sets the default year and locks
' some grid columns, so it must run before the buttons are used. Retrieve fills the grid from
' P_PGift_v1, filtered by year, month and the stored checkbox. Edits flag a row in hidden column
' 9, and Save writes only flagged rows, inserting or updating each one. The delete buttons remove
' rows and then reload the grid with the same filter.
Imports VB = Microsoft.VisualBasic

Imports JMPUB
Imports JMPUB.CtrlAccess
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports C1.Win.C1FlexGrid

Friend Class frmGiftInsertUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Access rights read once in Load; IsDel gates both delete buttons and IsWrite gates Save.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Lock flag for each grid column index 0 to 9, checked in BeforeEdit; True means the column
    ''' cannot be edited.
    ''' </summary>
    Dim collock(9) As Boolean
    Dim IsChanged As Boolean
    ''' <summary>
    ''' Index of the hidden grid column that AfterEdit sets to 1 to flag a row for Save.
    ''' </summary>
    Const clchange As Short = 9


    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim Mystr, ystr As String

        If Not UserAcR.IsDel Then
            Message.eMsg(Message.enmMssg.NoDeleteAccess, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The person code comes from column 8 of the current grid row and is shown in the
        ' confirmation prompt.
        Mystr = "آيا مي خواهيد پرسنل " & Me.vsfQ_Gift.TextMatrix(vsfQ_Gift.Row, 8) & " حذف شود؟"
        If Message.Msg(Mystr, vbYesNo) = vbYes Then
            ' Month number is SelectedIndex + 1, so the first list item maps to 1. Val returns 0
            ' for empty or non-numeric text, so a blank year deletes rows for year 0.
            Mystr = "Delete From P_PGift where Pcode = " & Str(Val(Me.vsfQ_Gift.TextMatrix(vsfQ_Gift.Row, 8))) & _
                " And Yeeaar = " & Str(Val(Me.txtYear.Text)) & " And Moonth = " & Str(Me.cbmonth.SelectedIndex + 1)
            Call ExecuteX(Mystr, False, 200, False, True, 0, Nothing)


            ' The grid reloads on year, month and the same IsStored filter that Retrieve
            ' applies.
            ystr = " Yeeaar = " & Str(Val(Me.txtYear.Text)) & " And Moonth = " & Str(Me.cbmonth.SelectedIndex + 1) & " And IsStored =" & IIf(Me.ChkGiftStored.Checked, "1", "0")


            Call ReportFGOLE("P_PGift_v1", vsfQ_Gift, ystr, False, True, False, -1, 1, Nothing, "")

        End If

    End Sub

    Private Sub cmdDelAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelAll.Click
        Dim Mystr, wstr As String

        If Not UserAcR.IsDel Then
            Message.eMsg(Message.enmMssg.NoDeleteAccess, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Mystr = "آيا براي حذف همه ركوردها مطمئن هستيد؟"


        If Message.Msg(Mystr, vbYesNo) = vbYes Then
            ' Same filter Retrieve uses, so this deletes exactly the rows the grid shows for this
            ' year, month and stored state.
            wstr = "Yeeaar = " & Str(Val(Me.txtYear.Text)) & " And Moonth = " & Str(Me.cbmonth.SelectedIndex + 1) & " And IsStored =" & IIf(Me.ChkGiftStored.Checked, "1", "0")

            Mystr = "Delete from P_PGift where " & wstr

            Call ExecuteX(Mystr, False, 200, False, True, 0, Nothing)
            Call ReportFGOLE("P_PGift_v1", vsfQ_Gift, wstr, False, True, False, -1, 1, Nothing, "")
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub

    Private Sub cmdRetrieve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetrieve.Click
        Dim wstr As String

        ' With no year or month the grid keeps only its header row and nothing is queried.
        If Me.txtYear.Text = "" Or Me.cbmonth.Text = "" Then
            Me.vsfQ_Gift.Rows = 1
            Exit Sub
        End If

        wstr = " Yeeaar = " & Str(Val(Me.txtYear.Text)) & " And Moonth = " & Str(Me.cbmonth.SelectedIndex + 1) & " And IsStored =" & IIf(Me.ChkGiftStored.Checked, "1", "0")

        Call ReportFGOLE("P_PGift_v1", Me.vsfQ_Gift, wstr, False, True, False, -1, 1, Nothing, "")


        Me.txtYear.Enabled = True
        Me.cbmonth.Enabled = True
        Me.cmdRetrieve.Enabled = True


    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        ' Any runtime error, such as CDbl on an empty or non-numeric cell, jumps to L1. Rows
        ' already written before the error stay in the table.
        On Error GoTo L1
        If Not UserAcR.IsWrite Then
            Message.eMsg(Message.enmMssg.NoInsertAccess, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim i, lastRow As Integer
        Dim mmonth, myear As String
        Dim fstr, fstr1, Wstr As String
        Dim xrec As DataTable

        Dim pcode As String
        Dim gt1, gt2, gt3, ntax, tax, gift1, giftpay As String

        ' Both values are later passed through CDbl and Str when they go into SQL text. Str puts a
        ' leading space before positive numbers.
        mmonth = Me.cbmonth.SelectedIndex + 1
        myear = Val(Me.txtYear.Text)

        lastRow = Me.vsfQ_Gift.Rows - 1
        ' Row 0 is the header, so data rows start at 1.
        For i = 1 To lastRow

            ' Only rows flagged by AfterEdit are saved, so an unedited grid saves nothing but
            ' still shows the success message.
            If Me.vsfQ_Gift.Item(i, clchange) = True Then

                pcode = Me.vsfQ_Gift.TextMatrix(i, 8)
                gt1 = Me.vsfQ_Gift.TextMatrix(i, 7)
                gt2 = Me.vsfQ_Gift.TextMatrix(i, 6)
                gt3 = Me.vsfQ_Gift.TextMatrix(i, 5)
                ntax = Me.vsfQ_Gift.TextMatrix(i, 4)
                tax = Me.vsfQ_Gift.TextMatrix(i, 3)
                gift1 = Me.vsfQ_Gift.TextMatrix(i, 2)
                giftpay = Me.vsfQ_Gift.TextMatrix(i, 1)

                Wstr = "PCode = " & Str(CDbl(pcode)) & " and Yeeaar = " & Str(CDbl(myear)) & " and Moonth = " & Str(CDbl(mmonth))

                ' Looks up an existing record for this person, year and month; this decides
                ' between insert and update.
                xrec = UseX("P_PGift", Wstr, Nothing, "", 0, 200, False, 3600)

                If xrec.Rows.Count = 0 Then

                    fstr = "Insert Into P_PGift(Yeeaar,Moonth,Pcode ,ActDay ,FixSalary , Gift3 , NTax ,Tax ,GiftPay )"

                    fstr = fstr & " values("

                    fstr = fstr & Str(CDbl(myear)) & "," & Str(CDbl(mmonth)) & "," & Str(CDbl(pcode)) & "," & Str(CDbl(gt2))

                    fstr = fstr & "," & Str(CDbl(gt3)) & "," & Str(CDbl(ntax)) & "," & Str(CDbl(tax)) & "," & Str(CDbl(gift1)) & "," & Str(CDbl(giftpay)) & ")"

                    ' ExecuteX returning a negative value is treated as failure. The loop stops
                    ' and the failure message is shown.
                    If ExecuteX(fstr, False, 200, False, True, 0, Nothing) < 0 Then GoTo L1

                Else
                    fstr1 = "Update P_PGift set "
                    fstr1 = fstr1 & "PCode = " & Str(CDbl(pcode)) & " , "
                    fstr1 = fstr1 & "ActDay = " & Str(CDbl(gt2)) & " , "
                    fstr1 = fstr1 & "FixSalary= " & Str(CDbl(gt3)) & " , "
                    fstr1 = fstr1 & "Gift3 = " & Str(CDbl(ntax)) & " , "
                    fstr1 = fstr1 & "NTax = " & Str(CDbl(tax)) & " , "
                    fstr1 = fstr1 & "Tax = " & Str(CDbl(gift1)) & ","
                    fstr1 = fstr1 & " GiftPay = " & Str(CDbl(giftpay)) & " Where " & Wstr

                    If ExecuteX(fstr1, False, 200, False, True, 0, Nothing) < 0 Then GoTo L1

                End If

            End If

        Next
        ' Reached only when every flagged row was written without error.
        Message.Msg("اصلاح با موفقيت انجام شد", MsgBoxStyle.OkOnly)

        Me.txtYear.Enabled = True
        Me.cbmonth.Enabled = True
        Me.cmdRetrieve.Enabled = True

        Exit Sub

L1:
        Message.Msg("ثبت انجام نشد", MsgBoxStyle.OkOnly)

    End Sub

    Private Sub frmGiftInsertUpdate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '--------------------------------------- set month list
        Dim xrec As DataTable

        Me.cbmonth.Items.Add("فروردين")
        Me.cbmonth.Items.Add("ارديبهشت")
        Me.cbmonth.Items.Add("خرداد")
        Me.cbmonth.Items.Add("تير")
        Me.cbmonth.Items.Add("مرداد")
        Me.cbmonth.Items.Add("شهريور")
        Me.cbmonth.Items.Add("مهر")
        Me.cbmonth.Items.Add("آبان")
        Me.cbmonth.Items.Add("آذر")
        Me.cbmonth.Items.Add("دي")
        Me.cbmonth.Items.Add("بهمن")
        Me.cbmonth.Items.Add("اسفند")


        Call CFP(Me)
        Me.vsfQ_Gift.Rows = 1

        ' The access rights lookup uses the current user code and system code. Its result sets
        ' UserAcR for the whole form.
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 841)

        xrec = UseX("P_constant", "", Nothing, "", 0, 200, False, 3600)

        With xrec
            If .Rows.Count <> 0 Then
                ' The default year is CYear from the first P_constant row; if the table is empty
                ' the year box stays blank.
                Me.txtYear.Text = .Rows(0).Item("CYear")
            Else
                Message.Msg("Data Error.  Constant is empty", MsgBoxStyle.OkOnly)
            End If
        End With
        ' Columns 1, 5, 7 and 8 are read-only. Column 8 holds the person code used as the key, and
        ' column 1 is computed in AfterEdit.
        collock(1) = True
        collock(5) = True
        collock(8) = True
        collock(7) = True
        Me.vsfQ_Gift.ColHidden(clchange) = True

    End Sub

    Private Sub vsfQ_Gift_AfterEdit(sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfQ_Gift.AfterEdit

        Dim row As Int16
        row = Me.vsfQ_Gift.Row
        ' Any edit flags the row for Save, even if the value did not change.
        Me.vsfQ_Gift.TextMatrix(row, clchange) = 1
        If eventArgs.Col = 2 Or eventArgs.Col = 4 Then
            ' Column 1 is column 4 minus column 2. For example, 5000 in column 4 and 1200 in
            ' column 2 give " 3800", with the leading space from Str.
            Me.vsfQ_Gift.TextMatrix(eventArgs.Row, 1) = Str(Val(Me.vsfQ_Gift.TextMatrix(eventArgs.Row, 4)) - Val(Me.vsfQ_Gift.TextMatrix(eventArgs.Row, 2)))
        End If

    End Sub

    Private Sub vsfQ_Gift_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfQ_Gift.BeforeEdit
        ' Cancelling here stops the edit before it starts, so locked columns change only through
        ' code.
        If (collock(eventArgs.Col)) Then
            eventArgs.Cancel = True
        End If

    End Sub

End Class
