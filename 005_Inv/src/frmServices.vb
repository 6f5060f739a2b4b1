' Edits goods whose category has catType 3, reading their rows from GoodCat and GoodS and writing
' them to the Good table. The user picks a category in cmbCatCode. When chkBound is checked,
' adcGoodSource holds that category's goods, and each move of its current record copies the row
' into the edit controls. Pressing Enter in GoodCode either loads an existing record or leaves the
' fields open for a new code. cmdIns switches between browsing and a blank entry state, using its
' own caption as the state flag. cmdSave inserts or updates the row, and cmdDel deletes it. The
' fee boxes hold formatted amounts except while focused, and UnFormat_ must run before their
' values are read for saving.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmServices
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' True from Load until the first Activated in bound mode, so the one-time setup that counts
	''' rows or opens add mode runs once.
	''' </summary>
	Dim FirstFloaded As Boolean
	''' <summary>
	''' cmdExit asks for confirmation only while this is False; Load and a successful insert set it
	''' to True.
	''' </summary>
	Dim ModFlag As Boolean
	''' <summary>
	''' Lowered to False while cmdDel moves adcGoodSource programmatically, and raised again once
	''' the move is done.
	''' </summary>
	Dim RepositionFlag As Boolean
	Dim Help As Boolean
	Dim AddMark As Boolean
	''' <summary>
	''' The code on screen when add mode started; cancelling add mode uses it to find that record
	''' again.
	''' </summary>
	Dim TempGoodCode As String
	''' <summary>
	''' Record count kept as text and adjusted with Str(Val(...) ± 1), so a count of 5 is stored as
	''' " 5" with Str's leading space; adcGood_Reposition displays it.
	''' </summary>
	Dim RecCount As String
	Dim Pos As Integer
	''' <summary>
	''' Access rights for form code 104, loaded once in Load and checked by Activated, cmdSave and
	''' cmdDel.
	''' </summary>
	Dim UserAcR As Pub1.typAccess

    ''' <summary>
    ''' Runs when Enter is pressed in GoodCode. A found row whose catType is 3 fills every control,
    ''' locks the code and puts the form in browse state with Save disabled and Delete enabled. A
    ''' found row of another type is rejected and the code cleared. When no row is found, only
    ''' CatCode is taken from the combo, so a new good can be typed under that code.
    ''' </summary>
    Private Sub GoodCode_Valid()
        Dim RSC As DataTable
        GoodCode.Text = Trim(GoodCode.Text)
        If Len(GoodCode.Text) = 0 Then Exit Sub
        ' Doubling apostrophes keeps the code inside the SQL literal, e.g. A'1 becomes 'A''1'.
        cond = " GoodCode = '" & GoodCode.Text.Replace("'", "''") & "' "
        RSC = UseX("GoodCat", cond)
        With RSC
            If .Rows.Count > 0 Then
                ' Codes that belong to other category types cannot be edited here; clearing the
                ' box forces a new entry.
                If RSC.Rows(0).Item("catType") <> 3 Then
                    MsgBox("اين كد براي ساير سيستمها رزرو شده است.")
                    GoodCode.Text = ""
                    Exit Sub
                End If
                ' Keeps the combo on the record's category, but only writes it when it differs.
                If .Rows(0).Item("CatCode") <> cmbCatCode.SelectedValue Then cmbCatCode.SelectedValue = .Rows(0).Item("CatCode")
                cmdIns.Text = "اضافه"
                GoodCode.Text = .Rows(0).Item("GoodCode")
                CatCode.Text = .Rows(0).Item("CatCode")
                GoodName.Text = .Rows(0).Item("GoodName")
                CountUnit.Text = .Rows(0).Item("countunit")
                ' Nullable columns are shown as an empty unit and a ratio of 0, so later Trim and
                ' Val calls get usable text.
                SecondUnit.Text = IIf(IsDBNull(.Rows(0).Item("secondunit")), "", Trim(.Rows(0).Item("secondunit")))
                Ratio.Text = IIf(IsDBNull(.Rows(0).Item("unitsratio")), 0, .Rows(0).Item("unitsratio"))
                StandardFee.Text = .Rows(0).Item("StandardFee")
                SaleFee.Text = .Rows(0).Item("SaleFee")
                Fee2.Text = .Rows(0).Item("Fee2")
                Fee3.Text = .Rows(0).Item("Fee3")
                dcmSaleArz.SelectedValue = .Rows(0).Item("SaleArz")
                dcmArz2.SelectedValue = .Rows(0).Item("Arz2")
                dcmArz3.SelectedValue = .Rows(0).Item("Arz3")

                chkStandard.CheckState = .Rows(0).Item("Standard")
                ' Raw amounts from the row are reformatted for display; the fee boxes unformat
                ' themselves again on Enter.
                Format_()
                adcGood.Visible = True
                cmdSave.Enabled = False
                GoodCode.Enabled = False
                cmdDel.Enabled = True
                ' In bound mode the navigator is moved onto the same record, which makes
                ' adcGoodSource_CurrentChanged fill the controls from the list row as well.
                If chkBound.CheckState = System.Windows.Forms.CheckState.Checked Then
                    If adcGoodSource.Count > 0 Then
                        adcGoodSource.MoveFirst()
                        adcGoodSource.Position = adcGoodSource.Find("GoodCode", GoodCode.Text)
                    End If
                End If
            Else
                ' New code: the category comes from the combo, and the other fields are left as
                ' typed.
                CatCode.Text = cmbCatCode.SelectedValue
            End If
        End With
        GoodName.Focus()
    End Sub

	''' <summary>
	''' Display form of the four fees; UnFormat_ reverses it before values are read.
	''' </summary>
	Private Sub Format_()
		StandardFee.Text = AmountFormat(Trim(StandardFee.Text))
		SaleFee.Text = AmountFormat(Trim(SaleFee.Text))
		Fee2.Text = AmountFormat(Trim(Fee2.Text))
		Fee3.Text = AmountFormat(Trim(Fee3.Text))
	End Sub

	''' <summary>
	''' Must run before cmdSave reads the fees with Val. If the text held a thousands separator, as
	''' in 1,250,000, Val would stop at the comma and return 1.
	''' </summary>
	Private Sub UnFormat_()
        StandardFee.Text = AmountUnFormat(StandardFee.Text)
		SaleFee.Text = AmountUnFormat(SaleFee.Text)
		Fee2.Text = AmountUnFormat(Fee2.Text)
		Fee3.Text = AmountUnFormat(Fee3.Text)
	End Sub

	''' <summary>
	''' Looks up the typed category code by filtering adcGoodCatSource. An empty or unknown code
	''' clears CatCode and CatName. Focus ends in GoodName in every branch, and the filter stays
	''' applied after the method returns.
	''' </summary>
	Private Sub CatCode_Valid()
        CatCode.Text = Trim(CatCode.Text)
        If Len(CatCode.Text) = 0 Then
            CatCode.Text = ""
            CatName.Text = ""
            GoodName.Focus()
        Else
            cond = " CatCode = '" & CatCode.Text.Replace("'", "''") & "'"
            adcGoodCatSource.Filter = cond
            With adcGoodCatSource
                If .Count = 0 Then
                    Msg("طبقه تعريف نشده است")
                    CatCode.Text = ""
                    CatName.Text = ""
                    GoodName.Focus()
                Else
                    ' Errors while reading CatName go to the handler below. Error 94 is passed
                    ' over silently, any other number is reported, and Resume Next then continues
                    ' with the focus change and exit.
                    On Error GoTo err
                    CatName.Text = .Current("CatName")
                    GoodName.Focus()
                    Exit Sub
