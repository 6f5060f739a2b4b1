' Drives a form for choosing goods by a category range and a good code. It is backed by a session
' temporary table #CR_goodList, which is created when the form loads and dropped when it closes.
' On load, two category combos are filled from GoodCategory, and the check boxes switch the
' matching filter inputs on or off. Most keystrokes pass through PrgKeyPress, which may change a
' key or zero it to swallow it. F2 in the good code box opens a search and then runs the same
' validation that fills the good description.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports DevExpress.XtraEditors
Imports System.Data

Friend Class frmCalcDel
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Column indices of flxGood used by SetFlx; column 0 holds the row number and column 1 the
	''' selection flag.
	''' </summary>
	Const COL_ROW As Short = 0
	Const COL_SELECT As Short = 1
	Const COL_GOODCODE As Short = 2
	Const COL_GOODNAME As Short = 3
    Const COL_LastDate_ As Short = 4
    Const COL_IRecCount As Short = 5
    Const COL_ORecCount As Short = 6
    ''' <summary>
    ''' Each combo gets its own DataTable because combos bound to one source share a position
    ''' through the form's BindingContext, so a pick in one would move the other.
    ''' </summary>
    Dim RSCat1 As DataTable
    Dim RSCat2 As DataTable
    Private Sub chkCatCode_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCatCode.CheckStateChanged
        ' Both ends of the range are enabled or disabled together, so the range is never half
        ' active.
        If chkCatCode.CheckState = System.Windows.Forms.CheckState.Checked Then
            cmbCatCode1.Enabled = True
            cmbCatCode2.Enabled = True
        Else
            cmbCatCode1.Enabled = False
            cmbCatCode2.Enabled = False
        End If
    End Sub

    Private Sub chkCatCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkCatCode.KeyPress
        ' The code is passed to PrgKeyPress in F0Form mode and the returned value is copied back
        ' into KeyChar; 0 marks the key handled so the check box ignores it.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.F0Form)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub chkGoodCode_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkGoodCode.CheckStateChanged
        If chkGoodCode.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtGoodCode.Enabled = True
        Else
            txtGoodCode.Enabled = False
        End If
    End Sub

    Private Sub chkGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkGoodCode.KeyPress
        ' Same key filtering as chkCatCode_KeyPress.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.F0Form)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmbCatCode1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCatCode1.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.F0Form)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbCatCode2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCatCode2.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.F0Form)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        ' On an error, SQLLib.CheckAdoErr first tries to classify it as a database error, then
        ' CheckVBErr, with a generic message as the fallback; QueryErrors(False) then reports what
        ' was queued under Tn 1.
        Const Tn As Short = 1
        On Error GoTo Herror
        Exit Sub
Herror: 
        Dim blnRet As Boolean = SQLLib.CheckAdoErr(Err, Tn, False)
        If Not blnRet Then
            If Not SQLLib.CheckVBErr(Tn) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Tn)
            End If
        End If
        QueryErrors(False)
    End Sub

    Private Sub cmdGoodAllocate_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdGoodAllocate.Click
        ' Tn stays at its default of 0 here, so errors are queued under 0 rather than 1 as in
        ' cmdDelete_Click.
        Dim Tn As Short
        On Error GoTo Herror
Exit Sub
Herror: 
        Dim blnRet As Boolean = SQLLib.CheckAdoErr(Err, Tn, False)
        If Not blnRet Then
            If Not SQLLib.CheckVBErr(Tn) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Tn)
            End If
        End If
        QueryErrors(False)
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmCalcDel_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The temporary table is created first so it exists before any later query on this form
        ' runs.
        Call CreateTempTable()
        ' Centers this form against the open frmMain instance, found by name in
        ' Application.OpenForms.
        Call mduRS.SetFormToCenter(DirectCast(System.Windows.Forms.Application.OpenForms("frmMain"), frmMain), Me, 0, 0)
        ' Each label is trimmed CatCode, a colon and trimmed CatName, so code " 01 " and name
        ' "Tools " give "01:Tools". Ordering by catcode makes row 0 the lowest code.
        RSCat1 = SQLLib.SelectX(" Select CatCode, rtrim(ltrim(CatCode))+':'+rtrim(ltrim(CatName)) as CatName from GoodCategory " & _
                                  " order by catcode", Nothing, "", True, 0, 200, False, False, 3600)
        If RSCat1.Rows.Count > 0 Then
            cmbCatCode1.DataSource = RSCat1
            ' Row 0 is preselected only when rows exist, so an empty category table is never
            ' indexed and the combo stays unbound.
            cmbCatCode1.SelectedValue = RSCat1.Rows(0)("CatCode")
        End If
        RSCat2 = SQLLib.SelectX(" Select CatCode, rtrim(ltrim(CatCode))+':'+rtrim(ltrim(CatName)) as CatName from GoodCategory  " & _
                                   " order by catcode ", Nothing, "", True, 0, 200, False, False, 3600)
        If RSCat2.Rows.Count > 0 Then
            cmbCatCode2.DataSource = RSCat2
            cmbCatCode2.SelectedValue = RSCat2.Rows(0)("CatCode")
        End If
    End Sub
    Private Sub CreateTempTable()
        Dim Str1 As String
        On Error GoTo HError
        ' The leading # makes this a SQL Server local temporary table scoped to its session;
        ' running the statement twice on one session fails because the name already exists.
        Str1 = "CREATE TABLE #CR_goodList (" & _
         " [GoodCode] [varchar] (20) COLLATE SQL_Latin1_General_CP1256_CI_AS NOT NULL , " & _
         " [GoodName] [varchar] (200) COLLATE SQL_Latin1_General_CP1256_CI_AS NOT NULL , " & _
         " [ORecCount] [int] NULL , " & _
         " [IRecCount] [int] NULL , " & _
         " [FinancYear] [char] (5)  NULL , " & _
         " [oRdDate] [int] NULL , " & _
         " [iRdDate] [int] NULL , " & _
         " [lastDate] [int] NULL  , " & _
         " goodSelect bit null " & _
         ") "

        ' A negative result from ExecuteX counts as failure and goes to QueryErrors, the same
        ' reporting used when an exception is raised.
        If SQLLib.ExecuteX(Str1, False, 200, False, True, 1, Nothing) < 0 Then GoTo HError
        Exit Sub
