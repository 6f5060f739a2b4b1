' Edits three kinds of purchase circular, chosen by enmCircular: a header row in BGoodAwardH,
' BGoodAwardRH or BGoodCreditH, and its item rows in BGoodAward, BGoodAwardR or BGoodCredit.
' Outcall or OutcallOnlyCrdit must run first, because they set CallType_ and bind HeaderSource,
' which every later query and command depends on. Moving HeaderSource fills the header fields, and
' Recovery_Form loads that circular's items into FlexDetail, flagged NOEDIT. Each later change
' re-flags a row as ADD, EDIT or DELETE. Save_Form writes the header and then acts on each row by
' its flag inside one transaction, and FlexGood offers the goods of the groups checked in
' chkProvider.
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports JMPUB.Pub1
Imports System.Math
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Dashboard

Friend Class frmBCircularWithCredit
  ''' <summary>
  ''' Picks the header/item table pair used by every query and command here. Only Outcall and
  ''' OutcallOnlyCrdit set it, so loading, saving and deleting all assume one of them has already
  ''' run.
  ''' </summary>
  Private CallType_ As enmCircular
  ''' <summary>
  ''' Filled in the Load handler and checked by the new, save, delete and copy handlers before they
  ''' change anything.
  ''' </summary>
  Private UserAcR As typAccess
  Public mainFilter As String

  ''' <summary>
  ''' Column indexes in FlexDetail that Save_Form reads cell text from. ClFlag holds NOEDIT, ADD,
  ''' EDIT or DELETE, and ClAId holds the stored circular id of a row, or empty if the row has never
  ''' been stored.
  ''' </summary>
  Private Const ClRowId As Short = 0
  Private Const ClGoodCode As Short = 1
  Private Const Clgcount As Short = 2
  Private Const Clgaward As Short = 3
  Private Const ClFlag As Short = 4
  Private Const ClAId As Short = 5

  ''' <summary>
  ''' Goods groups with a non-null Capacity, bound to chkProvider. The codes of the checked groups
  ''' choose which goods FlexGood lists.
  ''' </summary>
  Private providerQuery As DataTable
  Private providerGoodDataTable As DataTable
  Private OldfvpDesc As String
  Private FilCaption As String

#Region "Fields"
  ''' <summary>
  ''' These must match the GID and GName columns selected into providerQuery, because they become
  ''' chkProvider's value and display members.
  ''' </summary>
  Private Shared providerCodeFieldName As String = "GID"
  Private Shared providerNameFieldName As String = "GName"
  Private Shared providerGoodCodeFieldName As String = "GoodCode"
  Private Shared providerGoodNameFieldName As String = "GoodName"
#End Region

  ''' <summary>
  ''' fvpCond and fvpDesc are not fields of this form, so they outlive it. Clearing them on close
  ''' stops a filter chosen here from applying the next time the form opens.
  ''' </summary>
  Private Sub frmCircularPrice_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    fvpCond = ""
    fvpDesc = ""

  End Sub

