' Saves, deletes and prints records of type number 1805, each made of a GRDBHeader row and
' GoodRDBase line rows, and handles the form's field and grid events. Saving runs inside a
' transaction supplied by the caller. save first inserts the header through G_spInsertHeader,
' retrying with the next number for up to five seconds. It then reads the new row back to learn
' its number and id, and writes the rows of GridView1 and then GridView2 as lines keyed by type,
' financial year and that number. Deleting goes through cmdDelete_Click, which checks rights and
' commits its own transaction only if DeleteProc succeeds. Printing reads layouts from
' BaseTypeChap and Z_Report and drives the Report1 control of the open frmMain.
Imports JMPUB
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Partial Friend Class frmGRDBchildGrid
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True only when the header and the lines of both grids are written in OwnTrans, and
    ''' False on any failure. The header goes first because its final RDBaseNo, which may differ
    ''' from RDNo after retries, is the key the lines are written under. Nested calls get ErrLevel +
    ''' 1.
    ''' </summary>
    Private Function save(ByRef ErrLevel As Short, Byval OwnTrans As IDbTransaction) As Boolean
        On Error GoTo ErrHandler
        Dim bSuccess As Boolean
        Dim StartTime As Double
        Dim lasttyp As Short
        Dim strCol, strval As String
        bSuccess = False
        ' Timer counts seconds, so the loop below keeps retrying the header insert for about five
        ' seconds before giving up with a concurrency message.
        StartTime = Microsoft.VisualBasic.DateAndTime.Timer
        '============================================ بروز رساني سرفصليGRDBHeader===========================================
        Do While Not bSuccess And Microsoft.VisualBasic.DateAndTime.Timer - StartTime < 5
            ' The column list and the value list are built in step. InvCode and its value are
            ' added only when Inv is visible, and hidden detail codes are written as 0. With Inv
            ' hidden and detail codes 12 and 7, the values read: 1805 , year , date number ,
            ' ''date'' , 12 , 7 , user code.
            strCol = " TypeNo , FinancYear ,  BaseDate , StrDate ,  DetailCode1 , DetailCode2  " + If(Me.Inv.Visible, " , InvCode ", "") +
                     " , UserCode "
            ' The value list is itself sent inside a quoted literal, so the date needs two levels
            ' of quoting. The doubled '' around it become one quote once the procedure reads its
            ' argument, and each quote inside the date text is turned into four so that it
            ' survives both levels as one.
            strval = " 1805 , " & JMPUB.pub1.objYear.Financyear & " , " &
                     Str(DateConvert.DtoN(StrDate.Text)) & " , ''" & StrDate.Text.Replace("'", "''''") & "''  , " &
                     If(Me.DetailCode1.Visible, Val(DetailCode1.Text) & " , ", " 0 , ") &
                     (If(Me.DetailCode2.Visible, CStr(Val(DetailCode2.Text)), " 0 ") + If(Me.Inv.Visible, ",", " ")) &
                     If(Me.Inv.Visible, CObj(Me.Inv.SelectedValue), "") & " , " & pub1.MyUserCode
            ' TGCode is always appended with the value 1.
            strCol += " , TGCode "
            strval += " , " & Trim("1")


            Dim strSql As String
            ' The call passes the type, the year, the quoted column list, the quoted value list
            ' and the requested number from RDNo, which Val turns into 0 when it is not numeric.
            strSql = "G_spInsertHeader 1805 , " & JMPUB.pub1.objYear.Financyear & "  , " &
             "'" & strCol & "'" & "  ,  " & "'" & strval & "'" & " , " & Val(Me.RDNo.Text)
            Dim iExecute As Integer
            iExecute = SQLLib.ExecuteX(strSql, Errlevel:=ErrLevel + 1, OwnTrans:=OwnTrans)
            If iExecute < 0 Then
                ' Only this error code leads to a retry: RDNo is raised by one and the loop tries
                ' again, so 41 becomes 42. Any other negative result leaves the function, which
                ' then returns False.
                If iExecute = -2147217873 Then
                    Me.RDNo.Text = CInt(RDNo.Text) + 1
                    Err.Clear()
                Else
                    Exit Function
                End If
            Else
                Dim DSet As DataTable
                Dim stQry, bstering As String


                '====================================== ذخيره مجدد GoodRdBase ========================

                stQry = "select * FROM GRDBHeader where idGRDB = @@IDENTITY "
                bstering = ""
                ' @@IDENTITY is the last identity value made on this connection, so the read-back
                ' must follow the insert in the same transaction. The row supplies the number
                ' actually used and the idGRDB stored in the form's field.
                DSet = SQLLib.SelectX(stQry, OwnTrans, bstering, Errlevel:=ErrLevel, islocal:=True, ExeTimeout:=3600)
                ' With no row found, the save and filter buttons are enabled again so the user can
                ' retry.
                If DSet.Rows.Count = 0 Then
                    bstering = "error in  find last record please contact with bridadex technical support"
                    SQLLib.PushErr(bstering, Errlevel:=ErrLevel + 1)
                    TlbSaveAs.Enabled = True
                    cmdFilter.Enabled = True
                    Exit Function
                End If

                RDNo.Text = DSet.Rows(0)("RDBaseNo")
                idGRDB = DSet.Rows(0)("idGRDB")

                DSet.Dispose()
                bSuccess = True

            End If

        Loop
        ' Reached only when five seconds of retries passed without a successful insert.
        If Not bSuccess Then
            Dim bstering As String
            bstering = "مشكل ثبت همزمان!!مجددا سعي كنيد "
            SQLLib.PushErr(bstering, Errlevel:=ErrLevel + 1)
            TlbSaveAs.Enabled = True
            cmdFilter.Enabled = True
            Exit Function
        End If
        '=============================================GoodRDBase=================================================
        strCol = " TypeNo , FinancYear , RDBaseNo "
        ' Every line row is keyed by type 1805, the financial year and the header's final number.
        strval = "1805 , " & JMPUB.pub1.objYear.Financyear & " , " & RDNo.Text
        Dim Ans As Boolean

        ' ثبت سطر هاي لحظه اي : بر اساس يک فاکتور
        lasttyp = 0
        ' Rows of GridView1 are written to GoodRDBase, with the named grid columns mapped to table
        ' columns. lasttyp starts at 0 and the same variable goes to both calls. This call passes
        ' False as its last positional flag.
        Ans = DevTools.SaveEXpFG("GoodRDBase", GridView1, strCol, strval, "GoodCode", "Amount", "Fee", "SecondAmount", "ItemDesc1", "ItemDesc2", "ItemDesc5", , , , , , , , , lasttyp, , , , False, Errlevel:=ErrLevel + 1, OwnTrans:=OwnTrans)

        If Not Ans Then
            SQLLib.PushErr("Error in Call Goodrdbase saving ", Errlevel:=ErrLevel)
            TlbSaveAs.Enabled = True
            cmdFilter.Enabled = True
            Exit Function
        End If

        '=============================================GoodRDBase=================================================

        strCol = " TypeNo , FinancYear , RDBaseNo "
        strval = "1805 , " & JMPUB.pub1.objYear.Financyear & " , " & RDNo.Text


        ' ثبت سطر هاي لحظه اي : خالص
        Ans = DevTools.SaveEXpFG("GoodRDBase", GridView2, strCol, strval, "GoodCode", "Amount", "Fee", "SecondAmount", "ItemDesc1", "ItemDesc2", "ItemDesc5", , , , , , , , , lasttyp, , , , True, Errlevel:=ErrLevel + 1, OwnTrans:=OwnTrans)

        ' GridView2 rows go to the same table under the same key after GridView1's, with True as
        ' the flag. On failure, False is returned and the rows already written in OwnTrans are
        ' left for the caller to commit or roll back.
        If Not Ans Then
            SQLLib.PushErr("Error in Call Goodrdbase saving ", Errlevel:=ErrLevel)
            TlbSaveAs.Enabled = True
            cmdFilter.Enabled = True
            Exit Function
        End If

        Return True
