' Loads a personnel form's lookup lists, employee grid and pay-item labels on load, and fills each
' detail tab's grid from the database the first time that tab is opened for a valid Pcode. Tab
' loading keys off PcodeValidFlag and the LoadTabFlag array, so each tab's grid is queried once
' and then kept until its flag is cleared. Keyboard handling is split between the form and several
' combo boxes: entering a combo turns KeyPreview off so the form's KeyDown stops routing every key
' to MoveHandle, and leaving turns it back on. The combos themselves pass only the Enter key to
' MoveHandle.
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.UserAccess
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Partial Friend Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Declared WithEvents so the Enter, Leave, KeyDown and KeyPress handlers below can attach
    ''' through Handles clauses.
    ''' </summary>
    Public WithEvents ShiftCode As ComboBox
    Public WithEvents DefLunch As TextBox
    Public WithEvents Lunch As TextBox
    Public WithEvents Trafic As TextBox
    Public WithEvents TaxType As ComboBox
    Public WithEvents EmpType As ComboBox
    Public WithEvents JobInit As ComboBox
    Public WithEvents EmpKarmand As ComboBox

    Private Sub SSTab1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles SSTab1.SelectedIndexChanged
        Static k As Short = CShort(SSTab1.SelectedIndex)
        ' Tab indexes and LoadTabFlag slots do not line up: tabs 5, 4, 10, 9, 8, 7 and 6 use slots
        ' 0, 1, 7, 8, 9, 10 and 11. Tabs 0 to 3, 11 and 12 load nothing here.
        Select Case SSTab1.SelectedIndex
            Case 5
                'تحصیلی
                If PcodeValidFlag And LoadTabFlag(0) = False Then

                    ' Val turns non-numeric Pcode text into 0, so the filter is always numeric. If
                    ' the load fails, Exit Sub skips setting LoadTabFlag(0), and the next visit to
                    ' this tab tries again.
                    If ReportFGOLE("P_PerEdu", fgEdu, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub

                    Dim cmb As New ComboBox
                    cmb.ValueMember = "BaseCode"
                    cmb.DisplayMember = "BaseDesc"
                    ' BaseType 15 is the same list that Load binds to GradField, so the grid's
                    ' editor offers the same choices as the form's field combo.
                    cmb.DataSource = UseX("P_Base", "BaseType=15", Nothing, "", 0, 200, False, 3600)
                    fgEdu.ColumnCollection(3).Editor = cmb

                    Dim cmb1 As New ComboBox
                    cmb1.ValueMember = "BaseCode"
                    cmb1.DisplayMember = "BaseDesc"
                    ' BaseType 7 is also the filter behind rsGrad in Load, so column 2 and dbcGrad
                    ' show the same entries.
                    cmb1.DataSource = UseX("P_Base", "BaseType=7", Nothing, "", 0, 200, False, 3600)
                    fgEdu.ColumnCollection(2).Editor = cmb1
                    ' Adds one empty row after the loaded records so a new entry can be typed
                    ' straight into the grid.
                    fgEdu.Rows += 1
                End If
                LoadTabFlag(0) = True
            Case 4
                'فرزندان
                If PcodeValidFlag And LoadTabFlag(1) = False Then
                    If ReportFGOLE("P_PerDepend", fgDepend, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub
                    ' The pipe-separated string makes column 6 a fixed drop-down list. The values
                    ' are stored as text, not as codes.
                    fgDepend.ColComboList(6) = "همسر|فرزند|پدر|مادر|ساير"
                    fgDepend.Rows += 1
                End If
                LoadTabFlag(1) = True

            Case 3
            Case 2
            Case 1
            Case 0
            Case 11


            Case 10 'تشویقی ها
                If PcodeValidFlag And LoadTabFlag(7) = False Then

                    If ReportFGOLE("P_PerAward", fgAward, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub

                    fgDepend.ColEditMask(5) = "##/##/####"
                    fgAward.ColEditMask(3) = "##/##/####"
                    ' Column 2 becomes a two-item drop-down, and column 3 is masked as
                    ' dd/mm/yyyy-style digits.
                    fgAward.ColComboList(2) = "تنبيه|تشويق"
                    fgAward.Rows += 1
                End If
                LoadTabFlag(7) = True
            Case 9 'توانایی ها
                If PcodeValidFlag And LoadTabFlag(8) = False Then
                    If ReportFGOLE("P_PerAbility", fgAbility, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub
                    fgAbility.Rows += 1
                End If
                LoadTabFlag(8) = True
            Case 8
                'زبان ها
                If PcodeValidFlag And LoadTabFlag(9) = False Then
                    If ReportFGOLE("P_PerLang", fgLang, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub
                    fgLang.Rows += 1
                End If
                LoadTabFlag(9) = True
            Case 7
                'سوابق کاری
                If PcodeValidFlag And LoadTabFlag(10) = False Then
                    If ReportFGOLE("P_PerWork", fgWork, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub
                    fgWork.Rows += 1
                End If
                LoadTabFlag(10) = True
            Case 6
                'دوره هاي آموزشي
                If PcodeValidFlag And LoadTabFlag(11) = False Then
                    If ReportFGOLE("P_PerTrain", fgTrain, " Pcode = " & Val(Pcode.Text), False, True, False, -1, 1, Nothing, "") = False Then Exit Sub
                    fgTrain.Rows += 1
                End If
                LoadTabFlag(11) = True
                ' rsTrain_Open is reset to False only in Load and is set here once the training
                ' tab has been visited.
                rsTrain_Open = True

            Case 12

        End Select
        k = CShort(SSTab1.SelectedIndex)
    End Sub

    Private Sub TaxType_Enter(eventSender As Object, eventArgs As EventArgs) Handles TaxType.Enter
        ' Entering a combo turns off form-level key preview so FrmPersonelId_KeyDown does not send
        ' every keystroke, including arrows used inside the list, to MoveHandle. The matching
        ' Leave handler restores it.
        KeyPreview = False
    End Sub

    Private Sub InsurType_Enter(sender As Object, e As EventArgs) Handles InsurType.Enter
        KeyPreview = False
    End Sub

    Private Sub EmpType_Enter(eventSender As Object, eventArgs As EventArgs) Handles EmpType.Enter
        KeyPreview = False
    End Sub

    Private Sub EmpKarmand_Enter(eventSender As Object, eventArgs As EventArgs) Handles EmpKarmand.Enter
        KeyPreview = False
    End Sub

    Private Sub ShiftCode_Enter(eventSender As Object, eventArgs As EventArgs) Handles ShiftCode.Enter
        KeyPreview = False
    End Sub

    Private Sub EmpType_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles EmpType.KeyDown
        Dim KeyCode = CShort(eventArgs.KeyCode)
        Dim Shift = CShort((eventArgs.KeyData \ &H10000))
        ' Key code 13 is Enter. Every other key is left to the combo's default behaviour.
        If KeyCode = 13 Then MoveHandle(KeyCode)
    End Sub

    Private Sub EmpKarmand_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles EmpKarmand.KeyDown
        Dim KeyCode = CShort(eventArgs.KeyCode)
        Dim Shift = CShort((eventArgs.KeyData \ &H10000))
        If KeyCode = 13 Then MoveHandle(KeyCode)
    End Sub

    Private Sub ShiftCode_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles ShiftCode.KeyDown
        Dim KeyCode = CShort(eventArgs.KeyCode)
        Dim Shift = CShort((eventArgs.KeyData \ &H10000))
        If KeyCode = 13 Then MoveHandle(KeyCode)
    End Sub

    Private Sub EmpType_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles EmpType.KeyPress
        Dim KeyAscii = CShort(AscW(eventArgs.KeyChar))
        If KeyAscii = 13 Then MoveHandle(KeyAscii)
        ' KeyAscii is written back to KeyChar, and a value of 0 marks the key handled so the combo
        ' never receives it.
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub EmpKarmand_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles EmpKarmand.KeyPress
        Dim KeyAscii = CShort(AscW(eventArgs.KeyChar))
        If KeyAscii = 13 Then MoveHandle(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub ShiftCode_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles ShiftCode.KeyPress
        Dim KeyAscii = CShort(AscW(eventArgs.KeyChar))
        If KeyAscii = 13 Then MoveHandle(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub InsurType_KeyPress(sender As Object, eventArgs As KeyPressEventArgs) Handles InsurType.KeyPress
        ' Unlike the other KeyPress handlers, this one does not write the key back or mark it
        ' handled. Enter is passed to MoveHandle and also reaches the control.
        If eventArgs.KeyChar = ChrW(Keys.Return) Then
            MoveHandle(CShort(AscW(eventArgs.KeyChar)))
        End If
    End Sub

    Private Sub TaxType_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles TaxType.KeyPress
        Dim KeyAscii = CShort(AscW(eventArgs.KeyChar))
        If KeyAscii = 13 Then MoveHandle(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub EmpType_Leave(eventSender As Object, eventArgs As EventArgs) Handles EmpType.Leave
        KeyPreview = True
    End Sub

    Private Sub EmpKarmand_Leave(eventSender As Object, eventArgs As EventArgs) Handles EmpKarmand.Leave
        KeyPreview = True
    End Sub

    Private Sub ShiftCode_Leave(eventSender As Object, eventArgs As EventArgs) Handles ShiftCode.Leave
        KeyPreview = True
    End Sub

    Private Sub TaxType_Leave(eventSender As Object, eventArgs As EventArgs) Handles TaxType.Leave
        KeyPreview = True
    End Sub

    Private Sub InsurType_Leave(sender As Object, e As EventArgs) Handles InsurType.Leave
        KeyPreview = True
    End Sub

    Private Sub FrmPersonelId_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode = CShort(eventArgs.KeyCode)
        Dim Shift = CShort((eventArgs.KeyData \ &H10000))
        ' Runs only while KeyPreview is True, that is, while focus is outside the combos above,
        ' and forwards every key code to MoveHandle.
        MoveHandle(KeyCode)
    End Sub

    Private Sub FrmPersonelId_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' The access right is read before any data is loaded, using form code 801 for the current
        ' user and system.
        UserAcR = AccessRight(MyUserCode, objConnect.SystemCode, 801)
        CFP(Me)
        Call FillCombos()   'Load Combos
        rsTrain_Open = False

        ' Case 0 of SSTab1_SelectedIndexChanged does nothing, so selecting the first tab loads no
        ' grid.
        SSTab1.SelectedIndex = 0

        With TaxType
            .Items.Add("جدول مالياتي-بخش خصوصي")
            .Items.Add("ده درصد")
            .Items.Add("سه درصد")
            .Items.Add("جدول مالياتي-بخش دولتي")
            .Items.Add("معاف از ماليات")
        End With

        With EmpType
            .Items.Add(" رسمي")
            .Items.Add("قراردادي")
            .Items.Add("مامور")
            .Items.Add("پيماني")
            .Items.Add("ساير")
            .Items.Add("موقت/شرکتی")
        End With

        With EmpKarmand
            ' Each later Insert at position 1 pushes earlier ones down, so the final order is
            ' index 0 first, then the six entries in reverse of their insertion at 1. The last one
            ' inserted ends at index 1, and the first one inserted at 1 ends at index 5.
            .Items.Insert(0, "قانون كار")
            .Items.Insert(1, "جانباز")
            .Items.Insert(1, "فرزند شهید")
            .Items.Insert(1, "آزاده")
            .Items.Insert(1, "سایر مشمولین بند 14 ماده 91")
            .Items.Insert(1, "اتباع خارجی")
        End With

        With ShiftCode
            .Items.Add("    عادي     ")
            .Items.Add("  ده  درصد  ")
            .Items.Add("22.5 درصد")
            .Items.Add("  20 درصد ")
            .Items.Add("  15 درصد ")
        End With

        Cstate = 1

        rsInsurBranch = UseX("P_InsurBranch", "", Nothing, "", 0, 200, False, 3600)
        rsInsurType = UseX("P_InsurType", "", Nothing, "", 0, 200, False, 3600)
        rsTaxBranch = UseX("P_TaxBranch", "", Nothing, "", 0, 200, False, 3600)


        ' Aliases rename idBase and BaseDesc to idGradCode/GradDesc and idSoldCode/SoldDesc in the
        ' returned tables. The two queries differ only in BaseType, 7 and 6.
        rsGrad = SelectPX("select idBase as idGradCode , BaseDesc as GradDesc From P_Base Where BaseType = 7 ", False, 200, 0)
        rsSold = SelectPX("Select idBase as idSoldCode , BaseDesc As SoldDesc From P_Base Where BaseType = 6 ", False, 200, 0)

        rsBank = UseX("P_Base", " BaseType = 9 ", Nothing, "", 0, 200, False, 3600)

        rsGrade = UseX("P_Base", " BaseType = 14 ", Nothing, "", 0, 200, False, 3600)


        rsGradField = UseX("P_Base", " BaseType = 15", Nothing, "", 0, 200, False, 3600)


        rsWayCode = UseX("P_Base", " BaseType = 16 ", Nothing, "", 0, 200, False, 3600)
        rsShiftTemp = UseX("P_Base", " BaseType = 21 ", Nothing, "", 0, 200, False, 3600)

        rsJobInit = UseX("P_Tab_Job", "", Nothing, "BJob_Desc", 0, 200, False, 3600)

        JobInit.DataSource = rsJobInit

        GradeCode.DataSource = rsGrade

        InsurType.DataSource = rsInsurType

        InsurBranch.DataSource = rsInsurBranch
        TaxBranch.DataSource = rsTaxBranch
        BankCode.DataSource = rsBank
        dbcGrad.DataSource = rsGrad
        GradField.DataSource = rsGradField
        dbcSold.DataSource = rsSold
        WayCode.DataSource = rsWayCode
        ShiftTemp.DataSource = rsShiftTemp
        ' Auto-population is turned off before Grid is bound, and columns are then built once by
        ' the explicit PopulateColumns call below.
        GV.OptionsBehavior.AutoPopulateColumns = False
        GradField.DataSource = rsGradField

        PcodeMove = True
        ' Only personnel rows whose idleavecause is null are loaded into the lookup grid.
        adcPcodeSource.DataSource = UseX("P_personel", "idleavecause is null", Nothing, " pcode", 0, 200, False, 3600)
        Grid.DataSource = adcPcodeSource
        Grid.RefreshDataSource()
        GV.PopulateColumns()
        ' Every column except Pcode, Fname and Lname is hidden, and those three get Persian
        ' captions. The comparison is case-sensitive, so a column returned as, say, "PCODE" would
        ' be hidden.
        For Each column As GridColumn In GV.Columns
            If column.FieldName = "Pcode" Or column.FieldName = "Fname" Or column.FieldName = "Lname" Then
                column.Visible = True           'فقط کلیدي 
                Select Case column.FieldName
                    Case "Pcode"
                        column.Caption = "کد"
                    Case "Lname"
                        column.Caption = "نام خانوادگی"
                    Case "Fname"
                        column.Caption = "نام"
                End Select
            Else
                column.Visible = False          'مخفی کلیه موارد دیگر

            End If
        Next
        ' Sizes columns after the visibility pass, so widths fit only the three visible columns.
        GV.BestFitColumns()


        '################ نمایش اطلاعات برای لنچ و غذای شبانه در پایین صفحه
        Dim rsLunch As New DataTable
        Dim dt As New DataTable
        ' The first row of P_Constant holds the pay-item codes for the lookups below. If the table
        ' is empty, none of the four label and box pairs is changed.
        dt = UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)

        If dt.Rows.Count > 0 Then
            ' A null code is replaced by -1 so the filter string stays well-formed. The label and
            ' its text box are shown only when the lookup returns a row, and the label text is ":
            ' " plus the trimmed PDDEsc.
            rsLunch = UseX("P_NcPayDefId", " PDCode = " & IIf(IsDBNull(dt.Rows(0)("NCTraficCode")), -1, dt.Rows(0)("NCTraficCode")), Nothing, "", 0, 200, False, 3600)
            If rsLunch.Rows.Count > 0 Then
                Lbltrafic.Visible = True
                Lbltrafic.Text = ": " & Trim(NullCheck(rsLunch.Rows(0)("PDDEsc"), ""))
                Trafic.Visible = True
            End If


            ' rsLunch is reused for each of the four lookups, and each result replaces the one
            ' before. The same show-only-on-match rule applies to each label.
            rsLunch = UseX("P_NcPayDefId", " PDCode = " & IIf(IsDBNull(dt.Rows(0)("NCLunchCode")), -1, dt.Rows(0)("NCLunchCode")), Nothing, "", 0, 200, False, 3600)
            If rsLunch.Rows.Count > 0 Then
                lblLunch.Visible = True
                lblLunch.Text = ": " & Trim(NullCheck(rsLunch.Rows(0)("PDDEsc"), ""))
                Lunch.Visible = True
            End If

            rsLunch = UseX("P_NcPayDefId", " PDCode = " & IIf(IsDBNull(dt.Rows(0)("NcDefLunchCode")), -1, dt.Rows(0)("NcDefLunchCode")), Nothing, "", 0, 200, False, 3600)
            If rsLunch.Rows.Count > 0 Then
                lblDefLunch.Visible = True
                lblDefLunch.Text = ": " & Trim(NullCheck(rsLunch.Rows(0)("PDDEsc"), ""))
                DefLunch.Visible = True
            End If

            ' NcDefWash goes through NullCheck with a -1 fallback, where the other three codes use
            ' IIf with IsDBNull.
            rsLunch = UseX("P_NcPayDefId", " PDCode = " & NullCheck(dt.Rows(0)("NcDefWash"), -1), Nothing, "", 0, 200, False, 3600)
            If rsLunch.Rows.Count > 0 Then
                lblDefWash.Visible = True
                lblDefWash.Text = ": " & Trim(NullCheck(rsLunch.Rows(0)("PDDEsc"), ""))
                DefWash.Visible = True
            End If
        End If

    End Sub

End Class
