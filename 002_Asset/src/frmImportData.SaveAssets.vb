' Saves checked rows of the import grid EqGrid as asset records and adds their goods to the goods
' list. BTNSave_ItemClick validates the checked rows, turns each one into a cZcMain through
' Prepare_Data, and inserts it or, if the user agrees, updates it by its bh value, each row in its
' own transaction. BTNGoodInsert_ItemClick finds or creates a good for each checked, selected row
' by name and unit and writes its code into the gbbh column, which BTNSave_ItemClick checks with
' oper.CheckExistanceGood. Both handlers report failures through SQLLib, roll back any open
' transaction, then call QueryErrors(False).
Imports Asset.Asset.BaseClass
Imports JMPUB
Imports System.Data.SqlClient
Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub BTNSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNSave.ItemClick
        Dim irtn As Integer
        Dim flagTrans As Boolean
        Dim mySqlTrans As SqlTransaction
        Dim rowno As Integer
        Dim ss As String
        Dim msgTitle As String
        Dim msgStyle As MsgBoxStyle
        Dim Zcmain As cZcMain
        Dim av As Object
        Dim CountBade As Integer = 0
        Dim MyRight As Short = 0
        ' Leaves without a message unless the user has write access for right 717 or the developer
        ' flag is set.
        If Not JMPUB.UserAccess.AccessRight(CountBade, MyRight, 717).IsWrite And Not Pub1.mvarDeveloperFlag Then Exit Sub
        If Not Checked_aseet() Then
            MsgBox("کالاهای انتخاب شده اطلاعات معتبر ندارند!")
            Exit Sub
        End If

        flagTrans = False
        Me.Cursor = Cursors.WaitCursor

        ' Checks every checked row before anything is written, so a missing good stops the import
        ' before any row is saved.
        For rowno = 0 To EqGrid.RowCount - 1
            ' The row counts only when its Selected cell compares equal to True.
            av = EqGrid.GetRowCellValue(rowno, EqGrid.Columns("Selected")) = True
            If av = True Then
                If Not oper.CheckExistanceGood(EqGrid.GetRowCellValue(rowno, EqGrid.Columns("gbbh"))) Then
                    MsgBox("کاربر محترم کالای ' " & EqGrid.GetRowCellValue(rowno, EqGrid.Columns("mc")) & " ' با کد  ' " & EqGrid.GetRowCellValue(rowno, EqGrid.Columns("gbbh")) & " در انبار موجود نیست!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        Next


        If MsgBox(" کاربر محترم قبل از انتقال اطلاعات به بانک اطلاعاتی از صحت اطلاعات با انتخاب نمایش خطای اطلاعات مطمئن شوید  ایا مطمئن هستید که اطلاعات صحیح می باشند ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub

        ' From here on, any runtime error jumps to ErrPart1, which rolls back the current row's
        ' transaction if one is open.
        On Error GoTo ErrPart1


        For rowno = 0 To EqGrid.RowCount - 1
            av = EqGrid.GetRowCellValue(rowno, EqGrid.Columns("Selected")) = True
            If av = True Then
                Zcmain = New cZcMain
                Prepare_Data(Zcmain, rowno)

                ' Single quotes in bh are doubled so the value stays inside the SQL string
                ' literal. This lookup runs before the transaction starts.
                ss = "select bh from As_zcMain where bh = '" & Replace(Convert.ToString(EqGrid.GetRowCellValue(rowno, EqGrid.Columns("bh"))), "'", "''") & "'"
                Dim nocheck As DataTable = JMPUB.SQLLib.SelectX(ss)

                ' Each row gets its own transaction and commits on its own. If a later row fails,
                ' rows already committed stay saved.
                mySqlTrans = Pub1.MyCn.BeginTransaction
                flagTrans = True
                If nocheck.Rows.Count = 0 Then
                    irtn = oper.InsertZcMainWithTrans(Zcmain, mySqlTrans)
                    ' A negative return counts as a failure. Jumping with flagTrans still True
                    ' makes the handler roll back this row.
                    If irtn < 0 Then GoTo ErrPart1

                    mySqlTrans.Commit()
                    flagTrans = False
                Else

                    msgTitle = "دارایی با پلاک زیر در سیستم موجود است آیا مایل به بروزرسانی آن هستید؟" & vbCrLf & EqGrid.GetRowCellValue(rowno, EqGrid.Columns("bh"))

                    msgStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2
                    If Message.Msg(msgTitle, msgStyle) = MsgBoxResult.Yes Then
                        irtn = oper.UpdateZcMainWithTrans(Zcmain, mySqlTrans)
                        If irtn < 0 Then GoTo ErrPart1
                        mySqlTrans.Commit()
                        flagTrans = False
                    Else
                        ' Declining the update rolls back the empty transaction and moves on to
                        ' the next row.
                        mySqlTrans.Rollback()
                        flagTrans = False
                    End If
                End If
            End If

        Next

        Me.Cursor = Cursors.Default
        MsgBox("کلیه اطلاعات منتقل شد")
        Exit Sub

ErrPart1:
        ' Tries the ADO error check first, then the VB error check, and records an unknown error
        ' only if neither one handled it.
        If Not SQLLib.CheckAdoErr(Err, irtn) Then If Not SQLLib.CheckVBErr(irtn) Then SQLLib.PushErr("CmdSave: Unknown Error! ", irtn)
        If flagTrans Then
            mySqlTrans.Rollback()
            flagTrans = False
        End If

        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Prepare_Data(ByRef zcmain As cZcMain, ByVal irow As Integer)
        ' Any failing assignment below is skipped and that field keeps the value the new cZcMain
        ' already had. For example, ToString on a missing xh value, or CLng on a non-numeric
        ' valdispose, leaves that field unchanged.
        On Error Resume Next
        zcmain.BH = EqGrid.GetRowCellValue(irow, EqGrid.Columns("bh").FieldName)
        zcmain.MC = EqGrid.GetRowCellValue(irow, EqGrid.Columns("mc").FieldName)
        zcmain.XH = EqGrid.GetRowCellValue(irow, EqGrid.Columns("xh").FieldName).ToString
        zcmain.Zclb = EqGrid.GetRowCellValue(irow, EqGrid.Columns("zclb").FieldName)
        zcmain.Xxpz = EqGrid.GetRowCellValue(irow, EqGrid.Columns("xxpz").FieldName).ToString
        zcmain.Gjbh = EqGrid.GetRowCellValue(irow, EqGrid.Columns("gbbh").FieldName)
        zcmain.Sccj = EqGrid.GetRowCellValue(irow, EqGrid.Columns("sccj").FieldName)
        zcmain.SccjDesc = EqGrid.GetRowCellValue(irow, EqGrid.Columns("sccjdesc").FieldName)
        zcmain.Ccrq = EqGrid.GetRowCellValue(irow, EqGrid.Columns("ccrq").FieldName)
        zcmain.Zjfs = EqGrid.GetRowCellValue(irow, EqGrid.Columns("zjfs").FieldName)
        zcmain.Sybm = EqGrid.GetRowCellValue(irow, EqGrid.Columns("sybm").FieldName)
        zcmain.Syqk = EqGrid.GetRowCellValue(irow, EqGrid.Columns("syqk").FieldName)
        zcmain.Cfdd = EqGrid.GetRowCellValue(irow, EqGrid.Columns("cfdd").FieldName)
        zcmain.Bgry = EqGrid.GetRowCellValue(irow, EqGrid.Columns("bgry").FieldName)
        zcmain.Rzrq = EqGrid.GetRowCellValue(irow, EqGrid.Columns("rzrq").FieldName)
        ' Val reads only the leading number ("12abc" gives 12, "abc" gives 0). Int then rounds
        ' down, so "3.7" gives 3 and "-2.5" gives -3.
        zcmain.SL = CInt(Int(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("sl").FieldName))))
        zcmain.DW = EqGrid.GetRowCellValue(irow, EqGrid.Columns("dw").FieldName)
        ' Val gives a Double and CLng rounds half to even, so
        ' "1234.5" becomes 1234 and "1235.5" becomes 1236.
        zcmain.DJ = CLng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("dj").FieldName)))
        zcmain.YZ = CLng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("zcyz").FieldName)))
        zcmain.Ljzj = CLng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("ljzj").FieldName)))
        zcmain.JZ = CLng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("zcjz").FieldName)))
        zcmain.Jczl = CLng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("jczl").FieldName)))
        zcmain.Zjff = EqGrid.GetRowCellValue(irow, EqGrid.Columns("zjff").FieldName)
        zcmain.Nx = CInt(Int(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("nx").FieldName))))
        zcmain.Login = EqGrid.GetRowCellValue(irow, EqGrid.Columns("djrq").FieldName)
        zcmain.Loginer = EqGrid.GetRowCellValue(irow, EqGrid.Columns("djr").FieldName)
        ' CSng narrows the value before CInt rounds half to even, so "7.5" becomes 8 and "6.5"
        ' becomes 6.
        zcmain.rdno = CInt(CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("rdno").FieldName))))
        zcmain.tempdocno = CInt(CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("tempdocno").FieldName))))
        zcmain.docyear = CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("docyear").FieldName)))
        zcmain.invname = EqGrid.GetRowCellValue(irow, EqGrid.Columns("invname").FieldName)
        zcmain.tempdocnouse = CInt(CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("tempdocnouse").FieldName))))
        zcmain.docyearuse = CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("docyearuse").FieldName)))
        zcmain.DetailCode = EqGrid.GetRowCellValue(irow, EqGrid.Columns("detailcode").FieldName)
        zcmain.DetailCodedesc = EqGrid.GetRowCellValue(irow, EqGrid.Columns("detailcodedesc").FieldName)
        zcmain.rdnoUse = CInt(CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("rdnouse").FieldName))))
        zcmain.yearrdnoUse = CInt(CSng(Val(EqGrid.GetRowCellValue(irow, EqGrid.Columns("yearrdnouse").FieldName))))
        ' Unlike the other amounts, this one skips Val. A non-numeric or null cell raises an
        ' error, and the field is left unchanged.
        zcmain.ValDispose = CLng(EqGrid.GetRowCellValue(irow, EqGrid.Columns("valdispose").FieldName))
    End Sub

    Private Sub BTNGoodInsert_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNGoodInsert.ItemClick
        Dim irtn As Integer
        Dim flagTrans As Boolean
        Dim mySqlTrans As SqlTransaction

        Dim rowno As Integer
        Dim selectedRow As Integer
        Dim check As Object
        Dim mc, dw As String
        Dim msg As String
        Dim msgStyle As MsgBoxStyle
        Dim check_dt As DataTable

        flagTrans = False
        If MsgBox(" کاربر محترم آیا مایل به ثبت کالاهای انتخاب شده به لیست کالاها می باشید ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then Exit Sub
        On Error GoTo ErrPart1
        Me.Cursor = Cursors.WaitCursor

        ' Walks the grid's selected rows, but only acts on those whose Selected cell is also True.
        For rowno = 0 To EqGrid.SelectedRowsCount - 1
            check = EqGrid.GetRowCellValue(EqGrid.GetSelectedRows()(rowno), EqGrid.Columns("Selected")) = True
            If check = True Then
                selectedRow = EqGrid.GetSelectedRows()(rowno)
                mc = EqGrid.GetRowCellValue(selectedRow, EqGrid.Columns("mc"))
                dw = EqGrid.GetRowCellValue(selectedRow, EqGrid.Columns("dw"))
                ' A blank name or unit stops the whole loop. Goods already inserted for earlier
                ' rows remain committed.
                If dw = "" Or mc = "" Then
                    msg = "واحد شمارش برخی از کالاها تعریف نشده است"
                    msgStyle = MsgBoxStyle.OkOnly
                    Message.Msg(msg, msgStyle)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' The loop repeats the lookup until it finds a row. After an insert, the next pass
                ' queries again so check_dt holds the new good's code.
                While True

                    ' Matches on trimmed name and unit, limited to goods whose category has
                    ' CatclassCode 4.
                    msg = "select goodcode from good where goodname='" & Replace(Trim(mc), "'", "''") & "' and CountUnit='" & Replace(Trim(dw), "'", "''") & "' and catcode in (select catcode from goodcategory where CatclassCode=4)"
                    check_dt = JMPUB.SQLLib.SelectX(msg)
                    If check_dt.Rows.Count > 0 Then
                        Exit While
                    End If
                    mySqlTrans = Pub1.MyCn.BeginTransaction
                    flagTrans = True
                    irtn = oper.AssetGoodInsert(Trim(mc), dw, mySqlTrans)
                    EqGrid.SelectRow(selectedRow)
                    If irtn < 0 Then GoTo ErrPart1
                    mySqlTrans.Commit()
                    flagTrans = False
                End While

                ' Uses the first match, so duplicate goods with the same name and unit resolve to
                ' the one the query returns first.
                Dim goodcode As Integer = Convert.ToInt32(check_dt.Rows(0).Item("goodcode").ToString)
                EqGrid.SetRowCellValue(selectedRow, EqGrid.Columns("gbbh"), goodcode)
                ' Writes the trimmed name back so the grid matches the name stored for the good.
                EqGrid.SetRowCellValue(selectedRow, EqGrid.Columns("mc"), Trim(mc))
            End If
        Next

        Me.Cursor = Cursors.Default
        ' Clears the selection and rebinds the combo boxes so the grid's lookups include the goods
        ' just added.
        EqGrid.ClearSelection()
        BindComboBox()

        Exit Sub


ErrPart1:
        If Not SQLLib.CheckAdoErr(Err, irtn) Then If Not SQLLib.CheckVBErr(irtn) Then SQLLib.PushErr("CmdSave: Unknown Error! ", irtn)
        If flagTrans Then
            mySqlTrans.Rollback()
            flagTrans = False
        End If

        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BTNzclb_Click(sender As Object, e As EventArgs) Handles BTNzclb.Click
        ' Opens the base information form modally, then rebinds the combo boxes so values entered
        ' there show up in the grid.
        Dim fmNew As New Asset.BaseInfo.frmBaseInfo
        fmNew.ShowInTaskbar = False
        Call fmNew.ShowDialog(Me)
        BindComboBox()
    End Sub

    ''' <summary>
    ''' Returns the cell value, or an empty string when the cell is Nothing or DBNull, so callers
    ''' never get a null.
    ''' </summary>
    Private Function GetValue(ByVal irow As Integer, ByVal icol As String) As Object
        Dim Avalue As Object
        Avalue = EqGrid.GetRowCellValue(irow, EqGrid.Columns(icol))
        If Not IsNothing(Avalue) And Not IsDBNull(Avalue) Then
            Return Avalue
        Else
            Return ""
        End If
    End Function

End Class