#Region "Outcall"
  ''' <summary>
  ''' A pCallType other than the three cases leaves CallType_ and HeaderSource as they were. The
  ''' goods list, groups, centring, width and cleared filter are set up for every call type.
  ''' </summary>
  Public Sub Outcall(ByVal pCallType As enmCircular)


    Select Case pCallType
      Case enmCircular.BGoodAward
        CallType_ = enmCircular.BGoodAward
        Text = " بخشنامه تعدادی جایزه خرید"
        Me.HeaderSource.DataSource = UseX("BGoodAwardH", "", Nothing, "AId", 0, 200, False, 3600)

      Case enmCircular.BGoodAwardR
        CallType_ = enmCircular.BGoodAwardR
        Text = " بخشنامه ریالی جایزه خرید"
        Me.HeaderSource.DataSource = UseX("BGoodAwardRH", "", Nothing, "AId", 0, 200, False, 3600)

      Case enmCircular.BGoodCredit
        CallType_ = enmCircular.BGoodCredit
        Text = "بخشنامه فرجه خرید"
        Me.HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId", 0, 200, False, 3600)

    End Select
    Me.GoodSource.DataSource = SelectX("Select GoodCode,GoodName,CountUnit From Good where catcode =11", Nothing, "GoodCode", True, 0, 200, False, False, 3600)
    providerQuery = SelectX(" SELECT GID,GName FROM dbo.GoodGroup WHERE Capacity IS NOT NULL ", Nothing, "", True, 0, 200, False, False, 3600)
    fillProviders(providerQuery)
    With My.Forms
      Call mduRS.SetFormToCenter(Application.OpenForms("frmMain"), Me, 0, 0)
    End With

    ' Reads MdiParent, so the caller must have made this form an MDI child before calling.
    Me.Width = Me.MdiParent.ClientSize.Width
    fvpDesc = ""
    fvpCond = ""
    ' Checks every group at once; chkProvider_EditValueChanged is the handler that turns the
    ' checked groups into the FlexGood list.
    chkProvider.CheckAll()
    Me.Show()
  End Sub

  ''' <summary>
  ''' Opens a new, unsaved credit circular prefilled from another grid's rows and header values.
  ''' Only BGoodCredit is handled here. If Grid has only its header row, a message is shown and the
  ''' form is never displayed.
  ''' </summary>
  Public Sub OutcallOnlyCrdit(ByVal pCallType As enmCircular, ByVal Grid As C1FlexGridClassic, ByVal OwnerForm As Form, ByVal aref As String, ByVal fdate As String, ByVal Tdate As String, ByVal indate As String)
    Select Case pCallType
      Case enmCircular.BGoodCredit
        CallType_ = enmCircular.BGoodCredit
        Text = "بخشنامه فرجه خرید"
        Me.HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId", 0, 200, False, 3600)
    End Select
    Me.GoodSource.DataSource = SelectX("Select GoodCode,GoodName,CountUnit From Good where catcode =11", Nothing, "GoodCode", True, 0, 200, False, False, 3600)
    providerQuery = SelectX(" SELECT GID,GName FROM dbo.GoodGroup WHERE Capacity IS NOT NULL ", Nothing, "", True, 0, 200, False, False, 3600)
    fillProviders(providerQuery)
    If Grid.Rows = 1 Then
      MsgBox("اطلاعات موجود نیست")
      Exit Sub
    End If
    txtAId.Text = "جدید"
    FlexDetail.Rows = 1
    txtAref.Text = ""
    mskTodate.Text = ""
    ' Cells are copied to the same row and column indexes, so Grid must use FlexDetail's column
    ' order and start its data at row 1. For example, FixedRows = 1 with three data rows fills
    ' FlexDetail rows 1 to 3, each with the good code in column 1.
    For r As Integer = Grid.FixedRows To Grid.Rows - 1
      FlexDetail.AddItem("")
      For c As Integer = Grid.FixedCols To Grid.Cols - 1

        ' gcount and gaward start at 0, and every row is flagged ADD without its source AId so Save_Form inserts it.
        Select Case c
          Case 2
            FlexDetail(r, c) = 0
          Case 3
            FlexDetail(r, c) = 0
          Case 4
            FlexDetail(r, c) = "ADD"
          Case 5
            FlexDetail(r, c) = ""
          Case Else
            FlexDetail(r, c) = Grid(r, c)
        End Select
      Next
    Next

    ' The header values are written after the grid copy, replacing the blanks set above.
    txtAref.Text = aref
    mskindate.Text = indate
    mskFromdate.Text = fdate
    mskTodate.Text = Tdate

    With My.Forms
      Call mduRS.SetFormToCenter(Application.OpenForms("frmMain"), Me, 0, 0)
    End With


    fvpDesc = ""
    fvpCond = ""
    chkProvider.CheckAll()
    ' Shown as owned by OwnerForm. Unlike Outcall, the width is not fitted to an MDI parent.
    Me.Show(OwnerForm)


  End Sub

  Private Sub fillProviders(providerQuery As DataTable)
    Me.chkProvider.Properties.DataSource = providerQuery
    Me.chkProvider.Properties.DisplayMember = providerNameFieldName
    Me.chkProvider.Properties.ValueMember = providerCodeFieldName
  End Sub

#End Region


#Region "HeaderNav"

  ''' <summary>
  ''' Copies the current header row into the header fields, converting the stored numeric dates with
  ''' DateConvert.NtoD; a null Aref becomes empty. Writing txtAId raises txtAId_TextChanged, which
  ''' loads the items only while txtAId is disabled.
  ''' </summary>
  Private Sub HeaderSource_CurrentChanged(sender As Object, e As EventArgs) Handles HeaderSource.CurrentChanged


    txtAId.Text = HeaderSource.Current("AId")
    mskindate.Text = DateConvert.NtoD(HeaderSource.Current("InDate"))
    mskFromdate.Text = DateConvert.NtoD(HeaderSource.Current("FromDate"))
    mskTodate.Text = DateConvert.NtoD(HeaderSource.Current("ToDate"))
    txtAref.Text = NullCheck(HeaderSource.Current("Aref"), "")

  End Sub

#End Region

