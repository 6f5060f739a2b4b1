' Edits temporary price circulars: header rows in GoodPriceTypeHT and per-good rows in
' GoodPriceTypeT, each row holding three prices. Applying a draft copies it into GoodPriceTypeH
' and GoodPriceType and marks the draft with State 1. HeaderSource holds the draft headers; moving
' through them fills the header controls and, through txtPId_TextChanged, reloads FlexDetail via
' Recovery_Form and ReportFG_ThisForm. Goods are picked from FlexGood, which is filled from the
' checked provider groups. Every FlexDetail row carries a flag (NOEDIT, ADD, EDIT, DELETE) that
' Save_Form turns into SQL inside one transaction, while Apply_Form needs CheckBeforApply and
' NoValidForApply to pass first.
Imports JMPUB.Pub1
Imports JMPUB
Imports System.Data.SqlClient

Partial Friend Class frmCircularPriceTemp
    ''' <summary>
    ''' Rights for access code 97, read on load; IsWrite gates New, Save, copy-as-new and Apply, and
    ''' IsDel gates Delete.
    ''' </summary>
    Private UserAcR As typAccess
    ''' <summary>
    ''' Rights for access code 96; only its IsWrite is checked, in TlbApply_Click, after the other
    ''' apply checks have passed.
    ''' </summary>
    Private UserApplyAcR As typAccess
    ''' <summary>
    ''' Column indexes into FlexDetail; Save_Form, Apply_Form and the key handlers read cells by
    ''' these numbers, while ReportFG_ThisForm fills cells by column name, so both must agree with
    ''' the grid layout.
    ''' </summary>
    Private Const ClRowId As Short = 0
    Private Const ClGoodCode As Short = 1
    Private Const ClGoodName As Short = 2
    Private Const ClCountUnit As Short = 3
    Private Const ClGName As Short = 4
    Private Const ClPfprice As Short = 5
    Private Const ClPsprice As Short = 6
    Private Const ClPuprice As Short = 7
    ''' <summary>
    ''' Row state: NOEDIT for rows loaded from the database, ADD for new rows, EDIT for changed
    ''' rows, DELETE for rows hidden by the Delete or Back key.
    ''' </summary>
    Private Const ClFlag As Short = 8
    ''' <summary>
    ''' PId of the stored detail row; a blank value means the row was never saved, so a DELETE just
    ''' drops it and an EDIT or ADD inserts it.
    ''' </summary>
    Private Const ClPId As Short = 9
    ''' <summary>
    ''' Provider groups (GoodGroup rows with a Capacity) bound to the chkProvider list.
    ''' </summary>
    Dim providerQuery As DataTable
    Dim providerGoodDataTable As DataTable
    ''' <summary>
    ''' Last filter description, put back into Dsc_Srch.fvpDesc before each filter dialog so the
    ''' dialog starts from the previous choice.
    ''' </summary>
    Dim OldfvpDesc As String
    ''' <summary>
    ''' Caption returned by the filter dialog and shown as the form title.
    ''' </summary>
    Dim FilCaption As String
    ''' <summary>
    ''' Clipboard buffer shared by CopyRows and PastRows; each inner list holds one FlexGood row's
    ''' cell texts, starting at grid column 1.
    ''' </summary>
    Dim CopyData As New List(Of List(Of String))
    ''' <summary>
    ''' Field names that bind chkProvider: the display text comes from GName and the value from GID.
    ''' </summary>
    Private Shared providerCodeFieldName As String = "GID"
    Private Shared providerNameFieldName As String = "GName"
    Private Shared providerGoodCodeFieldName As String = "GoodCode"
    Private Shared providerGoodNameFieldName As String = "GoodName"


    ''' <summary>
    ''' Parses the text with the invariant culture and Float style (sign, decimal point, exponent;
    ''' no thousands separators) and writes it back out in canonical form, so only a number is
    ''' placed in SQL text. For example " 12.50 " becomes "12.50". Empty or non-numeric text raises
    ''' FormatException, which in Save_Form and Apply_Form jumps to their error handlers and rolls
    ''' back the transaction.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal text As String) As String
        Return Decimal.Parse(text.Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Clears the shared search condition and description so that a later load starts unfiltered.
    ''' </summary>
    Private Sub frmCircularPrice_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""
    End Sub

    Private Sub frmCircularPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dsc_Srch.fvpCond = ""
        Dsc_Srch.fvpDesc = ""
        ' The two rights are read once per load; later permission changes take effect only when
        ' the form is opened again.
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 97)
        UserApplyAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 96)

        ' Draft headers ordered by FromDate and then PId; binding them raises CurrentChanged,
        ' which fills the header controls.
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeHT", "", , "FromDate,PId")
        ' Handles pending window messages so the form can paint between the database loads.
        Application.DoEvents()
        GoodSource.DataSource = SQLLib.SelectX("Select GoodCode,GoodName,CountUnit,GName From GoodV where catcode =11", , "GoodCode")
        ' Only groups with a non-null Capacity are offered as providers.
        providerQuery = SQLLib.SelectX(" SELECT GID,GName FROM dbo.GoodGroup WHERE Capacity IS NOT NULL ")
        fillProviders(providerQuery)
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        ' Checking every provider changes EditValue, so chkProvider_EditValueChanged fills
        ' FlexGood with the goods of all those groups.
        chkProvider.CheckAll()
        FlexPriceHistory.DataSource = Nothing
        ' Sizes the form to its parent's client area less fixed margins, which requires the form
        ' to be hosted in a parent form.
        Me.Height = Me.ParentForm.ClientSize.Height - 230
        Me.Width = Me.ParentForm.ClientSize.Width - 40

    End Sub

    Private Sub fillProviders(ByVal providerQuery As DataTable)
        chkProvider.Properties.DataSource = providerQuery
        chkProvider.Properties.DisplayMember = providerNameFieldName
        chkProvider.Properties.ValueMember = providerCodeFieldName
    End Sub

    ''' <summary>
    ''' Copies the current header row into the controls; the date columns hold numbers and are
    ''' converted to text with DateConvert.NtoD. Setting txtPId.Text raises txtPId_TextChanged,
    ''' which reloads the detail rows only while txtPId is disabled.
    ''' </summary>
    Private Sub HeaderSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderSource.CurrentChanged
        txtPId.Text = HeaderSource.Current("PId")
        mskindate.Text = DateConvert.NtoD(HeaderSource.Current("InDate"))
        mskFromdate.Text = DateConvert.NtoD(HeaderSource.Current("FromDate"))
        mskTodate.Text = DateConvert.NtoD(HeaderSource.Current("ToDate"))
        txtPref.Text = Tools.NullCheck(HeaderSource.Current("Pref"), "")
        TxtUserS.Text = Tools.NullCheck(HeaderSource.Current("UserCodeS"), "")
        TxtUserA.Text = Tools.NullCheck(HeaderSource.Current("UserCodeA"), "")
        TxtUserNameS.Text = Tools.NullCheck(HeaderSource.Current("UserNameS"), "")
        TxtUserNameA.Text = Tools.NullCheck(HeaderSource.Current("UserNameA"), "")
        ' State maps directly to the combo index: 0 is an editable draft, and any other value
        ' blocks Save, Delete and Apply.
        cmbStatus.SelectedIndex = HeaderSource.Current("State")

    End Sub

    ''' <summary>
    ''' Loads the detail rows of one circular into FlexDetail, tagging each row 'NOEDIT' so
    ''' Save_Form skips it until it is edited or deleted. When a search condition is set,
    ''' HeaderSource is filtered to the distinct PIds returned by the fvpDesc query; with no
    ''' condition the filter is removed. The select text is the same in every branch; only the
    ''' handling of the header filter differs.
    ''' </summary>
    Private Sub Recovery_Form(ByVal PId As Integer)
        FlexDetail.Rows = 1

        Dim SelectCmd As String
        Dim PIdst As String
        Dim tbl As DataTable
        ' A Nothing or blank condition both mean "no filter", so the header list shows every
        ' draft.
        If Dsc_Srch.fvpCond Is Nothing Then
            SelectCmd = "Select GP.*,G.GoodName,G.CountUnit,G.GName,'NOEDIT' as Flag From GoodPriceTypeT GP Left Outer Join GoodV G on GP.GoodCode = G.GoodCode"
            HeaderSource.RemoveFilter()
        Else
            If Dsc_Srch.fvpCond.Trim = "" Then
                SelectCmd = "Select GP.*,G.GoodName,G.CountUnit,G.GName,'NOEDIT' as Flag From GoodPriceTypeT GP Left Outer Join GoodV G on GP.GoodCode = G.GoodCode "
                HeaderSource.RemoveFilter()
            Else
                ' If the fvpDesc query returns no rows, the existing header filter is left
                ' unchanged.
                SelectCmd = "Select GP.*,G.GoodName,G.CountUnit,G.GName,'NOEDIT' as Flag From GoodPriceTypeT GP Left Outer Join GoodV G on GP.GoodCode = G.GoodCode "
                tbl = SQLLib.SelectX("Select Distinct PId   From (" & Dsc_Srch.fvpDesc & ") T")
                If tbl.Rows.Count > 0 Then
                    PIdst = DevTools.ConvertTblToSTr(tbl)
                    HeaderSource.Filter = "PId In ( " & PIdst & " )"
                End If
            End If
        End If
        ' Find returns -1 when the PId is not in the (possibly filtered) list; the position then
        ' stays where it was, but the rows for PId are still loaded below.
        Dim pos As Integer = HeaderSource.Find("PId", PId)
        If pos >= 0 Then HeaderSource.CurrencyManager.Position = pos
        ' Builds "select ... Where GP.PId = n Order By GP.GoodCode", so the rows appear sorted by
        ' goods code.
        ReportFG_ThisForm(SelectCmd, FlexDetail, "GP.PId = " & PId.ToString(), , False, False, , , "GP.GoodCode")
        txtPId.Text = HeaderSource.Current("PId")
    End Sub

    ''' <summary>
    ''' Saves the draft shown on the form. Dates, Pref, row count and State are checked first, then
    ''' an advisory price check runs against the active price lists. The header is inserted (with a
    ''' new PId) or updated, and each flagged row is turned into a DELETE, UPDATE or INSERT in the
    ''' same transaction. Any negative ExecuteX result or runtime error rolls everything back and
    ''' returns False.
    ''' </summary>
    Private Function Save_Form(ByRef fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) As Boolean
        Dim ErrLevel As Short
        On Error GoTo MyErrorHandler
        Save_Form = False
        Dim qry As String
        Dim OpenTransaction As Boolean
        Dim LastPriceTypH As DataTable
        Dim PId As String
        Dim i As Integer
        Dim MyTrans As SqlTransaction
        Dim insert As Boolean
        Dim CountInsert As Long
        Dim GoodPriceHistoryData As DataTable
        Dim str As String = ""
        ' A negative DtoN result is treated as unparseable date text.
        If (DateConvert.DtoN(mskindate.Text) < 0) Then
            MsgBox("تاریخ اشتباه است")
            mskindate.Focus()
            Exit Function
        End If
        If (DateConvert.DtoN(mskFromdate.Text) < 0) Then
            MsgBox("تاریخ  شروع اشتباه است")
            mskFromdate.Focus()
            Exit Function
        End If
        If (DateConvert.DtoN(mskTodate.Text) < 0) Then
            MsgBox("تاریخ  پایان اشتباه است")
            mskTodate.Focus()
            Exit Function
        End If
        ' An empty Pref becomes 0 so that SqlNumber can format it.
        If Trim(txtPref.Text) = "" Then txtPref.Text = "0"
        ' Row 0 is the fixed header, so fewer than 2 rows means no goods; hidden DELETE rows still
        ' count here.
        If FlexDetail.Rows < 2 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Function
        End If
        ' Only State 0 (an unapplied draft) may be saved; applied circulars must be issued as a
        ' new draft.
        If cmbStatus.SelectedIndex <> 0 Then
            MsgBox("این بخشنامه اعمال گردیده حذف یااصلاح آن امکان پذیر نمی باشدلطفا بخشنامه جدید ثبت گردد")
            Exit Function
        End If
        ' fgList and FlexDetail are the same grid at the only call site; column 1 is the goods
        ' code and 5, 6, 7 are the three prices. Each good's history contains the price lists
        ' active today (see GoodPriceHistory).
        For i = 1 To fgList.Rows - 1
            GoodPriceHistoryData = Me.GoodPriceHistory(FlexDetail.TextMatrix(i, 1), CStr(CInt(objYear.Financyear) - 2) & "/01/01", DateConvert.NtoD(objYear.EndDate))
            Dim row As DataRow
            For Each row In GoodPriceHistoryData.Rows
                ' A good is listed once if any two of its three entered prices equal the matching
                ' prices of an active list. For example, with an active list of 100/120/90 and
                ' grid values 100/120/95, the first test matches and " - code" is appended. The
                ' comparison is on text, so both sides must be formatted the same way to match.
                If row("Pfprice").ToString() = FlexDetail.TextMatrix(i, 5) And row("Psprice").ToString() = FlexDetail.TextMatrix(i, 6) And Not str.Contains(FlexDetail.TextMatrix(i, 1)) Then
                    str = str & " - " & FlexDetail.TextMatrix(i, 1)
                End If
                If row("Puprice").ToString() = FlexDetail.TextMatrix(i, 7) And row("Psprice").ToString() = FlexDetail.TextMatrix(i, 6) And Not str.Contains(FlexDetail.TextMatrix(i, 1)) Then
                    str = str & " - " & FlexDetail.TextMatrix(i, 1)
                End If
                If row("Pfprice").ToString() = FlexDetail.TextMatrix(i, 5) And row("Puprice").ToString() = FlexDetail.TextMatrix(i, 7) And Not str.Contains(FlexDetail.TextMatrix(i, 1)) Then
                    str = str & " - " & FlexDetail.TextMatrix(i, 1)
                End If
            Next

        Next
        ' The message is only a warning; the save continues.
        If str <> "" Then
            MsgBox("قیمت کالای" & str & " طبق آخرین بخشنامه موجود 2 قیمت یکی می باشد لطفا جهت ثبت صحیح بخشنامه با سوابق قیمتی کالا چک گردد")
        End If
        PId = txtPId.Text
        OpenTransaction = True
        ' Commits any cell still being edited so that AfterEdit sets its flag before the rows are
        ' read.
        FlexDetail.FinishEditing()
        MyTrans = MyCn.BeginTransaction()
        ' The placeholder text written by ToolStripNew_Click and ToolStripSimNew_Click marks a
        ' header that is not stored yet.
        If PId = "جدید" Then
            ' UPDLOCK with HOLDLOCK keeps the range locked until commit, so two concurrent saves
            ' cannot read the same maximum and allocate the same PId.
            LastPriceTypH = SQLLib.SelectX("Select Max(PId) As PId From GoodPriceTypeHT WITH (UPDLOCK, HOLDLOCK) ", MyTrans)
            ' An empty table gives a NULL maximum, so numbering starts at 1.
            If IsDBNull(LastPriceTypH.Rows.Item(0).Item("PId")) Then
                PId = "1"
            Else
                PId = (LastPriceTypH.Rows.Item(0).Item("PId") + 1).ToString()
            End If
            qry = " INSERT INTO  GoodPriceTypeHT (PId,InDate,FromDate,ToDate,Pref,UserCodeS,UserNameS,State) VALUES ("
            ' The saver's code and name are recorded; the name has its single quotes doubled.
            ' State is always 0 here because of the earlier check.
            qry = qry & PId & "," & DateConvert.DtoN(mskindate.Text) & "," & DateConvert.DtoN(mskFromdate.Text) & "," & DateConvert.DtoN(mskTodate.Text) & "," & SqlNumber(txtPref.Text) & "," & MyUserCode & ",'" & Replace(MyUserName, "'", "''") & "'," & cmbStatus.SelectedIndex & ")"
            insert = True
        Else
            qry = " UPDATE GoodPriceTypeHT SET "
            ' An update leaves State and the applier columns untouched.
            qry = qry & "InDate =" & DateConvert.DtoN(mskindate.Text) & ", FromDate =" & DateConvert.DtoN(mskFromdate.Text) & ", ToDate =" & DateConvert.DtoN(mskTodate.Text) & ", Pref =" & SqlNumber(txtPref.Text) & " , UserCodeS =" & MyUserCode & " , UserNameS ='" & Replace(MyUserName, "'", "''") & "'"
            qry = qry & " Where PId =" & PId
            insert = False
        End If
        ' SQLLib.ExecuteX reports failure as a negative count, which sends control to the
        ' rollback.
        CountInsert = SQLLib.ExecuteX(qry, , , False, True, , MyTrans)
        If CountInsert < 0 Then GoTo MyRollbackHandler

        ' The VB For limit is evaluated only once, so after RemoveItem shifts the rows up, the
        ' check below stops the loop once i passes the new last row.
        For i = 1 To fgList.Rows - 1
            ' Needed because rows removed at the lines below shrink the grid while the For limit
            ' stays fixed.
            If i > fgList.Rows - 1 Then Exit For
            If fgList.TextMatrix(i, ClFlag) = "NOEDIT" Then
                GoTo ContinueFor
            End If
            ' A deleted row that was never stored only has to leave the grid; i -= 1 makes the
            ' loop revisit the row that moved into this index.
            If fgList.TextMatrix(i, ClFlag) = "DELETE" And fgList.TextMatrix(i, ClPId) = "" Then
                fgList.RemoveItem(i)
                i -= 1
                GoTo ContinueFor
            End If
            ' Stored rows are identified by PId together with GoodCode, so a good appears at most
            ' once per circular.
            If fgList.TextMatrix(i, ClFlag) = "DELETE" And fgList.TextMatrix(i, ClPId) <> "" Then
                qry = "DELETE From GoodPriceTypeT Where PId=" & SqlNumber(fgList.TextMatrix(i, ClPId)) & "And GoodCode ='" & Replace(fgList.TextMatrix(i, ClGoodCode), "'", "''") & "'"
                If SQLLib.ExecuteX(qry, , , False, , , MyTrans) < 0 Then GoTo MyRollbackHandler

            ElseIf fgList.TextMatrix(i, ClFlag) = "EDIT" And fgList.TextMatrix(i, ClPId) <> "" Then
                ' A changed stored row has its three prices overwritten in place.
                qry = "UPDATE GoodPriceTypeT SET " & " Pfprice=" & SqlNumber(fgList.TextMatrix(i, ClPfprice)) & " ,Psprice=" & SqlNumber(fgList.TextMatrix(i, ClPsprice)) & " ,Puprice=" & SqlNumber(fgList.TextMatrix(i, ClPuprice)) & " WHERE PId=" & SqlNumber(fgList.TextMatrix(i, ClPId)) & "And GoodCode ='" & Replace(fgList.TextMatrix(i, ClGoodCode), "'", "''") & "'"
                If SQLLib.ExecuteX(qry, , , False, , , MyTrans) < 0 Then GoTo MyRollbackHandler

            ElseIf fgList.TextMatrix(i, ClFlag) = "EDIT" Or fgList.TextMatrix(i, ClFlag) = "ADD" Then
                ' New rows (and edited rows without a stored PId) are inserted under the header
                ' PId, which for a new draft is the number allocated above.
                qry = "INSERT GoodPriceTypeT( GoodCode,Pfprice,Psprice,Puprice,PId) Values('" & Replace(fgList.TextMatrix(i, ClGoodCode), "'", "''") & "', " _
                                                    & SqlNumber(fgList.TextMatrix(i, ClPfprice)) & " ," & SqlNumber(fgList.TextMatrix(i, ClPsprice)) & " ," _
                                                    & SqlNumber(fgList.TextMatrix(i, ClPuprice)) & " ," & PId & ")"
                If SQLLib.ExecuteX(qry, , , , , , MyTrans) < 0 Then GoTo MyRollbackHandler
            End If
ContinueFor:
        Next i
        ' Grid flags are not reset after the commit; the header list is reloaded and repositioned
        ' instead.
        MyTrans.Commit()
        OpenTransaction = False
        Save_Form = True
        ' Reloading rebinds HeaderSource, and the lines below move it back to the saved circular.
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeHT", "", , "FromDate,PId")

        If insert Then
            HeaderSource.CurrencyManager.Position = HeaderSource.Find("PId", PId)
        Else
            HeaderSource.CurrencyManager.Position = HeaderSource.Find("PId", txtPId.Text)
        End If

        ' Renumbers the RowId column after rows have been removed from the grid.
        Tools.insertRowNumberOLE(fgList)
        Exit Function
' Error codes are classified by the SQLLib checks, then control falls into the rollback section
' below.
MyErrorHandler:

        If Not SQLLib.CheckAdoErr(Err, ErrLevel) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If

MyRollbackHandler:

        ' A failure before BeginTransaction leaves MyTrans as Nothing, so only the error message
        ' is pushed.
        If MyTrans IsNot Nothing Then
            Save_Form = False
            MyTrans.Rollback()
            OpenTransaction = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)

        DevTools.QueryErrors(False)
        Cursor = Cursors.Default
        Exit Function

    End Function

    ''' <summary>
    ''' Runs "viewName Where Cluase Order By OrderCluase" on the main connection, or on the second
    ''' one when UseSecondCnn is set, and copies each result row into VSList. Every grid column with
    ''' a non-blank Name takes the same-named field (trimmed, DBNull becomes ""), and a "RowId"
    ''' column takes the grid row number. A missing field raises an error that names the column in
    ''' the message.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String,
  ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic,
  Optional ByRef Cluase As String = "",
  Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef OrderCluase As String = "") As Boolean
        On Error GoTo MyErrorHandler
        ReportFG_ThisForm = False
        Dim tbl As DataTable
        Dim cmd As String
        Dim FldValue As String
        Dim rowst As Short
        Dim j As Integer
        ' With Append the new rows follow the existing ones; otherwise the grid is resized to hold
        ' only the header and the result. For example, Append False with 3 result rows gives Rows
        ' = 4, filled at rows 1 to 3.
        If Not Append Then
            rowst = 0
        Else
            rowst = VSList.Rows - 1
        End If
        If TableNameFlag Then
            cmd = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            cmd = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If TableNameFlag Then
            cmd = cmd & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        Else
            cmd = cmd & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
        End If
        If UseSecondCnn = True Then
            tbl = SQLLib.SelectX(cmd, , , , , , True)
        Else
            tbl = SQLLib.SelectX(cmd)
        End If
        If tbl.Rows.Count = 0 Then MsgBox("اطلاعاتی موجود نیست", vbCritical, "توجه")
        ' An empty result shows a message and leaves only the header row.
        VSList.Rows = tbl.Rows.Count + rowst + 1
        Dim i As Integer
        i = 1 + rowst
        Dim row As DataRow
        For Each row In tbl.Rows
            For j = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(j).Name) <> "" Then
                    ' Row numbers continue from the existing rows when appending, because i starts
                    ' at rowst + 1.
                    If Trim(VSList.ColumnCollection(j).Name) = "RowId" Then
                        VSList(i, j) = i
                    Else
                        If Not IsDBNull(row(Trim(VSList.ColumnCollection(j).Name))) Then
                            FldValue = Trim(row(Trim(VSList.ColumnCollection(j).Name)))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, j, i, j) = FldValue
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, j, i, j) = ""
                        End If
                    End If
                End If
            Next j
            i += 1
        Next
        tbl.Dispose()
        VSList.Rows = i
        Return True
