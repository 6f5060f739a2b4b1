' Saves a goods receipt or delivery document and keeps the item grid's per-row combo lists
' current. F_Save inserts one header row into GoodRecDlvH and takes its identity as idRD. It then
' builds a column list and a value list shared by the items and hands them, with the grid, to
' ListSaveXOLE to write the GoodRecDlv rows. Optional pricing, an automatic document and fillDocNo
' follow, and every database step in F_Save runs on the caller's Owntrans.
' vsfGoodList_BeforeRowColChange checks a row before the cursor leaves it and refills the combos
' for columns 4 and 5. The column 5 list comes from BuildGoodSubsCode, which stores it in grid
' column 27.
Imports System.Data.SqlClient
Imports JMPUB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Tile
Imports C1.Win.C1FlexGrid

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Overload for the row the grid cursor is on now.
    ''' </summary>
    Private Sub BuildGoodSubsCode()
        BuildGoodSubsCode(vsfGoodList.Row)
    End Sub

    ''' <summary>
    ''' Builds a combo list of substitutes for the good in column 5 of GoodRow and stores it in that
    ''' row's column 27. When the good has no substitutes, column 27 keeps whatever text it already
    ''' held.
    ''' </summary>
    Private Sub BuildGoodSubsCode(ByVal GoodRow As Integer)
        Dim Myrs As DataTable
        Dim Com As String

        vsfGoodList.ColComboList(27) = ""

        ' Single quotes in the good code are doubled so the code can sit inside the quoted filter.
        Myrs = SQLLib.UseX("GoodSubsV", "GoodCode = '" & Replace(vsfGoodList.TextMatrix(GoodRow, 5), "'", "''") & "'", Nothing, "", 0, 200, False, 3600)

        If Myrs.Rows.Count > 0 Then
            ' The good itself comes first with percent 1, then each substitute as code, name and
            ' percent, with tabs between fields and pipes between entries. For example, good G1
            ' with one substitute S1 at 50 gives "G1<tab> <tab>1|S1<tab>name<tab>50".
            Com = Myrs.Rows(0).Item("GoodCode") & vbTab & " " & vbTab & 1
            For Each Myrow As DataRow In Myrs.Rows
                Com = Com & "|" & Myrow.Item("SubsGoodCode") & vbTab & Myrow.Item("SubsGoodName") & vbTab & Myrow.Item("SubsPercent")
            Next


            vsfGoodList.TextMatrix(GoodRow, 27) = Com

            Myrs.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Runs before the grid cursor moves. Setting eventArgs.Cancel keeps the cursor on the old
    ''' cell.
    ''' </summary>
    Private Sub vsfGoodList_BeforeRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) _
            Handles vsfGoodList.BeforeRowColChange
        Dim Rs As DataTableReader
        Dim Com As String


        On Error GoTo ErrHandler

        ' A grid that is not editable refuses every move.
        If vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone Then eventArgs.Cancel = True : Exit Sub
        '''''''''''''''''''''''''reviews row
        If eventArgs.NewRange.IsValid And eventArgs.OldRange.IsValid Then
            ' Row 0 is the header, so leaving it needs no check.
            If 0 <> eventArgs.OldRange.r1 Then
                With vsfGoodList

                    If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Then
                        ' For types without a base, a row that has a good code in column 5 cannot
                        ' be left while its quantity in column 13 is zero, negative or non-numeric
                        ' (Val gives 0). A message is shown and the move is cancelled.
                        If (Not rsCurRecDlvType.Rows(0).Item("BaseFlag") And
                            .TextMatrix(eventArgs.OldRange.r1, 5) <> "") And (Val(.TextMatrix(eventArgs.OldRange.r1, 13)) <= 0) Then
                            MsgBox("مقدار را وارد كنيد.")
                            eventArgs.Cancel = True
                            Exit Sub
                        End If

                    End If
                End With
            End If

            ''''''''''''''''''''''''''''''''''''''''''row
            If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Or eventArgs.NewRange.r1 = 1 Then

                ' Base items are loaded only when type number, year and base number (columns 1 to
                ' 3) are all filled. Moving within the same row skips the reload, except on row 1.
                If Trim(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 1)) <> "" And Trim(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 2)) <> "" _
                    And Trim(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 3)) <> "" Then

                    Pub1.cond = "TypeNo = " & SqlNumber(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 1)) _
                                         & " and  FinancYear = " & SqlNumber(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 2)) _
                                         & " and  RDBaseNo = " & SqlNumber(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 3))

                    ' Items come back in BaseItemRow order, so the combo lists them in the base
                    ' document's order.
                    Com = " Select * from (Select * from " & "G_GRD_vwBase" & " Where " & Pub1.cond & ") T Order By BaseItemRow"
                    Rs = New DataTableReader(SQLLib.SelectX(Com, Nothing, "", True, 0, 200, False, False, 3600))

                    If Not Rs.HasRows Then
                    Else


                        ' Each item becomes an entry of ItemRow, GoodCode and GoodName joined by
                        ' tabs. When the query returns no rows, GoodComboList keeps its previous
                        ' value.
                        GoodComboList = "*"
                        Do Until Not Rs.Read
                            GoodComboList = GoodComboList & "|" & Rs("ItemRow") & vbTab & Rs("GoodCode") & vbTab & Rs("GoodName")
                        Loop

                    End If
                Else
                    ' If any of the three base keys is blank, the base item list is cleared.
                    GoodComboList = ""
                End If
            End If

            ' Captures the trimmed text of the cell being entered, before any edit.
            OldCell = Trim(vsfGoodList.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1))

            ' The base item combo is offered in column 4 only for types that retrieve from a base,
            ' and only while that cell is still empty. Otherwise both the grid-wide list and the
            ' column 4 list are cleared.
            If eventArgs.NewRange.c1 = 4 And rsCurRecDlvType.Rows(0).Item("BaseFlag") And rsCurRecDlvType.Rows(0).Item("BIReterive") And vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 4).Trim = "" Then
                vsfGoodList.ColumnCollection(4).ComboList = GoodComboList
            Else
                vsfGoodList.ComboList = ""
                vsfGoodList.ColumnCollection(4).ComboList = ""
            End If

            ' The substitute list is rebuilt every time column 5 is entered, so it follows the
            ' row's current good code.
            If eventArgs.NewRange.c1 = 5 Then BuildGoodSubsCode(eventArgs.NewRange.r1)

            ' Column 5 gets the substitute combo only for base-retrieving types and only when
            ' column 27 holds a list.
            If eventArgs.NewRange.c1 = 5 And rsCurRecDlvType.Rows(0).Item("BaseFlag") And rsCurRecDlvType.Rows(0).Item("BIReterive") And vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 27) <> "" Then
                vsfGoodList.ColComboList(5) = vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 27)
            Else
                vsfGoodList.ColComboList(5) = ""
            End If

        End If
        Exit Sub

