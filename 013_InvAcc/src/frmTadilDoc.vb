' Loads price-type header records (GoodPriceTypeH) into fglist by a date range or a PId range,
' lets the user tick rows, and lists the goods of the clicked row in Desc. CmdDelAndSave hands the
' ticked rows to BackgroundWorker1, which gives each row its own transaction: Del runs first when
' Status is set, then Save, and the row's colour and ErrDesc show the outcome. okbutton and
' cmdTadilEndYear each run one stored procedure inside a transaction on MyCn. UserAcR is read on
' Load and gates every write button. Both panels are disabled while work runs and are re-enabled
' on every exit path.
#Region " Form Template"
#Region " Change Note"
#End Region

#Region " Option and Imports"
Option Explicit On


Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.UserAccess
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib


#End Region

#Region " Class "
Partial Friend Class frmTadilDoc
    Inherits DevExpress.XtraEditors.XtraForm


#Region " Dynamic Object"
#End Region

#Region " Constant & Variable"
    ''' <summary>
    ''' Read once in frmTadilDoc_Load; okbutton, CmdDelAndSave and cmdTadilEndYear refuse to write
    ''' unless its IsWrite is set.
    ''' </summary>
    Dim UserAcR As typAccess

    'Col Index:
    '-----------
    Const colRowId As Short = 0         'ردیف
    ''' <summary>
    ''' Grid column indices. Column 0 holds the row number. Several methods use the literals 1 and 3
    ''' instead of colSel and colPId, so renumbering these constants means updating those literals
    ''' as well.
    ''' </summary>
    Const colSel As Short = 1           'انتخاب
    Const colStatus As Short = 2        'وضعیت
    Const colPId As Short = 3
    Const colInDate As Short = 4        'تاریخ بخشنامه
    Const colFromDate As Short = 5        'از تاریح
    Const colToDate As Short = 6        'تا تاریخ
    Const colPref As Short = 7          'موضوع بخشنامه
    Const colErrDesc As Short = 8          'شرح خطا

    'Colors of Status:
    '-----------------
    Dim clrFullOK As System.Drawing.Color = System.Drawing.Color.PaleGreen
    Dim clrHalfOK As System.Drawing.Color = System.Drawing.Color.Pink
    Dim clrWarning As System.Drawing.Color = System.Drawing.Color.MediumVioletRed
    Dim clrReset As System.Drawing.Color = System.Drawing.Color.White
    Dim clrRunTime As System.Drawing.Color = System.Drawing.Color.LimeGreen

#End Region

#Region " Properties "
#End Region

#Region " Windows Form Designer generated code "

#End Region


#Region " Key Press "
    Private Sub DataCombo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'صرفا جهت جلوگيري از بيپ خطا
        'Beep ablity in case of wrong data
        '-------------------------------------
        Dim KeyCode As Integer = AscW(e.KeyChar)
        'inhibit beep for invalid char.
        '------------------------------
        PrgKeyPress(KeyCode, 2)
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance, so its grid and filters are still there when it is shown
    ''' again.
    ''' </summary>
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Hide()
    End Sub

    Private Sub frmTadilDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Access is looked up for the current user and system code; later checks use this
        ' snapshot, not a fresh query.
        UserAcR = AccessRight(CShort(MyUserCode), objConnect.SystemCode, 11)

        ' The default PId range is 1 to 9999999 and the default date range runs from the fiscal
        ' year start to today; CmdRet_Click uses one range or the other, depending on
        ' RadSelDocType.
        txtDocF.Text = "1"
        txtDocTo.Text = "9999999"
        TxtFdate.Text = NtoD(objYear.StartDate)
        TxtTdate.Text = curDate

        ' The display text is built as "code - name" for each inventory except code 101, and
        ' InvCode becomes the item's value.
        Dim Sel As String = "Select (cast(InvCode as Varchar(30)) + ' - ' + Invname) As Invname,InvCode,InvClass  From Inventory Where InvCode <> 101 "

        Dim dtbInvList As DataTable = SQLLib.SelectX(Sel)
        If dtbInvList.Rows.Count > 0 Then
            For Each dtrInv As DataRow In dtbInvList.Rows
                ' Both IIf branches yield Checked, so every inventory starts ticked; the checked
                ' InvCodes later come back as one delimited string through ChkComboInv.EditValue.
                Dim chkitm As DevExpress.XtraEditors.Controls.CheckedListBoxItem = New DevExpress.XtraEditors.Controls.CheckedListBoxItem(dtrInv("InvCode"), CStr((dtrInv("InvName"))), CType(IIf(dtrInv("InvClass") = 100, CheckState.Checked, CheckState.Checked), CheckState), True)
                ChkComboInv.Properties.Items.Add(chkitm)
            Next
        End If

        ' Only in developer mode can the user change ChkAmaniOnly; Save sends 0 when it is checked
        ' and 1 otherwise.
        If objConnect.DeveloperFlag Then
            ChkAmaniOnly.Enabled = True
        Else
            ChkAmaniOnly.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When PrgKeyPress turns the key into 0, the event is marked handled, so the character is
    ''' dropped.
    ''' </summary>
    Private Sub Month_Renamed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering as Month_Renamed_KeyPress: a key code of 0 after PrgKeyPress suppresses the
    ''' character.
    ''' </summary>
    Private Sub mseToDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Runs the insert procedure for the grid's current row only, ignoring the Sel ticks, and
    ''' passes just PId, system code and user, without the inventory list and flag that Save adds.
    ''' </summary>
    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click


        Me.Cursor = Cursors.WaitCursor
        If Not UserAcR.IsWrite Then
            JMPUB.Message.Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The current row must carry a PId, or the procedure call would be built with an empty
        ' argument.
        If fglist.get_TextMatrix(fglist.Row, colPId).Trim = "" Then
            MsgBox("بخشنامه را انتخاب كنيد", MsgBoxStyle.OkOnly, "خطا")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Disabling both panels blocks a second click while the call runs; both exit paths below
        ' enable them again.
        SpltMain.Panel2.Enabled = False
        SplitContainer1.Panel1.Enabled = False


        Dim SqlStr As String = "I_spDRTadilInsert  " & fglist.get_TextMatrix(fglist.Row, 3) & "," & objConnect.SystemCode.ToString & "," & MyUserCode.ToString


        Dim MyTrans As SqlClient.SqlTransaction
        MyTrans = MyCn.BeginTransaction
        Dim SaveOK As Boolean = True
        ' A negative result from ExecuteX means failure; on success the transaction is committed
        ' and the method returns early.
        Dim Res As Integer = SQLLib.ExecuteX(SqlStr, False, 0, False, True, 0, TransObj:=MyTrans)
        If Res >= 0 Then
            MyTrans.Commit()
            SaveOK = False
            MsgBox("عمليات انجام شد ", MsgBoxStyle.OkOnly)
            SpltMain.Panel2.Enabled = True
            SplitContainer1.Panel1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' SaveOK can only still be True here when the success branch did not run, so the rollback
        ' happens exactly on failure.
        If SaveOK Then
            MyTrans.Rollback()
            SaveOK = False
        End If
        SpltMain.Panel2.Enabled = True
        SplitContainer1.Panel1.Enabled = True

        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses On Error: failures jump to SubErr, which classifies the error with CheckAdoErr and then
    ''' CheckVBErr and falls through into ExitSub to roll back and report; success commits and jumps
    ''' past both labels to SubEnd.
    ''' </summary>
    Private Sub cmdDelOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyTrans As SqlClient.SqlTransaction
        Dim ERN As Short = 1
        On Error GoTo SubErr
        If IsNumeric(fglist.get_TextMatrix(fglist.Row, 3)) = False Then
            MsgBox(" بخشنامه را انتخاب كنيد.")
            Exit Sub
        End If

        ' Finds receipt or delivery rows whose Description contains the circular phrase followed
        ' by the selected PId; if none exist, there is nothing to delete and no transaction is
        ' opened.
        Dim dtbHistoryTadilRec As DataTable = SQLLib.SelectX("SELECT Goodcode,RDNo ,InvCode,RDType FROM dbo.GoodRecDlvV GV WHERE [Description] LIKE '%' + ' بخشنامه شماره ' + CAST (" & fglist.get_TextMatrix(fglist.Row, 3) & " AS varchar(7)) + '%' AND (TypeNo=1611 OR TypeNo=1118) ")

        If dtbHistoryTadilRec.Rows.Count = 0 Then
            MsgBox(" برای این بخشنامه رسید یا تحویل بخشنامه قیمت موجود نیست.")
            Exit Sub
        End If

        If MsgBox("آيا مطمئن به حذف هستيد ؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        MyTrans = MyCn.BeginTransaction
        Dim SaveOK As Boolean = True
        Me.Cursor = Cursors.WaitCursor
        ' The delete procedure runs inside MyTrans; a negative result pushes an error and goes to
        ' ExitSub, where the transaction is rolled back.
        Dim Res As Integer = SQLLib.ExecuteX("I_spDRTadilDel " & fglist.get_TextMatrix(fglist.Row, 3), False, 200, False, True, 0, TransObj:=MyTrans)
        If Res < 0 Then
            Me.Cursor = Cursors.Default
            Dim Serr As String
            Serr = "حذف انجام نشد  "
            PushErr(Serr, ERN)
            GoTo ExitSub
        End If
        MsgBox("عمليات حذف  انجام شد ")
        Me.Cursor = Cursors.Default
        MyTrans.Commit()

        GoTo SubEnd
SubErr: 'Error Handler
        Dim Err1 As ErrObject = Err()
        Dim sStr As String
        If CheckAdoErr(Err1, ERN, False) = False Then
            If CheckVBErr(ERN) = False Then
                'Method: (4-2) Special Case: Error for each row!
                '---------------------------------------------
                sStr = "CmdSave: Unknown Error! "
                PushErr(sStr, ERN)
            End If
        End If

ExitSub:
        If SaveOK = True Then
            MyTrans.Rollback()
            SaveOK = False
        End If
        'Method: (1-2) Any Error: Message User and Log into Error History
        '--------------------------------------------------------------
        sStr = "CmdSAve: Can't Complete The Operations!"
        PushErr(sStr, ERN)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
SubEnd:
    End Sub


    ''' <summary>
    ''' Writes True or False as the colSel text of a single row; Row_ is passed ByRef but is never
    ''' changed.
    ''' </summary>
    Public Sub MarkSelectRow(ByRef Row_ As Short, Optional ByRef Selected_ As Boolean = True)
        With fglist
            .set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, Row_, colSel, Row_, colSel, IIf(Selected_, True, False))
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the chosen filter with redraw off; the panels are disabled until the
    ''' load ends, whether it succeeds or not.
    ''' </summary>
    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        Me.Cursor = Cursors.WaitCursor

        SpltMain.Panel2.Enabled = False
        SplitContainer1.Panel1.Enabled = False
        fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone

        ' Cutting the grid to two rows drops the previous result before ReportFGOLE fills it
        ' again.
        fglist.Rows = 2
        Dim SqlStrSel As String
        Dim SqlStrFrom As String
        If RadSelDocType.SelectedIndex = 0 Then
            ' Sel starts as 1 for headers whose DocFlag is not 1, so rows not yet issued come in
            ' ticked. The subquery pulls the integer found before the date phrase in GoodRecDlvH
            ' descriptions; DISTINCT gives each PId at most one match, so the left join does not
            ' duplicate headers.
            SqlStrSel = "SELECT    GPH.PId,case when GPH.DocFlag = 1 then 0 else 1 end  As Sel, GPH.DocFlag  AS Status, dbo.ntod(GPH.InDate )  AS  InDateStr, dbo.ntod(GPH.fromdate)  As  FromDateStr,dbo.ntod(GPH.todate )  As ToDateStr,GPH.Pref,'' As ErrDesc  From dbo.GoodPriceTypeH GPH  Left outer JOIN (SELECT DISTINCT         CAST(dbo.ExtractInteger(SUBSTRING(GV.Description, 0, CHARINDEX('به تاریخ',GV.Description)))  AS INT ) AS DescPId FROM dbo.GoodRecDlvH  GV WHERE  (TypeNo = 1611  Or TypeNo = 1118)) GV  ON  GPH.PId= GV.DescPId "
            SqlStrFrom = " WHERE   GPH.FromDate  BETWEEN " & CStr(DateConvert.DtoN(TxtFdate.Text)) & " And " & CStr(DateConvert.DtoN(TxtTdate.Text))
        Else
            SqlStrSel = "SELECT    GPH.PId,case when GPH.DocFlag = 1 then 0 else 1 end  As Sel, GPH.DocFlag  AS Status, dbo.ntod(GPH.InDate )  AS  InDateStr, dbo.ntod(GPH.fromdate)  As FromDateStr,dbo.ntod(GPH.todate )  As ToDateStr,GPH.Pref,'' As ErrDesc " _
                  & " From dbo.GoodPriceTypeH GPH  Left outer JOIN (SELECT DISTINCT         CAST(dbo.ExtractInteger(SUBSTRING(GV.Description, 0, CHARINDEX('به تاریخ',GV.Description)))  AS INT ) AS DescPId FROM dbo.GoodRecDlvH  GV WHERE  (TypeNo = 1611  Or TypeNo = 1118)) GV  ON  GPH.PId= GV.DescPId "
            ' Val reads leading digits and gives 0 for non-numeric text, so "12abc" becomes 12;
            ' the invariant culture keeps the number free of locale separators.
            SqlStrFrom = " WHERE   GPH.PId  BETWEEN " & Val(txtDocF.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " And " & Val(txtDocTo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        ' The query is wrapped as a derived table with the alias T before it is handed to
        ' ReportFGOLE.
        Dim SqlStr As String = "(" & SqlStrSel & SqlStrFrom & ") T"

        ' On success the grid is redrawn and the method returns; on failure the panels come back
        ' and the collected errors are shown.
        If ReportFGOLE(SqlStr, fglist, "", False, True, False, -1, 1, Nothing, "") Then
            fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

            SpltMain.Panel2.Enabled = True
            SplitContainer1.Panel1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
        SpltMain.Panel2.Enabled = True
        SplitContainer1.Panel1.Enabled = True
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Other Functions "
    ''' <summary>
    ''' Fills Desc with the header's reference line and then one line per good listed under that
    ''' PId. When the row's PId is blank, Desc is left as it was.
    ''' </summary>
    Public Sub ShowDetail(ByVal Row As Integer)

        Dim dtbDetailTadil As DataTable
        Dim dtbLineDetailTadil As DataTable
        If fglist.get_TextMatrix(Row, colPId).Trim <> "" Then
            Desc.Clear()
            ' The reference text is assembled in SQL from the PId, Pref and three dates converted
            ' with dbo.ntod; only the first returned row is used.
            dtbDetailTadil = SQLLib.SelectX("SELECT PId,( ' شماره '+ str(PId) + ' عطف '+Pref + ' به تاریخ ' + dbo.ntod(InDate) + ' از ' +  dbo.ntod(FromDate) + ' تا ' +dbo.ntod(ToDate)) AS Ref FROM  GoodPriceTypeH where PId=" & fglist.get_TextMatrix(Row, colPId))

            If dtbDetailTadil.Rows.Count > 0 Then
                Desc.AppendText(CStr(dtbDetailTadil.Rows(0)("Ref")))
                Desc.AppendText(System.Environment.NewLine)
                dtbLineDetailTadil = SQLLib.SelectX("SELECT G.GoodCode,G.GoodName FROM dbo.GoodPriceTypeH H INNER JOIN dbo.GoodPriceType D ON H.PId = D.PId INNER JOIN dbo.Good G ON D.GoodCode = G.GoodCode WHERE H.PId=" & fglist.get_TextMatrix(Row, colPId))
                Desc.AppendText("به تعداد  " & CStr(dtbLineDetailTadil.Rows.Count) & "کالا به شرح :")
                Desc.AppendText(System.Environment.NewLine)
                For Each dtrDetailTadil As DataRow In dtbLineDetailTadil.Rows
                    Desc.AppendText(dtrDetailTadil("GoodCode") + " " + dtrDetailTadil("GoodName"))
                    Desc.AppendText(System.Environment.NewLine)
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Toggles the Sel tick on every row between FRow and ToRow inclusive, in either direction; for
    ''' example, Row 5 and RowSel 3 flip rows 3, 4 and 5. Details are then shown for ToRow.
    ''' </summary>
    Public Sub SelectionRows(ByVal FRow As Integer, ByVal ToRow As Integer)
        fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        Dim Ir As Short
        Dim IRFrom As Short
        Dim IRTo As Short
        If FRow <= ToRow Then
            IRFrom = CShort(FRow)
            IRTo = CShort(ToRow)
            For Ir = IRFrom To IRTo
                If fglist(Ir, 1) = True Then
                    MarkSelectRow(Ir, False)
                Else
                    MarkSelectRow(Ir, True)
                End If

            Next
        ElseIf FRow > ToRow Then
            For Ir = CShort(ToRow) To CShort(FRow)
                If fglist(Ir, 1) = True Then
                    MarkSelectRow(Ir, False)
                Else
                    MarkSelectRow(Ir, True)
                End If
            Next
        End If
        ShowDetail(ToRow)
        fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

    End Sub
    Private Sub fglist_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fglist.MouseUp
        ' A plain click has Row equal to RowSel, so it flips just the clicked row; a drag flips
        ' the whole span.
        SelectionRows(fglist.Row, fglist.RowSel)
    End Sub

    Private Sub fglist_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles fglist.KeyDownEdit


    End Sub

    ''' <summary>
    ''' Runs inside the caller's transaction. When no Fact row's Description mentions this PId, it
    ''' returns "" without deleting anything or touching DocFlag. Otherwise it calls the delete
    ''' procedure and then sets DocFlag to 0. A non-empty result carries REcError, and the caller
    ''' rolls back on it.
    ''' </summary>
    Public Function Del(ByVal PId As Integer, OwnTrans As IDbTransaction) As String

        Dim Err As String = ""
        Dim sqlstr As String

        Dim dtbHistoryTadilRec As DataTable
        Dim Res, REcError As Integer

        sqlstr = "SELECT" & vbCrLf & _
                 "      TypeNo" & vbCrLf & _
                 "     ,FactNo" & vbCrLf & _
                 "     ,FinancYear" & vbCrLf & _
                 "    FROM dbo.Fact" & vbCrLf & _
                 "    WHERE ([Description] LIKE '%' + ' بخشنامه شماره ' + CAST(" & PId.ToString & " AS VARCHAR(7)) + '%') "

        dtbHistoryTadilRec = SQLLib.SelectX(sqlstr, OwnTrans, "", True, 0, 0, False, False, 3600)
        If dtbHistoryTadilRec.Rows.Count = 0 Then
            Err = ""
        Else
            sqlstr = " dbo.I_spDRTadilDel " & CStr(PId)
            Res = SQLLib.ExecuteX(sqlstr, True, 0, False, True, REcError, OwnTrans)
            If Res < 0 Then
                Err = "خطا در حذف بخشنامه :" + REcError.ToString()

            Else

                sqlstr = "  Update dbo.GoodPriceTypeH" & vbCrLf & _
                               "            SET DocFlag = 0" & vbCrLf & _
                               "            WHERE PId = " & PId.ToString
                Res = SQLLib.ExecuteX(sqlstr, False, 0, False, True, REcError, OwnTrans)

                If Res < 0 Then
                    Err = "خطا در آپدیت بخشنامه :" + REcError.ToString()

                End If
            End If
        End If

        Return Err
    End Function
    ''' <summary>
    ''' Runs inside the caller's transaction and returns "" on success. The guard reads the grid's
    ''' current row rather than the row of PId, which is why DoWork may move fglist.Row first.
    ''' </summary>
    Public Function Save(ByVal PId As Integer, OwnTrans As IDbTransaction) As String
        Dim Err As String = ""
        Dim sqlstr As String

        Dim Res, REcError As Integer
        If fglist.get_TextMatrix(fglist.Row, 3).Trim = "" Then
            Err = "بخشنامه را انتخاب كنيد"

        Else
            ' Arguments: PId, system code, user, 0 or 1 from ChkAmaniOnly, then the checked
            ' inventory codes as one quoted string with any single quote doubled, so a value such
            ' as O'x is sent as 'O''x'.
            sqlstr = (" dbo.I_spDRTadilInsert  " & PId.ToString & "," & objConnect.SystemCode.ToString & "," & MyUserCode.ToString & ",") _
                + IIf(ChkAmaniOnly.Checked, "0", "1") + "," + "'" + Replace(Convert.ToString(ChkComboInv.EditValue), "'", "''") + "'"

            Res = SQLLib.ExecuteX(sqlstr, True, 0, False, True, REcError, OwnTrans)
            If Res < 0 Then
                Err = "خطا در ثبت بخشنامه :" + REcError.ToString()
            Else

                ' Runs only after the insert succeeds, so DocFlag = 1 marks a PId whose documents
                ' were issued in this same transaction.
                sqlstr = " Update dbo.GoodPriceTypeH" & vbCrLf & _
                               "            SET DocFlag = 1" & vbCrLf & _
                               "            WHERE PId = " & PId.ToString
                Res = SQLLib.ExecuteX(sqlstr, True, 0, False, True, REcError, OwnTrans)

                If Res < 0 Then
                    Err = "خطا در آپدیت بخشنامه :" + REcError.ToString()

                End If
            End If



        End If
        Return Err

    End Function
    ''' <summary>
    ''' Sets the progress range to the data rows. A grid with a single row holds only the header, so
    ''' there is nothing to process. The panels and cursor are restored in RunWorkerCompleted, not
    ''' here.
    ''' </summary>
    Private Sub CmdDelAndSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelAndSave.Click
        ProgressBar1.Maximum = fglist.Rows - 1
        ProgressBar1.Minimum = 0
        Me.Cursor = Cursors.WaitCursor
        If Not UserAcR.IsWrite Then
            JMPUB.Message.Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If fglist.Rows = 1 Then
            JMPUB.Message.Msg("لیست خالی است.", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        LblState.Text = " لطفا صبر کنید..."
        SpltMain.Panel2.Enabled = False
        SplitContainer1.Panel1.Enabled = False

        Me.BackgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Handles every ticked row with a PId, one transaction per row, so one row's failure rolls
    ''' back only that row. Rows that failed stay ticked and coloured clrWarning, with the reason in
    ''' ErrDesc.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim errStr As String = ""

        Dim errSave As String = ""
        Dim ErrSaveCount As Integer = 0
        Dim Res, REcError As Integer
        Dim sqlstr As String
        ' The check trigger on GoodPriceTypeH is switched off once for the whole batch, because
        ' Del and Save both update DocFlag there. It is switched back on after the loop, in a
        ' Finally block, so an exception in the loop does not leave it off.
        sqlstr = " If EXISTS( SELECT name, is_disabled FROM sys.triggers WHERE name Like '%GoodPriceType_checkTadil%' AND is_disabled = 0  )" & vbCrLf & _
                 "            DISABLE  TRIGGER dbo.GoodPriceType_checkTadil ON dbo.GoodPriceTypeH; "

        Res = SQLLib.ExecuteX(sqlstr, False, 0, False, True, REcError, Nothing)
        ' Only a result of -2 or lower stops the batch before any row is processed; e.Cancel then
        ' makes RunWorkerCompleted take its cancelled branch.
        If Res <= -2 Then
            MsgBox("خطا در قطع تریگر :" + REcError.ToString())
            e.Cancel = True

            Exit Sub
        End If
        ' Declared outside Try so that Catch can roll back the transaction of the row in progress.
        Dim OwnTrans As SqlClient.SqlTransaction = Nothing

        Try
        For Ir As Integer = 1 To fglist.Rows - 1
            If fglist.get_TextMatrix(Ir, colPId).Trim = "" Or fglist.get_TextMatrix(Ir, colSel) = False Then

                Continue For
            End If
            fglist.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Ir, colSel, Ir, fglist.Cols - 1, clrRunTime)
            fglist.set_RowData(Ir, clrRunTime)
            ' Moving the current row to Ir brings it into view and also makes it the row whose PId
            ' Save's guard checks.
            If fglist.get_RowIsVisible(Ir) = False Then
                fglist.Row = Ir
            End If
            errStr = ""

            errSave = ""
            Dim OldStatus As Object = fglist.Item(Ir, colStatus)
            OwnTrans = MyCn.BeginTransaction()
            ' Example: a row with Status True runs Del, then Save; if Save fails, both are rolled
            ' back and Status returns to True. A row with Status False goes straight to Save.
            If fglist.Item(Ir, colStatus) Then

                errStr = Del(CInt(fglist.get_ValueMatrix(Ir, colPId)), OwnTrans).Trim
                ' Status is cleared as soon as Del runs. It is set back to True when the row
                ' commits, and restored when the row rolls back.
                fglist.Item(Ir, colStatus) = False
            End If

            If errStr <> "" Then
                OwnTrans.Rollback()
                fglist.Item(Ir, colStatus) = OldStatus
                ' The error text is followed by the messages of ErrorList entries 1 and 0.
                fglist.Item(Ir, colErrDesc) = errStr + " " + ErrorList(1).ERmsg + " " + ErrorList(0).ERmsg

                ErrSaveCount = ErrSaveCount + 1
                fglist.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Ir, colSel, Ir, fglist.Cols - 1, clrWarning)

            Else

                errSave = Save(CInt(fglist.get_ValueMatrix(Ir, colPId)), OwnTrans).Trim
                If errSave <> "" Then
                    OwnTrans.Rollback()
                    ' This branch is reached only when errStr is "", so the IIf always picks
                    ' errSave alone.
                    fglist.Item(Ir, colErrDesc) = IIf(errStr = "", errSave, errStr + " - " + errSave) + " " + ErrorList(1).ERmsg + " " + ErrorList(0).ERmsg
                    ErrSaveCount = ErrSaveCount + 1
                    fglist.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Ir, colSel, Ir, fglist.Cols - 1, clrWarning)
                    fglist.Item(Ir, colStatus) = OldStatus
                End If
            End If
            ' Every rollback above leaves errStr or errSave non-empty, so a commit never follows a
            ' rollback on the same row.
            If errSave = "" And errStr = "" Then
                OwnTrans.Commit()
                MarkSelectRow(Ir, False)
                fglist.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Ir, colRowId, Ir, fglist.Cols - 1, clrFullOK)
                fglist.set_RowData(Ir, clrFullOK)
                fglist.Item(Ir, colStatus) = True
            End If

        Next Ir
        Catch
            ' A committed or rolled-back SqlTransaction has no Connection, so only the transaction
            ' still open is rolled back; rethrowing surfaces the error as e.Error in
            ' RunWorkerCompleted.
            If OwnTrans IsNot Nothing AndAlso OwnTrans.Connection IsNot Nothing Then OwnTrans.Rollback()
            Throw
        Finally
        sqlstr = " If EXISTS( SELECT name, is_disabled FROM sys.triggers WHERE name Like '%GoodPriceType_checkTadil%' AND is_disabled = 1  )" & vbCrLf & _
                 "            ENABLE  TRIGGER dbo.GoodPriceType_checkTadil ON dbo.GoodPriceTypeH; "
        Res = SQLLib.ExecuteX(sqlstr, False, 0, False, True, REcError, Nothing)
        End Try
        ' Res here comes from re-enabling the trigger; a result of -2 or lower marks the run as
        ' cancelled.
        If Res <= -2 Then
            e.Cancel = True

        End If
        ' Shown after the loop whether or not any row failed; an early exit or an exception skips
        ' it.
        MsgBox("اسناد همگی صادر شدند ابتدا شرح خطا چک و در صورت خطای سیستمی ردیف های قرمز دوباره انتخاب و صادر گردند")

    End Sub

    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' An error, a cancelled run or a finished run re-enables the panels.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' e.Error holds the exception rethrown by DoWork's Catch. Only the cancelled branch leaves
        ' the cursor as it is. In the last branch the completion label replaces the earlier text.
        If Not (e.Error Is Nothing) Then
            MessageBox.Show(e.Error.Message)
            Me.Cursor = Cursors.Default
            SpltMain.Panel2.Enabled = True
            SplitContainer1.Panel1.Enabled = True

        ElseIf e.Cancelled = True Then

            LblState.Text = "انصراف"
            SpltMain.Panel2.Enabled = True
            SplitContainer1.Panel1.Enabled = True
        Else
            Me.Cursor = Cursors.Default
            LblState.Text = "انصراف"
            SpltMain.Panel2.Enabled = True
            SplitContainer1.Panel1.Enabled = True

            LblState.Text = "اتمام عملیات"
        End If
    End Sub


    ''' <summary>
    ''' Sets or clears Sel on every data row, including rows already issued, so ticking ChkAll and
    ''' running the batch processes them again.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        For Ir As Integer = 1 To fglist.Rows - 1
            If ChkAll.Checked Then
                fglist(Ir, colSel) = True
            Else
                fglist(Ir, colSel) = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the end-year procedure with the to-date converted by DtoN, system code, user and the
    ''' quoted inventory list, all in one transaction; no grid row is needed. It commits and rolls
    ''' back the same way as okbutton_Click.
    ''' </summary>
    Private Sub cmdTadilEndYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTadilEndYear.Click
        Me.Cursor = Cursors.WaitCursor
        If Not UserAcR.IsWrite Then
            JMPUB.Message.Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        SpltMain.Panel2.Enabled = False
        SplitContainer1.Panel1.Enabled = False


        Dim SqlStr As String = ("I_spDRTadilEndYearInsert  " & DateConvert.DtoN(TxtTdate.Text).ToString & "," & objConnect.SystemCode.ToString & "," & MyUserCode.ToString & ",'") + Replace(Convert.ToString(ChkComboInv.EditValue), "'", "''") + "'"


        Dim MyTrans As SqlClient.SqlTransaction
        MyTrans = MyCn.BeginTransaction
        Dim SaveOK As Boolean = True
        Dim Res As Integer = SQLLib.ExecuteX(SqlStr, False, 0, False, True, 0, TransObj:=MyTrans)
        If Res >= 0 Then
            MyTrans.Commit()
            SaveOK = False
            MsgBox("عمليات انجام شد ", MsgBoxStyle.OkOnly)
            SpltMain.Panel2.Enabled = True
            SplitContainer1.Panel1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If SaveOK Then
            MyTrans.Rollback()
            SaveOK = False
        End If
        SpltMain.Panel2.Enabled = True
        SplitContainer1.Panel1.Enabled = True

        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
#End Region
#End Region