#Region "Recovery_Form"

  ''' <summary>
  ''' Rebuilds FlexDetail from the item table of the current HeaderSource row. First it applies or
  ''' clears the header filter held in the shared fvpCond/fvpDesc values. All three branches run the
  ''' same steps and differ only in the table name.
  ''' </summary>
  Private Sub Recovery_Form(ByVal AId As Integer)


    Dim viewName As String
    Dim fdt As DataTable = Nothing
    Dim fct As String
   
    FlexDetail.Rows = 1
    Select Case CallType_

      Case enmCircular.BGoodAward
        ' A missing or blank fvpCond means no filter, so the full header list is shown again.
        If fvpCond Is Nothing Then
          viewName = "Select *,'NOEDIT' as Flag From BGoodAward GPH"
          Me.HeaderSource.RemoveFilter()
        Else
          If fvpCond.Trim = "" Then
            viewName = "Select *,'NOEDIT' as Flag From BGoodAward GPH "
            Me.HeaderSource.RemoveFilter()
          Else
            viewName = "Select *,'NOEDIT' as Flag From BGoodAward GPH "
            ' The fvpDesc query is wrapped as a derived table, and its distinct PId values become
            ' the AId list of the HeaderSource filter. If it returns no rows, the filter that was
            ' already set is left in place.
            fct = "Select Distinct PId   From (" & fvpDesc & ") T"
            fdt = SelectX(fct, Nothing, "", True, 0, 200, False, False, 3600)
            If fdt.Rows.Count > 0 Then
              Dim ffilter As String = ConvertTblToSTr(fdt)
              Me.HeaderSource.Filter = "AId In ( " + ffilter + " )"
            End If
          End If
        End If

        ' Each loaded row carries Flag NOEDIT, so Save_Form skips it until an edit or delete
        ' re-flags it. Rows are ordered by GoodCode. This runs after the filter is set, so it
        ' reads whichever row is current after filtering.
        ReportFG_ThisForm(viewName, FlexDetail, "GPH.AId = " & HeaderSource.Current("AId").ToString(), False, False, False, -1, 1, "GPH.GoodCode")

        txtAId.Text = HeaderSource.Current("AId")
      Case enmCircular.BGoodAwardR
        If fvpCond Is Nothing Then
          viewName = "Select *,'NOEDIT' as Flag From BGoodAwardR GPH"
          Me.HeaderSource.RemoveFilter()
        Else
          If fvpCond.Trim = "" Then
            viewName = "Select *,'NOEDIT' as Flag From BGoodAwardR GPH "
            Me.HeaderSource.RemoveFilter()
          Else
            viewName = "Select *,'NOEDIT' as Flag From BGoodAwardR GPH "
            fct = "Select Distinct PId   From (" & fvpDesc & ") T"
            fdt = SelectX(fct, Nothing, "", True, 0, 200, False, False, 3600)
            If fdt.Rows.Count > 0 Then
              Dim ffilter As String = ConvertTblToSTr(fdt)
              Me.HeaderSource.Filter = "AId In ( " + ffilter + " )"
            End If
          End If
        End If

        ReportFG_ThisForm(viewName, FlexDetail, "GPH.AId = " & HeaderSource.Current("AId").ToString(), False, False, False, -1, 1, "GPH.GoodCode")

        txtAId.Text = HeaderSource.Current("AId")

      Case enmCircular.BGoodCredit
        If fvpCond Is Nothing Then
          viewName = "Select *,'NOEDIT' as Flag From BGoodCredit GPH"
          Me.HeaderSource.RemoveFilter()
        Else
          If fvpCond.Trim = "" Then
            viewName = "Select *,'NOEDIT' as Flag From BGoodCredit GPH "
            Me.HeaderSource.RemoveFilter()
          Else
            viewName = "Select *,'NOEDIT' as Flag From BGoodCredit GPH "
            fct = "Select Distinct PId   From (" & fvpDesc & ") T"
            fdt = SelectX(fct, Nothing, "", True, 0, 200, False, False, 3600)
            If fdt.Rows.Count > 0 Then
              Dim ffilter As String = ConvertTblToSTr(fdt)
              Me.HeaderSource.Filter = "AId In ( " + ffilter + " )"
            End If
          End If
        End If

        ReportFG_ThisForm(viewName, FlexDetail, "GPH.AId = " & HeaderSource.Current("AId").ToString(), False, False, False, -1, 1, "GPH.GoodCode")

        txtAId.Text = HeaderSource.Current("AId")

    End Select

  End Sub
#End Region

#Region "Save_Form"
  ''' <summary>
  ''' Checks the header, saves it, and then applies each FlexDetail row's flag, all in one
  ''' transaction on MyCn. Afterwards it reloads the header list and the saved circular's items.
  ''' </summary>
  Private Sub Save_Form(ByRef fgList As C1FlexGridClassic)
    On Error GoTo termerr

    Dim Cmd As String
    Dim Pid As String
    Dim ErrLevel As Short

    ' A negative result from DateConvert.DtoN is treated as an invalid date. Each date field is
    ' checked in turn, and the first bad one gets focus.
    If DateConvert.DtoN(mskindate.Text) < 0 Then
      MsgBox("تاریخ اشتباه است")
      mskindate.Focus()
      Exit Sub
    End If
    If DateConvert.DtoN(mskFromdate.Text) < 0 Then
      MsgBox("تاریخ  شروع اشتباه است")
      mskFromdate.Focus()
      Exit Sub
    End If

    If DateConvert.DtoN(mskTodate.Text) < 0 Then
      MsgBox("تاریخ  پایان اشتباه است")
      mskTodate.Focus()
      Exit Sub
    End If

    ' A blank Aref is stored as "0" rather than as an empty value.
    If Trim(txtAref.Text) = "" Then
      txtAref.Text = "0"
    End If

    ' Rows counts the header row and also rows hidden as DELETE, so a circular whose items are all
    ' deleted still passes this check.
    If FlexDetail.Rows < 2 Then
      MsgBox("اقلام  موجود نمی باشد")
      Exit Sub
    End If
    Dim TrSave As Boolean = False
    Pid = txtAId.Text

    Dim counter As Integer
    Dim fdt As DataTable
    Dim Args() As Object
    ' Ends any cell edit still in progress, so its value and the EDIT flag set by
    ' FlexDetail_AfterEdit are in the grid before rows are read.
    FlexDetail.FinishEditing()
    Dim trnew As SqlTransaction
    trnew = MyCn.BeginTransaction
    TrSave = True
    Select Case CallType_
      Case enmCircular.BGoodAward
        ' A new header gets one more than the largest AId, read inside the same transaction. An
        ' empty table gives 1; a largest AId of 41 gives 42.
        If Pid = "جدید" Then
          fdt = SelectX("Select Max(AId) As AId From BGoodAwardH ", trnew, "", True, 0, 200, False, False, 3600)
          If IsDBNull(fdt.Rows(0).Item("AId")) Then
            Pid = "1"
          Else
            Pid = (fdt.Rows(0).Item("AId") + 1).ToString
          End If

          Cmd = " INSERT INTO  BGoodAwardH (AID,InDate,FromDate,ToDate,Aref) VALUES (@p0,@p1,@p2,@p3,@p4)"
          Args = New Object() {Pid, DateConvert.DtoN(mskindate.Text), DateConvert.DtoN(mskFromdate.Text), DateConvert.DtoN(mskTodate.Text), txtAref.Text}
        Else
          Cmd = " UPDATE BGoodAwardH SET "
          Cmd = Cmd & "InDate =@p0, FromDate =@p1"
          Cmd = Cmd & ", ToDate =@p2, Aref =@p3"
          Cmd = Cmd & " Where AId =@p4"
          Args = New Object() {DateConvert.DtoN(mskindate.Text), DateConvert.DtoN(mskFromdate.Text), DateConvert.DtoN(mskTodate.Text), txtAref.Text, Pid}
        End If


      Case enmCircular.BGoodAwardR
        If Pid = "جدید" Then
          fdt = SelectX("Select Max(AId) As AId From BGoodAwardRH ", trnew, "", True, 0, 200, False, False, 3600)
          If IsDBNull(fdt.Rows(0).Item("AId")) Then
            Pid = "1"
          Else
            Pid = (fdt.Rows(0).Item("AId") + 1).ToString
          End If
          Cmd = " INSERT INTO  BGoodAwardRH (AID,InDate,FromDate,ToDate,Aref) VALUES (@p0,@p1,@p2,@p3,@p4)"
          Args = New Object() {Pid, DateConvert.DtoN(mskindate.Text), DateConvert.DtoN(mskFromdate.Text), DateConvert.DtoN(mskTodate.Text), txtAref.Text}
        Else
          Cmd = " UPDATE BGoodAwardRH SET "
          Cmd = Cmd & "InDate =@p0, FromDate =@p1"
          Cmd = Cmd & ", ToDate =@p2, Aref =@p3"
          Cmd = Cmd & " Where AId =@p4"
          Args = New Object() {DateConvert.DtoN(mskindate.Text), DateConvert.DtoN(mskFromdate.Text), DateConvert.DtoN(mskTodate.Text), txtAref.Text, Pid}
        End If
      Case enmCircular.BGoodCredit
        If Pid = "جدید" Then
          fdt = SelectX("Select Max(AId) As AId From BGoodCreditH ", trnew, "", True, 0, 200, False, False, 3600)
          If IsDBNull(fdt.Rows(0).Item("AId")) Then
            Pid = "1"
          Else
            Pid = (fdt.Rows(0).Item("AId") + 1).ToString
          End If
          Cmd = " INSERT INTO  BGoodCreditH (AID,InDate,FromDate,ToDate,Aref) VALUES (@p0,@p1,@p2,@p3,@p4)"
          Args = New Object() {Pid, DateConvert.DtoN(mskindate.Text), DateConvert.DtoN(mskFromdate.Text), DateConvert.DtoN(mskTodate.Text), txtAref.Text}
        Else
          Cmd = " UPDATE BGoodCreditH SET "
          Cmd = Cmd & "InDate =@p0, FromDate =@p1"
          Cmd = Cmd & ", ToDate =@p2, Aref =@p3"
          Cmd = Cmd & " Where AId =@p4"
          Args = New Object() {DateConvert.DtoN(mskindate.Text), DateConvert.DtoN(mskFromdate.Text), DateConvert.DtoN(mskTodate.Text), txtAref.Text, Pid}
        End If

    End Select
    ' ExecuteWithParams returns -1 only when SQL Server raises an error. An UPDATE that matches no
    ' header returns 0 and saving goes on.
    counter = ExecuteWithParams(Cmd, trnew, Args)
    If counter < 0 Then
      GoTo rollbackerr
    End If

    ' For each row: NOEDIT is skipped, and DELETE without an AId was never stored, so nothing is
    ' done. DELETE or EDIT with an AId targets that row's own AId and GoodCode. EDIT without an
    ' AId, and every ADD row, is inserted under Pid. Cell text is passed as the parameter value,
    ' and SQL Server converts it to the column type.
    For counter = 1 To fgList.Rows - 1
      If fgList.TextMatrix(counter, ClFlag) = "NOEDIT" Then

      ElseIf fgList.TextMatrix(counter, ClFlag) = "DELETE" And fgList.TextMatrix(counter, ClAId) = "" Then

      ElseIf fgList.TextMatrix(counter, ClFlag) = "DELETE" And fgList.TextMatrix(counter, ClAId) <> "" Then
        Select Case CallType_
          Case enmCircular.BGoodAward
            Cmd = "DELETE From BGoodAward Where AId=@p0 And GoodCode =@p1"
          Case enmCircular.BGoodAwardR
            Cmd = "DELETE From BGoodAwardR Where AId=@p0 And GoodCode =@p1"
          Case enmCircular.BGoodCredit
            Cmd = "DELETE From BGoodCredit Where AId=@p0 And GoodCode =@p1"
        End Select

        If ExecuteWithParams(Cmd, trnew, fgList.TextMatrix(counter, ClAId), fgList.TextMatrix(counter, ClGoodCode)) < 0 Then GoTo rollbackerr
      ElseIf fgList.TextMatrix(counter, ClFlag) = "EDIT" And fgList.TextMatrix(counter, ClAId) <> "" Then

        Select Case CallType_
          Case enmCircular.BGoodAward
            Cmd = "UPDATE BGoodAward SET " _
                         & " gcount=@p0" _
                         & " ,gaward=@p1" _
                         & " WHERE AId=@p2" _
                         & " And GoodCode =@p3"
          Case enmCircular.BGoodAwardR
            Cmd = "UPDATE BGoodAwardR SET " _
                         & " gcount=@p0" _
                         & " ,gaward=@p1" _
                         & " WHERE AId=@p2" _
                         & " And GoodCode =@p3"
          Case enmCircular.BGoodCredit
            Cmd = "UPDATE BGoodCredit SET " _
                         & " gcount=@p0" _
                         & " ,gaward=@p1" _
                         & " WHERE AId=@p2" _
                         & " And GoodCode =@p3"
        End Select

        If ExecuteWithParams(Cmd, trnew, fgList.TextMatrix(counter, Clgcount), fgList.TextMatrix(counter, Clgaward), fgList.TextMatrix(counter, ClAId), fgList.TextMatrix(counter, ClGoodCode)) < 0 Then GoTo rollbackerr
      ElseIf fgList.TextMatrix(counter, ClFlag) = "EDIT" Or fgList.TextMatrix(counter, ClFlag) = "ADD" Then

        Select Case CallType_
          Case enmCircular.BGoodAward
            Cmd = "INSERT BGoodAward(" _
                        & " GoodCode,gcount,gaward,AId)" _
                        & " Values(@p0, @p1 ,@p2 ,@p3)"
          Case enmCircular.BGoodAwardR
            Cmd = "INSERT BGoodAwardR(" _
                        & " GoodCode,gcount,gaward,AId)" _
                        & " Values(@p0, @p1 ,@p2 ,@p3)"
          Case enmCircular.BGoodCredit
            Cmd = "INSERT BGoodCredit(" _
                        & " GoodCode,gcount,gaward,AId)" _
                        & " Values(@p0, @p1 ,@p2 ,@p3)"
        End Select

        If ExecuteWithParams(Cmd, trnew, fgList.TextMatrix(counter, ClGoodCode), fgList.TextMatrix(counter, Clgcount), fgList.TextMatrix(counter, Clgaward), Pid) < 0 Then GoTo rollbackerr
      Else
      End If
    Next
    ' The header list is re-read only after the commit, outside the transaction, so a failure
    ' while reloading cannot undo the save.
    trnew.Commit()
    TrSave = False
    MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
    ' The list is read again and moved to the circular just saved (Pid) before its rows are loaded.
    Select Case CallType_
      Case enmCircular.BGoodAward
        HeaderSource.DataSource = UseX("BGoodAwardH", "", Nothing, "AId", 0, 200, False, 3600)
        ' Moves to the saved circular so the reload below reads its items, including those of a
        ' header just inserted.
        HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", CInt(Pid))
      Case enmCircular.BGoodAwardR
        HeaderSource.DataSource = UseX("BGoodAwardRH", "", Nothing, "AId", 0, 200, False, 3600)
        HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", CInt(Pid))

      Case enmCircular.BGoodCredit
        HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId", 0, 200, False, 3600)
        HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", CInt(Pid))
    End Select
    ' Reloading gives every row NOEDIT again, so saving twice does not repeat the inserts.
    Call Recovery_Form(CInt(Val(Pid)))
    txtAId.Text = Pid

    Exit Sub

' A runtime error is reported here and then falls through into rollbackerr. TrSave is true only
' between BeginTransaction and Commit, so failures before the transaction starts, or after the
' commit, roll nothing back.
termerr:
    If CheckAdoErr(Err, ErrLevel, False) = False Then
      If CheckVBErr(ErrLevel) = False Then
        PushErr("CmdSave: Unknown Error! ", ErrLevel)
      End If
    End If

rollbackerr:
    If TrSave = True Then
      trnew.Rollback()
      TrSave = False
    End If
    PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)

    QueryErrors(False)
    Me.Cursor = Cursors.Default
  End Sub

#End Region

  Private Function ExecuteWithParams(ByVal cmdText As String, ByVal tr As SqlTransaction, ByVal ParamArray values() As Object) As Integer
    Try
      Using sc As New SqlCommand(cmdText, tr.Connection, tr)
        For i As Integer = 0 To values.Length - 1
          sc.Parameters.AddWithValue("@p" & i.ToString(), If(values(i), DBNull.Value))
        Next
        Return Max(sc.ExecuteNonQuery(), 0)
      End Using
    Catch ex As SqlException
      Return -1
    End Try
  End Function

  ''' <summary>
  ''' Runs viewName with optional Where and Order By clauses and fills VSList by column name. Each
  ''' named column takes the DataRow field with the same trimmed name, RowId takes the grid row
  ''' number, unnamed columns are skipped and nulls become empty text. Returns True on success and
  ''' False after an error.
  ''' </summary>
  Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef OrderCluase As String = "") As Boolean
    On Error GoTo termerr

    Dim sTmp, Fieldname As String
    Dim Fdt As DataTable
    Dim I As Integer
    Dim J As Short
    Dim c As Integer

    ReportFG_ThisForm = False

    ' With Append, new rows follow the existing ones. For example, a grid with 4 rows (3 data
    ' rows) gets J = 3, and the first new row is 4.
    If Append = False Then J = 0 Else J = VSList.Rows - 1
   


    If TableNameFlag = True Then
      sTmp = viewName & IIf(Cluase = "", "", " Where " & Cluase)
    Else
      sTmp = viewName & IIf(Cluase = "", "", " Where " & Cluase)
    End If


    If TableNameFlag = True Then
      sTmp = sTmp & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
    Else
      sTmp = sTmp & IIf(OrderCluase = "", "", " Order By " & OrderCluase)
    End If

    If pTimeOut >= 0 Then
    End If

    If UseSecondCnn = True Then
      Fdt = SelectX(sTmp, Nothing, "", True, 0, 200, True, False, 3600)
    Else
      Fdt = SelectX(sTmp, Nothing, "", True, 0, 200, False, False, 3600)
    End If

    With VSList
      .Rows = Fdt.Rows.Count + J + 1
    End With

    I = 1 + J

    For Each FdR As DataRow In Fdt.Rows
      For c = 0 To VSList.Cols - 1
        If Trim(VSList.ColumnCollection(c).Name) = "" Then
        Else
          If Trim(VSList.ColumnCollection(c).Name) = "RowId" Then
            ' Numbers rows by grid index, so when not appending the first data row gets 1.
            VSList(I, c) = I
          Else

            ' A grid column named after a field the query does not return raises an error here.
            ' The handler below then reports that column's key.
            If IsDBNull(FdR(Trim(VSList.ColumnCollection(c).Name))) = False Then
              Fieldname = Trim(CStr(FdR(Trim(VSList.ColumnCollection(c).Name))))
              VSList.Cell(CellPropertySettings.flexcpText, I, c, I, c) = Fieldname
            Else
              VSList.Cell(CellPropertySettings.flexcpText, I, c, I, c) = ""
            End If

          End If
        End If
      Next

      I = I + 1
    Next
    Fdt.Dispose()


    VSList.Rows = I
    Return True

termerr:
    ' An ErrLevel of 0 or less shows only a plain message box instead of going through the error
    ' stack.
    If ErrLevel > 0 Then
      If CheckAdoErr(Err, ErrLevel, False) = False Then
        If CheckVBErr(ErrLevel) = False Then
          PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If
      End If
      PushErr("Field ( " & Trim(VSList.ColKey(c)) & " ) not Found ", ErrLevel)

    Else

      MsgBox(Err.Description)
    End If
    Return ReportFG_ThisForm


  End Function


  ''' <summary>
  ''' Clears the form for a new circular: the id shows the new marker, the dates start at the
  ''' current date, and ToDate and Aref are left for the user to fill in.
  ''' </summary>
  Private Sub ToolStripNew_Click(sender As Object, e As EventArgs) Handles ToolStripNew.Click

    If Not UserAcR.IsWrite Then
      Message.Msg("اجازه جدید نداريد", MsgBoxStyle.OkOnly)
      Exit Sub
    End If
    txtAId.Text = "جدید"
    mskindate.Text = Pub1.curDate
    mskFromdate.Text = Pub1.curDate
    FlexDetail.Rows = 1
    txtAref.Text = ""
    mskTodate.Text = ""

  End Sub


  ''' <summary>
  ''' Enter adds the current FlexGood good to FlexDetail unless its code is already in FlexDetail
  ''' column 1. Rows hidden as DELETE still count as present.
  ''' </summary>
  Private Sub FlexGood_KeyDown(sender As Object, e As KeyEventArgs) Handles FlexGood.KeyDown
    If e.KeyCode = Keys.Enter Then
      If FlexDetail.FindRow(CStr(FlexGood(FlexGood.Row, ClRowId)), 0, 1) <> -1 Then
        MsgBox("کالا  در لیست می باشد و تکراری است")
        Exit Sub
      End If
      FlexDetail.Rows = FlexDetail.Rows + 1
      FlexDetail.TopRow = FlexDetail.Rows - 1
      FlexDetail.Row = FlexDetail.Rows - 1
      ' The new row is flagged ADD with an empty AId, so Save_Form inserts it under the circular
      ' being saved.
      FlexDetail.TextMatrix(FlexDetail.BottomRow, 1) = FlexGood(FlexGood.Row, 0)
      FlexDetail.TextMatrix(FlexDetail.BottomRow, ClFlag) = "ADD"
      ' gcount is copied from the row just above, so consecutive additions repeat the last count
      ' entered.
      FlexDetail.TextMatrix(FlexDetail.BottomRow, 2) = FlexDetail.TextMatrix(FlexDetail.BottomRow - 1, 2)
    End If

    If e.KeyCode = Keys.Delete Then

    End If

  End Sub

  ''' <summary>
  ''' Any edit to a row that is not ADD marks it EDIT. An ADD row keeps its flag, so it is still
  ''' inserted rather than updated.
  ''' </summary>
  Private Sub FlexDetail_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.AfterEdit
    If FlexDetail(e.Row, ClFlag) <> "ADD" Then
      FlexDetail.TextMatrix(e.Row, ClFlag) = "EDIT"
    End If


  End Sub


  Private Sub ToolStripSave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
    If Not UserAcR.IsWrite Then
      Message.Msg("اجازه ثبت نداريد", MsgBoxStyle.OkOnly)
      Exit Sub
    End If
    Call Save_Form(FlexDetail)

  End Sub

  ''' <summary>
  ''' Moving focus away from txtAId raises txtAId_LostFocus, which looks up and loads the typed id.
  ''' </summary>
  Private Sub txtAId_KeyUp(sender As Object, e As KeyEventArgs) Handles txtAId.KeyUp
    If e.KeyCode = Keys.Enter Then
      mskindate.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Disables txtAId, which ends lookup mode, and then looks for the typed AId among HeaderSource
  ''' rows, within any active filter. The explicit Recovery_Form call loads the items even when that
  ''' AId was already current and no CurrentChanged event fires.
  ''' </summary>
  Private Sub txtAId_LostFocus(sender As Object, e As EventArgs) Handles txtAId.LostFocus
    txtAId.Enabled = False
    Dim MinValFa As Integer = HeaderSource.Find("AId", txtAId.Text)
    If MinValFa = -1 Then
      MsgBox("بخش نامه فوق موجود نیست")
      Exit Sub
    End If
    Me.HeaderSource.CurrencyManager.Position = HeaderSource.Find("AId", txtAId.Text)
    Call Recovery_Form(HeaderSource.Current("AId"))
  End Sub

  ''' <summary>
  ''' The disabled check stops the items from being re-queried on every keystroke while TlbLoad has
  ''' txtAId enabled for typing. The new marker and any non-numeric text never load anything.
  ''' </summary>
  Private Sub txtAId_TextChanged(sender As Object, e As EventArgs) Handles txtAId.TextChanged
    If txtAId.Text <> "جدید" And IsNumeric(txtAId.Text) Then
      If txtAId.Enabled = False Then
        Call Recovery_Form(HeaderSource.Current("AId"))
      End If
    End If
  End Sub


  ''' <summary>
  ''' Deletes the header row with the current AId in its own transaction, after a permission check
  ''' and a confirmation. An unsaved circular cannot be deleted.
  ''' </summary>
  Private Sub ToolStripDelete_Click(sender As Object, e As EventArgs) Handles ToolStripDelete.Click
    Dim ErrLevel As Short
    Dim Cmd As String
    Dim trsave As Boolean

    Dim trnew As SqlTransaction
    If Not UserAcR.IsDel Then
      Message.Msg("اجازه حذف نداريد", MsgBoxStyle.OkOnly)
      Exit Sub
    End If

    If txtAId.Text = "جدید" Then
      MsgBox("بخش نامه فوق هنوز ثبت نشده است")
      Exit Sub
    End If
    Dim ret As MsgBoxResult = MsgBox("آیا میخواهید بخش نامه فوق حذف گردد؟", MsgBoxStyle.YesNo, "توجه")
    If ret = MsgBoxResult.Yes Then
      trnew = MyCn.BeginTransaction
      trsave = True
      Select Case CallType_
        Case enmCircular.BGoodAward
          Cmd = "Delete From BGoodAwardH Where AId =@p0"
        Case enmCircular.BGoodAwardR
          Cmd = "Delete From BGoodAwardRH Where AId =@p0"
        Case enmCircular.BGoodCredit
          Cmd = "Delete From BGoodCreditH Where AId =@p0"
      End Select


      If ExecuteWithParams(Cmd, trnew, txtAId.Text) < 0 Then GoTo termerr
      trnew.Commit()
      trsave = False
      MsgBox("حذف انجام شد")
    End If
    ' The header list is re-read and moved back one row whether the user confirmed or not.
    Select Case CallType_
      Case enmCircular.BGoodAward
        Me.HeaderSource.DataSource = UseX("BGoodAwardH", "", Nothing, "AId", 0, 200, False, 3600)
        HeaderSource.MovePrevious()
      Case enmCircular.BGoodAwardR
        Me.HeaderSource.DataSource = UseX("BGoodAwardRH", "", Nothing, "AId", 0, 200, False, 3600)
        HeaderSource.MovePrevious()

      Case enmCircular.BGoodCredit
        Me.HeaderSource.DataSource = UseX("BGoodCreditH", "", Nothing, "AId", 0, 200, False, 3600)
        HeaderSource.MovePrevious()
    End Select

    Exit Sub

termerr:
    If trsave = True Then
      trnew.Rollback()
      trsave = False
    End If
    PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)

    QueryErrors(False)
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub frmCircular_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' The rights fetched here gate the IsWrite and IsDel checks in the toolbar handlers.
    UserAcR = AccessRight(CInt(MyUserCode), objConnect.SystemCode, 112)

  End Sub

  ''' <summary>
  ''' Keeps the items and flags them ADD without their AId, so saving stores them under a new id; a
  ''' row deleted before the copy stays deleted.
  ''' </summary>
  Private Sub ToolStripSimNew_Click(sender As Object, e As EventArgs) Handles ToolStripSimNew.Click
    Dim i As Integer
    If Not UserAcR.IsWrite Then
      Message.Msg("اجازه جدید نداريد", MsgBoxStyle.OkOnly)
      Exit Sub
    End If
    ' Only the header becomes new. The items stay in the grid so they can be saved again under a
    ' new id.
    txtAId.Text = "جدید"
    mskindate.Text = Pub1.curDate
    mskFromdate.Text = Pub1.curDate
    For i = 1 To FlexDetail.Rows - 1
      If FlexDetail.TextMatrix(i, ClFlag) <> "DELETE" Then FlexDetail.TextMatrix(i, ClFlag) = "ADD"
      ' A DELETE row also loses its AId, so Save_Form's DELETE-without-AId branch skips it instead
      ' of deleting the row from the circular it was copied from.
      FlexDetail.TextMatrix(i, ClAId) = ""

    Next
    txtAref.Text = ""
    mskTodate.Text = ""
  End Sub

  ''' <summary>
  ''' Clears the form and enables txtAId so an id can be typed. The empty text fails the numeric
  ''' test in txtAId_TextChanged, so nothing loads until focus leaves the box.
  ''' </summary>
  Private Sub TlbLoad_Click(sender As Object, e As EventArgs) Handles TlbLoad.Click
    txtAId.Text = ""
    mskindate.Text = ""
    mskFromdate.Text = ""
    FlexDetail.Rows = 1
    txtAref.Text = ""
    mskTodate.Text = ""
    txtAId.Enabled = True
    txtAId.Focus()

  End Sub

  ''' <summary>
  ''' Backspace or Delete only flags and hides the row. The row stays in the grid so Save_Form can
  ''' issue the DELETE for a stored row.
  ''' </summary>
  Private Sub FlexDetail_KeyDown(sender As Object, e As KeyEventArgs) Handles FlexDetail.KeyDown
    If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
      FlexDetail.TextMatrix(FlexDetail.Row, ClFlag) = "DELETE"
      FlexDetail.RowHidden(FlexDetail.Row) = True
    End If

    ' Enter moves on only from a non-blank cell, so an empty value cannot be skipped past with
    ' Enter.
    If e.KeyCode = Keys.Enter And FlexDetail.TextMatrix(FlexDetail.Row, FlexDetail.Col).Trim <> "" Then
      nextCol(FlexDetail, (FlexDetail.Row), (FlexDetail.Col))
    End If

  End Sub
  ''' <summary>
  ''' Looks to the right of tCol for the next visible, editable column. Past the last column it
  ''' wraps to column 1 and moves down a row, unless tRow is already the last row. For example, with
  ''' 6 columns, starting at column 3 with columns 4 and 5 hidden, cc reaches 6, wraps to 1, and
  ''' then moves to the next row.
  ''' </summary>
  Private Sub nextCol(ByRef Vsf As C1FlexGridClassic, ByRef tRow As Integer, ByRef tCol As Integer)
    Dim cc As Short
    Dim ok As Boolean
    cc = CType(tCol + 1, Short)
    ok = False
    Do While Not ok
      If Not Vsf.ColHidden(cc) And Vsf.ColumnCollection(cc).AllowEditing Then
        Vsf.Col = cc
        ok = True
      Else
        cc = cc + 1
      End If
      If cc = Vsf.Cols Then
        cc = 1
        If tRow <> Vsf.Rows - 1 Then
          Vsf.Row = tRow + 1
        End If

      End If
    Loop
  End Sub

  ''' <summary>
  ''' EditValue holds the checked group codes as one string. An empty string clears FlexGood, while
  ''' Nothing leaves it unchanged.
  ''' </summary>
  Private Sub chkProvider_EditValueChanged(sender As Object, e As EventArgs) Handles chkProvider.EditValueChanged
    If chkProvider.EditValue IsNot Nothing Then
      If Not String.IsNullOrEmpty(chkProvider.EditValue.ToString()) Then
        providerGoodDataTable = Me.getproviderGoodDataTable(chkProvider.EditValue.ToString())
        Call Me.fillProviderGood(providerGoodDataTable)
      Else
        FlexGood.DataSource = Nothing
      End If
    End If
  End Sub

  Private Function getproviderGoodDataTable(ByVal providerCode As String) As DataTable
    Dim query As String = "SELECT CAST ('0' AS BIT) AS SelectedRow, GoodCode,GoodName,CountUnit FROM dbo.Good WHERE Gid IN ( SELECT * FROM   fnSplitString('@Gid', ',') )"
    query = query.Replace("@Gid", providerCode)
    Return SelectX(query, Nothing, "", True, 0, 200, False, False, 3600)
  End Function

  ''' <summary>
  ''' Captions are set by column position, so they rely on the column order the bound grid shows.
  ''' </summary>
  Private Sub fillProviderGood(ByVal providerGood As DataTable)
    FlexGood.DataSource = providerGood
    FlexGood.ColumnCollection(0).Caption = "کد کالا"
    FlexGood.ColumnCollection(1).Caption = "نام کالا"
    FlexGood.ColumnCollection(2).Caption = "واحد سنجش"
  End Sub


  Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TlbFilter.Click
    ' fvpDesc is reset to the value kept in OldfvpDesc before the filter form opens. Recovery_Form
    ' is where fvpCond and fvpDesc are applied to HeaderSource.
    fvpDesc = OldfvpDesc


    Dim oFilterForm As New frmReportGenerator
    With oFilterForm
      .callerForm = Me

      Select Case CallType_

        Case enmCircular.BGoodCredit
          .outcall(330, True, CStr(ChrW(&H200C) & "تعيين محدوده فرجه خرید "), Nothing, OldfvpDesc, True, FilCaption, False)
        Case enmCircular.BGoodAward
          .outcall(331, True, CStr(ChrW(&H200C) & "تعيين محدوده بخشنامه تعدادی جایزه "), Nothing, OldfvpDesc, True, FilCaption, False)
        Case enmCircular.BGoodAwardR
          .outcall(332, True, CStr(ChrW(&H200C) & "تعيين محدوده بخشنامه ریالی جایزه "), Nothing, OldfvpDesc, True, FilCaption, False)
      End Select


    End With
    ' The caption is taken from FilCaption after the filter form's outcall returns.
    Me.Text = FilCaption


  End Sub


  ''' <summary>
  ''' Unlike a new filter, removing it clears HeaderSource's filter immediately, without waiting for
  ''' Recovery_Form.
  ''' </summary>
  Private Sub TlbRemFilter_Click(sender As Object, e As EventArgs) Handles TlbRemFilter.Click
    fvpDesc = ""
    fvpCond = ""
    Me.Text = ""

    Me.HeaderSource.RemoveFilter()

  End Sub

  ''' <summary>
  ''' Cancels the grid's own row removal and flags the row DELETE instead, the same as the Delete
  ''' key, so Save_Form can still see the row.
  ''' </summary>
  Private Sub FlexDetail_BeforeDeleteRow(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexDetail.BeforeDeleteRow
    FlexDetail.TextMatrix(e.Row, ClFlag) = "DELETE"
    FlexDetail.RowHidden(e.Row) = True
    e.Cancel = True

  End Sub

  ''' <summary>
  ''' Writes txtDef into gaward on every row, hidden DELETE rows included. Only the cell text
  ''' changes; row flags are left as they are, and Save_Form writes gaward only for rows flagged
  ''' EDIT or ADD.
  ''' </summary>
  Private Sub CmdSet_Click(sender As Object, e As EventArgs) Handles CmdSet.Click
    If FlexDetail.Rows > 1 Then
      For counter As Integer = 1 To FlexDetail.Rows - 1
        FlexDetail.TextMatrix(counter, Clgaward) = txtDef.Text
      Next
    End If

  End Sub

  Private Sub TlbExcel_Click(sender As Object, e As EventArgs) Handles TlbExcel.Click
    On Error GoTo termerr

    Dim ErrLevel As Integer
    Dim SaveFileDialog = New SaveFileDialog()
    Dim fileName As String = ""
    ' Errors while setting up and showing the dialog are ignored. Only the Excel write below is
    ' routed to termerr.
    On Error Resume Next
    SaveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
    SaveFileDialog.Title = "ذخیره فایل اکسل"
    SaveFileDialog.DefaultExt = "xlsx"
    SaveFileDialog.OverwritePrompt = True
    SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    SaveFileDialog.RestoreDirectory = True

    If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
      fileName = SaveFileDialog.FileName()
      On Error GoTo termerr
      ' IncludeFixedCells adds the header row to the sheet, and OpenXml writes the xlsx format
      ' named in the dialog filter.
      FlexDetail.SaveExcel(fileName, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.OpenXml)
    End If
    SaveFileDialog.Dispose()
    Exit Sub

termerr:
    If CheckAdoErr(Err, ErrLevel, False) = False Then
      If CheckVBErr(ErrLevel) = False Then
        PushErr("CmdSave: Unknown Error! ", ErrLevel)
      End If
    End If
    QueryErrors(False)
    Me.Cursor = Cursors.Default
  End Sub
End Class