ErrHandler:
        ' The error text is shown, and the move goes ahead unless an earlier step cancelled it.
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Returns True only after every step below succeeds. Nested calls get ErrLevel + 1, and this
    ''' method reports its own failures at ErrLevel through PushErr.
    ''' </summary>
    Private Function F_Save(ByRef ErrLevel As Int16, ByVal Owntrans As IDbTransaction) As Boolean
        Dim Com As String
        Dim Values As String
        Dim Rs As DataTable
        Dim RDNo As String = ""
        Dim outed As Boolean
        Dim start As Double
        Dim Num As Integer

        On Error GoTo ErrHandler

        F_Save = False
        ' In edit mode the old document is deleted first, so an edit is a delete followed by a
        ' fresh insert inside the same transaction.
        If C_State = Pub1.enmScreenState.formEdit Then
            If Not DeleteProc(ErrLevel + 1, Owntrans) Then
                Exit Function
            End If
        End If


        ' A blank document number becomes the highest RDNo for this financial year, RDType and
        ' InvCode, plus one.
        If Trim(mseRDNo.Text) = "" Then
            Pub1.cond = " SELECT MAX(RDNo) AS RDNo FROM " _
                              & "GoodRecDlvH" _
                              & "  WHERE FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' AND RDType = " & varRdType & " And InvCode = " & dcmInvCode.SelectedValue

            Rs = SQLLib.SelectX(Pub1.cond, Owntrans, "", True, 0, 200, False, False, 3600)
            If IsDBNull(Rs.Rows(0).Item("RDNo")) Then
                mseRDNo.Text = "     1"
            Else
                ' The number is right-aligned in six characters. For example, a maximum of 41
                ' gives 42, which has two digits and so gets four leading spaces: "    42". With
                ' no rows at all, the number is "     1".
                mseRDNo.Text = Space(Math.Max(0, 6 - Len(CStr(Rs.Rows(0).Item("RDNo") + 1)))) & Rs.Rows(0).Item("RDNo") + 1
            End If
            Rs.Dispose()

        End If

        Err.Clear()
        outed = False

        start = DateAndTime.Timer

        ' The header insert is retried until it succeeds or 5 seconds of Timer have passed.
        Do While Not outed And DateAndTime.Timer - start < 5
            'رد پذيرش بصورت عادي و درياف

            Com = "RDType , FinancYear , RDNo , TypeNo , RDDate , StrDate , Description , SerialNo , " &
                    " DetailCode , InvCode , PrjDetCode,Driver,Machine,Plak,BarNo,Distance,Cost"

            ' The order of Values must match the column list in Com. A blank serial number is
            ' stored as one space.
            Values = varRdType & " , '" & Replace(mseFinancYear.Text, "'", "''") & "' , " & SqlNumber(mseRDNo.Text) & " , " & dcmTypeNo.SelectedValue & " , " &
                    DateConvert.DtoN(mseStrDate.Text) & " , '" & mseStrDate.Text & "' , '" & Replace(txtDesc.Text, "'", "''") & "' ,  '" &
                    IIf(Len(txtSerialNo.Text) = 0, " ", Replace(Trim(txtSerialNo.Text), "'", "''")) & "' , "

            ' Hidden detail or project detail boxes store 0 rather than their text.
            If txtDetailCode.Visible = True Then
                Values = Values & SqlNumber(txtDetailCode.Text) & " , "
            Else
                Values = Values & " 0 , "
            End If

            Values = Values & dcmInvCode.SelectedValue & " , "

            If txtPrjDetailCode.Visible = True Then
                Values = Values & SqlNumber(txtPrjDetailCode.Text)
            Else
                Values = Values & " 0"
            End If
            Values = Values & " ,'" & Replace(Driver, "'", "''") & "' , '" & Replace(Machine, "'", "''") & "' , '" & Replace(Plak, "'", "''") & "' , '" & Replace(BarNo, "'", "''") & "' , " & Val(CStr(Distance)) & " , " & Val(CStr(Cost))

            Com = Com & " , RecDeliver "
            Values = Values & " , '" & Replace(txtRecDeliver.Text, "'", "''") & "'"

            Com = Com & " , UserCode "
            Values = Values & " , " & Pub1.MyUserCode

            ' When type groups are in use, a typed group code wins over the combo selection.
            If TypeGroupsFlag Then
                Com = Com & " , TGCode "
                If Trim(txtTypeGroups.Text) = "" Then
                    Values = Values & " , " & cmbTypeGroups.SelectedValue.ToString()
                Else
                    Values = Values & " , " & SqlNumber(txtTypeGroups.Text)
                End If
            End If
            If dcmSubType.Visible = True Then
                Com = Com & " , SubRDTypeNo"
                Values = Values & " , " & dcmSubType.SelectedValue
            End If

            Com = " INSERT INTO " & "GoodRecDlvH" _
                                          & " ( " & Com & " )  VALUES( " & Values & " )"

            ' A negative Num means the insert failed.
            Num = SQLLib.ExecuteX(Com, False, 200, False, True, ErrLevel + 1, Owntrans)

            If Num < 0 Then
                If Num = -2147217900 Then ' duplicate header
                    ' On this return value the document number goes up by one and the loop tries
                    ' the insert again.
                    mseRDNo.Text = mseRDNo.Text + 1 : Err.Clear()
                Else
                    Com = "CmdSave: CanNot insert GRD Header ! "
                    SQLLib.PushErr(Com, ErrLevel)
                    Exit Function
                End If
            Else
                outed = True
            End If

        Loop
        ' If the time limit runs out without a successful insert, F_Save returns False without
        ' pushing an error message.
        If Not outed Then
            Exit Function
        Else
        End If

        ' Read right after the header insert on the same transaction, to get the new header's
        ' identity.
        Com = "select @@identity as idRD "
        Dim Myrs = SQLLib.SelectX(Com, Owntrans, "", True, 0, 200, False, False, 3600)
        If (IsDBNull(Myrs.Rows(0).Item("idRD"))) Then
            Com = "CmdSave: CanNot find idRD ! "
            SQLLib.PushErr(Com, ErrLevel)
            Exit Function
        End If
        idRD = Myrs.Rows(0).Item("idRD")
        Myrs.Dispose()

        ' Com and Values are reused here as the header fields passed to ListSaveXOLE with the item
        ' rows. BaseType is the base class when the type has a base, or 0 otherwise.
        Com = "idRD, RDType , FinancYear , RDNo , InvCode"
        Values = idRD & " , " & varRdType & " , '" & Replace(mseFinancYear.Text, "'", "''") & "' , " & SqlNumber(mseRDNo.Text) & " , " & dcmInvCode.SelectedValue
        Com = Com & " , BaseType "
        If (rsCurRecDlvType.Rows(0).Item("BaseFlag")) Then
            Values = Values & " ,  " & rsCurRecDlvType.Rows(0).Item("BaseTypeClass")
            If rsCurRecDlvType.Rows(0).Item("BaseTypeClass") < 3 Then
                Com = Com & " , BaseInv "
                Values = Values & " , " & SqlNumber(BaseInv.Text)
            End If
        Else
            Values = Values & " , 0 "
        End If

        ' Base number, base type and base year are added only when the base was entered by hand
        ' (no retrieval), or for base class 1 or 2 with a base inventory given. Both branches
        ' require a base year and a base number.
        If rsCurRecDlvType.Rows(0).Item("BaseFlag") And
                Not rsCurRecDlvType.Rows(0).Item("BIReterive") And
                BaseYear.Text <> "" And RDBaseNo.Text <> "" Then
            Com = Com & " , BaseNo , BaseTypeNo , BaseYear "
            Values = Values & " , " & SqlNumber(RDBaseNo.Text) & " , " & rsCurRecDlvType.Rows(0).Item("BaseTypeNo") & " , " & SqlNumber(BaseYear.Text)
        ElseIf rsCurRecDlvType.Rows(0).Item("BaseFlag") _
            And rsCurRecDlvType.Rows(0).Item("BaseTypeClass") < 3 _
            And BaseYear.Text <> "" And RDBaseNo.Text <> "" And
            BaseInv.Text <> "" Then
            Com = Com & " , BaseNo , BaseTypeNo , BaseYear "
            Values = Values & " , " & SqlNumber(RDBaseNo.Text) & " , " & rsCurRecDlvType.Rows(0).Item("BaseTypeNo") & " , " & SqlNumber(BaseYear.Text)
        End If

        fillfeachers(Owntrans)

        ' The two calls differ only in the Boolean after "ItemRow": True when the last grid row
        ' has a good code in column 5, False otherwise.
        If vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5) <> "" Then
            ' Base key columns are named only when grid column 3 is visible, and batch columns
            ' only when column 7 is visible. Otherwise an empty name is passed.
            If Not ListSaveXOLE("GoodRecDlv", vsfGoodList, Com, Values, "GoodCode", "Amount", "RowDesc",
                              "SecondAmount",
                              IIf(Not vsfGoodList.ColHidden(3), "BaseNo", ""),
                              IIf(Not vsfGoodList.ColHidden(3), "BaseTypeNo", ""),
                              IIf(Not vsfGoodList.ColHidden(3), "BaseYear", ""),
                              "BaseItemID",
                              "BaseItemRow",
                              "ItemRow", True, "idBaseRD",
                              IIf(Not vsfGoodList.ColHidden(7), "BatchNo", ""),
                              IIf(Not vsfGoodList.ColHidden(7), "BatchYear", ""),
                              "prodBatchNo",
                              "prodBatchYear",
                              "prodGoodCode",
                              "LcnCodeS",
                              "", 0, Owntrans) Then
                Com = "CmdSave: can not insert item in ListSavex   ! "
                SQLLib.PushErr(Com, ErrLevel)
                Exit Function
            End If
        Else
            If Not ListSaveXOLE("GoodRecDlv", vsfGoodList, Com, Values, "GoodCode", "Amount", "RowDesc",
                              "SecondAmount",
                              IIf(Not vsfGoodList.ColHidden(3), "BaseNo", ""),
                              IIf(Not vsfGoodList.ColHidden(3), "BaseTypeNo", ""),
                              IIf(Not vsfGoodList.ColHidden(3), "BaseYear", ""),
                              "BaseItemID",
                              "BaseItemRow",
                              "ItemRow", False, "idBaseRD",
                              IIf(Not vsfGoodList.ColHidden(7), "BatchNo", ""),
                              IIf(Not vsfGoodList.ColHidden(7), "BatchYear", ""),
                              "prodBatchNo",
                              "prodBatchYear",
                              "prodGoodCode",
                              "LcnCodeS",
                              "", 0, Owntrans) Then
                Com = "CmdSave: can not insert item in ListSavex   ! "
                SQLLib.PushErr(Com, ErrLevel)
                Exit Function
            End If
        End If
        ''''''''''''''''''''''''''''''''' This piece of code is used when Estimations are pricend . 
        If rsCurRecDlvType.Rows(0).Item("momEstimationFlag") Then
            ' For types with momEstimationFlag, the saved document is priced by this stored
            ' procedure, keyed on idRD.
            Com = "I_spFillGRDFee " & idRD
            Num = SQLLib.ExecuteX(Com, False, 200, False, True, ErrLevel + 1, Owntrans)

            If Num < 0 Then
                Com = "CmdSave: can not pricing   ! "
                SQLLib.PushErr(Com, ErrLevel)
                Exit Function
            End If

        End If

        If rsCurRecDlvType.Rows(0).Item("momentFlag") Then
            ' Builds the automatic document call from idRD, the system code and the user code.
            Com = "GRD_CreateAutoDoc @idRD = " & idRD & " , @sysCode = " & CStr(Pub1.objConnect.SystemCode) & " , @userCode = " & Pub1.MyUserCode

            If CreateDoc.CreateAutoDoc(Com, ErrLevel + 1, Owntrans) Then
                Com = "CmdSave: can not create autoDoc "
                SQLLib.PushErr(Com, ErrLevel)
                Exit Function
            End If
        End If


        ' The saved header is read back, joined to its type, to confirm it exists and to get
        ' idEstDoc. A null idEstDoc becomes 0.
        Com = "SELECT " &
                "momOpCode , idEstDoc FROM " _
                      & "GoodRecDlvH H inner join GoodRDType T on T.RDType = H.RDType and T.RecDlvType = H.TypeNo Where idRD = " _
                      & idRD
        Dim rs1 As DataTable = SQLLib.SelectX(Com, Owntrans, "", True, 0, 200, False, False, 3600)
        If rs1.Rows.Count = 0 Then
            Com = "CmdSave: can not find  goodrecdlvH "
            SQLLib.PushErr(Com, ErrLevel)
            Exit Function
        Else
            idEstDoc = IIf(IsDBNull(rs1.Rows(0).Item("idEstDoc")), 0, rs1.Rows(0).Item("idEstDoc"))
        End If
        ' Runs last, once the header and items are saved.
        fillDocNo(Owntrans)
        F_Save = True
        Exit Function
ErrHandler:
        ' The error is first checked as an ADO error. Only when that check returns False is it
        ' handled as a VB error.
        If Not SQLLib.CheckAdoErr(Err, ErrLevel + 1, False) Then
            Call SQLLib.CheckVBErr(ErrLevel + 1)
        End If
        F_Save = False
    End Function


End Class
