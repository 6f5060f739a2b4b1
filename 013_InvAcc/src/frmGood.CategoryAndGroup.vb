' Drives the goods-entry form's grid, its category-dependent fields and its group and code entry.
' The grid's visible columns and captions come from the GoodImport table, and a category choice
' shows or hides the spec tab, detail fields and extra fields. The count-unit, Latin-unit and spec
' combos are filled lazily with distinct values from existing goods of the chosen category. Their
' flags dcmCountUnitFlag, dcmLatinCountUnitFlag and dcmSpecFlag are cleared by
' cmbCatCode_TextChanged and set after a fill, so each combo queries once per category.
' GrpCode_Validating sets GoodGroupId, which it and Command1_Click use to suggest the next good
' code. cmbCatCode_Leave sets CatCode.Text, which the spec query filters on.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.mduRS

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data
Imports System.ComponentModel
Imports Telerik.WinControls.UI
Imports System.Runtime.InteropServices


Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Row 0 of GoodImport holds field names and row 1 holds captions, in the same column. Each
    ''' grid column whose FieldName matches a row-0 cell takes that caption, becomes visible and
    ''' gets Tag 1. Columns left without a Tag are then hidden.
    ''' </summary>
    Public Sub LoadGoodGrid()

        ' Clearing first makes the next line a real change even when adcGoodBNDSource is the same
        ' object that was bound before.
        GridGood.DataSource = Nothing
        GridGood.DataSource = adcGoodBNDSource

        Dim dtbl As DataTable

        dtbl = JMPUB.SQLLib.UseX("GoodImport", "", Nothing)

        ' Example: if import column 3 holds GoodName in row 0 and a caption in row 1, the VGood
        ' column bound to GoodName shows that caption. A DBNull name cell in row 0 matches no grid
        ' column.
        If dtbl.Rows.Count > 0 Then

            For Icol As Integer = 0 To VGood.Columns.Count - 1
                For r As Integer = 0 To dtbl.Columns.Count - 1
                    If Not IsDBNull(dtbl.Rows(0).Item(r)) Then
                        If dtbl.Rows(0).Item(r).ToString = VGood.Columns(Icol).FieldName Then
                            VGood.Columns(Icol).Caption = dtbl.Rows(1).Item(r)
                            VGood.Columns(Icol).FieldName = dtbl.Rows(0).Item(r)
                            VGood.Columns(Icol).Visible = True
                            VGood.Columns(Icol).Tag = 1
                        End If
                    End If
                Next

            Next

            ' Starts at 1, so the first grid column is never hidden here. Tags are set but never
            ' cleared, so a column matched in an earlier call stays visible.
            For Icol As Integer = 1 To VGood.Columns.Count - 1
                If VGood.Columns(Icol).Tag Is Nothing Then VGood.Columns(Icol).Visible = False
            Next
        End If

        VGood.BestFitColumns()

        ' Refocuses the row of the good being edited. A negative result leaves the focus where the
        ' rebinding put it.
        Dim R1 As Integer = VGood.LocateByValue("GoodCode", GoodCode.Text)
        If R1 >= 0 Then
            VGood.FocusedRowHandle = R1
        End If

    End Sub

    ''' <summary>
    ''' When no category row matches, the method returns before any field or flag changes. Otherwise
    ''' it lays out the category's fields and clears the lazy-fill flags, so every unit and spec
    ''' combo requeries for the new category on its next use.
    ''' </summary>
    Private Sub cmbCatCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCatCode.TextChanged

        Dim dtrGoodCategory As DataTable
        dtrGoodCategory = SQLLib.UseX("GoodCategory", "CatCode = '" & Replace(Trim(CStr(cmbCatCode.SelectedValue)), "'", "''") & "'", Nothing)

        If dtrGoodCategory.Rows.Count = 0 Then
            Exit Sub
        End If

        If NullCheck(dtrGoodCategory.Rows(0)("SpecFlag"), False) Then
            If SSTab1.TabPages.IndexOfKey("TabSpec") = -1 Then
                ' The IndexOfKey guard keeps the tab from being added twice. Index 2 puts it back
                ' in the third position.
                SSTab1.TabPages.Insert(2, TabSpec)
            End If
        Else
            If Not SSTab1.TabPages.IndexOfKey("TabSpec") = -1 Then
                SSTab1.TabPages.RemoveByKey("TabSpec")
            End If
        End If
        Dim I As Short
        I = 1

        For Each objControl As ComboBox In dcmSpec
            SpecDesc(I).Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("SpecD" & I)), False, True)
            SpecDesc(I).Text = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("SpecD" & I)), "", dtrGoodCategory.Rows(0).Item("SpecD" & I))
            objControl.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("SpecD" & I)), False, True)
            dcmSpecFlag(I - 1) = False
            I = I + 1
        Next

        dcmCountUnitFlag = False
        dcmLatinCountUnitFlag(0) = False
        dcmLatinCountUnitFlag(1) = False

        ' A null caption column hides both the caption and its input. The same rule applies to
        ' OtherN2, OtherD1 and OtherT1C through OtherT8C.
        OtherN1C.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherN1C")), False, True)
        OtherN1C.Text = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherN1C")), "", dtrGoodCategory.Rows(0).Item("OtherN1C"))
        OtherN1.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherN1C")), False, True)

        OtherN2C.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherN2C")), False, True)
        OtherN2C.Text = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherN2C")), "", dtrGoodCategory.Rows(0).Item("OtherN2C"))
        OtherN2.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherN2C")), False, True)

        OtherD1C.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherD1C")), False, True)
        OtherD1C.Text = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherD1C")), "", dtrGoodCategory.Rows(0).Item("OtherD1C"))
        OtherD1.Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherD1C")), False, True)

        For I = 1 To 8
            OtherTC(I).Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherT" & I & "C")), False, True)
            OtherTC(I).Text = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherT" & I & "C")), "", dtrGoodCategory.Rows(0).Item("OtherT" & I & "C"))
            OtherT(I).Visible = IIf(IsDBNull(dtrGoodCategory.Rows(0).Item("OtherT" & I & "C")), False, True)
        Next

    End Sub

    ''' <summary>
    ''' Shows the detail code and name fields only for categories whose DetailFlag is set, with the
    ''' label built from a fixed prefix and the trimmed DetailName. It then calls ChangeContinues
    ''' and fills both count-unit combos, once per category.
    ''' </summary>
    Private Sub cmbCatCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCatCode.Click
        Dim dtrGoodCategory As DataTable
        dtrGoodCategory = SQLLib.UseX("GoodCategory", "CatCode = '" & Replace(CStr(cmbCatCode.SelectedValue), "'", "''") & "'", Nothing)

        If dtrGoodCategory.Rows.Count = 0 Then
            Exit Sub
        End If

        With dtrGoodCategory
            If .Rows(0).Item("DetailFlag") Then
                lblDetailName.Text = "تفصيل " & Trim(NullCheck(.Rows(0).Item("DetailName")))
                lblDetailName.Visible = True
                txtDetailCode.Visible = True
                txtDetailName.Visible = True
            Else
                lblDetailName.Visible = False
                txtDetailCode.Visible = False
                txtDetailName.Visible = False
            End If
        End With

        dtrGoodCategory.Dispose()
        ' By value, as the other callers pass it: ByRef wrote the category back into SelectedValue as text, which Mono's
        ' ComboBox matches to no int code (the category was lost and the bound list asked for CatCode = nothing).
        ChangeContinues((cmbCatCode.SelectedValue), chkBound.CheckState)

#Region " Set Countunit "
        ' j is the column-name suffix: empty for the first combo and "2" for the second. The
        ' second query reads secondunit but aliases it CountUnit2 to match the combo's members.
        Dim j As String = ""

        Dim dtrCountunit As DataTable

        If Not dcmCountUnitFlag Then
            _dcmCountunit_1.ValueMember = "CountUnit" & j
            _dcmCountunit_1.DisplayMember = "CountUnit" & j

            ' The derived table T lets ORDER BY use the trimmed alias. Rows whose raw unit starts
            ' with a space are excluded before trimming.
            dtrCountunit = SQLLib.SelectX("Select * from (SELECT DISTINCT ltrim(rtrim(CountUnit)) as CountUnit " & _
            j & " FROM Good  WHERE NOT Countunit" & j & _
            "  IS NULL AND  NOT Countunit" & j & _
            " LIKE ' %' And  CatCode = '" & Replace(Trim(CStr(cmbCatCode.SelectedValue)), "'", "''") & "') T order by Countunit" & j, _
            Nothing, "", True, 0, 200, False, False, 3600)

            _dcmCountunit_1.DataSource = dtrCountunit
            ' Clears the selection so binding does not silently pick the first unit.
            _dcmCountunit_1.SelectedIndex = -1

            ' One flag covers both combos, because both are filled together inside this block.
            dcmCountUnitFlag = True

            j = "2"

            _dcmCountunit_2.ValueMember = "CountUnit" & j
            _dcmCountunit_2.DisplayMember = "CountUnit" & j

            dtrCountunit = SQLLib.SelectX("SELECT DISTINCT ltrim(rtrim(secondunit)) as CountUnit" & j & _
            " FROM Good  WHERE NOT secondunit  IS NULL AND  NOT secondunit LIKE ' %' " & _
            " And  CatCode = '" & Replace(Trim(CStr(cmbCatCode.SelectedValue)), "'", "''") & "' order by CountUnit" & j, _
            Nothing, "", True, 0, 200, False, False, 3600)

            _dcmCountunit_2.DataSource = dtrCountunit
            _dcmCountunit_2.SelectedIndex = -1

        End If
#End Region
    End Sub

    ''' <summary>
    ''' Runs both when the combo is left and when its selection changes. CatCode.Text always
    ''' receives the selected value, but the bound list is reloaded from GoodV (ordered by CatCode,
    ''' GoodCode) only while chkBound is checked.
    ''' </summary>
    Private Sub cmbCatCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCatCode.Leave, cmbCatCode.SelectedIndexChanged

        CatCode.Text = cmbCatCode.SelectedValue

        If chkBound.CheckState = System.Windows.Forms.CheckState.Checked Then

            adcGoodBNDSource.DataSource = JMPUB.SQLLib.UseX("GoodV", "CatCode = '" & Replace(CStr(cmbCatCode.SelectedValue), "'", "''") & "' Order By CatCode , GoodCode", Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Toggles on Command1's caption. The first branch saves the current code in TempGoodCode,
    ''' clears the entry fields, hides adcGood and unlocks GoodCode and GrpCode for a new good. The
    ''' other branch restores the caption, re-enables cmbCatCode and shows adcGood again.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim I As Byte
        Dim dtrGoodGroup As DataTable

        If Command1.Text = "جديد" Then
            TempGoodCode = GoodCode.Text
            Command1.Text = "انصراف"
            GoodCode.Text = ""

            txtPlaceDsc.Text = ""
            GoodName.Text = ""
            dcmGoodSource.SelectedIndex = -1

            Ratio.Text = ""
            txtmarj1.Text = ""
            AvgFee.Text = ""

            txtmarj1.Text = ""
            Txtmarj2.Text = ""
            txtmarj3.Text = ""
            txtmarj4.Text = ""

            txtcredit1.Text = ""
            txtcredit2.Text = ""
            txtcredit3.Text = ""
            txtcredit4.Text = ""

            cmbDist1.SelectedIndex = -1
            cmbDist2.SelectedIndex = -1
            cmbDist3.SelectedIndex = -1
            cmbDist4.SelectedIndex = -1

            txtRName1.Text = ""
            txtRName2.Text = ""
            txtRName3.Text = ""

            txtc1.Text = ""
            txtc2.Text = ""
            txtc3.Text = ""

            txtt1.Text = ""
            txtt2.Text = ""
            txtt3.Text = ""

            StandardFee.Text = ""
            txtDetailCode.Text = ""
            txtDetailName.Text = ""
            MinStock.Text = ""
            txtMinStock2.Text = ""
            txtMinStock3.Text = ""
            OrderAmount.Text = ""

            OtherN1.Text = ""
            OtherN2.Text = ""

            ' Reset to the empty mask pattern rather than to an empty string.
            OtherD1.Text = "____/__/__"

            For I = 1 To 8
                OtherT(I).Text = ""
            Next I

            txtStdGoodCode.Text = ""
            txtStdRate.Text = ""
            LatinName.Text = ""
            LifeTime.Text = "0"

            txtLeadTime.Text = ""

            If OriginalHeight = Me.Height Then
            End If

            adcGood.Visible = False
            cmdSave.Enabled = False
            GoodCode.IsReadOnly = False
            GrpCode.Enabled = True
            cmdIns.Enabled = True
            cmdDel.Enabled = False

            GoodCode.Focus()

            For Each objControl As ComboBox In dcmSpec
                objControl.Text = ""
            Next

            ' GoodGroupId comes from GrpCode_Validating. With no goods in the group, the group
            ' code itself becomes the first good code. Otherwise the numeric maximum plus one is
            ' used: a maximum of 10203 gives 10204. A maximum whose Val is 0 leaves GoodCode as
            ' the empty text set above.
            dtrGoodGroup = SQLLib.SelectX("SELECT GID , MAX(GoodCode ) as GoodCode FROM Good where GId = " & GoodGroupId & " GROUP BY GID",
                                          Nothing, "")

            If dtrGoodGroup.Rows.Count = 0 Then
                GoodCode.Text = GrpCode.Text
            Else
                GoodCode.Text = IIf(Val(dtrGoodGroup.Rows(0).Item("GoodCode")) > 0, Val(dtrGoodGroup.Rows(0).Item("GoodCode")) + 1, GoodCode.Text)
            End If

            _dcmCountunit_1.Text = ""
            _dcmCountunit_2.Text = ""

            _dcmLatinCountUnit_1.Text = ""
            _dcmLatinCountUnit_2.Text = ""

        Else
            Command1.Text = "جديد"

            cmbCatCode.Enabled = True

            ' Grows the form back by adcGood's height only when it is shorter than OriginalHeight.
            If OriginalHeight > Me.Height Then
                Me.Height = Me.Height + adcGood.Height
            End If

            adcGood.Visible = True
            cmdSave.Enabled = False
            cmdIns.Enabled = True

        End If

    End Sub

    Private Sub dcmLatinCountUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _dcmLatinCountUnit_2.Click, _dcmLatinCountUnit_1.Click

        Dim I As Byte, J As String

        If eventSender.Equals(_dcmLatinCountUnit_1) Then
            I = 0
            J = ""
        Else
            I = 1
            J = "2"
        End If

#Region " Set Countunit "
        Dim dtrCountUnit As DataTable
        If Not dcmLatinCountUnitFlag(I) Then
            dcmLatinCountUnit(I).ValueMember = "LatinCountUnit" & J
            dcmLatinCountUnit(I).DisplayMember = "LatinCountUnit" & J

            dtrCountUnit = SQLLib.SelectX(("SELECT DISTINCT LatinCountUnit" & J & _
            " FROM Good  WHERE NOT LatinCountunit" & J & _
            "  IS NULL AND  NOT LatinCountunit" & J & _
            " LIKE ' %' And  CatCode = '" & Replace(Trim(CStr(cmbCatCode.SelectedValue)), "'", "''") & "' order by LatinCountunit" & J))

            If I = 0 Then
                _dcmLatinCountUnit_1.DataSource = dtrCountUnit
            Else
                _dcmLatinCountUnit_2.DataSource = dtrCountUnit
            End If

            dcmLatinCountUnitFlag(I) = True

        End If

#End Region

    End Sub

    Private Sub dcmSpec_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _dcmSpec_6.GotFocus, _dcmSpec_5.GotFocus, _dcmSpec_4.GotFocus, _dcmSpec_3.GotFocus, _dcmSpec_2.GotFocus, _dcmSpec_1.GotFocus, _dcmSpec_12.GotFocus, _dcmSpec_11.GotFocus, _dcmSpec_10.GotFocus, _dcmSpec_9.GotFocus, _dcmSpec_8.GotFocus, _dcmSpec_7.GotFocus, _dcmSpec_15.GotFocus, _dcmSpec_14.GotFocus, _dcmSpec_13.GotFocus

        Dim dtrSpec As DataTable
        Dim I As Short

        I = dcmSpec.IndexOf(eventSender)

        If Not dcmSpecFlag(I) Then

            dcmSpec(I).ValueMember = "Spec" & I + 1
            dcmSpec(I).DisplayMember = "Spec" & I + 1

            ' Processes pending window messages before the query runs.
            Application.DoEvents()

            ' The filter uses CatCode.Text, which cmbCatCode_Leave sets as a category is picked in
            ' cmbCatCode or the combo is left.
            dtrSpec = SQLLib.SelectX(("SELECT DISTINCT Spec" & I + 1 & _
             " FROM GoodCompInfo  GC Join Good G On G.GoodCode=GC.GoodCode   WHERE NOT Spec" & I + 1 & _
             "  IS NULL AND  NOT Spec" & I + 1 & _
             " LIKE ' %' And G.CatCode = '" & Replace(Trim(CatCode.Text), "'", "''") & "' order by Spec" & I + 1))

            dcmSpec(I).DataSource = dtrSpec
            dcmSpecFlag(I) = True

        End If

    End Sub

    ''' <summary>
    ''' Keys go to MoveHandle unless the innermost focused control is a RadAutoCompleteBox, which
    ''' keeps its own key handling.
    ''' </summary>
    Private Sub frmGood_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If TryCast(FindFocusedControl(eventSender), RadAutoCompleteBox) Is Nothing Then
            MoveHandle((KeyCode))
        End If

    End Sub
    ''' <summary>
    ''' Follows ActiveControl down through nested containers to the innermost focused control. A
    ''' non-container argument is returned unchanged, and a container with no active control yields
    ''' Nothing.
    ''' </summary>
    Public Shared Function FindFocusedControl(ByVal control As Control) As Control
        Dim container As Object = TryCast(control, IContainerControl)

        While Not container Is Nothing
            control = container.ActiveControl
            container = TryCast(control, IContainerControl)
        End While

        Return control
    End Function
    Private Sub GrpCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GrpCode.Enter

        DevTools.stbMsg("F2 : جستجو")

    End Sub

    Private Sub GrpCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GrpCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' 113 is the F2 key code, matching the hint GrpCode_Enter shows in the status bar.
        If KeyCode = 113 Then

            ' The tree reads WhichOpenForm when a group is picked, while its dialog is open.
            WhichOpenForm = 1
            With New frmGrpGoodTree
                .Command1.Visible = True
                .Command2.Visible = True
                .outcall(1, Me)
            End With

        End If

    End Sub

    Private Sub GrpCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GrpCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' A key rejected by PrgKeyPress in numeric mode comes back as 0 and is swallowed through
        ' Handled.
        PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW((KeyAscii))
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub GrpCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GrpCode.Leave

        DevTools.stbMsg("")

    End Sub

    ''' <summary>
    ''' Accepts only a group code that exists and has no child groups. A rejected code clears the
    ''' code and name and sets GoodGroupId to -1. An accepted code stores the name and id, and
    ''' suggests the next good code the same way Command1_Click does when GoodCode is empty. Cancel
    ''' is never set, so focus always leaves.
    ''' </summary>
    Private Sub GrpCode_Validating(ByVal eventSender As Object, ByVal eventArgs As CancelEventArgs) Handles GrpCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim dtrGoodGroup As DataTable

        If GrpCode.Text <> "" Then
            dtrGoodGroup = SQLLib.SelectX("select * from GoodGroup G where G.GCode = '" & Replace(Trim(GrpCode.Text), "'", "''") & "' AND  NOT EXISTS ( SELECT 1 FROM GoodGroup C where C.PGID = G.GID )",
                                           Nothing, "")

            If dtrGoodGroup.Rows.Count = 0 Then
                MsgBox("اين گروه تعريف نشده است يا داراي زيرگروه مي باشد.")
                GrpCode.Text = ""
                GrpName.Text = ""
                GoodGroupId = -1
                dtrGoodGroup.Dispose()
            Else
                GrpName.Text = dtrGoodGroup.Rows(0).Item("GName")
                GoodGroupId = dtrGoodGroup.Rows(0).Item("GId")

                dtrGoodGroup.Dispose()

                If GoodCode.Text = "" Then

                    dtrGoodGroup = SQLLib.SelectX("SELECT GID , MAX(GoodCode ) as GoodCode FROM Good where GId = " & GoodGroupId & " GROUP BY GID",
                                                  Nothing, "")

                    If dtrGoodGroup.Rows.Count = 0 Then
                        GoodCode.Text = GrpCode.Text
                    Else
                        GoodCode.Text = IIf(Val(dtrGoodGroup.Rows(0).Item("GoodCode")) > 0, Val(dtrGoodGroup.Rows(0).Item("GoodCode")) + 1, GoodCode.Text)
                    End If

                End If

            End If

        End If

        eventArgs.Cancel = Cancel
    End Sub

    Private Sub MinStock_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MinStock.Enter
        ' Removes formatting on entry so the raw amount is edited. SelectAll makes typing replace
        ' it.
        MinStock.Text = AmountUnFormat(MinStock.Text)
        MinStock.SelectAll()
    End Sub

    Private Sub MinStock_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MinStock.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Unlike the form's KeyDown, this calls MoveHandle with no check of the focused control.
        MoveHandle((KeyCode))

    End Sub

End Class