ErrHandler:
        ' Runtime errors end here. CheckVBErr runs only when CheckAdoErr returns False, and then
        ' False is returned.
        If SQLLib.CheckAdoErr(Err, Errlevel:=ErrLevel + 1) = False Then SQLLib.CheckVBErr(ErrLevel + 1)

        Return False
    End Function
    ''' <summary>
    ''' Deletes record RDNo of type 1805 in the current year inside OwnTrans, returning True only
    ''' when the header row is deleted. The order is G_spDeleteUseProg, then the GoodRDBase lines,
    ''' then GRDBHeader. When a delete fails, it looks up which other document refers to the record
    ''' and pushes a message naming it, for the caller to show after rolling back.
    ''' </summary>
    Private Function DeleteProc(ByRef ErrLevel As Short, Byval OwnTrans As IDbTransaction) As Boolean
        On Error GoTo ErrHandler
        Dim strWhereClause As String
        strWhereClause = " G_spDeleteUseProg " & JMPUB.Pub1.objYear.Financyear & " , " & Val(RDNo.Text) & " , 1805"


        ' Only results below -1 stop here, so a result of -1 still lets the delete go on.
        If SQLLib.ExecuteX(strWhereClause, Errlevel:=ErrLevel + 1, OwnTrans:=OwnTrans) < -1 Then
            Exit Function
        End If


        Dim DSet As DataTable
        Dim str As String
        Dim stringWhereClause As String
        ' One filter serves both deletes and the lookups. Year 5 and RDNo 30 give: TypeNo = 1805
        ' And FinancYear = 5 And RDBaseNo = 30.
        stringWhereClause = " TypeNo = 1805 And FinancYear = " & JMPUB.Pub1.objYear.Financyear & " And RDBaseNo = " & Val(RDNo.Text)
        '===================================== اضافه کردن خطاهاي خاص
        strWhereClause = " Delete From GoodRDBase Where " & stringWhereClause
        If SQLLib.ExecuteX(strWhereClause, Errlevel:=ErrLevel + 1, OwnTrans:=OwnTrans) < 0 Then
            ' A failed line delete is read as the lines being in use. Receipt or delivery
            ' documents built on these lines are searched first: RdType 1 gets one label and any
            ' other value gets the other. Only the first row found is named.
            str = " Select Case RdType When 1   Then    'رسيد' Else 'تحويل' End as RDType, RdNo , Typeno  ,RecDlvTypeDsc  " +
                  "from GoodRecDlvv  Where BaseItemId in (Select Id From GoodRdBase Where " & stringWhereClause & ")"
            DSet = SQLLib.SelectX(str, OwnTrans, Errlevel:=0)
            If DSet.Rows.Count > 0 Then
                SQLLib.PushErr(" بر اساس اين مبنا , " & Trim(DSet.Rows(0)("RDType")) & " از نوع : " & Trim(DSet.Rows(0)("RecDlvTypeDsc")) & " به شماره :" & DSet.Rows(0)("RDNo") _
                                & " ثبت شده است", Errlevel:=ErrLevel)
            Else
                ' With no receipt or delivery found, other records whose BaseId points at these
                ' lines are searched instead. If neither query finds a row, no specific message is
                ' pushed.
                DSet = SQLLib.SelectX(" Select TypeDsc, RdBaseNo , TypeNo  from GoodRdBaseV  Where BaseId in (Select Id From GoodRdBase Where " & stringWhereClause & ")", OwnTrans)
                If DSet.Rows.Count > 0 Then
                    SQLLib.PushErr(" بر اساس اين مبنا , مبنا يي از نوع : " & Trim(DSet.Rows(0)("TypeDsc")) & " به شماره :" &
                                       DSet.Rows(0)("RDBaseNo") & " ثبت شده است", Errlevel:=ErrLevel)
                End If
            End If
            DSet.Dispose()
            ' Returns False without touching the header.
            Exit Function
        End If
        strWhereClause = " Delete From GRDBHeader Where " & stringWhereClause
        ' A failed header delete is followed by a search for records whose BaseIdGRDB points at
        ' this header.
        If SQLLib.ExecuteX(strWhereClause, Errlevel:=ErrLevel + 1, OwnTrans:=OwnTrans) < 0 Then
            ' اين خطاي کلي است که آيا يک رکود کلي اطلاعات وجود دارد
            str = "Select V.TypeNo , RDBaseNo , V.TypeDsc From GoodRDBaseV  V Join BaseType B On B.TypeNo = V.TypeNo  Where BaseIdGRDB In (select idGRDB From GRDBHeader Where " & stringWhereClause & ")"
            DSet = SQLLib.SelectX(str, OwnTrans, ExeTimeout:=3600)
            ' اگر رکودي که بهش وصل است وجود نداشته باشد فقط همين رکود کلي هست يعني احتمالا دليل خطا اين بوده که نميخواسته اين رکورد خالي را پاک کند
            If DSet.Rows.Count > 0 Then
                SQLLib.PushErr(" بر اساس اين مبنا , مبنا يي از نوع : " & Trim(DSet.Rows(0)("TypeDsc")) & " و شماره مبناي : " & DSet.Rows(0)("typeNo") & " به شماره :" &
                                      DSet.Rows(0)("RDBaseNo") & " ثبت شده است", Errlevel:=ErrLevel)
            End If
            ' This branch has no Exit Function, so it runs on into the ErrHandler block, which
            ' pushes the current Err.Description and returns False.
            DSet.Dispose()
            ' در اين حالت سصکوت ميکنيم چون در خط آخر پيام مناسب چاپ ميشود
        Else
            Return True
        End If