err:
                    Select Case Err.Number
                        Case 94
                        Case Else
                            MsgBox("Error" & Str(Err.Number) & "Occured")
                    End Select
                    Resume Next
                End If
            End With
        End If
	End Sub

	''' <summary>
	''' Fires on every change of the current record, including Find in GoodCode_Valid, the return to
	''' TempGoodCode in cmdIns and the moves in cmdDel. It fills the controls only in bound mode
	''' and, unlike GoodCode_Valid, leaves the button states alone.
	''' </summary>
	Private Sub adcGoodSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcGoodSource.CurrentChanged
        Dim rs As BindingSource
        If chkBound.CheckState <> System.Windows.Forms.CheckState.Checked Then Exit Sub
        rs = adcGoodSource
        With rs
            If .Count > 0 Then
                GoodCode.Text = .Current("GoodCode")
                CatCode.Text = .Current("CatCode")
                GoodName.Text = .Current("GoodName")
                CountUnit.Text = .Current("countunit")
                StandardFee.Text = .Current("StandardFee")
                SaleFee.Text = .Current("SaleFee")
                Fee2.Text = .Current("Fee2")
                Fee3.Text = .Current("Fee3")
                dcmSaleArz.SelectedValue = .Current("SaleArz")
                dcmArz2.SelectedValue = .Current("Arz2")
                dcmArz3.SelectedValue = .Current("Arz3")

                chkStandard.CheckState = .Current("Standard")
                ' Null ratio and second unit are mapped to 0 and an empty string, as in
                ' GoodCode_Valid.
                Ratio.Text = IIf(IsDBNull(.Current("unitsratio")), 0, .Current("unitsratio"))
                SecondUnit.Text = IIf(IsDBNull(.Current("secondunit")), "", Trim(.Current("secondunit")))
                Format_()

            End If
        End With
    End Sub
	Private Sub AvgFee_GotFocus()
		
	End Sub
	''' <summary>
	''' Every edit of CatCode, including assignments from code such as cmbCatCode_Leave, runs the
	''' category lookup in cmbCatCode_Click.
	''' </summary>
	Private Sub CatCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CatCode.TextChanged
		cmbCatCode_Click(cmbCatCode, New System.EventArgs())
	End Sub
	
	Private Sub CatCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles CatCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData divided by &H10000 keeps only the modifier bits. Shift+A is &H10041, which gives
		' 1, and Ctrl adds 2. The value is not used further in this handler.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			' Enter validates the category code; any other key goes to the shared MoveHandleKey
			' navigation.
			Case System.Windows.Forms.Keys.Return
				CatCode_Valid()
			Case Else
				MoveHandleKey(KeyCode)
		End Select
	End Sub
	
	''' <summary>
	''' Reloads the goods list for the category typed in CatCode, ordered by category then code.
	''' This runs on both check and uncheck.
	''' </summary>
	Private Sub chkBound_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBound.CheckStateChanged
		Dim RSC As BindingSource
		RSC = adcGoodSource
        RSC.DataSource = UseX("GoodS", "CatCode = '" & CatCode.Text.Replace("'", "''") & "' Order By CatCode , GoodCode")
	End Sub
	
	Private Sub chkStandard_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkStandard.CheckStateChanged
        ' Any change of the Standard flag counts as an edit that can be saved.
        cmdSave.Enabled = True
	End Sub
	
	''' <summary>
	''' Queries GoodCategory for the selected category and disposes the result straight away, so no
	''' control on the form is changed by this method.
	''' </summary>
	Private Sub cmbCatCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCatCode.Click
        Dim RSC As DataTable
        RSC = UseX("GoodCategory", "CatCode = '" & Trim(cmbCatCode.SelectedValue) & "'")
        RSC.Dispose()
    End Sub
	
    ''' <summary>
    ''' Leaving the combo copies its category into CatCode, which also raises CatCode_TextChanged,
    ''' and refreshes the bound list for the new category.
    ''' </summary>
    Private Sub cmbCatCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCatCode.Leave
        CatCode.Text = cmbCatCode.SelectedValue
        If chkBound.CheckState = System.Windows.Forms.CheckState.Checked Then
            adcGoodSource.DataSource = UseX("GoodS", "CatCode = '" & Trim(cmbCatCode.SelectedValue).Replace("'", "''") & "' Order By CatCode , GoodCode")
        End If
    End Sub
	''' <summary>
	''' Form-level keys go through the same MoveHandleKey helper as the field handlers.
	''' </summary>
	Private Sub frmServices_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		MoveHandleKey(KeyCode)
	End Sub
	Private Sub frmServices_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
	End Sub
	''' <summary>
	''' While focused, a fee box shows the raw number so it can be edited; StandardFee_Leave
	''' restores the formatted text.
	''' </summary>
	Private Sub StandardFee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StandardFee.Enter
        StandardFee.Text = AmountUnFormat(StandardFee.Text)
		StandardFee.SelectAll()
	End Sub
	'UPGRADE_WARNING: Event StandardFee.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub StandardFee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StandardFee.Leave
        StandardFee.Text = AmountFormat(StandardFee.Text)
    End Sub
    Private Sub CountUnit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CountUnit.Enter
        CountUnit.SelectAll()
    End Sub
    Private Sub SecondUnit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondUnit.Enter
        SecondUnit.SelectAll()
    End Sub
    Private Sub Ratio_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ratio.Enter
        Ratio.SelectAll()
    End Sub
    ''' <summary>
    ''' Loads access rights, fills the category source with catType 3 categories and selects the
    ''' first one. The flags are set only at the end, so an error in any earlier step shows its
    ''' message and leaves FirstFloaded False, which skips the first-activation setup in Activated.
    ''' </summary>
    Private Sub frmServices_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error GoTo err

        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 104)

        adcGoodCatSource.DataSource = UseX("GoodCategory", "catType = 3")
        ' Current is read straight after MoveFirst, so an empty category list raises an error that
        ' goes to the handler.
        adcGoodCatSource.MoveFirst()

        cmbCatCode.SelectedValue = adcGoodCatSource.Current("CatCode")
        CFP(Me)

        Help = False
        RepositionFlag = True
        ModFlag = True
        AddMark = True
        FirstFloaded = True
        Exit Sub
err:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Runs on every activation. Without write-all rights, the price labels, fee boxes and currency
    ''' combos are hidden and the form is shortened. The rest happens only in bound mode.
    ''' </summary>
    Private Sub frmServices_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim RscTemp As DataTable
        Application.DoEvents()
        If UserAcR.IsWriteAll = False Then
            Label10.Visible = False
            SaleFee.Visible = False
            dcmSaleArz.Visible = False

            Label9.Visible = False
            StandardFee.Visible = False

            Label16.Visible = False

            Label15.Visible = False
            Fee2.Visible = False
            dcmArz2.Visible = False

            Label17.Visible = False
            Fee3.Visible = False
            dcmArz3.Visible = False

            dcmSaleArz.Visible = False
            dcmArz2.Visible = False
            dcmArz3.Visible = False
            ' VB6.TwipsToPixelsY converts using the screen DPI; at 96 DPI, 15 twips make a pixel,
            ' so 4750 twips is about 316 pixels.
            Me.Height = VB6.TwipsToPixelsY(4750)
        End If


        If chkBound.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' First activation only: with rows present, RecCount is taken from the list, otherwise
            ' the form opens straight in add mode with Delete disabled.
            If FirstFloaded Then
                If adcGoodSource.Count > 0 Then
                    adcGoodSource.MoveLast()
                    RecCount = adcGoodSource.Count
                    adcGoodSource.MoveFirst()
                    cmbCatCode_Click(cmbCatCode, New System.EventArgs())
                    RscTemp = UseX("GoodCategory", "CatCode = '" & Trim(cmbCatCode.SelectedValue) & "'")
                Else
                    adcGood.Text = "0"
                    cmdDel.Enabled = False
                    cmdIns_Click(cmdIns, New System.EventArgs())
                End If
                FirstFloaded = False
            End If
            ' Repeated on each activation in bound mode, after the one-time block.
            cmbCatCode_Click(cmbCatCode, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Puts the F2 search hint in frmMain's status bar; GoodCode_Leave clears it. frmMain must be
    ''' among the open forms for either handler to work.
    ''' </summary>
    Private Sub GoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Enter
        Dim sbMain As frmMain = System.Windows.Forms.Application.OpenForms().Item("frmMain")
        sbMain.SetsbMain("F2:  جستجو روي شرح كالا") ' نماييش پيام دكمه ديگر
    End Sub
	
	Private Sub GoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                GoodCode_Valid()
            ' F2 opens the search through cmdhelp_Click, the same call as the help button.
            Case System.Windows.Forms.Keys.F2
                cmdhelp_Click(cmdHelp, New System.EventArgs())
            Case Else
                MoveHandleKey(KeyCode)
        End Select
    End Sub
	
	Private Sub GoodCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Leave
        Dim sbMain As frmMain = System.Windows.Forms.Application.OpenForms().Item("frmMain")
        sbMain.SetsbMain("")
    End Sub
	
    Private Sub GoodName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodName.Enter
        GoodName.SelectAll()
    End Sub

    ''' <summary>
    ''' Any keystroke marks the record as changed by enabling Save. The character is written back
    ''' unchanged, and a null character (code 0) is swallowed by setting Handled. The other KeyPress
    ''' handlers below follow the same pattern.
    ''' </summary>
    Private Sub GoodName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GoodName.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub GoodName_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodName.DoubleClick
        CountUnit.Focus()
    End Sub

    Private Sub GoodName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodName.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter moves on to CountUnit; other keys use MoveHandleKey, while the fields after
        ' GoodName use MoveHandle instead.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            CountUnit.Focus()
        Else
            MoveHandleKey(KeyCode)
        End If
    End Sub

    Private Sub CountUnit_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CountUnit.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub SecondUnit_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles SecondUnit.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Ratio_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Ratio.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every key, Enter included, goes to MoveHandle; no validation runs here.
    ''' </summary>
    Private Sub CountUnit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles CountUnit.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub SecondUnit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SecondUnit.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub Ratio_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Ratio.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub


    Private Sub StandardFee_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles StandardFee.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub StandardFee_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles StandardFee.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		MoveHandle(KeyCode)
	End Sub
	
	Private Sub SaleFee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaleFee.Enter
        SaleFee.Text = AmountUnFormat(SaleFee.Text)
        SaleFee.SelectAll()
    End Sub
	Private Sub Fee2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fee2.Enter
		Fee2.Text = AmountUnFormat(Fee2.Text)
		Fee2.SelectAll()
	End Sub
	Private Sub Fee3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fee3.Enter
		Fee3.Text = AmountUnFormat(Fee3.Text)
		Fee3.SelectAll()
	End Sub
	
	Private Sub Fee2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Fee2.KeyPress
		Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Fee2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fee2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		MoveHandle(KeyCode)
	End Sub
	
	Private Sub Fee3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Fee3.KeyPress
		Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Fee3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fee3.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		MoveHandle(KeyCode)
	End Sub
	
	Private Sub SaleFee_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles SaleFee.KeyPress
		Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub SaleFee_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SaleFee.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Checks rights, then runs the checks in order: code, name, unit, a ratio when a second unit
    ''' is given, and non-negative fees. Each failure shows a message, focuses the field and stops.
    ''' It then strips the fee formatting and writes the row with a parameterized INSERT or UPDATE,
    ''' depending on whether the code already exists in Good.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim RSC As DataTable
        Dim CatTyp As Short
        ' The combo is re-enabled before any check, so it stays enabled even when a check stops
        ' the save.
        cmbCatCode.Enabled = True
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.")
            Exit Sub
        End If
        If Len(Trim(GoodCode.Text)) = 0 Then
            Msg(".كد كالا را واردكنيد")
            GoodCode.Focus()
            Exit Sub
        End If
        If Len(Trim(GoodName.Text)) = 0 Then
            Msg(".شرح كالا را وارد كنيد")
            GoodName.Focus()
            Exit Sub
        End If
        If Len(Trim(CountUnit.Text)) = 0 Then
            Msg(".واحد كالا را وارد كنيد")
            CountUnit.Focus()
            Exit Sub
        End If
        ' Example: a second unit of "box" with an empty ratio is stopped here; an empty second
        ' unit needs no ratio.
        If Len(Trim(SecondUnit.Text)) <> 0 And Len(Trim(Ratio.Text)) = 0 Then
            Msg(".نسبت واحدها را وارد كنيد")
            Ratio.Focus()
            Exit Sub
        End If
        ' Val of an empty box is 0, so an empty fee passes; only a negative amount such as -5 is
        ' stopped.
        If Val(AmountUnFormat(StandardFee.Text)) < 0 Then
            Msg(".نرخ  استاندارد را واردكنيد")
            StandardFee.Focus()
            Exit Sub
        End If
        If Val(AmountUnFormat(SaleFee.Text)) < 0 Then
            Msg(".نرخ  فروش را واردكنيد")
            SaleFee.Focus()
            Exit Sub
        End If
        UnFormat_()

        cond = " GoodCode = '" & GoodCode.Text.Replace("'", "''") & "' "
        ' Implicit conversion to Short under Option Strict Off, so CatCode must hold a number that
        ' fits in Short, e.g. "12" gives 12.
        CatTyp = CatCode.Text
        ' Whether this returns rows decides both the SQL statement below and the state changes
        ' after it.
        RSC = UseX("Good", cond)
        ' A new code is inserted, a found one updated (the fields the form shows).
        Dim Cmd As New SqlClient.SqlCommand(If(RSC.Rows.Count = 0,
            "INSERT INTO Good (GoodCode, CatCode, GoodName, CountUnit, SecondUnit, UnitsRatio, StandardFee, SaleFee, Fee2, Fee3, SaleArz, Arz2, Arz3, Standard) VALUES (@GoodCode, @CatCode, @GoodName, @CountUnit, @SecondUnit, @UnitsRatio, @StandardFee, @SaleFee, @Fee2, @Fee3, @SaleArz, @Arz2, @Arz3, @Standard)",
            "UPDATE Good SET CatCode = @CatCode, GoodName = @GoodName, CountUnit = @CountUnit, SecondUnit = @SecondUnit, UnitsRatio = @UnitsRatio, StandardFee = @StandardFee, SaleFee = @SaleFee, Fee2 = @Fee2, Fee3 = @Fee3, SaleArz = @SaleArz, Arz2 = @Arz2, Arz3 = @Arz3, Standard = @Standard WHERE GoodCode = @GoodCode"), Pub1.MyCn)
        ' The order of these values must match the name list below, because each parameter takes
        ' Values(Parameters.Count). The first pass reads index 0 (GoodCode), the second index 1,
        ' and so on. An unselected currency combo gives Nothing, which is sent as DBNull.Value.
        Dim Values() As Object = {Trim(GoodCode.Text), CatTyp, Trim(GoodName.Text), Trim(CountUnit.Text), Trim(SecondUnit.Text), Val(Ratio.Text), Val(StandardFee.Text), Val(SaleFee.Text), Val(Fee2.Text), Val(Fee3.Text),
                                  If(dcmSaleArz.SelectedValue, DBNull.Value), If(dcmArz2.SelectedValue, DBNull.Value), If(dcmArz3.SelectedValue, DBNull.Value), chkStandard.CheckState = CheckState.Checked}
        ' Split with no delimiter splits on spaces, giving the 14 parameter names.
        For Each P As String In Split("GoodCode CatCode GoodName CountUnit SecondUnit UnitsRatio StandardFee SaleFee Fee2 Fee3 SaleArz Arz2 Arz3 Standard")
            Cmd.Parameters.AddWithValue("@" & P, Values(Cmd.Parameters.Count))
        Next
        Try
            ' Runs on Pub1.MyCn, which SqlCommand needs to be open already; only SqlException is
            ' caught here.
            Cmd.ExecuteNonQuery()
        Catch Ex As SqlClient.SqlException
            ' On a database error the message is shown, and the amounts are formatted again so the
            ' form looks as it did before the save.
            Msg(Ex.Message)
            Format_()
            Exit Sub
        End Try
        With RSC
            ' After an insert only: the counter grows, the new code is locked and the form returns
            ' to browse state. An update changes none of this.
            If .Rows.Count = 0 Then
                RecCount = Str(Val(RecCount) + 1)
                cmdDel.Enabled = True
                adcGood.Visible = True
                GoodCode.Enabled = False
                AddMark = True
                ModFlag = True
                cmdIns.Text = "اضافه"
            End If
        End With
        cmdIns.Focus()
        Format_()
    End Sub
	
    ''' <summary>
    ''' The caption doubles as the mode flag. With the caption set by GoodCode_Valid and cmdSave,
    ''' the form enters add mode: it remembers the current code, clears the fields and unlocks
    ''' GoodCode. With any other caption it cancels add mode. Both literal captions must stay the
    ''' same wherever they are compared or assigned.
    ''' </summary>
    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
        If cmdIns.Text = "اضافه" Then
            TempGoodCode = GoodCode.Text
            cmdIns.Text = "انصراف"
            GoodCode.Text = ""
            GoodName.Text = ""
            CountUnit.Text = ""
            SecondUnit.Text = ""
            Ratio.Text = ""
            ' CatName is cleared but CatCode is kept, so a new good stays in the current category.
            CatName.Text = ""
            SaleFee.Text = ""
            Fee2.Text = ""
            Fee3.Text = ""

            dcmSaleArz.SelectedIndex = -1
            dcmArz2.SelectedIndex = -1
            dcmArz3.SelectedIndex = -1

            StandardFee.Text = ""
            adcGood.Visible = False
            cmdSave.Enabled = True
            GoodCode.Enabled = True
            cmdDel.Enabled = False
            GoodCode.Focus()
            Exit Sub
        End If
        cmdIns.Text = "اضافه"
        cmbCatCode.Enabled = True
        adcGood.Visible = True
        cmdSave.Enabled = False
        GoodCode.Enabled = False
        ' Position is -1 when the list is empty, and then there is nothing to delete.
        If adcGoodSource.Position >= 0 Then
            cmdDel.Enabled = True
        Else
            cmdDel.Enabled = False
        End If
        ' A blank TempGoodCode means add mode began with no record on screen, so there is nowhere
        ' to return to.
        If Len(TempGoodCode) > 0 Then
            adcGoodSource.Position = adcGoodSource.Find("GoodCode", TempGoodCode)
            cmdIns.Focus()
        End If
    End Sub
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim ei As Integer
        Dim CanDel As Boolean
        If Not UserAcR.IsDel Then
            Msg("اجازه حذف نداريد")
            Exit Sub
        End If
        ' Asks a yes/no question through Msg with the number 3; answering No leaves the record in
        ' place.
        If Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        CanDel = True
        On Error GoTo err
        ei = ExecuteX("Delete From Good Where GoodCode = '" & GoodCode.Text.Replace("'", "''") & "' ")
        ' Only a negative result stops here. When ExecuteX raises an in-use error, Resume Next
        ' arrives here with ei still 0. Other errors set ei to -1 so the delete stops here.
        If ei < 0 Then
            Exit Sub
        End If
        ' Reloads the category's goods after the delete. A fresh source starts at position 0, so
        ' MoveNext below lands on the second row.
        adcGoodSource.DataSource = UseX("GoodS", "CatCode = '" & Trim(cmbCatCode.SelectedValue) & "' ", , " CatCode , GoodCode")
        RecCount = Str(Val(RecCount) - 1)
        RepositionFlag = False
        adcGoodSource.MoveNext()

        ' When the category has no goods left, the form switches to add mode.
        If adcGoodSource.Count = 0 Then
            If adcGoodSource.Count = 0 Then
                cmdIns_Click(cmdIns, New System.EventArgs())
            End If
        End If
        RepositionFlag = True
        Exit Sub