HError: QueryErrors(False)
    End Sub
    Private Sub DropTempTable()
        Dim Str1 As String
        On Error GoTo HError
        ' Called from FormClosed so the temporary table does not linger for the rest of the
        ' session.
        Str1 = "Drop TABLE #CR_goodList "

        If SQLLib.ExecuteX(Str1, False, 200, False, True, 1, Nothing) < 0 Then GoTo HError
        Exit Sub
HError: QueryErrors(False)
    End Sub
    Public Sub SetFlx()
        ' Makes the grid editable by keyboard and mouse, writes each column's caption into header
        ' row 0 and sets the column widths.
        With flxGood
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .TextMatrix(0, COL_ROW) = "رديف"
            .TextMatrix(0, COL_SELECT) = "انتخاب"
            .TextMatrix(0, COL_GOODCODE) = "كد كالا"
            .TextMatrix(0, COL_GOODNAME) = "نام كالا"
            .TextMatrix(0, COL_LastDate_) = "تا تاريخ"
            .TextMatrix(0, COL_IRecCount) = "تع.ورودي"
            .TextMatrix(0, COL_ORecCount) = "تع.خروجي"
            .ColWidth(COL_ROW) = 510
            .ColWidth(COL_SELECT) = 615
            .ColWidth(COL_GOODCODE) = 840
            .ColWidth(COL_GOODNAME) = 2430
            .ColWidth(COL_LastDate_) = 1200
            .ColWidth(COL_IRecCount) = 1155
        End With
    End Sub

    Private Sub frmCalcDel_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        ' Releases what Load created: the temporary table and the two category DataTables.
        Call DropTempTable()
        Me.RSCat1.Dispose()
        Me.RSCat2.Dispose()
    End Sub
    Private Sub StrDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles StrDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.F0Form)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries modifier flags above bit 16, so integer division by &H10000 turns them
        ' into small numbers: Shift gives 1, Control 2, Alt 4, and Ctrl+Shift 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' After the search fills txtGoodCode and txtGoodDesc, the validating handler is called
            ' directly with a fresh CancelEventArgs, so the description is read again from Good
            ' for the chosen code.
            Call Dsc_Srch.DscSrch(enmSearchCode.SCH_GOOD, txtGoodCode, txtGoodDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            Call txtGoodCode_Validating(txtGoodCode, New System.ComponentModel.CancelEventArgs(False))
        End If

    End Sub
    Private Sub txtGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGoodCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        ' Uses F1Form mode, unlike the F0Form mode of the other inputs.
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.F1Form)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtGoodCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGoodCode.Validating
        ' Cancel is read and written back unchanged, so this handler never holds focus in the box,
        ' even when no good matches.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim RsTmp As DataTable
        If Trim(txtGoodCode.Text) <> "" Then ' Kala ro nazade boodim 

            ' Quotes are doubled before embedding, so A'1 becomes GoodCode like 'A''1'. Because
            ' LIKE is used, any % or _ the user types acts as a wildcard, and only the first
            ' matching row supplies the name; a code with no match clears the description.
            RsTmp = SQLLib.UseX(" Good ", "GoodCode like '" & Replace(txtGoodCode.Text, "'", "''") & "'", Nothing, "", 1, 200, False, 3600)
            If RsTmp.Rows.Count > 0 Then
                txtGoodDesc.Text = Trim(RsTmp.Rows(0)("GoodName"))
            Else
                txtGoodDesc.Text = ""
            End If
            RsTmp.Dispose()
        End If
        ' A blank code skips the lookup and leaves txtGoodDesc as it was.
        eventArgs.Cancel = Cancel
    End Sub
End Class