ErrHandler:
        Dim bstering As String
        With Err
            ' This is the shared exit for runtime errors and for the failed header delete.
            ' Description is pushed with ErrLevel and written back.
            bstering = .Description
            SQLLib.PushErr(bstering, Errlevel:=ErrLevel)
            .Description = bstering
        End With
        Return False
    End Function
	Private Sub DetailCode1_DoubleClick(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles DetailCode1.DoubleClick
        ' Only in the assembly named Visitor does a double-click open frmDscsrchGrid. When a row
        ' is picked, its DetailAccCode and DetailAccDesc fill the code and description boxes.
        If My.Application.Info.AssemblyName = "Visitor" Then
            Dim f As New frmDscsrchGrid
            f.outcall(1)
            If f.sel Then
                DetailCode1.Text = CStr(f.GridView1.GetRowCellValue(f.GridView1.FocusedRowHandle, "DetailAccCode"))
                DetailDesc1.Text = CStr(f.GridView1.GetRowCellValue(f.GridView1.FocusedRowHandle, "DetailAccDesc"))
            End If

        End If
    End Sub
	Private Sub DetailCode2_DoubleClick(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles DetailCode2.DoubleClick

    End Sub


    Private Sub DetailCode1_KeyDown(ByVal eventSender As System.Object, Byval eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        ' F2 searches with a one-element class filter on the shared Dsc_Srch. The filter is put
        ' back to {0} afterwards so that later searches do not inherit it.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            Dsc_Srch.classDefault = {"232"}
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.AmalYar, Me.DetailCode1, Me.DetailDesc1, , )
            Me.DetailCode1.Focus()

            Dsc_Srch.classDefault = {0}
        End If
        ' Enter passes the key code to MoveHandle, as the other fields do.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            JMPUB.tools.MoveHandle(KeyCode)
        End If
    End Sub
	Private Sub DetailCode2_KeyDown(ByVal eventSender As System.Object, Byval eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            ' Follows the same pattern as DetailCode1, but with the goods search and class filter
            ' 24.
            Dsc_Srch.classDefault = {"24"}
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.AmalGoods, Me.DetailCode2, Me.DetailDesc2, )
            Me.DetailCode2.Focus()

            Dsc_Srch.classDefault = {0}
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            JMPUB.tools.MoveHandle(KeyCode)
        End If
    End Sub

    ''' <summary>
    ''' Letters typed in GridView2 are appended to txtFind instead of editing the grid. Backspace or
    ''' Delete (character 127) removes the last character. Handled stops the grid from acting on
    ''' these keys, and all other keys reach the grid.
    ''' </summary>
    Private Sub GridView2_KeyPress(eventSender As Object, eventl As KeyPressEventArgs) Handles GridView2.KeyPress
        If Char.IsLetter(eventl.KeyChar) Then
            eventl.Handled = True
            txtFind.Text = txtFind.Text + CStr(eventl.KeyChar)
            Exit Sub
        End If
        If eventl.KeyChar = Convert.ToChar(System.Windows.Forms.Keys.Back) Or eventl.KeyChar = ChrW(127) Then
            eventl.Handled = True
            ' Keeps Remove from running on an empty box.
            If txtFind.TextLength > 0 Then
                txtFind.Text = txtFind.Text.Remove(txtFind.TextLength - 1, 1)
            End If
            Exit Sub
        End If
    End Sub

    Private Sub Tlbchap_Click(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles Tlbchap.Click
        On Error GoTo ErrHandler
        Dim DSet as DataTable, Repno As Int16
        ' Lists the print layouts for type 1805. The left join keeps layouts whose ReportId has no
        ' Z_Report row.
        DSet = SQLLib.SelectX(" Select BP.TypeNo , 0 as Selected , BP.Row , BP.ReportId , BP.ChapDesc ," &
                              "BP.AddShowFlag , BP.RedShowFlag , Z.ReportName , Z.FileName , Z.Path , Z.ViewName ," &
                              " Z.ViewAlias " &
                              " From BaseTypeChap BP Left Outer " &
                              " Join Z_Report Z On BP.ReportId = Z.ReportId" &
                              " Where BP.TypeNo = 1805")
        With DSet
            If .Rows.Count = 0 Then
                MsgBox("گزارشي براي اين نوع مبنا موجود نيست")
                Exit Sub
            End If
            ' With several layouts, ReportId_ is set to -1 before frmCHAP opens. If it is still -1
            ' afterwards, the click ends quietly, and 0 gets the no-report message.
            If .Rows.Count > 1 Then
                mduRS.ReportId_ = -1
                Dim F As New frmCHAP
                F.outcall(Repno, CShort(DSet.Rows(0)("typeNo")))
                If mduRS.ReportId_ = -1 Then Exit Sub
                If mduRS.ReportId_ = 0 Then
                    MsgBox("گزارشي براي اين نوع مبنا موجود نيست")
                Else
                    Dim stCTG As String
                    ' ORDER BY sits inside the where text because ShowReport places the whole
                    ' string after WHERE, giving "... WHERE RDBaseNo = 30 AND FinancYear = 5 AND
                    ' TypeNo = 1805 ORDER BY [ID]".
                    stCTG = " RDBaseNo = " & Val(RDNo.Text) & _
                            " AND FinancYear = " & Val(txtFinancYear.Text) & _
                            " AND TypeNo = 1805 " & _
                            " ORDER BY [ID] "
                    ShowReport(stCTG)
                End If
            Else
                ' Exactly one layout exists, so it is used without asking.
                mduRS.ReportId_ = CInt(DSet.Rows(0)("ReportID"))
                Dim stCTG As String
                stCTG = " RDBaseNo = " & Val(RDNo.Text) & _
                             " AND FinancYear = " & Val(txtFinancYear.Text) & _
                             " AND TypeNo = 1805" & _
                             " ORDER BY [ID] "
                ShowReport(stCTG)

            End If
        End With

        Exit Sub
ErrHandler:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Runs the Z_Report entry with id mduRS.ReportId_ through frmMain's Report1, selecting from
    ''' its ViewName with WhereClause_ after WHERE. An unknown id only resets the cursor. An entry
    ''' missing Path or FileName is reported and not run.
    ''' </summary>
    Sub ShowReport(ByRef WhereClause_ As String)
        Me.Cursor = Cursors.WaitCursor
        Dim DSet as DataTable
        DSet = SQLLib.SelectX("Select * from Z_Report Where ReportId = " & CStr(mduRS.ReportId_))
        With DSet
            If .Rows.Count > 0 Then
                If IsDBNull(.Rows(0)("Path")) Or IsDBNull(.Rows(0)("FileName")) Then
                    MsgBox("مشخصات گزارش شماره:" & CStr(mduRS.ReportId_) & "به درستي تكميل نشده است ")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                Dim F As frmMain = DirectCast(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain)
                ' The file path is the trimmed RepPath with its last two characters cut off,
                ' followed by Path and FileName. A 12-character RepPath keeps its first 10
                ' characters.
                F.Report1.ReportFileName = Microsoft.VisualBasic.Left(Trim(JMPUB.Pub1.objConnect.RepPath), Len(Trim(JMPUB.Pub1.objConnect.RepPath)) - 2) & Trim(.Rows(0)("Path")) & Trim(.Rows(0)("FileName"))
                F.Report1.Connect = JMPUB.Pub1.objConnect.RepCon
                F.Report1.WindowState = Crystal.WindowStateConstants.crptMaximized
                F.Report1.SQLQuery = " SELECT * FROM " & Trim(.Rows(0)("viewName")) & " WHERE " & Trim(WhereClause_)

                ' Setting Action to 1 runs the report with the settings above.
                F.Report1.Action = 1
            End If
        End With
        DSet.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Starts a new record: printing is turned off, save and filter are turned on, the form goes to
    ''' state 2 and GetData reloads.
    ''' </summary>
    Private Sub TlbNew_Click(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles TlbNew.Click
        Tlbchap.Enabled = False
        cmdFilter.Enabled = True
        TlbSaveAs.Enabled = True
        SetState(2)
        GetData()

    End Sub
	Private Sub DetailCode1_Leave(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles DetailCode1.Leave
        ' RetDetailAcc gets the code and description text, and an empty code then has its
        ' description cleared.
        JMPUB.Tools.RetDetailAcc(DetailCode1.Text, DetailDesc1.text)
        If DetailCode1.Text = "" Then
            DetailDesc1.Text = ""
        End If
    End Sub

	Private Sub DetailCode2_Leave(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles DetailCode2.Leave
        JMPUB.Tools.RetDetailAcc(DetailCode2.Text, DetailDesc2.text)
        If DetailCode2.Text = "" Then
            DetailDesc2.Text = ""

        End If
    End Sub

    Private Sub TlbStatus_Click(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles TlbStatus.Click
        On Error GoTo ErrHandler
        ' Uses report id 102371 and a fixed file path relative to the trimmed RepPath, filtered by
        ' the numeric value of DetailCode1.
        mduRS.ReportId_ = 102371
        If mduRS.ReportId_ = -1 Then Exit Sub
        Dim F As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        F.Report1.ReportFileName = Microsoft.VisualBasic.Left(Trim(JMPUB.Pub1.objConnect.RepPath), Len(Trim(JMPUB.Pub1.objConnect.RepPath)) - 2) & "\..\sisrep\sale\102371.rpt"
        F.Report1.Connect = JMPUB.Pub1.objConnect.RepCon
        F.Report1.WindowState = Crystal.WindowStateConstants.crptMaximized
        F.Report1.SQLQuery = " SELECT * FROM dbo.san102338 WHERE DetailCode1=" & Val(DetailCode1.Text)

        F.Report1.Action = 1
        Exit Sub


ErrHandler:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(Err.Description)
    End Sub


    Private Sub DetailCode1_TextChanged(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles DetailCode1.TextChanged
        ' The status button is enabled only while DetailCode1 has text, so TlbStatus_Click never
        ' runs for an empty code.
        If DetailCode1.Text = "" Then
            TlbStatus.Enabled = False
        Else
            TlbStatus.Enabled = True
        End If


    End Sub
	Private Sub Inv_KeyDown(ByVal eventSender As System.Object, Byval eventArgs As System.Windows.Forms.KeyEventArgs) Handles Inv.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        JMPUB.tools.MoveHandle(KeyCode)
    End Sub

    Private Sub StrDate_KeyDown(ByVal eventSender As System.Object, Byval eventArgs As System.Windows.Forms.KeyEventArgs) Handles StrDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        JMPUB.tools.MoveHandle(KeyCode)
    End Sub
	Private Sub Inv_SelectedValueChanged(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles Inv.SelectedValueChanged
		' Each change of the selected Inv reloads the data through GetData.
		GetData()
    End Sub
    Private Sub txtFind_DropDownOpened(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles txtFind.DropDownOpened
    End Sub

    Private Sub RepositoryItemGridLookUpEdit1_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles RepositoryItemGridLookUpEdit1.Closed

        Dim oGLUEdit = CType(sender, DevExpress.XtraEditors.GridLookUpEdit)
        ' Stores an index into the dropdown's data source rather than a row handle of its view.
        Repositorylookupindex = CType(oGLUEdit.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView).GetFocusedDataSourceRowIndex

    End Sub

    Private Sub CmdRmvFilter_Click(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles CmdRmvFilter.Click

        ' Only the Amount filters of both grids are cleared, and filters on other columns remain.
        CType(GridView1, DevExpress.XtraGrid.Views.Grid.GridView).Columns.Item("Amount").ClearFilter()
        CType(GridView2, DevExpress.XtraGrid.Views.Grid.GridView).Columns.Item("Amount").ClearFilter()
    End Sub


    Private Sub TlbDel_Click(sender As Object, e As EventArgs) Handles TlbDel.Click
        cmdDelete_Click()
    End Sub
    ''' <summary>
    ''' A delete needs both IsDel and IsWriteAll and a confirmation. DeleteProc then runs in a new
    ''' transaction on Pub1.MyCn. On success the transaction is committed and the form goes to state
    ''' 2. On failure it is rolled back and DevTools.QueryErrors is called.
    ''' </summary>
    Private Sub cmdDelete_Click()
        Dim DSet As DataTable
        Dim str As String
        Dim ErrLevel As Short
        Dim TRAN As SqlTransaction
        If Not UserAcR.IsDel Then
            JMPUB.Message.Msg("اجازه حذف نداريد")
        Else
            If Not UserAcR.IsWriteAll Then
                JMPUB.Message.Msg(".اجازه حذف اطلاعات ديگران را نداريد")
            Else
                str = JMPUB.Message.Msg(3, MsgBoxStyle.YesNo)
                If str = MsgBoxResult.No Then Exit Sub

                TRAN = Pub1.MyCn.BeginTransaction
                ' ErrLevel starts at 0, so DeleteProc gets level 1.
                If DeleteProc(ErrLevel + 1, TRAN) Then
                    TRAN.Commit()
                    JMPUB.Message.Msg(4)
                    SetState(2)
                Else
                    TRAN.Rollback()
                    JMPUB.Message.Msg(5)
                    DevTools.QueryErrors()
                End If
            End If
        End If
    End Sub
    Private Sub TlbModify_Click(ByVal eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles TlbModify.Click
        ' In states 2 and 3 the user must answer OK before cmdModify_Click runs, and any other
        ' answer leaves the form as it is.
        If (Cstate = 2 Or Cstate = 3) Then
            If MsgBox("آيا از تغييرات صرفنظر شود؟", MsgBoxStyle.Question + MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        cmdModify_Click()

    End Sub


End Class
