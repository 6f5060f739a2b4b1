' Maintains a four-level account chart on one form: groups, subgroups, total accounts and detail
' accounts. Each selection cascades to reload the level beneath it. A category radio button sets
' numGrpType and rebuilds the group buttons through CreateButtoms, then selects group button 0.
' That rebuilds the subgroup buttons and selects subgroup button 0, which fills fgAccTotal and
' then fgAccDetails for its first row. The Add, Del and Update button lists use positions 0 to 3
' for these four levels: add and update open modal editor forms seeded from the selection fields,
' delete runs SQL and reruns the cascade, and Activated reruns it after every dialog.
' initCollections must run on Load before any handler, because every handler finds its button by
' position in the ArrayList fields.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmAccDefinition
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Number of group (0) or subgroup (1) buttons at the last scroll click, passed to
	''' Enable_Up_Down as IntScroll.
	''' </summary>
	Dim NumScroll_0, NumScroll_1 As Short
	''' <summary>
	''' Last button query given to CreateButtoms; rebuilt from scratch before each use.
	''' </summary>
	Dim SendStrSQL As String
	Dim SendStrSQLTAI As String
	''' <summary>
	''' Net scroll-click counters per column, kept by Enable_Up_Down to decide when the Up or Down
	''' button must be disabled; cmdCat_CheckedChanged zeroes them on every category change.
	''' </summary>
	Dim Down_GrpGroup, Down_GrpSubGroup As Short
	Dim UP_GrpGroup, UP_SubGroup As Short
	Dim Down_SubGroup As Short
	''' <summary>
	''' Column positions in fgAccTotal; column 0 holds the total account code that the handlers read
	''' by literal index.
	''' </summary>
	Const clTotalAccCode As Short = 0
	Const clTotalAccDesc As Short = 1
	Const clAccnature As Short = 2
	''' <summary>
	''' Column positions in fgAccDetails; column 0 (clAstAccCode) holds the detail account code.
	''' </summary>
	Const clAstAccCode As Short = 0
	Const clAstAccDesc As Short = 1
	Const clAccCondition As Short = 2
	Const clAccCondition2 As Short = 3
	Const clAccCondition3 As Short = 4
	Const clAutoDocFlag As Short = 5
	''' <summary>
	''' Query built in cmdGrpType_CheckedChanged from the selected group's Tag and run by
	''' cmdUpdate_Click.
	''' </summary>
	Dim strA_AccGroup As String
	''' <summary>
	''' Both copies come from the Tag of the selected group button; the string goes into delete SQL
	''' and is tested for "" before a delete, the integer is passed to editor forms.
	''' </summary>
	Dim strGrpCode As String
	Dim numGrpCode As Integer
	''' <summary>
	''' Filled on Load; every Add, Del and Update path requires both IsMod and IsWriteAll.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
	''' <summary>
	''' Selected subgroup code as text, used directly in the subgroup delete SQL.
	''' </summary>
	Dim strSubGrpCode As String
	''' <summary>
	''' Position of the checked category button; Activated replays it to refresh the form.
	''' </summary>
	Dim Index_Level_0 As Short
	''' <summary>
	''' Copy of GrpTypeIndex taken in Activated, because the category reload overwrites GrpTypeIndex
	''' with 0.
	''' </summary>
	Dim Index_Level_1 As Short
	''' <summary>
	''' Category as GrpType 1 to 3, always the category button position plus one; cmdDel_Click
	''' subtracts one to reselect that category.
	''' </summary>
	Dim numGrpType As Integer
	''' <summary>
	''' Positions of the checked group and subgroup buttons, used to rerun their selection after a
	''' delete.
	''' </summary>
	Public GrpTypeIndex As Short
	Public SubGroupIndex As Short
	''' <summary>
	''' False until the first group selection; after that each group change resets the subgroup
	''' scroll counters, because the subgroup list is rebuilt from the top.
	''' </summary>
	Dim RUD_SubGroup As Boolean
	Dim RUD_GrpType As Boolean
	''' <summary>
	''' Selected subgroup code as an integer; record code for the subgroup editor and parent code
	''' for the total-account editor.
	''' </summary>
	Dim ModifySubGroup As Integer
	''' <summary>
	''' Control lists filled by initCollections; the position in each list is the level or column
	''' the handlers switch on. cmdGrpType and cmdSubGroup also receive buttons created at run time.
	''' </summary>
	Public cmdAdd As New ArrayList
	Public cmdCat As New ArrayList
	Public cmdDel As New ArrayList
	Public cmdDown As New ArrayList
	Public cmdGrpType As New ArrayList
	Public cmdSubGroup As New ArrayList
	Public cmdUp As New ArrayList
	Public cmdUpdate As New ArrayList

  ''' <summary>
  ''' Opens the editor for the level behind the clicked Add button in mode 0 with record code 0,
  ''' whereas cmdUpdate_Click passes mode 1 and the selected code. The third argument is the parent:
  ''' category type, group code, subgroup code or total account code. After the dialog closes,
  ''' Delete and Update for that level are enabled.
  ''' </summary>
  Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdAdd_0.Click, _cmdAdd_1.Click, _cmdAdd_2.Click, _cmdAdd_3.Click
    Dim Index As Short = cmdAdd.IndexOf(eventSender)
    ' The Then branch is empty on purpose; a user without both rights gets a message and the
    ' handler stops.
    If UserAcR.IsMod = True And UserAcR.IsWriteAll = True Then

    Else
      MsgBox("دسترسي نداريد")
      Exit Sub
    End If
    JMPUB.Pub1.strWhichOpenForm = "FrmAccDefinition"
    Select Case Index
      Case 0
        Dim frmModTem As New frmModAccGroup
        frmModTem.outcall(0, 0, numGrpType)
        frmModTem.ShowDialog()
        cmdDel(0).Enabled = True
        cmdUpdate(0).Enabled = True
      Case 1
        Dim frmModTem As New frmModSubGroup
        frmModTem.outcall(0, 0, numGrpCode)
        frmModTem.ShowDialog()
        cmdDel(1).Enabled = True
        cmdUpdate(1).Enabled = True
      Case 2
        Dim frmModTem As New frmModTotalAcc
        frmModTem.outcall(0, 0, ModifySubGroup)
        frmModTem.ShowDialog()
        cmdDel(2).Enabled = True
        cmdUpdate(2).Enabled = True
      Case 3
        ' A detail account needs a parent total account, so the current fgAccTotal row must hold a
        ' numeric code; an empty grid or a header row fails IsNumeric and only a message is shown.
        If IsNumeric(fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0)) Then
          Dim frmModTem As New frmModAstAcc
          frmModTem.outcall(0, 0, CInt(fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0)))
          frmModTem.ShowDialog()
          cmdDel(3).Enabled = True
          cmdUpdate(3).Enabled = True
        Else
          MsgBox("لطفا حساب کل رامشخص کنيد(بروي حساب کل کليک کرده وسپس اضافه کنيد)")
        End If

    End Select

  End Sub

  ''' <summary>
  ''' Me.Created blocks calls made while the form is still being built. The event fires for both the
  ''' button losing and the button gaining the check, and only the checked one proceeds.
  ''' </summary>
  Private Sub cmdCat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdCat_0.CheckedChanged, _cmdCat_1.CheckedChanged, _cmdCat_2.CheckedChanged
    If Not Me.Created Then Exit Sub
    If eventSender.Checked Then
      Index_Level_0 = cmdCat.IndexOf(eventSender)
      SendStrSQL = ""
      NumScroll_0 = 0
      UP_GrpGroup = 0
      UP_SubGroup = 0
      Down_GrpGroup = 0 : Down_SubGroup = 0
      ' Each category maps to a GrpType (1, 2, 3) and, in reverse order, to a TabParam (2, 1, 0)
      ' stored in the shared JMPUB.Pub1.
      Select Case Index_Level_0
        Case 0
          numGrpType = 1
          JMPUB.Pub1.TabParam = 2
          SendStrSQL = "select GrpCode , ltrim(rtrim(GrpDesc)) as GrpDesc from A_AccGroup where GrpType=1 order by GrpCode "
          CreateButtoms(SendStrSQL, JMPUB.Pub1.EnmAccLevel.EnuAccGroup, 0)
        Case 1
          numGrpType = 2
          JMPUB.Pub1.TabParam = 1
          SendStrSQL = "select GrpCode , ltrim(rtrim(GrpDesc)) as GrpDesc from A_AccGroup where GrpType=2 order by GrpCode "
          CreateButtoms(SendStrSQL, JMPUB.Pub1.EnmAccLevel.EnuAccGroup, 1)
        Case 2
          numGrpType = 3
          JMPUB.Pub1.TabParam = 0
          SendStrSQL = "select GrpCode , ltrim(rtrim(GrpDesc)) as GrpDesc from A_AccGroup where GrpType=3 order by GrpCode "
          CreateButtoms(SendStrSQL, JMPUB.Pub1.EnmAccLevel.EnuAccGroup, 2)
      End Select
      ' The direct call reloads only if button 0 is already checked, where setting Checked raises
      ' no event. Otherwise it exits on the Checked test, and the assignment below raises the
      ' event instead. Either way, exactly one reload runs.
      cmdGrpType_CheckedChanged(cmdGrpType.Item(0), New System.EventArgs())
      cmdGrpType.Item(0).Checked = True
      cmdSubGroup_CheckedChanged(cmdSubGroup.Item(0), New System.EventArgs())
      cmdSubGroup.Item(0).Checked = True

      ' Rows includes the header row, so more than one row means at least one total account, whose
      ' details are loaded for grid row 1.
      If fgAccTotal.Rows > 1 Then
        JMPUB.Tools.ReportFGOLE("A_vwAstAccIdent", fgAccDetails, "TotalAccCode = " & fgAccTotal.get_TextMatrix(1, 0), False, True, False, -1, 1, Nothing, "")
      End If

    End If

  End Sub

  ''' <summary>
  ''' Deletes the selected record of the level behind the clicked button inside a transaction opened
  ''' on JMPUB.Pub1.MyCn. Every early exit rolls it back. A negative ExecuteX result jumps to
  ''' HandleErr; otherwise the transaction commits and the affected level is reloaded.
  ''' </summary>
  Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdDel_0.Click, _cmdDel_1.Click, _cmdDel_2.Click, _cmdDel_3.Click
    Const N As Short = 1
    Dim Index As Short = cmdDel.IndexOf(eventSender)
    If UserAcR.IsMod = True And UserAcR.IsWriteAll = True Then
    Else
      JMPUB.Message.Msg("دسترسي نداريد", MsgBoxStyle.OkOnly)
      Exit Sub
    End If
    If JMPUB.Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
    ' Opened only after the rights check and confirmation, so the exits above need no rollback.
    Dim tran = JMPUB.Pub1.MyCn.BeginTransaction
    Dim Yes_No As Boolean = True
    Select Case Index
      Case 0
        'A_AccGroup

        If strGrpCode = "" Then
          MsgBox(" لطفا يکي از گروه هاي حساب را براي حذف کردن انتخاب کنيد", MsgBoxStyle.Critical, "اخطار")
          Yes_No = False
          tran.Rollback()
          Exit Sub
        End If

        If JMPUB.SQLLib.ExecuteX("delete from A_AccGroup Where GrpCode = " & strGrpCode, False, 200, False, True, N + 1, Nothing) < 0 Then GoTo HandleErr
        ' Reselecting the category (numGrpType 2 gives cmdCat position 1) rebuilds the group
        ' buttons without the deleted group.
        cmdCat_CheckedChanged(cmdCat.Item(numGrpType - 1), New System.EventArgs())
        If CountObject(0) = 0 Then
          cmdAdd.Item(0).Enabled = True
          cmdDel.Item(0).Enabled = False
          cmdUpdate.Item(0).Enabled = False
        End If
      Case 1
        'A_AccSubGroup
        If strSubGrpCode = "" Then
          MsgBox(" لطفا يکي از زير گروه هاي حساب را براي حذف کردن انتخاب کنيد", MsgBoxStyle.Critical, "اخطار")
          Yes_No = False
          tran.Rollback()
          Exit Sub
        End If

        If JMPUB.SQLLib.ExecuteX("delete from a_accsubgroup where SubGrpCode = " & strSubGrpCode, False, 200, False, True, N + 1, Nothing) < 0 Then GoTo HandleErr

        RUD_GrpType = False

        ' Rerunning the current group selection rebuilds its subgroup buttons.
        cmdGrpType_CheckedChanged(cmdGrpType.Item(GrpTypeIndex), New System.EventArgs())
        If CountObject(1) = 0 Then
          cmdAdd.Item(1).Enabled = True
          cmdDel.Item(1).Enabled = False
          cmdUpdate.Item(1).Enabled = False
        End If

      Case 2
        'A_TotalAccIdent
        If fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0) = "" Then
          MsgBox(" لطفا يک  حساب کل را براي حذف کردن انتخاب کنيد", MsgBoxStyle.Critical, "اخطار")
          Yes_No = False
          tran.Rollback()
          Exit Sub
        End If

        If JMPUB.SQLLib.ExecuteX("delete from A_TotalAccIdent where TotalAccCode = " & fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0), False, 200, False, True, N + 1, Nothing) < 0 Then GoTo HandleErr
        ' The row is removed from the grid before the subgroup selection reruns and reloads
        ' fgAccTotal; Rows = 1 afterwards means only the header row is left.
        fgAccTotal.RemoveItem(fgAccTotal.Row)
        cmdSubGroup_CheckedChanged(cmdSubGroup.Item(SubGroupIndex), New System.EventArgs())
        If fgAccTotal.Rows = 1 Then
          cmdAdd.Item(2).Enabled = True
          cmdDel.Item(2).Enabled = False
          cmdUpdate.Item(2).Enabled = False
        End If
      Case 3
        'A_AstAccIdent
        If Not IsNumeric(fgAccDetails.get_TextMatrix(fgAccDetails.Row, 0)) Then
          MsgBox(" لطفا يک  حساب معين را براي حذف کردن انتخاب کنيد", MsgBoxStyle.OkOnly, "اخطار")
          Yes_No = False
          tran.Rollback()
          Exit Sub
        End If
        If JMPUB.SQLLib.ExecuteX("delete from A_AstAccIdent where AstAccCode = " & fgAccDetails.get_TextMatrix(fgAccDetails.Row, 0), False, 200, False, True, N + 1, Nothing) < 0 Then GoTo HandleErr

        ' Only the detail grid row is removed; no reload follows, and with only the header left,
        ' Delete and Update for details are disabled.
        fgAccDetails.RemoveItem(fgAccDetails.Row)
        If fgAccDetails.Rows = 1 Then
          cmdAdd.Item(3).Enabled = True
          cmdDel.Item(3).Enabled = False
          cmdUpdate.Item(3).Enabled = False
        End If
    End Select
    Yes_No = False
    tran.Commit()
    JMPUB.Message.Msg("حذف شد", MsgBoxStyle.OkOnly)
    Exit Sub
' Reached only through the GoTo after a failed delete, while Yes_No is still True, so the open
' transaction is rolled back before the error is reported.
HandleErr:
    If Yes_No Then
      Yes_No = False
      tran.Rollback()
    End If
    DevTools.QueryErrors(False)
    Me.Cursor = System.Windows.Forms.Cursors.Default
  End Sub

  ''' <summary>
  ''' Scrolls the group (0) or subgroup (1) column by moving every button up 375 twips, one button
  ''' height. Only tops from 120 up to below 1500 twips stay visible, so four buttons show: tops
  ''' 120, 495, 870, 1245 become -255, 120, 495, 870, and a fifth button at 1620 moves to 1245 and
  ''' appears.
  ''' </summary>
  Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdDown_0.Click, _cmdDown_1.Click
    Dim Index As Short = cmdDown.IndexOf(eventSender)
    Dim i As Short
    Dim Counter_ As Short = 0
    Select Case Index
      Case 0
        cmdUp.Item(Index).Enabled = True
        NumScroll_0 = CountObject(Index)
        Enable_Up_Down(False, True, NumScroll_0, Index)
        For i = 0 To NumScroll_0 - 1
          cmdGrpType.Item(i).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdGrpType.Item(i).Top) - 375)
          If VB6.PixelsToTwipsY(cmdGrpType.Item(i).Top) >= 120 And VB6.PixelsToTwipsY(cmdGrpType.Item(i).Top) < 1500 Then
            cmdGrpType.Item(i).Visible = True
          Else
            cmdGrpType.Item(i).Visible = False
          End If
        Next i
      Case 1
        cmdUp.Item(Index).Enabled = True
        NumScroll_1 = CountObject(Index)
        Enable_Up_Down(False, True, NumScroll_1, Index)
        For i = 0 To NumScroll_1 - 1
          cmdSubGroup.Item(i).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdSubGroup.Item(i).Top) - 375)
          If VB6.PixelsToTwipsY(cmdSubGroup.Item(i).Top) >= 120 And VB6.PixelsToTwipsY(cmdSubGroup.Item(i).Top) < 1500 Then
            cmdSubGroup.Item(i).Visible = True
          Else
            cmdSubGroup.Item(i).Visible = False
          End If
        Next i
    End Select
  End Sub

  ''' <summary>
  ''' Declared only for the designer button; buttons built at run time reach this handler through
  ''' AddHandler in CreateButtoms. Rebuilds the subgroup buttons for the group in the sender's Tag,
  ''' then cascades to subgroup button 0 with the same call-then-check pairing as
  ''' cmdCat_CheckedChanged.
  ''' </summary>
  Private Sub cmdGrpType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdGrpType_0.CheckedChanged
    If Not Me.Created Then Exit Sub
    If eventSender.Checked Then
      Dim Index As Short = cmdGrpType.IndexOf(eventSender)
      If RUD_SubGroup Then ResetUpDown_SubGroup()
      RUD_SubGroup = True

      SendStrSQL = ""
      GrpTypeIndex = Index
      strGrpCode = cmdGrpType.Item(Index).Tag
      numGrpCode = cmdGrpType.Item(Index).Tag
      strA_AccGroup = "select * from A_AccGroup where GrpType = " & CStr(cmdGrpType.Item(Index).Tag)
      SendStrSQL = "select SubGrpCode , ltrim(rtrim(SubGrpDesc)) as SubGrpDesc from A_AccSubGroup where GrpCode = " & cmdGrpType.Item(Index).Tag & " order by SubGrpCode "
      CreateButtoms(SendStrSQL, JMPUB.Pub1.EnmAccLevel.EnuAccSubGroup, Index)
      cmdSubGroup_CheckedChanged(cmdSubGroup.Item(0), New System.EventArgs())
      cmdSubGroup.Item(0).Checked = True
      If fgAccTotal.Rows > 1 Then
        JMPUB.Tools.ReportFGOLE("A_vwAstAccIdent", fgAccDetails, "TotalAccCode = " & fgAccTotal.get_TextMatrix(1, 0), False, True, False, -1, 1, Nothing, "")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Opens the search form in mode 2 and reads the chosen detail code from Dsc_Srch.fvpCode. A
  ''' blank or non-numeric value ends the search. The query walks detail, total, subgroup and group
  ''' to return each level's code as Code5 down to Code1, and the form's cascade is then replayed
  ''' level by level to reach that account.
  ''' </summary>
  Private Sub cmdSearchDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearchDetail.Click
    Dim frmTem As New frmDescSearch
    frmTem.outcall(2, "")
    Dim searchCode As Long
    If Not Long.TryParse(Trim(CStr(Dsc_Srch.fvpCode)), searchCode) Then Exit Sub
    ' The parsed Long, formatted with the invariant culture, goes into the SQL rather than the raw
    ' search text.
    Dim strSQLTem As String = "select  AAi.AstAccCode as Code5 ,av.totalacccode as " _
        & "Code4,ASG.SubGrpcode as Code3 ,ASG.grpCode as Code2 ,AG.grpType  as Code1 " _
        & " from  A_vwAstAccIdent AAI  left outer  join A_vwTotalAccIdent   AV  on av.totalacccode = AAI.totalacccode  left outer join  A_AccSubGroup   ASG on  ASG.SubGrpCode = AV.SubGrpCode  left outer join A_AccGroup  AG  " _
        & " on ASG.grpCode  =   AG.grpCode where AstAccCode =  " & searchCode.ToString(System.Globalization.CultureInfo.InvariantCulture)
    Dim dv = New DataView(JMPUB.SQLLib.SelectX(strSQLTem, Nothing, "", True, 0, 200, False, False, 3600))

    Dim i As Short
    If dv.Count > 0 Then
      ' Code1 is a GrpType of 1 to 3, so subtracting one gives the cmdCat position.
      cmdCat_CheckedChanged(cmdCat.Item(dv(0)("code1") - 1), New System.EventArgs())
      cmdCat.Item(dv(0)("code1") - 1).Checked = True
      i = -1
      ' The loop variable is not used; i tracks the position so the button whose Tag equals the
      ' group code can be selected after the category reload has rebuilt the list.
      For Each button As RadioButton In cmdGrpType
        i += 1
        If cmdGrpType.Item(i).Tag = dv(0)("code2") Then
          cmdGrpType_CheckedChanged(cmdGrpType.Item(i), New System.EventArgs())
          cmdGrpType.Item(i).Checked = True
        End If
      Next
      i = -1
      For Each button As RadioButton In cmdSubGroup
        i += 1
        If cmdSubGroup.Item(i).Tag = dv(0)("code3") Then
          cmdSubGroup_CheckedChanged(cmdSubGroup.Item(i), New System.EventArgs())
          cmdSubGroup.Item(i).Checked = True
        End If
      Next
      ' The detail grid is finally reloaded for the found total account (Code4), replacing the
      ' load the cascade did for row 1.
      If dv(0)("Code5") > 0 Then
        JMPUB.Tools.ReportFGOLE("A_vwAstAccIdent", fgAccDetails, "TotalAccCode = " & dv(0)("code4"), False, True, False, -1, 1, Nothing, "")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same replay as cmdSearchDetail_Click with search mode 1, stopping at the subgroup level;
  ''' selecting the subgroup loads fgAccTotal, and the found total account is not itself selected in
  ''' the grid.
  ''' </summary>
  Private Sub cmdSearchTotal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearchTotal.Click
    Dim frmTem As New frmDescSearch
    frmTem.outcall(1, "")
    Dim searchCode As Long
    If Not Long.TryParse(Trim(CStr(Dsc_Srch.fvpCode)), searchCode) Then Exit Sub
    Dim strSQLTem As String = "select  av.totalacccode as Code4,ASG.SubGrpcode as Code3 ,ASG.grpCode as Code2 ,AG.grpType  as Code1" _
        & " from  A_vwTotalAccIdent  AV left outer join A_AccSubGroup  ASG on  ASG.SubGrpCode = AV.SubGrpCode left outer join A_AccGroup AG " _
        & " on ASG.grpCode  =   AG.grpCode where Totalacccode = " & searchCode.ToString(System.Globalization.CultureInfo.InvariantCulture)
    Dim dv = New DataView(JMPUB.SQLLib.SelectX(strSQLTem, Nothing, "", True, 0, 200, False, False, 3600))

    Dim i As Short
    If dv.Count > 0 Then
      cmdCat_CheckedChanged(cmdCat.Item(dv(0)("code1") - 1), New System.EventArgs())
      cmdCat.Item(dv(0)("code1") - 1).Checked = True
      i = -1
      For Each button As RadioButton In cmdGrpType
        i += 1
        If cmdGrpType.Item(i).Tag = dv(0)("code2") Then
          cmdGrpType_CheckedChanged(cmdGrpType.Item(i), New System.EventArgs())
          cmdGrpType.Item(i).Checked = True
        End If
      Next
      i = -1
      For Each button As RadioButton In cmdSubGroup
        i += 1
        If cmdSubGroup.Item(i).Tag = dv(0)("code3") Then
          cmdSubGroup_CheckedChanged(cmdSubGroup.Item(i), New System.EventArgs())
          cmdSubGroup.Item(i).Checked = True
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' A hidden subgroup button means the list is empty: ObjectNothing hides button 0 and
  ''' CreateButtoms shows it again only when rows exist. In that case the total grid is cleared to
  ''' its header instead of being loaded.
  ''' </summary>
  Private Sub cmdSubGroup_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSubGroup_0.CheckedChanged
    If Not Me.Created Then Exit Sub
    If eventSender.Checked Then
      Dim Index As Short = cmdSubGroup.IndexOf(eventSender)
      SubGroupIndex = Index
      If cmdSubGroup.Item(Index).Visible Then
        ModifySubGroup = cmdSubGroup.Item(Index).Tag
        strSubGrpCode = cmdSubGroup.Item(Index).Tag
        JMPUB.Tools.ReportFGOLE("A_vwTotalAccIdent", fgAccTotal, "SubGrpCode = " & cmdSubGroup.Item(Index).Tag, False, True, False, -1, 1, Nothing, "")
      Else
        fgAccTotal.Rows = 1
      End If
      ' With total accounts present, all total-level buttons and detail Add are enabled; detail
      ' Delete and Update depend on whether row 1's account has any details.
      If fgAccTotal.Rows > 1 Then
        cmdAdd.Item(2).Enabled = True
        cmdDel.Item(2).Enabled = True
        cmdUpdate.Item(2).Enabled = True
        'AddAstAccIdent
        cmdAdd.Item(3).Enabled = True
        'DelAstAccIdent
        cmdDel.Item(3).Enabled = False
        'UpdateAstAccIdent
        cmdUpdate.Item(3).Enabled = False
        JMPUB.Tools.ReportFGOLE("A_vwAstAccIdent", fgAccDetails, "TotalAccCode = " & fgAccTotal.get_TextMatrix(1, 0), False, True, False, -1, 1, Nothing, "")
        If fgAccDetails.Rows > 1 Then
          'DelAstAccIdent
          cmdDel.Item(3).Enabled = True
          'UpdateAstAccIdent
          cmdUpdate.Item(3).Enabled = True
        End If
      Else
        'DelTotalAccIdent
        cmdDel.Item(2).Enabled = False
        'UpdateTotalAccIdent
        cmdUpdate.Item(2).Enabled = False
        'AddAstAccIdent
        cmdAdd.Item(3).Enabled = False
        'DelAstAccIdent
        cmdDel.Item(3).Enabled = False
        'UpdateAstAccIdent
        cmdUpdate.Item(3).Enabled = False
        fgAccDetails.Rows = 1
      End If
    End If
  End Sub

  ''' <summary>
  ''' Mirror of cmdDown_Click: each button moves down 375 twips, with the same 120 to 1500 twip
  ''' visibility window.
  ''' </summary>
  Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdUp_0.Click, _cmdUp_1.Click
    Dim Index As Short = cmdUp.IndexOf(eventSender)
    Dim i As Short
    Select Case Index
      Case 0
        cmdDown.Item(Index).Enabled = True
        NumScroll_0 = CountObject(Index)
        Enable_Up_Down(True, False, NumScroll_0, Index)
        For i = 0 To NumScroll_0 - 1
          cmdGrpType.Item(i).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdGrpType.Item(i).Top) + 375)
          If VB6.PixelsToTwipsY(cmdGrpType.Item(i).Top) >= 120 And VB6.PixelsToTwipsY(cmdGrpType.Item(i).Top) < 1500 Then
            cmdGrpType.Item(i).Visible = True
          Else
            cmdGrpType.Item(i).Visible = False
          End If
        Next i
      Case 1
        cmdDown.Item(Index).Enabled = True
        NumScroll_1 = CountObject(Index)
        Enable_Up_Down(True, False, NumScroll_1, Index)
        For i = 0 To NumScroll_1 - 1
          cmdSubGroup.Item(i).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdSubGroup.Item(i).Top) + 375)
          If VB6.PixelsToTwipsY(cmdSubGroup.Item(i).Top) >= 120 And VB6.PixelsToTwipsY(cmdSubGroup.Item(i).Top) < 1500 Then
            cmdSubGroup.Item(i).Visible = True
          Else
            cmdSubGroup.Item(i).Visible = False
          End If
        Next i
    End Select
  End Sub

  ''' <summary>
  ''' Opens the editor for the clicked level in mode 1 with the selected record and its parent:
  ''' group with category type, subgroup with group code, total account with subgroup, and detail
  ''' with the current total account. Any run-time error, such as CInt on an empty cell, goes to
  ''' HandleErr.
  ''' </summary>
  Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdUpdate_0.Click, _cmdUpdate_1.Click, _cmdUpdate_2.Click, _cmdUpdate_3.Click
    Dim Index As Short = cmdUpdate.IndexOf(eventSender)
    On Error GoTo HandleErr
    If UserAcR.IsMod = True And UserAcR.IsWriteAll = True Then
    Else
      JMPUB.Message.Msg("دسترسي نداريد", MsgBoxStyle.OkOnly)
      Exit Sub
    End If

    Dim dv As New DataView(JMPUB.SQLLib.SelectX(strA_AccGroup, Nothing, "", True, 0, 200, False, False, 3600))
    JMPUB.Pub1.strWhichOpenForm = "FrmAccDefinition"
    Select Case Index
      Case 0
        Dim frmModTem As New frmModAccGroup
        frmModTem.outcall(1, numGrpCode, numGrpType)
        frmModTem.ShowDialog()
      Case 1
        Dim frmModTem As New frmModSubGroup
        frmModTem.outcall(1, ModifySubGroup, numGrpCode)
        frmModTem.ShowDialog()
      Case 2
        Dim frmModTem As New frmModTotalAcc
        frmModTem.outcall(1, CInt(fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0)), ModifySubGroup)
        frmModTem.ShowDialog()
      Case 3
        Dim frmModTem As New frmModAstAcc
        frmModTem.outcall(1, CInt(fgAccDetails.get_TextMatrix(fgAccDetails.Row, 0)), CInt(fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0)))
        frmModTem.ShowDialog()
    End Select
    Exit Sub
HandleErr:
    ' The error is offered first to CheckAdoErr, then to CheckVBErr; only if neither returns True
    ' is it pushed as unknown.
    If JMPUB.SQLLib.CheckAdoErr(Err, 1, False) Then
    ElseIf JMPUB.SQLLib.CheckVBErr(1) Then
    Else
      JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", 1)
    End If
  End Sub

  Private Sub fgAccDetails_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAccDetails.BeforeEdit
    ' Every in-grid edit is cancelled, so the grid is read-only and changes go only through the
    ' editor dialogs.
    e.Cancel = True
  End Sub

  Private Sub fgAccDetails_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgAccDetails.MouseDoubleClick
    ' A double-click on a row with a detail code acts like the detail Update button.
    If Trim(fgAccDetails.get_TextMatrix(fgAccDetails.Row, clAstAccCode)) = "" Then Exit Sub
    cmdUpdate_Click(cmdUpdate(3), New System.EventArgs())
  End Sub

  Private Sub fgAccTotal_AfterRowColChange(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgAccTotal.AfterRowColChange
    ' r1 is the row of the range, so moving between columns of the same row does not reload the
    ' details.
    If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Then
      JMPUB.Tools.ReportFGOLE("A_vwAstAccIdent", fgAccDetails, "TotalAccCode = " & fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0), False, True, False, -1, 1, Nothing, "")
    End If
  End Sub

  Private Sub fgAccTotal_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAccTotal.BeforeEdit
    e.Cancel = True
  End Sub

  Private Sub fgAccTotal_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgAccTotal.MouseClick
  End Sub

  Private Sub fgAccTotal_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgAccTotal.MouseDoubleClick
    ' A double-click on a row with a total account code acts like the total-level Update button.
    If Trim(fgAccTotal.get_TextMatrix(fgAccTotal.Row, 0)) = "" Then Exit Sub
    cmdUpdate_Click(cmdUpdate(2), New System.EventArgs())
  End Sub

  Private Sub fgAccTotal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgAccTotal.KeyDown
    If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
      Call fgAccTotal_MouseClick(fgAccTotal, New System.Windows.Forms.MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
    End If
  End Sub

  Private Sub frmAccDefinition_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    ' Runs every time the form is activated, including when a modal edit dialog closes, so added
    ' or changed rows appear. Index_Level_1 keeps the selected group so it is selected again after
    ' the category reload, which itself reloads group button 0.
    Index_Level_1 = GrpTypeIndex
    cmdCat_CheckedChanged(cmdCat.Item(Index_Level_0), New System.EventArgs())
    ' Position 0 is skipped because the category reload has already selected group 0. The upper
    ' bound covers a group list that shrank, for example after a delete.
    If Index_Level_1 > 0 And Index_Level_1 < cmdGrpType.Count Then
      cmdGrpType_CheckedChanged(cmdGrpType.Item(Index_Level_1), New System.EventArgs())
      cmdGrpType.Item(Index_Level_1).Checked = True
    End If
  End Sub

  Private Sub frmAccDefinition_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    ' Fetched before initCollections so every rights check finds UserAcR filled; Activated, which
    ' runs the cascade, follows Load.
    UserAcR = JMPUB.UserAccess.AccessRight(CInt(JMPUB.Pub1.MyUserCode), 20, 105119)

    JMPUB.Tools.CFP(Me)
    ' Must precede any use of the button lists, which are empty until filled here.
    initCollections()
    RUD_GrpType = True

  End Sub

  ''' <summary>
  ''' Builds one radio button per row of strSQL. The first row reuses the button at index 0, and
  ''' each later row gets a new button placed 375 twips lower. Type_ EnuAccGroup fills the group column and
  ''' EnuAccSubGroup the subgroup column. An empty result jumps to No_Rec, which disables the buttons
  ''' of the dependent levels.
  ''' </summary>
  Public Sub CreateButtoms(ByRef strSQL As String, ByRef Type_ As JMPUB.Pub1.EnmAccLevel, Optional ByRef ActiveBtn As Short = 0)
    Dim dv = New System.Windows.Forms.BindingSource
    Dim Index As Short
    Dim Top As Integer = 0
    ' The subgroup scroll is disabled at the start for both levels; a subgroup build with more
    ' than four rows enables Down again below.
    cmdUp.Item(1).Enabled = False
    cmdDown.Item(1).Enabled = False
    dv.DataSource = JMPUB.SQLLib.SelectX(strSQL, Nothing, "", True, 0, 200, False, False, 3600)
    If dv.Count < 1 Then GoTo No_Rec
    Select Case Type_
      Case JMPUB.Pub1.EnmAccLevel.EnuAccGroup 'Accgroup
        ' Four buttons fit the visible window (tops 120 to 1245 twips), so scrolling is needed
        ' only from the fifth row; Up always starts disabled because the list starts at the top.
        If dv.Count <= 4 Then
          cmdUp.Item(0).Enabled = False
          cmdDown.Item(0).Enabled = False
        Else
          cmdUp.Item(0).Enabled = False
          cmdDown.Item(0).Enabled = True
        End If
        ' Discards the run-time group and subgroup buttons and hides the designer buttons before
        ' the new rows are laid out.
        ObjectNothing(0)
        ObjectNothing(1)
        ' Resetting button 0 to 120 twips undoes any earlier scrolling.
        cmdGrpType.Item(0).Top = VB6.TwipsToPixelsY(120)
        Top = VB6.PixelsToTwipsY(cmdGrpType.Item(0).Top)
        cmdGrpType.Item(0).Visible = True
        cmdGrpType.Item(0).Text = dv.Current("GrpDesc")
        cmdGrpType.Item(0).Tag = dv.Current("GrpCode")
        dv.MoveNext()
        ' dv has already moved past the first row, used by button 0, so each pass here takes the
        ' next row.
        For Index = 1 To dv.Count - 1
          Dim button As New RadioButton
          cmdGrpType.Add(button)
          button.Left = VB6.TwipsToPixelsX(120)
          button.Height = VB6.TwipsToPixelsY(375)
          button.Width = VB6.TwipsToPixelsX(2895)
          button.Tag = dv.Current("GrpCode")
          button.Text = dv.Current("GrpDesc")
          If Index > 0 Then
            Top = Top + 375
            button.Top = VB6.TwipsToPixelsY(Top)
            ' Example: the fourth row (Index 3) gets Top 120 + 3 × 375 = 1245 and is visible; the
            ' fifth gets 1620 and stays hidden until scrolled.
            If Top <= 1500 Then
              button.Visible = True
            Else
              button.Visible = False
            End If
          End If
          ' The Handles clause covers only the designer button, so each new button must be wired
          ' here to join the cascade.
          AddHandler button.CheckedChanged, AddressOf cmdGrpType_CheckedChanged
          ' The new button goes into the same container as button 0 so the twip positions line up
          ' with it.
          _cmdGrpType_0.Parent.Controls.Add(button)
          dv.MoveNext()
        Next
        'AddGroupType
        _cmdAdd_0.Enabled = True
        'DelGroupType
        _cmdDel_0.Enabled = True
        'UpdateGroupType
        _cmdUpdate_0.Enabled = True
        'AddSubGroup
        _cmdAdd_1.Enabled = True
        Exit Sub
      Case JMPUB.Pub1.EnmAccLevel.EnuAccSubGroup 'AccSubGroup
        If dv.Count <= 4 Then
          _cmdUp_1.Enabled = False
          _cmdDown_1.Enabled = False
        Else
          _cmdUp_1.Enabled = False
          _cmdDown_1.Enabled = True
        End If
        ObjectNothing(1)
        _cmdSubGroup_0.Top = VB6.TwipsToPixelsY(120)
        Top = VB6.PixelsToTwipsY(_cmdSubGroup_0.Top)
        _cmdSubGroup_0.Visible = True
        _cmdSubGroup_0.Text = dv.Current("subGrpDesc")
        _cmdSubGroup_0.Tag = dv.Current("subGrpCode")
        dv.MoveNext()
        For Index = 1 To dv.Count - 1
          Dim button As New RadioButton
          cmdSubGroup.Add(button)
          button.Left = VB6.TwipsToPixelsX(120)
          button.Height = VB6.TwipsToPixelsY(375)
          button.Width = VB6.TwipsToPixelsX(2895)
          button.Tag = dv.Current("subGrpCode")
          button.Text = dv.Current("subGrpDesc")
          If Index > 0 Then
            Top = Top + 375
            button.Top = VB6.TwipsToPixelsY(Top)
            If Top <= 1500 Then
              button.Visible = True
            Else
              button.Visible = False
            End If
          End If
          AddHandler button.CheckedChanged, AddressOf cmdSubGroup_CheckedChanged
          _cmdSubGroup_0.Parent.Controls.Add(button)
          dv.MoveNext()
        Next
        'AddSubGroup
        _cmdAdd_1.Enabled = True
        'DelSubGroup
        _cmdDel_1.Enabled = True
        'UpdateSubGroup
        _cmdUpdate_1.Enabled = True
        'AddTotalAccIdent
        _cmdAdd_2.Enabled = True
        Exit Sub
      ' These levels build no buttons; with rows returned, nothing changes.
      Case 2 'TotalAccIdent
        Exit Sub
      Case 3 'AstAccIdent
        Exit Sub
      Case 4 'AddTAI
        Exit Sub
    End Select
' Reached only when the query returns no rows. An empty group level leaves only group Add enabled;
' an empty subgroup level disables both account levels while keeping subgroup Add.
No_Rec:
    Select Case Type_
      Case JMPUB.Pub1.EnmAccLevel.EnuAccGroup 'AccGroup
        ObjectNothing(0)
        ObjectNothing(1)
        'DelGroupType
        cmdDel.Item(0).Enabled = False
        'UpdateGroupType
        cmdUpdate.Item(0).Enabled = False
        For Index = 1 To 3
          cmdAdd.Item(Index).Enabled = False
          cmdDel.Item(Index).Enabled = False
          cmdUpdate.Item(Index).Enabled = False
        Next Index
        Exit Sub
      Case JMPUB.Pub1.EnmAccLevel.EnuAccSubGroup 'AccSubGroup
        ObjectNothing(1)
        'DelSubGroup
        cmdDel.Item(1).Enabled = False
        'UpdateSubGroup
        cmdUpdate.Item(1).Enabled = False
        For Index = 2 To 3
          cmdAdd.Item(Index).Enabled = False
          cmdDel.Item(Index).Enabled = False
          cmdUpdate.Item(Index).Enabled = False
        Next Index
        Exit Sub
      Case 2 'TotalAccIdent
        'DelTotalAccIdent
        cmdDel.Item(2).Enabled = False
        'UpdateTotalAccIdent
        cmdUpdate.Item(2).Enabled = False
        For Index = 3 To 3
          'AddAstAccIdent
          cmdAdd.Item(Index).Enabled = False
          'DelAstAccIdent
          cmdDel.Item(Index).Enabled = False
          'UpdateAstAccIdent
          cmdUpdate.Item(Index).Enabled = False
        Next Index
        Exit Sub
      Case 3 'AstAccIdent
        'DelAstAccIdent
        cmdDel.Item(3).Enabled = False
        'UpdateAstAccIdent
        cmdUpdate.Item(3).Enabled = False
        For Index = 4 To 3
          cmdAdd.Item(Index).Enabled = False
          cmdDel.Item(Index).Enabled = False
          cmdUpdate.Item(Index).Enabled = False
        Next Index
        Exit Sub
      Case 4
        cmdDel.Item(4).Enabled = False
        cmdUpdate.Item(4).Enabled = False
        Exit Sub
    End Select
  End Sub

  ''' <summary>
  ''' Disposes every run-time button after position 0 and hides the designer button at position 0.
  ''' The designer button stays because its handler is declared with Handles. Mode 0 clears both
  ''' groups and subgroups; mode 1 clears only subgroups, since a new group list makes every
  ''' subgroup stale.
  ''' </summary>
  Public Sub ObjectNothing(ByRef ColMode As Short)
    Dim button As RadioButton
    Select Case ColMode
      Case 0
        For Each button In cmdGrpType
          If cmdGrpType.IndexOf(button) > 0 Then
            button.Dispose()
          Else
            button.Visible = False
          End If
        Next
        ' Disposed buttons are then dropped from the list; for example, five entries become one,
        ' the designer button.
        If cmdGrpType.Count > 1 Then cmdGrpType.RemoveRange(1, cmdGrpType.Count - 1)
      Case 1
    End Select
    For Each button In cmdSubGroup
      If cmdSubGroup.IndexOf(button) > 0 Then
        button.Dispose()
      Else
        button.Visible = False
      End If
    Next
    If cmdSubGroup.Count > 1 Then cmdSubGroup.RemoveRange(1, cmdSubGroup.Count - 1)
  End Sub

  ''' <summary>
  ''' Counts the entries in the group (0) or subgroup (1) list, hidden buttons and the designer
  ''' button included; any other Type_ returns 0.
  ''' </summary>
  Public Function CountObject(ByRef Type_ As Short) As Short
    Dim button As RadioButton
    Dim Counter As Short = 0
    Select Case Type_
      Case 0
        For Each button In cmdGrpType
          Counter += 1
        Next
      Case 1
        For Each button In cmdSubGroup
          Counter += 1
        Next
    End Select
    CountObject = Counter
  End Function

  ''' <summary>
  ''' Tracks scroll steps so each direction allows exactly IntScroll - 4 clicks, the rows beyond the
  ''' four visible. With 6 buttons the limit is 2: two Down clicks take Down to 2, disabling Down
  ''' and zeroing UP. Two Up clicks then take UP to 2, disabling Up and zeroing Down. Each click
  ''' also moves the opposite counter one step the other way.
  ''' </summary>
  Private Sub Enable_Up_Down(ByRef UP As Boolean, ByRef Down As Boolean, ByRef IntScroll As Short, ByRef Index As Short)
    Select Case Index
      Case 0 'GrpGroup
        If UP = True Then
          UP_GrpGroup += 1
        Else
          UP_GrpGroup += -1
        End If
        If Down = True Then
          Down_GrpGroup += 1
        Else
          Down_GrpGroup += -1
        End If
        If UP_GrpGroup = IntScroll - 4 Then
          cmdUp.Item(Index).Enabled = False
          Down_GrpGroup = 0
        End If
        If Down_GrpGroup = IntScroll - 4 Then
          cmdDown.Item(Index).Enabled = False
          UP_GrpGroup = 0
        End If
      Case 1
        If UP = True Then
          UP_SubGroup += 1
        Else
          UP_SubGroup += -1
        End If
        If Down = True Then
          Down_SubGroup += 1
        Else
          Down_SubGroup += -1
        End If
        If UP_SubGroup = IntScroll - 4 Then
          cmdUp.Item(Index).Enabled = False
          Down_SubGroup = 0
        End If
        If Down_SubGroup = IntScroll - 4 Then
          cmdDown.Item(Index).Enabled = False
          UP_SubGroup = 0
        End If
    End Select
  End Sub

  ''' <summary>
  ''' Public entry points that each rerun one level of the cascade for a button position.
  ''' </summary>
  Public Sub Refresh_GrpType(ByRef nIndex As Short)
    cmdCat_CheckedChanged(cmdCat.Item(nIndex), New System.EventArgs())
  End Sub

  Public Sub Refresh_SubGroup(ByRef nIndex As Short)
    cmdGrpType_CheckedChanged(cmdGrpType.Item(nIndex), New System.EventArgs())
  End Sub

  Public Sub Refresh_fgAccTotal(ByRef nIndex As Short)
    cmdSubGroup_CheckedChanged(cmdSubGroup.Item(nIndex), New System.EventArgs())
  End Sub

  Public Sub Refresh_fgAccDetail(ByRef nIndex As Short)
    ' nIndex is placed in the filter as a TotalAccCode value, not used as a button position.
    JMPUB.Tools.ReportFGOLE("A_vwAstAccIdent", fgAccDetails, "TotalAccCode = " & nIndex, False, True, False, -1, 1, Nothing, "")
  End Sub

  Private Sub ResetUpDown_SubGroup()
    ' Called on each group change after the first, because CreateButtoms lists the new subgroups
    ' from the top.
    UP_SubGroup = 0 : Down_SubGroup = 0 : NumScroll_1 = 0
  End Sub

  ''' <summary>
  ''' The insertion order defines the positions the handlers switch on: 0 to 3 are group, subgroup,
  ''' total and detail, and categories 0 to 2 stand for GrpType 1 to 3. The designer group and
  ''' subgroup buttons take position 0, which ObjectNothing never removes.
  ''' </summary>
  Private Sub initCollections()
    cmdAdd.Add(Me._cmdAdd_0)
    cmdAdd.Add(Me._cmdAdd_1)
    cmdAdd.Add(Me._cmdAdd_2)
    cmdAdd.Add(Me._cmdAdd_3)
    cmdCat.Add(Me._cmdCat_0)
    cmdCat.Add(Me._cmdCat_1)
    cmdCat.Add(Me._cmdCat_2)
    cmdDel.Add(Me._cmdDel_0)
    cmdDel.Add(Me._cmdDel_1)
    cmdDel.Add(Me._cmdDel_2)
    cmdDel.Add(Me._cmdDel_3)
    cmdDown.Add(Me._cmdDown_0)
    cmdDown.Add(Me._cmdDown_1)
    cmdUp.Add(Me._cmdUp_0)
    cmdUp.Add(Me._cmdUp_1)
    cmdUpdate.Add(Me._cmdUpdate_0)
    cmdUpdate.Add(Me._cmdUpdate_1)
    cmdUpdate.Add(Me._cmdUpdate_2)
    cmdUpdate.Add(Me._cmdUpdate_3)
    cmdGrpType.Add(Me._cmdGrpType_0)
    cmdSubGroup.Add(Me._cmdSubGroup_0)
  End Sub

End Class
