' Handles the modify, relation-browse, row-highlight and SMS-send commands for document type 1805,
' using the number in RDNo and the financial year. Before editing is allowed, cmdModify_Click
' checks for child documents. The grid handlers share the rowToBeUpdatedGrid1 and
' rowToBeUpdatedGrid2 fields: a click stores the row, and the height calculation reads it.
' TlbSend_Click needs the modem to go through con, then SetCommParameters, then a send per header,
' then discon. Each header row is packed into one text message, sent, and then marked or deleted
' in its own transaction.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Telerik.WinControls.UI
Imports JMPUB
Imports Inv.MyXtraGrid
Imports mCore
Partial Friend Class frmGRDBchildGrid
	Inherits DevExpress.XtraEditors.XtraForm

	Private Sub cmdModify_Click()
        Dim MyStr As String
        Dim Ds As DataTable
        Dim MsgS As String
        Dim BtnType As Microsoft.VisualBasic.MsgBoxStyle
        Dim myTrans As IDbTransaction
        Dim WhereStr As String
        Dim Prn As Boolean
        Dim sw As Short
        Dim MaxRec As Integer
        Dim Result As Boolean
        Dim dr As DataRow

        ' The modify command is gated on the IsDel permission flag. Without it, a message is shown
        ' and nothing is queried.
        If Not UserAcR.IsDel Then
            MsgS = "اجازه اصلاح نداريد"
            BtnType = Microsoft.VisualBasic.MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(MsgS, BtnType)
            Exit Sub
        End If

        ' G_fnGRDBChild is called with type 1805, the quoted financial year and the numeric value
        ' of RDNo. A non-numeric RDNo becomes 0 through Val.
        MyStr = " Select * From G_fnGRDBChild (1805,'" & Pub1.objYear.Financyear & "'," & Val(Me.RDNo.Text) & ")"
        myTrans = Nothing
        WhereStr = ""
        Prn = True
        sw = 0
        MaxRec = 200
        Result = False

        Ds = SQLLib.SelectX(MyStr, myTrans, WhereStr, Prn, sw, MaxRec, Result, False, 3600)

        ' Any returned row means other documents were registered from this one, so modifying is
        ' refused. One error is pushed per child row and then shown together by QueryErrors.
        If Ds.Rows.Count > 0 Then
            MsgBox("امکان اصلاح اين مبنا وجود ندارد", MsgBoxStyle.OkOnly, "")
            For Each dr In Ds.Rows
                ' The two named typeNo values get a message that includes their own type name.
                ' Every other type is reported with a generic wording.
                If dr("typeNo") = "رسيد" Or dr("typeNo") = "تحويل" Then
                    WhereStr = " بر اساس اين مبنا , " & Trim(dr("typeNo")) & " از نوع : " & Trim(dr("TypeDsc")) & " به شماره :" & CStr(dr("RDBaseNo")) & " ثبت شده است"
                    sw = 1
                    SQLLib.PushErr(WhereStr, sw)
                Else
                    WhereStr = " بر اساس اين مبنا , مبنا يي از نوع : " & Trim(dr("TypeDsc")) & " به شماره :" & CStr(dr("RDBaseNo")) & " ثبت شده است"
                    sw = 1
                    SQLLib.PushErr(WhereStr, sw)
                End If
            Next
            Result = False
            DevTools.QueryErrors(Result)
            Exit Sub
        End If
        ' State 5 is set only when no child documents were found.
        sw = 5
        SetState(sw)
    End Sub
    ''' <summary>
    ''' Serves both relation menu items. The sender's Name chooses header or detail mode, which
    ''' differ only in the last argument passed to outcall.
    ''' </summary>
    Private Sub tlbMain_ButtonMenuClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HeaderRelation.Click, DetailRelation.Click
        Dim thisrelation As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripMenuItem)
        Dim WhereStr As String = ""
        Dim RelationBrows As frmObjectRelation
        Dim Ds As DataTable
        Dim idmorder As Integer

        RelationBrows = New frmObjectRelation
        ' With an empty document number there is nothing to look up, so the browser form is never
        ' shown.
        If Trim(Me.RDNo.Text) = "" Then
            Exit Sub
        End If


        ' Single quotes in the year are doubled so the value stays inside its SQL string literal.
        WhereStr = " FinancYear = '" & Replace(Trim(Me.txtFinancYear.Text), "'", "''") & "' and RDBaseNo=" & Val(Trim(Me.RDNo.Text)) & " and TypeNo = 1805"

        Ds = SQLLib.UseX("goodrdbasev", WhereStr, Nothing, "", 0, 200, False, 3600)

        If Ds.Rows.Count = 0 Then
            Ds.Dispose()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Only the first matching row's idGRDB is used. The table is disposed before the relation
        ' form is opened.
        idmorder = Ds.Rows(0).Item("idGRDB")
        Ds.Dispose()
        Select Case thisrelation.Name
            Case "DetailRelation"
                Call RelationBrows.outcall(0, Trim(Me.txtFinancYear.Text), "1805", Trim(Me.RDNo.Text), idmorder, True, True)
            Case "HeaderRelation"
                Call RelationBrows.outcall(0, Trim(Me.txtFinancYear.Text), "1805", Trim(Me.RDNo.Text), idmorder, True, False)
        End Select
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TlbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds 20 to the height of the one row whose handle is stored in rowToBeUpdatedGrid1. Because
    ''' the field holds a single handle, enlarging a new row lets the previous one return to normal
    ''' height.
    ''' </summary>
    Private Sub GridView1_CalcRowHeight(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowHeightEventArgs) Handles GridView1.CalcRowHeight
        If Me.rowToBeUpdatedGrid1 = e.RowHandle Then
            e.RowHeight += 20
        End If
    End Sub
    Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        If Me.GridView1 Is Nothing Then Return
        ' Hit-testing at the mouse position tells row clicks apart from clicks on headers or empty
        ' space. Only a row click enlarges anything.
        Dim hitinfo As GridHitInfo = Me.GridView1.CalcHitInfo(e.Location)
        If hitinfo.InRow Then
            ' BeginInvoke defers the enlargement until the current mouse message has finished. The
            ' row handle is passed boxed in an object array for the delegate.
            Me.BeginInvoke(New MethodIntInvokerGrid1(AddressOf EnlargeRowGrid1), New Object() {hitinfo.RowHandle})
        End If
    End Sub

	Public Sub EnlargeRowGrid1(ByVal rowHandle As Integer)
        Me.rowToBeUpdatedGrid1 = rowHandle
        ' LayoutChanged makes the view recalculate its layout, which raises CalcRowHeight again so
        ' the new handle takes effect.
        Me.GridView1.LayoutChanged()
    End Sub

    Public Delegate Sub MethodIntInvokerGrid1(ByVal value As Integer)


	Public Sub EnlargeRowGrid2(ByVal rowHandle As Integer)
        Me.rowToBeUpdatedGrid2 = rowHandle
        Me.GridView2.LayoutChanged()
    End Sub

    ''' <summary>
    ''' Same as the first grid: the row stored in rowToBeUpdatedGrid2 gets 20 extra height.
    ''' </summary>
    Private Sub GridView2_CalcRowHeight(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowHeightEventArgs) Handles GridView2.CalcRowHeight
        If Me.rowToBeUpdatedGrid2 = e.RowHandle Then
            e.RowHeight += 20
        End If
    End Sub
    ''' <summary>
    ''' Mirrors GridView1_MouseDown, but stores the handle for the second grid through its own
    ''' delegate type.
    ''' </summary>
    Private Sub GridView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView2.MouseDown
        If Me.GridView2 Is Nothing Then Return
        Dim hitinfo As GridHitInfo = Me.GridView2.CalcHitInfo(e.Location)
        If hitinfo.InRow Then
            Me.BeginInvoke(New MethodIntInvokerGrid2(AddressOf EnlargeRowGrid2), New Object() {hitinfo.RowHandle})
        End If
    End Sub
    Private Delegate Sub MethodIntInvokerGrid2(ByVal value As Integer)
    Private Sub GridView1_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GridView1.RowStyle
        Dim view As GridView = DirectCast(sender, GridView)
        Dim str As String
        ' Negative handles, such as group rows, are skipped. Only data rows are coloured.
        If e.RowHandle >= 0 Then
            ' The displayed text of Amount is checked rather than its value. Any non-blank text,
            ' including "0", gets the highlight.
            str = view.GetRowCellDisplayText(e.RowHandle, view.Columns("Amount"))
            If Trim(str) <> "" Then
                e.Appearance.BackColor = Color.PaleGoldenrod
                e.Appearance.BackColor2 = Color.Cornsilk
            End If
        End If
    End Sub

    Private Sub GridView2_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GridView2.RowStyle
        Dim view As GridView = DirectCast(sender, GridView)
        Dim str As String
        If e.RowHandle >= 0 Then
            ' Same test as the first grid, with a different pair of colours so the two grids look
            ' different.
            str = view.GetRowCellDisplayText(e.RowHandle, view.Columns("Amount"))
            If Trim(str) <> "" Then
                e.Appearance.BackColor = Color.YellowGreen
                e.Appearance.BackColor2 = Color.OldLace
            End If
        End If
    End Sub
    ''' <summary>
    ''' Errors are reported only by message box and not returned. TlbSend_Click carries on after con
    ''' even when connecting failed.
    ''' </summary>
    Public Sub con()
        Try
            ' Verify Port exists
            If Trim(objSMS.Port) = "" Then
                MsgBox("لطفا درگاه مشخص گردد", MsgBoxStyle.Critical, "خطا")
            Else
                Call SetCommParameters()
                If objSMS.Connect() = False Then
                    MsgBox("اتصال مقدورنشد مودم را دوباره جا بزنید یا تبلت را دوباره راه اندازی کنید", MsgBoxStyle.Critical, "خطا")
                End If
                ' Connected to modem
            End If
        Catch cex As mCore.GeneralException
            ' Any other error
            MsgBox(cex.Message, MsgBoxStyle.Critical, "خطا")
        Catch ex As Exception
            ' Any other error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "خطا")
        End Try
    End Sub

    ''' <summary>
    ''' Library and general errors raised while closing are shown in a message box and not rethrown.
    ''' </summary>
    Public Sub discon()
        Try
            ' Close port and free
            objSMS.Disconnect()
        Catch cex As mCore.GeneralException
            ' Any other error
            MsgBox(cex.Message, MsgBoxStyle.Critical)
        Catch ex As Exception
            ' Any other error
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Set serial commincation parameters
    ''' </summary>
    Private Sub SetCommParameters()
        ' Verify if port is already connected
        Try
            ' The properties are assigned only while the port is closed. On an already connected
            ' modem, this method changes nothing.
            If objSMS.IsConnected = False Then
                ' Port is disconnected and you can set the Port parameters
                objSMS.Port = port ' Port Name
                objSMS.BaudRate = CInt("19200")
                ' Only 9600(default) and 19200 baud rates are supported by the module.
                objSMS.DataBits = CInt("8")
                ' A parity value of 0 is assigned by parsing the string "0", just as the baud rate
                ' and data bits are parsed from strings.
                objSMS.Parity = CInt("0")
                objSMS.StopBits = mCore.StopBits.One ' One is the only value supported at this time.
                objSMS.FlowControl = mCore.FlowControl.None
                ' Set PIN of the Sim
                objSMS.PIN = ""
                ' If your Sim doesn't have a PIN or you already disabled it set next property to TRUE
                objSMS.DisableCheckPIN = False
            End If
        Catch cex As mCore.GeneralException
            ' Any other error
            MsgBox(cex.Message, MsgBoxStyle.Critical, "خطا")
        End Try

    End Sub
	''' <summary>
	''' Sends each type-1805 header matching RDNo as one text message over the modem. Each sent
	''' header is then marked as sent, and optionally deleted, inside its own transaction.
	''' </summary>
	Private Sub TlbSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbSend.Click
        Application.DoEvents()
        ' The button is disabled so the command cannot start again while sending. Every exit path
        ' below enables it again.
        TlbSend.Enabled = False
        Dim txtSMS As String
        Dim TransX As SqlTransaction = Nothing
        Dim dsX As DataTable
        Dim ds As DataTable
        Dim ds1 As DataTable
        Dim SelectStr As String
        Dim WhereStr As String
        Dim OrderStr As String
        Dim Prn As Boolean
        Dim Sw As Short
        Dim res As Boolean
        Dim dr As DataRow
        Dim dr1 As DataRow
        Dim Type_D As String
        Dim flg As Boolean
        Dim i As Short
        Dim myTrans As IDbTransaction
        Dim Executed As Integer
        Dim Q As Integer
        Dim MyStr As String
        Dim IsTransactionStart As Boolean

        Try
            objSMS.Port = port
            ' Port and service centre are set before con. SetCommParameters then assigns the port
            ' again, but only while disconnected.
            objSMS.SMSC = Pub1.smscenterOP
            Call con()
            ' Number of retries
            objSMS.SendRetry = 2
            ' Delay time in millisecond before a new retry
            objSMS.SendDelay = 1000
            ' In milliseconds
            objSMS.Timeout = 30000
            ' Please read API document to learn correct format
            objSMS.Validity = "24H"
            ' True to request delivery reports
            objSMS.DeliveryReport = True
            ' Unicode and Default encoding are supported
            objSMS.Encoding = mCore.Encoding.Default
            ' Queueing is turned off for this send.
            objSMS.Queue.Enabled = False
            Application.DoEvents()
            SelectStr = "Select * From  GRDBHeader where TypeNo = 1805 And RDBaseNo =" & Val(Me.RDNo.Text) & "order by FinancYear,RDBaseNo"

            WhereStr = ""
            myTrans = Nothing
            Prn = True
            Sw = 0
            Q = 200
            res = False
            ds = SQLLib.SelectX(SelectStr, myTrans, WhereStr, Prn, Sw, Q, res, False, 3600)
            If ds.Rows.Count > 0 Then
                For Each dr In ds.Rows
                    WhereStr = ""
                    Type_D = ""
                    ' Outside developer mode, the code checks whether the customer in DetailCode1
                    ' belongs to an activity area other than the current user's code.
                    If Not Pub1.objConnect.DeveloperFlag Then
                        WhereStr = "SELECT CompanyCode,DetailAccDesc,ActArea FROM CompanyPersonIdent C INNER JOIN A_DetailAccIdent A ON C.CompanyCode = A.DetailAccCode " & _
                                   "WHERE ActArea <>" & Pub1.MyUserCode & " And CompanyCode=" & dr("DetailCode1")
                        myTrans = Nothing
                        SelectStr = ""
                        IsTransactionStart = True
                        Sw = 0
                        Q = 200
                        Prn = False
                        ds1 = SQLLib.SelectX(WhereStr, myTrans, SelectStr, IsTransactionStart, Sw, Q, Prn, False, 3600)
                        If ds1.Rows.Count > 0 Then
                            ' Answering No stops the whole run, closes the modem and leaves later
                            ' headers unsent. Answering Yes does not skip this row; it is sent
                            ' like the others.
                            Select Case MsgBox("مشتری " & ds1.Rows(0).Item("DetailAccDesc") & "متعلق به ویزیتور با کد " & ds1.Rows(0).Item("ActArea") & " میباشد برای کسب اطلاعات بیشتر با مدیر سیستم تماس بگیرید.آیا بقیه در خواستها منتقل گردد؟", MsgBoxStyle.YesNo)
                                Case MsgBoxResult.No
                                    Me.Cursor = Cursors.Default
                                    Call discon()
                                    Me.TlbSend.Enabled = True
                                    Exit Sub
                            End Select
                        End If
                    End If
                    i = i + 1
                    ' Builds the header part of the message as comma-separated fields after a
                    ' leading "j": year, date, stock code, both detail codes and user code.
                    WhereStr = "j," & Trim(dr("FinancYear"))
                    WhereStr = WhereStr & "," & dr("BaseDate")
                    WhereStr = WhereStr & "," & dr("InvCode")
                    WhereStr = WhereStr & "," & dr("DetailCode1")
                    WhereStr = WhereStr & "," & dr("DetailCode2")
                    WhereStr = WhereStr & "," & dr("UserCode")
                    Type_D = WhereStr
                    SelectStr = "Select * From GoodRDBase where TypeNo=1805 and RDBaseNo=" & dr("RDBaseNo") & " and FinancYear =" & dr("FinancYear")
                    myTrans = Nothing
                    OrderStr = ""
                    Prn = True
                    Sw = 0
                    Q = 200
                    res = False
                    dsX = SQLLib.SelectX(SelectStr, myTrans, OrderStr, Prn, Sw, Q, res, False, 3600)
                    For Each dr1 In dsX.Rows
                        ' Each item adds
                        ' ",GoodCode|Amount|Fee|SecondAmount|!Desc1!|!Desc2!|!Desc5!|ItemRow". For
                        ' example, good 101 with amount 3.0, fee 500, second amount 0,
                        ' descriptions A, B, C and row 1 adds ",101|3|500|0|!A!|!B!|!C!|1". CInt
                        ' rounds the amount to a whole number.
                        Type_D = Type_D & "," & dr1.Item("GoodCode") & "|" & CInt(dr1.Item("Amount")) & "|" & dr1.Item("Fee") & "|" & dr1.Item("SecondAmount")
                        Type_D = Type_D & "|!" & dr1.Item("ItemDesc1") & "!|!" & dr1.Item("ItemDesc2") & "!|!" & dr1.Item("ItemDesc5") & "!|" & dr1.Item("ItemRow")
                    Next
                    txtSMS = Type_D
                    ' Messages over 1000 characters stop the run before this header's transaction
                    ' begins. Headers already handled in earlier iterations keep their committed
                    ' changes.
                    If txtSMS.Length > 1000 Then
                        Call discon()
                        Me.TlbSend.Enabled = True
                        MsgBox("در خواست شما امکان ارسال پیامکی ندارد لطفا از راه شبکه ارسال کنید")
                        Return
                    End If
                    ' The message is sent before the database work. If the update below fails and
                    ' is rolled back, the text has already gone out.
                    objSMS.SendSMS(Trim(Pub1.objConnect.SetSmsCenter), txtSMS, False)
                    TransX = Pub1.MyCn.BeginTransaction
                    ' flg records that TransX is open, so GerrHandler knows a rollback is needed.
                    flg = True
                    MyStr = "UPDATE  GRDBHeader set SerialNo='ارسال شده' where TypeNo=1805 And FinancYear='" & dr("FinancYear") & "' And RDBaseNo=" & dr("RDBaseNo")
                    Prn = False
                    Q = 200
                    res = False
                    IsTransactionStart = True
                    Sw = 0
                    myTrans = TransX
                    Executed = SQLLib.ExecuteX(MyStr, Prn, Q, res, IsTransactionStart, Sw, myTrans)
                    ' Takes back whatever transaction the call left in myTrans, so later
                    ' statements reuse it.
                    TransX = myTrans
                    Select Case Executed
                        ' A negative result from ExecuteX is treated as failure. It jumps to
                        ' GerrHandler, which rolls back this header's changes.
                        Case Is < 0
                            GoTo GerrHandler
                    End Select
                    ' If the user agrees, the items and then the header are deleted in the same
                    ' transaction. The sent-mark update is then overwritten by removing the row.
                    If MsgBox("درخواست شما در دفتر ثبت گردید منتظر ارسال شماره درخواست جهت پیگیری بمانید.آیا میخواهید در خواست ازدستگاه شما حذف گردد؟", MsgBoxStyle.YesNo, "حذف درخواست") = MsgBoxResult.Yes Then
                        MyStr = "Delete From GoodRDBase where TypeNo=1805 And FinancYear='" & dr("FinancYear") & "' And RDBaseNo=" & dr("RDBaseNo")
                        IsTransactionStart = False
                        Q = 200
                        Prn = False
                        res = True
                        Sw = 0
                        myTrans = TransX
                        Executed = SQLLib.ExecuteX(MyStr, IsTransactionStart, Q, Prn, res, Sw, myTrans)
                        TransX = myTrans
                        Select Case Executed
                            Case Is < 0
                                GoTo GerrHandler
                        End Select
                        MyStr = "Delete From GRDBHeader where TypeNo=1805 And FinancYear='" & dr("FinancYear") & "' And RDBaseNo=" & dr("RDBaseNo")
                        Prn = False
                        Q = 200
                        res = False
                        IsTransactionStart = True
                        Sw = 0
                        myTrans = TransX
                        Executed = SQLLib.ExecuteX(MyStr, Prn, Q, res, IsTransactionStart, Sw, myTrans)
                        TransX = myTrans
                        Select Case Executed
                            Case Is < 0
                                GoTo GerrHandler
                        End Select
                    End If
                    ' The commit covers the sent mark, plus the deletes when they were chosen.
                    ' Each header row is committed separately.
                    TransX.Commit()
                    dsX.Dispose()
                Next
                ds.Dispose()

            End If
            ' On normal completion the modem is closed here. Each catch below also closes it after
            ' showing the error.
            Call discon()

            TlbSend.Enabled = True

        Catch ex As mCore.SMSSendException
            ' Can't send SMS
            MsgBox(ex.Message, MsgBoxStyle.Critical, "خطا")
            Call discon()
        Catch cex As mCore.GeneralException
            ' Any other error
            MsgBox(cex.Message, MsgBoxStyle.Critical, "خطا")
            Call discon()
        Catch ex As Exception
            ' Any other error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "خطا")
            Call discon()
        End Try
        Me.TlbSend.Enabled = True
        Exit Sub
