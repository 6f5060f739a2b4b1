' Saves a personnel record's detail grids and supports the personnel form's code lookup, combo
' filling and picture attachment. SaveFlexG replaces each flagged detail table's rows for the
' current Pcode inside the caller's transaction. Pcode_KeyDown clears those per-grid flags
' whenever a code is entered with Enter, and it repositions the binding source on the matching
' record. It also sets PcodeValidFlag, which CmdAddPic_Click checks before attaching a picture.
' FillCombos loads six combo boxes with the distinct stored values of same-named columns through
' ComboDistinctFill.
Partial Friend Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Returns True when every flagged grid was saved. Each grid follows the same pattern of
    ''' delete, prune, then bulk insert, all through OwnTrans so the caller can commit or roll back
    ''' the whole set. The first SaveFG failure exits at once and leaves later grids unsaved. A
    ''' runtime error, such as a non-numeric Pcode in CLng, jumps to errHandl, which returns False
    ''' and shows the error text.
    ''' </summary>
    Private Function SaveFlexG(ByVal OwnTrans As IDbTransaction) As Boolean
        On Error GoTo errHandl
        Dim Loopp As Integer
        Dim sqlQ As String
        Dim C1FG As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

        ' Key column and its value, handed to SaveFG for every grid so each inserted row is tied
        ' to the current personnel code.
        Dim PicField As String = " Pcode "
        Dim ComField As String = Pcode.Text


        SaveFlexG = True
        '-----------------Edu
        If EduFlag Then
            ' Existing rows for this code are removed first, so the save is a full replacement of
            ' the table's rows for this person rather than a merge.
            sqlQ = "DELETE FROM P_PerEdu WHERE Pcode= " & CLng(Pcode.Text)
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            ' Walks from the last row up to row 1, skipping header row 0, and drops rows whose
            ' column 1 is empty. Going bottom-up keeps the indices of rows not yet visited
            ' unchanged after RemoveItem.
            For Loopp = fgEdu.Rows - 1 To 1 Step -1
                If fgEdu.TextMatrix(Loopp, 1) = "" Then
                    fgEdu.RemoveItem(Loopp)
                End If
            Next
            sqlQ = "P_PerEdu"
            C1FG = fgEdu
            ' The listed names are the table columns filled from the grid, starting with Roww; the
            ' remaining arguments are passed identically for every grid.
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "Doc", "EduField", "InstName", "City", "EDateStr", "Avg",
                                          "", "", "", "", "", "", "", "",
                                          1, "", "", "", True, False,
                                          "", "", 0, "", "", "",
                                          "", "", "", OwnTrans)
            fgEdu = C1FG
            If Not SaveFlexG Then Exit Function
        End If

        '-------------Dependent
        If DependFlag Then
            sqlQ = "DELETE FROM P_PerDepend WHERE Pcode= " & CLng(Pcode.Text)
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            For Loopp = fgDepend.Rows - 1 To 1 Step -1
                If fgDepend.TextMatrix(Loopp, 1) = "" Then
                    fgDepend.RemoveItem(Loopp)
                End If
            Next
            sqlQ = "P_PerDepend"
            C1FG = fgDepend
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "FName", "LName", "Job", "BDateStr", "Relation", "Position",
                                           "", "", "", "", "", "", "", "",
                                           1, "", "", "", True, False,
                                           "", "", 0, "", "", "",
                                           "", "", "", OwnTrans)
            fgDepend = C1FG
            ' This grid and every later one get one extra blank row appended after the save, which
            ' the education grid does not.
            fgDepend.Rows = fgDepend.Rows + 1
            If Not SaveFlexG Then Exit Function
        End If
        '---------------Award-----------------
        If AwardFlag Then
            sqlQ = "DELETE FROM P_PerAward WHERE Pcode= " & CLng(Pcode.Text)
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            For Loopp = fgAward.Rows - 1 To 1 Step -1
                If fgAward.TextMatrix(Loopp, 1) = "" Then
                    fgAward.RemoveItem(Loopp)
                End If
            Next
            sqlQ = "P_PerAward"
            C1FG = fgAward
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "Typee", "DateStr", "Actor", "Descr",
                                          "", "", "", "", "", "", "", "", "", "",
                                          1, "", "", "", True, False,
                                          "", "", 0, "", "", "",
                                          "", "", "", OwnTrans)
            fgAward = C1FG
            fgAward.Rows = fgAward.Rows + 1
            If Not SaveFlexG Then Exit Function
        End If

        '---------------Ability--------------------
        If AbilityFlag Then
            sqlQ = "DELETE FROM P_PerAbility WHERE Pcode= " & CLng(Pcode.Text)
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            For Loopp = fgAbility.Rows - 1 To 1 Step -1
                If fgAbility.TextMatrix(Loopp, 1) = "" Then
                    fgAbility.RemoveItem(Loopp)
                End If
            Next
            sqlQ = "P_PerAbility"
            C1FG = fgAbility
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "Title", "Ability", "Descr",
                                          "", "", "", "", "", "", "", "", "", "", "",
                                          1, "", "", "", True, False,
                                          "", "", 0, "", "", "",
                                          "", "", "", OwnTrans)
            fgAbility = C1FG
            fgAbility.Rows = fgAbility.Rows + 1
            If Not SaveFlexG Then Exit Function
        End If

        '------------------Language------------------
        If LangFlag Then
            sqlQ = "DELETE FROM P_PerLang WHERE Pcode= " & CLng(Pcode.Text)
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            For Loopp = fgLang.Rows - 1 To 1 Step -1
                If fgLang.TextMatrix(Loopp, 1) = "" Then
                    fgLang.RemoveItem(Loopp)
                End If
            Next
            sqlQ = "P_PerLang"
            C1FG = fgLang
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "Lang", "Reading", "Writing", "Conv",
                                          "", "", "", "", "", "", "", "", "", "",
                                          1, "", "", "", True, False,
                                          "", "", 0, "", "", "",
                                          "", "", "", OwnTrans)
            fgLang = C1FG
            fgLang.Rows = fgLang.Rows + 1
            If Not SaveFlexG Then Exit Function
        End If


        '-------------------Work----------------
        If WorkFlag Then
            sqlQ = "DELETE FROM P_PerWork WHERE Pcode= " & CLng(Pcode.Text)
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            For Loopp = fgWork.Rows - 1 To 1 Step -1
                If fgWork.TextMatrix(Loopp, 1) = "" Then
                    fgWork.RemoveItem(Loopp)
                End If
            Next
            sqlQ = "P_PerWork"
            C1FG = fgWork
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "Company", "Position", "Manager", "City", "Phone", "FDateStr", "TDateStr", "Salary", "LeaveStr",
                                         "", "", "", "", "",
                                         1, "", "", "", True, False,
                                         "", "", 0, "", "", "",
                                         "", "", "", OwnTrans)
            fgWork = C1FG
            fgWork.Rows = fgWork.Rows + 1
            If Not SaveFlexG Then Exit Function
        End If

        '-----------------------SaveTrain-----------------
        If TrainFlag Then
            ' Only this section trims Pcode before converting it.
            sqlQ = "DELETE FROM P_PerTrain WHERE Pcode= " & CLng(Trim(Pcode.Text))
            JMPUB.SQLLib.ExecuteX(sqlQ, False, 200, False, True, 0, OwnTrans)
            For Loopp = fgTrain.Rows - 1 To 1 Step -1
                If fgTrain.TextMatrix(Loopp, 1) = "" Then
                    fgTrain.RemoveItem(Loopp)
                End If
                Debug.Print(Loopp)
            Next
            sqlQ = "P_PerTrain"
            C1FG = fgTrain
            SaveFlexG = JMPUB.SQLLib.SaveFG(sqlQ, C1FG, PicField, ComField, "Roww", "TrainDesc", "Trainer", "TrainTime", "FDateStr", "TDateStr", "Result",
                                          "", "", "", "", "", "", "", "",
                                             1, "", "", "", True, False,
                                          "", "", 0, "", "", "",
                                          "", "", "", OwnTrans)
            fgTrain = C1FG
            fgTrain.Rows = fgTrain.Rows + 1
            If Not SaveFlexG Then Exit Function
        End If
        Exit Function
errHandl:
        SaveFlexG = False
        MsgBox(Err.Description)
    End Function

    ''' <summary>
    ''' Fills the combo with every distinct non-null value stored in the given P_Personel column.
    ''' The alias [Desc] names the single result column, and the returned DataTable becomes the
    ''' combo's DataSource. fieldName is placed into the SQL text as is, so it has to be a column
    ''' name of P_Personel.
    ''' </summary>
    Public Sub ComboDistinctFill(ByRef fieldName As String, ByRef pCombo As ComboBox)
        Dim dt As DataTable

        Dim strQ As String = "select Distinct " & fieldName & " as [Desc] from P_Personel where " & fieldName & " is not NULL"

        dt = JMPUB.SQLLib.SelectX(strQ, Nothing, "", True, 0, 200, False, False, 3600)
        pCombo.DataSource = dt
    End Sub
    ''' <summary>
    ''' Each combo is paired with the P_Personel column of the same name, so its list offers values
    ''' already entered for other people.
    ''' </summary>
    Public Sub FillCombos()
        Dim fieldn As String
        fieldn = "ShoeType"
        ComboDistinctFill(fieldn, ShoeType)
        fieldn = "ShoeSize"
        ComboDistinctFill(fieldn, ShoeSize)
        fieldn = "ShoeDlvType"
        ComboDistinctFill(fieldn, ShoeDlvType)
        fieldn = "ClothesType"
        ComboDistinctFill(fieldn, ClothesType)
        fieldn = "ClothesSize"
        ComboDistinctFill(fieldn, ClothesSize)
        fieldn = "ClothesDlvType"
        ComboDistinctFill(fieldn, ClothesDlvType)

    End Sub
    Private Sub Pcode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Pcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        On Error GoTo errHandl
        ' Enter (key code 13) commits the typed code. It is validated, all thirteen LoadTabFlag
        ' entries (0 to 12) are cleared, and the eight detail flags are cleared, so SaveFlexG
        ' skips every grid until something sets a flag again.
        If KeyCode = 13 Then
            PcodeValidFlag = pcode_valid()
            Dim x As Byte
            For x = 0 To 12
                LoadTabFlag(x) = False
            Next
            TrainFlag = False : EduFlag = False
            AwardFlag = False : DependFlag = False
            LangFlag = False : AbilityFlag = False
            DescFlag = False : WorkFlag = False
            If PcodeValidFlag = True Then
                ' PcodeMove is held False while the source is repositioned and set back to True
                ' afterwards.
                PcodeMove = False
                adcPcodeSource.MoveFirst()
                ' Find returns the zero-based index of the row whose Pcode matches the trimmed
                ' text, and that index becomes the current position. For example, index 4 in a
                ' source of 10 rows shows 5 Of 10, with Str adding a leading space before each
                ' positive number.
                adcPcodeSource.Position = (adcPcodeSource.Find("Pcode", Trim(Pcode.Text)))
                ' The "position Of count" label is rewritten with the one-based record number
                ' whenever the source has a valid position.
                If adcPcodeSource.Position >= 0 Then adcPcodeNav.Text = "       " & Str(adcPcodeSource.Position + 1) & "   Of  " & Str(adcPcodeSource.Count)
                PcodeMove = True
            End If
        ElseIf KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the personnel code search for Pcode. A nonzero fvpCode from it is copied
            ' into the box, while zero leaves the box unchanged.
            Call Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.scPcode, Pcode, Pcode, JMPUB.Pub1.CallTypeEnum.ctSearch, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
            If Dsc_Srch.fvpCode <> 0 Then Pcode.Text = Dsc_Srch.fvpCode
        Else
            ' Any other key goes to DevTools.MoveHandleKey with its key code.
            DevTools.MoveHandleKey(KeyCode)
        End If
        Exit Sub
errHandl:
        MsgBox(Err.Description)
    End Sub

    Private Sub txtWorkBefore_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWorkBefore.Leave
        ' Any non-numeric entry, including an empty box, is replaced with 0 when focus leaves.
        If Not IsNumeric(txtWorkBefore.Text) Then txtWorkBefore.Text = "0"
    End Sub

    ''' <summary>
    ''' Attaching a picture needs write access and a code already validated by Enter in Pcode.
    ''' Without access a denial message is shown; without a valid code the click does nothing.
    ''' </summary>
    Private Sub CmdAddPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAddPic.Click
        Dim FileName As String
        If Not UserAcR.IsWrite Then JMPUB.Message.eMsg(JMPUB.Message.enmMssg.Access_Denied, MsgBoxStyle.OkOnly) : Exit Sub
        If Not PcodeValidFlag Then Exit Sub

        With Me.CommonDialog1Open
            .Filter = "Pictures(*.JPG)|*.JPG"
            ' Cancelling the dialog ends the click before anything is stored.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            FileName = .FileName
        End With

        ' The chosen JPG file is inserted first, then ShowPicture is called so the display follows
        ' the insert.
        Call InsertPicure(FileName)
        Call ShowPicture()

    End Sub
End Class