err:
        Select Case Err.Number
            ' These codes show the in-use message, and execution resumes after the delete with ei
            ' still 0. The count is raised here and lowered again at the decrement above, so the
            ' net change is zero: " 8" becomes " 9", then " 8".
            Case -2147217900, 3200
                CanDel = False
                Msg("اين كد در سيستم استفاده شده است")
                RepositionFlag = False
                If adcGoodSource.Position = 0 Then
                    adcGoodSource.MoveLast()
                End If
                RepositionFlag = True
                RecCount = Str(Val(RecCount) + 1)

            ' For 3426 and any other code, ei is set to -1 so the check after the delete stops the
            ' method. Only the other codes show their description.
            Case 3426
                ei = -1
            Case Else
                ei = -1
                Msg(Err.Description)
        End Select
        Resume Next
    End Sub
	''' <summary>
	''' With ModFlag False, a pending edit in the list is cancelled and the user confirms through
	''' Msg with the number 7 before the form closes; otherwise it closes at once.
	''' </summary>
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        On Error GoTo err
        If Not ModFlag Then
            If adcGoodSource.AllowEdit Then adcGoodSource.CancelEdit()
            If Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        Me.Close()
        Exit Sub
err:
        MsgBox(Err.Description)
    End Sub
	Private Sub cmdhelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		' Passes both GoodCode and GoodName to Dsc_Srch.DscSrch, with the good-code search index
		' and the description call type.
		Dsc_Srch.DscSrch((Pub1.enmSearchCode.IndexGoodCode), GoodCode, GoodName, Pub1.CallTypeEnum.CalType_Dsc)
	End Sub
	
	''' <summary>
	''' Action and save are ByRef: save is set to -1 for actions 6 and 7 and to 0 for every other
	''' action.
	''' </summary>
	Private Sub adcGood_Validate(ByRef Action As Short, ByRef save As Short)
        Select Case Action
            Case 6, 7

                save = -1
            Case Else
                save = 0
        End Select
    End Sub
	
	Private Sub adcGood_Reposition()
        ' Shows the padded counter: RecCount, a fixed separator, then Position + 1. A count of "
        ' 8" at position 2 shows 8 and then 3.
        adcGood.Text = "                                                      " & RecCount & "ý از ý" & Str(adcGoodSource.Position + 1)
        Format_()
        Exit Sub
err:
        Select Case Err.Number
            Case 94
            Case Else
                MsgBox("Error" & Str(Err.Number) & "Occured")
        End Select
        Resume Next
    End Sub
	
	''' <summary>
	''' Each Leave handler formats its fee again, pairing with its Enter handler, which unformats
	''' it.
	''' </summary>
	Private Sub Fee2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fee2.Leave
		Fee2.Text = AmountFormat(Fee2.Text)
	End Sub
	
	Private Sub Fee3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fee3.Leave
		Fee3.Text = AmountFormat(Fee3.Text)
	End Sub
	
	Private Sub SaleFee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaleFee.Leave
		SaleFee.Text = AmountFormat(SaleFee.Text)
	End Sub
	
	''' <summary>
	''' Treats a change of the detail code as an edit by enabling Save.
	''' </summary>
	Private Sub txtDetailCode_Change()
		cmdSave.Enabled = True
	End Sub
End Class