MyErrorHandler:
        If ErrLevel > 0 Then
            If Not SQLLib.CheckAdoErr(Err, ErrLevel) Then
                If Not SQLLib.CheckVBErr(ErrLevel) Then
                    PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            PushErr("Field ( " & Trim(VSList.ColKey(j)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Prepares an empty draft: placeholder PId, today's date for the issue and start dates, the
    ''' fiscal year end as the end date, State 0 and an empty grid.
    ''' </summary>
    Private Sub ToolStripNew_Click(sender As Object, e As EventArgs) Handles ToolStripNew.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه جدید نداريد")

            Exit Sub
        End If
        txtPId.Text = "جدید"
        mskindate.Text = Pub1.curDate
        mskFromdate.Text = Pub1.curDate
        cmbStatus.SelectedIndex = 0
        TxtUserNameA.Text = ""
        TxtUserA.Text = ""
        TxtUserNameS.Text = ""
        TxtUserS.Text = ""
        ' The end date defaults to objYear.EndDate, converted from its numeric form.
        mskTodate.Text = DateConvert.NtoD(objYear.EndDate)
        FlexDetail.Rows = 1
        txtPref.Text = ""
    End Sub

    ''' <summary>
    ''' Returns the price rows for one good from the applied tables (GoodPriceTypeH and
    ''' GoodPriceType), limited to lists whose FromDate to ToDate range contains today as computed
    ''' by dbo.SDateN(GETDATE()), newest first.
    ''' </summary>
    Private Function GoodPriceHistory(ByVal GoodCode As String, ByVal FromDate As String, ByVal ToDate As String) As DataTable
        Dim cmd As String = ""
        Dim tbl As DataTable
        cmd = "DECLARE @Date INT = dbo.SDateN(GETDATE())"
        ' The goods code is trimmed and has its single quotes doubled before it is placed in the
        ' literal.
        cmd = cmd & "SELECT GPH.PId,FromDate,ToDate,dbo.NtoD(FromDate) AS StrFormDate,dbo.NtoD(ToDate) AS StrToDate,GP.GoodCode,G.GoodName, Pfprice, Psprice, Puprice FROM dbo.GoodPriceTypeH GPH INNER JOIN dbo.GoodPriceType GP ON GP.PId = GPH.PId Left Outer Join GoodV G On G.GoodCode=GP.GoodCode WHERE GP.goodcode='" & Replace(GoodCode.Trim(), "'", "''") & "' AND @Date between GPH.FromDate And GPH.ToDate ORDER BY FromDate DESC ,GPH.PId DESC ,Pfprice DESC "
        tbl = SQLLib.SelectX(cmd)
        GoodPriceHistory = tbl
        ' Disposing a DataTable does not clear its rows, so the returned table still holds the
        ' result.
        tbl.Dispose()
    End Function

    ''' <summary>
    ''' Enter on a goods row adds that good to FlexDetail or, if it is already there, jumps to it,
    ''' so each good appears once per circular. Editing then starts in the first price column.
    ''' </summary>
    Private Sub FlexGood_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles FlexGood.KeyDown

        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            ' Searches the ClGoodCode column from row 1 for the good in FlexGood column 0; -1
            ' means not found.
            i = FlexDetail.FindRow(FlexGood.TextMatrix(FlexGood.Row, 0), 1, ClGoodCode)

            ' The new row is flagged ADD so that Save_Form inserts it and AfterEdit does not
            ' change it to EDIT.
            If i = -1 Then
                FlexDetail.Rows = FlexDetail.Rows + 1
                FlexDetail.TopRow = FlexDetail.Rows - 1

                FlexDetail.Row = FlexDetail.Rows - 1
                FlexDetail.TextMatrix(FlexDetail.BottomRow, ClGoodCode) = CStr(FlexGood.Item(FlexGood.Row, 0))
                FlexDetail.TextMatrix(FlexDetail.BottomRow, ClGoodName) = CStr(FlexGood.Item(FlexGood.Row, 1))
                FlexDetail.TextMatrix(FlexDetail.BottomRow, ClCountUnit) = CStr(FlexGood.Item(FlexGood.Row, 2))
                FlexDetail.TextMatrix(FlexDetail.BottomRow, ClGName) = CStr(FlexGood.Item(FlexGood.Row, 3))
                FlexDetail.TextMatrix(FlexDetail.BottomRow, ClFlag) = "ADD"
                ' Stepping to the previous row and back makes the grid raise its row-change events
                ' for the new row, which loads its price history.
                FlexDetail.Row = FlexDetail.Rows - 2
                FlexDetail.Row = FlexDetail.Rows - 1
                FlexDetail.Col = 5
                FlexDetail.StartEditing()

            Else
                ' A row that is already present is reused, so its flag stays as it was until
                ' edited.
                FlexDetail.Row = i
                FlexDetail.Col = 5
                FlexDetail.StartEditing()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Any edit turns a loaded row into EDIT; ADD rows keep their flag so they are inserted, not
    ''' updated.
    ''' </summary>
    Private Sub FlexDetail_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.AfterEdit
        If FlexDetail.Item(e.Row, ClFlag) <> "ADD" Then
            FlexDetail.TextMatrix(e.Row, ClFlag) = "EDIT"

        End If

    End Sub

    ''' <summary>
    ''' Deleting only hides the row and flags it; the database change happens at save time.
    ''' </summary>
    Private Sub FlexDetail_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles FlexDetail.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            ' Hidden rows still count toward Rows and remain findable by FindRow.
            FlexDetail.RowHidden(FlexDetail.Row) = True
            FlexDetail.TextMatrix(FlexDetail.Row, ClFlag) = "DELETE"

        End If
        ' Enter on a filled cell moves to the next editable column through nextCol.
        If e.KeyCode = Keys.Enter And FlexDetail.TextMatrix(FlexDetail.Row, FlexDetail.Col).Trim() <> "" Then
            nextCol(FlexDetail, (FlexDetail.Row), (FlexDetail.Col))

        End If

    End Sub

    ''' <summary>
    ''' Saves only with write rights, and only when the start date is not before today unless
    ''' objConnect.DeveloperFlag is set; a rejected start date is cleared.
    ''' </summary>
    Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد")

            Exit Sub
        End If
        ' Compares the numeric form of the start date with Pub1.curDateN.
        If (DateConvert.DtoN(mskFromdate.Text) < Pub1.curDateN) AndAlso Not objConnect.DeveloperFlag Then
            Msg("به دلیل قیمت گذاری انبار به تاریخ قبل صدور بخشنامه امکان پذیر نیست ")
            mskFromdate.Text = ""
            Exit Sub
        End If

        If Save_Form(FlexDetail) Then MsgBox(".ثبت موقت انجام گرديد", vbMsgBoxRight)
    End Sub

    ''' <summary>
    ''' Key code 13 is Enter, which moves focus on to the issue date.
    ''' </summary>
    Private Sub txtPId_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPId.KeyUp
        If e.KeyCode = 13 Then mskindate.Focus()
    End Sub

    ''' <summary>
    ''' Used after TlbLoad_Click has enabled the box: leaving it disables the box again and loads
    ''' the typed circular. An unknown PId shows a message and leaves the form as it is.
    ''' </summary>
    Private Sub txtPId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPId.LostFocus
        Dim rowIndex As Integer
        txtPId.Enabled = False
        rowIndex = HeaderSource.Find("PId", txtPId.Text)
        If rowIndex = -1 Then
            MsgBox("بخش نامه فوق موجود نیست")

            Exit Sub
        End If
        ' Moves the header list to the typed PId before loading its rows.
        HeaderSource.CurrencyManager.Position = HeaderSource.Find("PId", txtPId.Text)
        Recovery_Form(HeaderSource.Current("PId"))

    End Sub

    ''' <summary>
    ''' Reloads the detail rows when the header moves, but only while txtPId is disabled (not being
    ''' typed into) and holds a number, so the new-draft placeholder never triggers a load.
    ''' </summary>
    Private Sub txtPId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPId.TextChanged
        If txtPId.Text <> "جدید" And IsNumeric(txtPId.Text) And Not txtPId.Enabled Then Recovery_Form(HeaderSource.Current("PId"))
    End Sub

    ''' <summary>
    ''' Deletes a stored draft after confirmation, in a transaction. It needs delete rights, State 0
    ''' and a numeric PId.
    ''' </summary>
    Private Sub ToolStripDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDelete.Click
        Dim myTrans As System.Data.SqlClient.SqlTransaction
        Dim TranBegin As Boolean
        Dim ErrLevel As Short
        Dim delId As Integer
        If Not UserAcR.IsDel Then
            Msg("اجازه حذف نداريد")

            Exit Sub
        End If
        If cmbStatus.SelectedIndex <> 0 Then
            MsgBox("این بخشنامه اعمال گردیده حذف یااصلاح آن امکان پذیر نمی باشد")
            Exit Sub
        End If

        ' The placeholder or any non-integer text means the draft was never stored.
        If txtPId.Text = "جدید" OrElse Not Integer.TryParse(txtPId.Text.Trim(), delId) Then
            MsgBox("بخش نامه فوق هنوز ثبت نشده است")
            Exit Sub
        End If
        If (MsgBox("آیا میخواهید بخش نامه فوق حذف گردد؟", vbYesNo, "توجه") = MsgBoxResult.Yes) Then
            myTrans = MyCn.BeginTransaction
            TranBegin = True
            ' Only the header row is deleted here, matched by its PId.
            If SQLLib.ExecuteX("Delete From GoodPriceTypeHT Where PId =" & delId, , , False, True, , myTrans) < 0 Then GoTo MyRollbackHandler
            myTrans.Commit()

            TranBegin = False
            MsgBox("حذف انجام شد")
        End If
        ' Runs whether or not the user confirmed; it rebinds the list and steps back one header.
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeHT", "", , "FromDate,PId")
        HeaderSource.MovePrevious()
        Exit Sub

MyRollbackHandler:

        If TranBegin Then
            myTrans.Rollback()
            TranBegin = False

        End If

        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)

        DevTools.QueryErrors(False)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns the rows on screen into a new draft: the grid is kept, and saving inserts every row
    ''' under a newly allocated PId.
    ''' </summary>
    Private Sub ToolStripSimNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSimNew.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه جدید نداريد")

            Exit Sub
        End If
        txtPId.Text = "جدید"
        mskindate.Text = Pub1.curDate
        mskFromdate.Text = Pub1.curDate
        mskTodate.Text = DateConvert.NtoD(objYear.EndDate)
        cmbStatus.SelectedIndex = 0
        TxtUserNameA.Text = ""
        TxtUserA.Text = ""
        TxtUserNameS.Text = ""
        TxtUserS.Text = ""
        Dim i As Integer
        ' Rows flagged DELETE keep their flag; with a blank PId, Save_Form then just removes them
        ' from the grid.
        For i = 1 To FlexDetail.Rows - 1
            If FlexDetail.TextMatrix(i, ClFlag) <> "DELETE" Then FlexDetail.TextMatrix(i, ClFlag) = "ADD"
            FlexDetail.TextMatrix(i, ClPId) = ""
        Next

        txtPref.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the form and enables txtPId so a circular number can be typed; txtPId_LostFocus does
    ''' the lookup.
    ''' </summary>
    Private Sub TlbLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbLoad.Click
        txtPId.Text = ""
        mskindate.Text = ""
        mskFromdate.Text = ""
        FlexDetail.Rows = 1
        txtPref.Text = ""
        mskTodate.Text = ""
        txtPId.Enabled = True
        txtPId.Focus()

    End Sub

    ''' <summary>
    ''' Moves the cursor to the next visible, editable column right of tCol. At the last column it
    ''' wraps to column 1 and moves down one row, unless tRow is already the last row. For example,
    ''' with 10 columns, tCol 7 and columns 8 and 9 not editable, it wraps to row tRow+1 and stops
    ''' at the first editable column from 1 on.
    ''' </summary>
    Private Sub nextCol(ByRef Vsf As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByRef tRow As Integer, ByRef tCol As Integer)

        Dim Col As Short
        Dim FoundCol As Boolean
        Col = CShort(tCol + 1)
        ' The row is always set from tRow, so wrapping more than once still moves down only one
        ' row.
        If Col = Vsf.Cols Then
            Col = 1
            If Not tRow = Vsf.Rows - 1 Then Vsf.Row = tRow + 1
        End If

        FoundCol = False
        ' Scans column by column until one is both visible and editable.
        While Not FoundCol
            If Not Vsf.ColHidden(Col) And Vsf.ColumnCollection(Col).AllowEditing Then
                Vsf.Col = Col
                FoundCol = True

            Else
                Col = CShort(Col + 1)
            End If
            If Col = Vsf.Cols Then
                Col = 1
                If Not tRow = Vsf.Rows - 1 Then
                    Vsf.Row = tRow + 1

                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' EditValue holds the checked provider codes as text; empty text clears the goods grid, while
    ''' a Nothing value leaves it unchanged.
    ''' </summary>
    Private Sub chkProvider_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProvider.EditValueChanged
        If chkProvider.EditValue Is Nothing = False Then
            If String.IsNullOrEmpty(chkProvider.EditValue.ToString()) = False Then
                providerGoodDataTable = getproviderGoodDataTable(chkProvider.EditValue.ToString())
                fillProviderGood(providerGoodDataTable)
            Else
                FlexGood.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the goods of the given groups, plus a false SelectedRow bit column.
    ''' </summary>
    Private Function getproviderGoodDataTable(ByVal providerCode As String) As Data.DataTable
        Dim data As DataTable
        Dim Sqlstr As String
        Sqlstr = "SELECT CAST ('0' AS BIT) AS SelectedRow, GoodCode,GoodName,CountUnit,GName FROM dbo.GoodV WHERE Gid IN ( SELECT * FROM   fnSplitString('@Gid', ',') )"
        ' The codes are placed into the quoted argument of fnSplitString, which splits them on
        ' commas; for example "3,7" gives fnSplitString('3,7', ',').
        Sqlstr = Sqlstr.Replace("@Gid", providerCode)
        data = SQLLib.SelectX(Sqlstr)
        Return data
    End Function

    ''' <summary>
    ''' Binds the goods table to FlexGood and sets the captions of its first three columns.
    ''' </summary>
    Private Sub fillProviderGood(ByVal providerGood As DataTable)
        FlexGood.DataSource = providerGood
        FlexGood.ColumnCollection(0).Caption = "کد کالا"
        FlexGood.ColumnCollection(1).Caption = "نام کالا"
        FlexGood.ColumnCollection(2).Caption = "واحد"
    End Sub

    ''' <summary>
    ''' Opens the report generator as a filter dialog for this form, starting from the previous
    ''' description; the returned caption becomes the form title.
    ''' </summary>
    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TlbFilter.Click

        Dsc_Srch.fvpDesc = OldfvpDesc
        Dim GoodPriceTypeFilterFrm As frmReportGenerator
        GoodPriceTypeFilterFrm = New frmReportGenerator
        GoodPriceTypeFilterFrm.callerForm = Me
        ' callerForm lets the dialog reach this form.
        GoodPriceTypeFilterFrm.outcall(970038, True, ChrW(&H200C) & "تعيين محدوده ", Nothing, OldfvpDesc, True, FilCaption, False)
        Me.Text = FilCaption
    End Sub

    ''' <summary>
    ''' Removes the search condition, the title and the header filter together.
    ''' </summary>
    Private Sub TlbRemFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbRemFilter.Click
        Dsc_Srch.fvpDesc = ""
        Dsc_Srch.fvpCond = ""
        Me.Text = ""
        HeaderSource.RemoveFilter()

    End Sub

    ''' <summary>
    ''' Applies the draft shown on the form. It allocates a new PId in GoodPriceTypeH, inserts the
    ''' header with today's date as InDate, and copies every non-deleted row into GoodPriceType. It
    ''' then marks the draft as applied. The three steps share one transaction, so a failure in any
    ''' of them leaves neither table changed.
    ''' </summary>
    Private Function Apply_Form(ByRef fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) As Boolean
        Dim ErrLevel As Short
        On Error GoTo MyErrorHandler
        Apply_Form = False

        If (DateConvert.DtoN(mskindate.Text) < 0) Then
            MsgBox("تاریخ اشتباه است")
            mskindate.Focus()

            Exit Function
        End If
        If (DateConvert.DtoN(mskFromdate.Text) < 0) Then
            MsgBox("تاریخ  شروع اشتباه است")
            mskFromdate.Focus()

            Exit Function
        End If
        If (DateConvert.DtoN(mskTodate.Text) < 0) Then
            MsgBox("تاریخ  پایان اشتباه است")
            mskTodate.Focus()

            Exit Function
        End If

        If Trim(txtPref.Text) = "" Then txtPref.Text = "0"
        If FlexDetail.Rows < 2 Then
            MsgBox("اقلام  موجود نمی باشد")

            Exit Function
        End If

        Dim qry As String
        Dim OpenTransaction As Boolean
        Dim LastPriceTypH As DataTable
        Dim PId As String
        Dim i As Integer
        Dim InsertCmd As String
        Dim CountInsert As Long
        Dim MyTrans As SqlTransaction

        PId = txtPId.Text
        FlexDetail.FinishEditing()
        MyTrans = MyCn.BeginTransaction()
        OpenTransaction = True

        ' The same locking as in Save_Form, here on the applied-header table, keeps concurrent
        ' applies from taking the same PId.
        LastPriceTypH = SQLLib.SelectX("Select Max(PId) As PId From GoodPriceTypeH WITH (UPDLOCK, HOLDLOCK) ", MyTrans)
        If IsDBNull(LastPriceTypH.Rows.Item(0).Item("PId")) Then
            PId = "1"
        Else
            PId = (LastPriceTypH.Rows.Item(0).Item("PId") + 1).ToString()
        End If
        ' InDate is the current date (curDateN), not the issue date typed on the form.
        InsertCmd = " INSERT INTO  GoodPriceTypeH (PId,InDate,FromDate,ToDate,Pref) VALUES ("

        InsertCmd = InsertCmd & PId & "," & curDateN & "," & DateConvert.DtoN(mskFromdate.Text) & "," & DateConvert.DtoN(mskTodate.Text) & "," & SqlNumber(txtPref.Text) & ")"
        CountInsert = SQLLib.ExecuteX(InsertCmd, , , , True, , MyTrans)
        If CountInsert < 0 Then GoTo MyRollbackHandler


        ' Every visible row is copied; a blank price makes SqlNumber throw, which rolls the whole
        ' apply back.
        For i = 1 To fgList.Rows - 1
            ' Hidden deleted rows are left out of the applied list.
            If fgList.TextMatrix(i, ClFlag) = "DELETE" Then Continue For
            InsertCmd = "INSERT GoodPriceType( GoodCode,Pfprice,Psprice,Puprice,PId) Values('" _
                                                & Replace(fgList.TextMatrix(i, ClGoodCode), "'", "''") & "', " _
                                                & SqlNumber(fgList.TextMatrix(i, ClPfprice)) & " ," & SqlNumber(fgList.TextMatrix(i, ClPsprice)) & " ," _
                                                & SqlNumber(fgList.TextMatrix(i, ClPuprice)) & " ," & PId & ")"
            CountInsert = SQLLib.ExecuteX(InsertCmd, , , , True, , MyTrans)

            If CountInsert < 0 Then GoTo MyRollbackHandler
        Next i

        ' Sets State to 1, records the applier and stores the new applied PId in the draft's Pref
        ' column, linking the draft to its applied list.
        qry = " UPDATE GoodPriceTypeHT SET "
        qry = qry & " Pref =" & PId & " ,State =1 ,UserCodeA =" & MyUserCode & ", UserNameA ='" & Replace(MyUserName, "'", "''") & "'"
        ' The WHERE clause uses the draft's PId from txtPId, because the PId variable now holds
        ' the applied number.
        qry = qry & " Where PId =" & txtPId.Text
        CountInsert = SQLLib.ExecuteX(qry, , , , True, , MyTrans)
        If CountInsert < 0 Then GoTo MyRollbackHandler

        MyTrans.Commit()
        OpenTransaction = False


        Apply_Form = True
        HeaderSource.DataSource = SQLLib.UseX("GoodPriceTypeHT", "", , "FromDate,PId")
        HeaderSource.CurrencyManager.Position = HeaderSource.Find("PId", txtPId.Text)
        Exit Function
MyErrorHandler:

        If Not SQLLib.CheckAdoErr(Err, ErrLevel) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If

MyRollbackHandler:

        If OpenTransaction Then
            Apply_Form = False
            MyTrans.Rollback()
            OpenTransaction = False

        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)

        DevTools.QueryErrors(False)
        Cursor = Cursors.Default
        Exit Function

    End Function

    ''' <summary>
    ''' Checks run in this order: write rights, draft state, the grid matching the stored draft,
    ''' apply rights, and no earlier unapplied draft for the same goods.
    ''' </summary>
    Private Sub TlbApply_Click(sender As Object, e As EventArgs) Handles TlbApply.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد")

            Exit Sub
        End If

        If cmbStatus.SelectedIndex <> 0 Then
            Msg("این بخشنامه اعمال گردیده و فعال می باشد")

            Exit Sub
        End If

        ' A draft may only be applied exactly as stored; any unsaved edit on screen blocks it.
        If Not CheckBeforApply() Then
            Msg("شما فقط اجازه اجرای بخشنامه را دارید لطفا از دستکاری اطلاعات پرهیز کنید و تغییرات را بازگردانید")

            Exit Sub
        End If
        ' Apply rights (code 96) are checked only after the data checks have passed.
        If Not UserApplyAcR.IsWrite Then
            Msg("اجازه اعمال بخشنامه نداريد")
            Exit Sub
        End If

        Dim PId As String = ""
        ' When an earlier unapplied draft shares a good, that draft is loaded so the user can
        ' apply or delete it first.
        PId = NoValidForApply()
        If PId.Trim() <> "" Then
            MsgBox(" با توجه به وجود بخشنامه های تایید نشده قبلی امکان تایید این بخشنامه وجود ندارد لطفا نسبت به تایید یا حذف این بخشنامه بعد از تایید این پیغام اقدام فرمایید  ")
            Recovery_Form(PId)
            Exit Sub
        End If
        If Apply_Form(FlexDetail) Then MsgBox(".بخشنامه قیمت اعمال گرديد", vbMsgBoxRight)
    End Sub

    ''' <summary>
    ''' For each grid row, including hidden ones, looks for an unapplied draft (State not 1, NULL
    ''' counting as 0) with a smaller PId and a FromDate no later than this one that contains the
    ''' same good. It returns the first PId found, or "" when there is none. For example, if draft 9
    ''' is unapplied, starts earlier and lists good G, checking draft 12 with G returns "9".
    ''' </summary>
    Private Function NoValidForApply() As String
        Dim Sqlstr As String
        Dim Rdr As DataTable
        Dim PId As String = ""
        For r = 1 To FlexDetail.Rows - 1
            ' Column 1 of FlexDetail is the goods code; the code has its quotes doubled, while the
            ' dates and PId are formatted as numbers.
            Sqlstr = String.Format("SELECT Top 1 H.PId,dbo.ntod(FromDate) as StrFromDate,D.GoodCode   FROM GoodPriceTypeHT  H INNER JOIN GoodPriceTypeT D ON  H.PId = D.PId WHERE isnull(State,0) <> 1 And H.FromDate <= {0} AND H.PId < {1}  AND goodcode ='{2}'", DateConvert.DtoN(mskFromdate.Text), txtPId.Text, Replace(FlexDetail.TextMatrix(r, 1), "'", "''"))

            Rdr = SQLLib.SelectX(Sqlstr)

            If Rdr.Rows.Count > 0 Then

                PId = Rdr.Rows(0).Item("PId").ToString()
                Exit For
            End If
        Next
        Return PId
    End Function

    ''' <summary>
    ''' Shows the price history of the good on the newly selected detail row, or clears the history
    ''' grid for an invalid selection or an empty code.
    ''' </summary>
    Private Sub FlexDetail_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles FlexDetail.AfterRowColChange
        Dim cr As C1.Win.C1FlexGrid.CellRange
        cr = e.NewRange
        If cr.IsValid Then
            If FlexDetail.TextMatrix(e.NewRange.r1, 1).Trim() <> "" Then
                FlexPriceHistory.DataSource = GoodPriceHistory(FlexDetail.TextMatrix(e.NewRange.r1, 1), CStr(CInt(objYear.Financyear) - 2) & "/01/01", DateConvert.NtoD(objYear.EndDate))
            Else
                FlexPriceHistory.DataSource = Nothing
            End If
        Else
            FlexPriceHistory.DataSource = Nothing
        End If
        FlexPriceHistory.ColumnCollection(0).Caption = "شماره"
        FlexPriceHistory.ColumnCollection(1).Caption = "از"
        FlexPriceHistory.ColumnCollection(2).Caption = "تا"
        FlexPriceHistory.ColumnCollection(3).Caption = "خرید"
        FlexPriceHistory.ColumnCollection(4).Caption = "فروش"
        FlexPriceHistory.ColumnCollection(5).Caption = "مصرف"
    End Sub

    ''' <summary>
    ''' Exports FlexDetail to an .xlsx file chosen by the user.
    ''' </summary>
    Private Sub TlbExcel_Click(sender As Object, e As EventArgs) Handles TlbExcel.Click
        On Error GoTo MyErrorHandler
        Dim ErrLevel As Integer
        Dim excelSaveFileDialog As New SaveFileDialog
        Dim excelLocation As String = ""
        On Error GoTo MyErrorHandler
        excelSaveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
        excelSaveFileDialog.Title = "ذخیره فایل اکسل"

        excelSaveFileDialog.DefaultExt = "xlsx"
        excelSaveFileDialog.OverwritePrompt = True
        excelSaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        excelSaveFileDialog.RestoreDirectory = True
        If excelSaveFileDialog.ShowDialog() = DialogResult.OK Then
            excelLocation = excelSaveFileDialog.FileName
            ' IncludeFixedCells also writes the header row and the RowId column; OpenXml selects
            ' the .xlsx format.
            FlexDetail.SaveExcel(excelLocation, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.OpenXml)
        End If
        excelSaveFileDialog.Dispose()
        Exit Sub
MyErrorHandler:

        If Not SQLLib.CheckAdoErr(Err, ErrLevel) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If

        DevTools.QueryErrors(False)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows the active price rows for the good under the cursor in FlexGood; an empty result
    ''' clears the history grid.
    ''' </summary>
    Private Sub FlexGood_DoubleClick(sender As Object, e As EventArgs) Handles FlexGood.DoubleClick
        If FlexGood.TextMatrix(FlexGood.Row, 0).Trim() <> "" Then
            Dim GoodPriceHistoryData As DataTable = GoodPriceHistory(FlexGood.TextMatrix(FlexGood.Row, 0), CStr(CInt(objYear.Financyear) - 2) & "/01/01", DateConvert.NtoD(objYear.EndDate))
            If GoodPriceHistoryData.Rows.Count > 0 Then
                FlexPriceHistory.DataSource = GoodPriceHistoryData
            Else
                FlexPriceHistory.DataSource = Nothing
            End If
        Else
            FlexPriceHistory.DataSource = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Pastes clipboard text into FlexGood at the current row. Lines are split on CR and cells on
    ''' Tab, then that many blank rows are opened through AddNrowEmpty and the cells are written
    ''' from column 1 on.
    ''' </summary>
    Sub PastRows()
        If Clipboard.ContainsText() Then ' Check if the Clipboard contains Text
            CopyData.Clear()

            FlexGood.Col = 0 'Set Col value to 0 if it's not
            Dim clipText As String = Clipboard.GetText() 'Get the Text (the content is as a String)
            ' Text copied as CRLF lines leaves the LF at the start of the next line; Trim on each
            ' cell removes it, and a trailing line break adds one row holding an empty cell.
            Dim listofrows() As String = clipText.Split(ControlChars.Cr) 'Split the String into each new Row
            For i = 0 To listofrows.Count - 1
                Dim column As Integer = 0
                Dim ListofColumns() As String = listofrows(i).Split(ControlChars.Tab) 'Split the List of Column(s) into each new Column
                CopyData.Add(New List(Of String)) 'Add a new List as i-th element 
                Do While column <= ListofColumns.Count - 1
                    ' Cells are trimmed, so leading and trailing spaces in the copied text are
                    ' lost.
                    CopyData(i).Add(ListofColumns(column).Trim()) 'Add the Text to the List
                    column += 1
                Loop
            Next
            ' Opens exactly as many blank rows as there are clipboard lines, pushing the existing
            ' rows down.
            AddNrowEmpty(FlexGood.Row, CopyData.Count)
            For i = 0 To CopyData.Count - 1
                ' Stops writing once the grid has no further rows.
                If FlexGood.Rows > FlexGood.Row + i Then
                    For j = 1 To CopyData(i).Count 'Added loop for the Columns
                        FlexGood.Item(FlexGood.Row + i, j) = CopyData(i)(j - 1)
                    Next
                Else
                    Exit For
                End If
            Next
            FlexGood.FinishEditing()
            ' Leaves the cursor on the last pasted row.
            FlexGood.Row = FlexGood.Row + CopyData.Count - 1

        Else
            MessageBox.Show("No Text in the Clipboard!")
        End If
    End Sub
    Private Sub MnuCopy_Click(sender As Object, e As EventArgs) Handles MnuCopy.Click
        CopyRows()
    End Sub
    Private Sub MnuPaste_Click(sender As Object, e As EventArgs) Handles MnuPaste.Click
        PastRows()
        Tools.insertRowNumberOLE(FlexGood)
    End Sub
    ''' <summary>
    ''' Copies the selected FlexGood rows to the clipboard as tab-separated lines, columns 1 to
    ''' Cols-1, skipping rows whose grid column 2 is blank. If every row is skipped, the clipboard
    ''' is left empty after the Clear.
    ''' </summary>
    Sub CopyRows()
        CopyData.Clear()
        Dim i As Integer = FlexGood.Selection.TopRow 'Set i to the TopRow Property
        Do While i <= FlexGood.Selection.BottomRow 'Continue looping if it's not the end of the Selection
            CopyData.Add(New List(Of String))
            ' CopyData is indexed relative to the selection's top row, so the first selected row
            ' is element 0.
            For j = 1 To FlexGood.Cols - 1
                'Add a new List as i-th element
                CopyData(i - FlexGood.Selection.TopRow).Add(FlexGood.TextMatrix(i, j)) 'Add the Text to the List
            Next
            i += 1
        Loop : Clipboard.Clear() 'Clear the Clipboard first
        Dim u As Integer = 0
        Dim rows As New System.Text.StringBuilder()
        Do While u < CopyData.Count
            ' Index 1 in the row list is grid column 2, because the lists start at grid column 1.
            If CopyData(u)(1).Trim() <> "" Then
                rows.AppendLine(String.Join(ControlChars.Tab, CopyData(u)))
            End If
            u += 1
        Loop
        If rows.ToString() <> "" Then
            Clipboard.SetText(rows.ToString())
        End If

    End Sub
    ''' <summary>
    ''' Inserts n blank rows at CRow in FlexGood by saving and removing every row from CRow to the
    ''' end, appending n blank rows, and re-adding the saved rows after them in their original
    ''' order. For example, with data rows 1 to 5, CRow 3 and n 2, old rows 3, 4 and 5 end up at
    ''' rows 5, 6 and 7.
    ''' </summary>
    Sub AddNrowEmpty(ByVal CRow As Integer, ByVal n As Integer)
        Dim CopyData2 As New List(Of List(Of String))
        Dim i As Integer
        CopyData2.Clear()
        ' A blank trailing row is removed first, so it is not carried down below the inserted
        ' rows.
        If FlexGood.TextMatrix(FlexGood.Rows - 1, 1).Trim() = "" Then FlexGood.RemoveItem(FlexGood.Rows - 1)
        Dim Count As Integer = FlexGood.Rows - FlexGood.Row
        Dim i1 As Integer = 0
        ' Rows are saved from the bottom up, so CopyData2 holds them in reverse order.
        For i = FlexGood.Rows - 1 To CRow Step -1
            CopyData2.Add(New List(Of String))
            For j = 1 To FlexGood.Cols - 1
                'Add a new List as i-th element
                CopyData2(i1).Add(FlexGood.TextMatrix(i, j)) 'Add the Text to the List
            Next
            FlexGood.RemoveItem(i)

            i1 += 1
        Next

        ' The blank rows take the positions starting at CRow.
        For i = 1 To n
            FlexGood.AddItem("")
        Next

        i1 = 0

        ' Walking CopyData2 backwards restores the original order, starting at row CRow + n.
        For i = CopyData2.Count - 1 To 0 Step -1
            FlexGood.AddItem("")
            For j = 1 To FlexGood.Cols - 1
                FlexGood.Item(CRow + n + i1, j) = CopyData2(i)(j - 1)
            Next
            i1 += 1
        Next
        Tools.insertRowNumberOLE(FlexGood)

        FlexGood.Row = CRow
    End Sub

    ''' <summary>
    ''' A right click opens MenuDoc at the cursor and keeps it as FlexGood's context menu.
    ''' </summary>
    Private Sub FlexGood_MouseClick(sender As Object, e As MouseEventArgs) Handles FlexGood.MouseClick
        If e.Button = MouseButtons.Right Then
            MenuDoc.Show(FlexGood, Cursor.Position)
            MenuDoc.BringToFront()
            MenuDoc.Show(Cursor.Position)
            FlexGood.ContextMenuStrip = MenuDoc

        End If
    End Sub

    ''' <summary>
    ''' Imports goods from the first sheet of an Excel file. Row 1 is treated as a header, and each
    ''' later row is appended to FlexDetail as an ADD row: column A is the goods code and columns B,
    ''' C and D are the three prices. Names, units and groups are not filled here.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.Click
        Dim excelLocation As String = ""
        Dim CodeName As String = ""
        Dim CodestrangeSaz As String = ""
        Dim ErrLevel As Integer
        Dim i As Integer
        Err.Clear()
        On Error GoTo MyErrorHandler
        If MsgBox("از شیت اول فقط دو ستون اول که اولی کد و دومی مقدار  میباشد اطلاعات استخراج می گردد در صورت کد تکراری جمع اعمال می شود آیا انتقال شروع شود ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            excelLocation = OpenFileDialog1.FileName
            Dim FGList As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
            FGList.FixedCols = 0
            FGList.FixedRows = 1
            ' LoadExcel reads the first worksheet into a temporary grid that has one fixed row and
            ' no fixed columns.
            FGList.LoadExcel(excelLocation)
            FGList.AllowFiltering = True

            Dim row As Integer
            ' Rows are appended after any rows already in FlexDetail, and column 0 gets the new
            ' row number.
            For i = 1 To FGList.Rows - 1
                FlexDetail.Rows = FlexDetail.Rows + 1
                row = FlexDetail.BottomRow
                FlexDetail.Item(row, 0) = row
                FlexDetail.Item(row, 1) = FGList.Item(i, 0)
                FlexDetail.Item(row, 5) = FGList.Item(i, 1)
                FlexDetail.Item(row, 6) = FGList.Item(i, 2)
                FlexDetail.Item(row, 7) = FGList.Item(i, 3)
                FlexDetail.Item(row, ClFlag) = "ADD"
            Next

            FGList.Dispose()
        End If
        Exit Sub
MyErrorHandler:

        If Not SQLLib.CheckAdoErr(Err, ErrLevel) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                If Trim(CodestrangeSaz) <> "" Then
                    PushErr("Load Excell: ! " & CodestrangeSaz & " کد پرسنلی دارای مقادیر نا صحیح می باشد   ", ErrLevel)
                Else
                    If Trim(CodeName) <> "" Then
                        PushErr("Load Excell: ! " & CodeName & " کد پرسنلی موجود نیست   ", ErrLevel)
                    Else
                        PushErr("Load Excell: ! " & " خطا نا مشخص فایل اکسل چک شود", ErrLevel)
                    End If
                End If
            End If
        End If

        ' Any text collected in PossibleErrors is stored through SQLLib.StoreArray on MyCn and
        ' then reset.
        If PossibleErrors <> "" Then
            SQLLib.StoreArray(MyCn, PossibleErrors)
            PossibleErrors = ""
        End If
        PushErr("Load Excell: !: Can't Complete The Operations!", ErrLevel)

    End Sub

    ''' <summary>
    ''' Returns True only if the form matches the stored draft: the same start and end dates as
    ''' text, the same number of non-deleted rows, and each stored good present with numerically
    ''' equal prices.
    ''' </summary>
    Public Function CheckBeforApply() As Boolean

        Dim tbl As DataTable
        Dim cmd As String
        ' The first header row returned is compared with the date texts shown in the controls.
        cmd = String.Format("Select  GPH.FromDate, GPH.ToDate FROM GoodPriceTypeHT GPH WHERE GPH.PId={0}", txtPId.Text)
        tbl = SQLLib.SelectX(cmd)
        If DateConvert.NtoD(tbl.Rows(0)("FromDate")) <> mskFromdate.Text Or
            DateConvert.NtoD(tbl.Rows(0)("ToDate")) <> mskTodate.Text Then
            Return False
        End If

        cmd = String.Format("SELECT  GP.GoodCode, GP.Pfprice,GP.Psprice,GP.Puprice FROM GoodPriceTypeT  GP WHERE GP.PId={0}", txtPId.Text)
        tbl = SQLLib.SelectX(cmd)
        ' Hidden DELETE rows are excluded, so an unsaved delete changes the count and fails the
        ' check.
        Dim gridCount As Integer = 0
        For r As Integer = 1 To FlexDetail.Rows - 1
            If FlexDetail.TextMatrix(r, ClFlag) <> "DELETE" Then gridCount += 1
        Next
        If gridCount <> tbl.Rows.Count Then Return False

        ' Each stored good must be found in the grid, searching from row 0 in the ClGoodCode
        ' column.
        For Each row As DataRow In tbl.Rows
            ' FindRow returns a negative index when the good is not in the grid.
            Dim ind = FlexDetail.FindRow(CStr(row("GoodCode")), 0, ClGoodCode)
            If ind < 0 Then
                Return False
            Else
                ' Val compares the prices as numbers, so for example a grid value of "1500.00"
                ' matches a stored 1500.
                If Not Val(FlexDetail(ind, ClPfprice)) = Val(row("Pfprice")) Or
                Not Val(FlexDetail(ind, ClPsprice)) = Val(row("Psprice")) Or
                Not Val(FlexDetail(ind, ClPuprice)) = Val(row("Puprice")) Then
                    Return False
                Else
                    Continue For
                End If
            End If
        Next
        Return True

    End Function

End Class