' Reached only from a failed ExecuteX. It rolls back the open transaction, disposes both tables,
' shows the queued errors with QueryErrors, closes the modem and restores the UI.
GerrHandler: 'Rollback the transaction and dispose the dataset 
        If flg Then
            TransX.Rollback()
            flg = False
        End If
        'Dispose
        If Not IsNothing(ds) Then ds.Dispose()
        If Not IsNothing(dsX) Then dsX.Dispose()
        flg = False
        DevTools.QueryErrors(flg)
        Call discon()
        Me.TlbSend.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Raised for delivery reports, which TlbSend_Click requests. Status picks between a success
    ''' and a failure message; both show the phone, both timestamps and the message reference.
    ''' </summary>
    Private Sub objSMS_NewDeliveryReport(ByVal sender As System.Object, ByVal e As mCore.NewDeliveryReportEventArgs) Handles objSMS.NewDeliveryReport

        If e.Status Then
            MsgBox("درخواست درست دریافت گردید" & vbNewLine & vbNewLine & "به: " & e.Phone & vbNewLine & vbNewLine & "ارسال تاریخ/ساعت: " & e.SentTimeStamp.ToString() & vbNewLine & vbNewLine & "دریافت تاریخ/ساعت: " & e.DeliveryTimeStamp & vbNewLine & vbNewLine & "[کد ردیابی پیغام.: " & e.MessageReference.ToString() & "]", MsgBoxStyle.Information, "گزارش دریافت...")
        Else
            MsgBox("درخواست درست دریافت نشد" & vbNewLine & vbNewLine & "به: " & e.Phone & vbNewLine & vbNewLine & "ارسال تاریخ/ساعت: " & e.SentTimeStamp.ToString() & vbNewLine & vbNewLine & "گزارش تاریخ/ساعت: " & e.DeliveryTimeStamp & vbNewLine & vbNewLine & "[کد ردیابی پیغام.: " & e.MessageReference.ToString() & "]", MsgBoxStyle.Critical, "گزارش دریافت...")
        End If
    End Sub
    Private Sub objSMS_QueueSMSSending(ByVal sender As Object, ByVal e As mCore.QueueSMSSendingEventArgs) Handles objSMS.QueueSMSSending
        ' The flag is switched off and straight back on, so cross-thread checking ends up enabled.
        ' DoEvents then lets the form process pending messages.
        Control.CheckForIllegalCrossThreadCalls = False
        Control.CheckForIllegalCrossThreadCalls = True
        Application.DoEvents()
    End Sub

    Private Sub objSMS_QueueSMSSent(ByVal sender As Object, ByVal e As mCore.QueueSMSSentEventArgs) Handles objSMS.QueueSMSSent
        Control.CheckForIllegalCrossThreadCalls = False
        Control.CheckForIllegalCrossThreadCalls = True
        Application.DoEvents()
        Dim txtResult As String

        ' An ErrorCode above zero means the queued message failed. Otherwise it is reported as
        ' sent, still with the code and description appended.
        If e.ErrorCode > 0 Then
            txtResult = "درخواست از صف ارسال نشد به  " + e.DestinationNumber + vbNewLine
            txtResult = txtResult & "[درخواست: " + e.QueueMessageKey + "]" + vbNewLine
            txtResult = txtResult & "خطا " + e.ErrorCode.ToString() & ": " + e.ErrorDescription
            MsgBox(txtResult)
        Else
            txtResult = "درخواست از صف ارسال شد به  " + e.DestinationNumber + vbNewLine
            txtResult = txtResult & "[درخواست: " + e.QueueMessageKey + "]" + vbNewLine
            txtResult = txtResult & "خطا " + e.ErrorCode.ToString() & ": " + e.ErrorDescription
            MsgBox(txtResult)
        End If

    End Sub


End Class
