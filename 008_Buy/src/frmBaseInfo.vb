' Adds or edits one G_Base row of the kind held in CurBaseKind, working against the parent form's
' binding source dtcBaseSource. The state value picks the mode: 2 starts a blank entry with the
' description and OK disabled, and 3 loads the current row and locks the code. BaseCode_Valid runs
' on Enter or a double click in the code box. It pads the code, looks it up in the parent's list,
' and sets state to 3 if the code is found or 2 if not. cmdOK_Click then runs an UPDATE in state 3
' or an INSERT otherwise, reloads the parent's rows and closes the form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports JMPUB
Friend Class frmBaseInfo
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Parent list form whose dtcBaseSource is read, reloaded and repositioned here; Load and every
    ''' code handler dereference it, so it must be assigned before the form is shown.
    ''' </summary>
    Public ParrentForm As frmBases
    ''' <summary>
    ''' Written into BaseType by the insert and used to filter both the update and the reload of the
    ''' parent's rows.
    ''' </summary>
    Public CurBaseKind As Short

    ''' <summary>
    ''' Checks the typed code and chooses between new-entry and edit mode; it re-enables the
    ''' description and OK that Load disables for a new entry.
    ''' </summary>
    Public Sub BaseCode_Valid(ByRef FormName_ As frmBases)

        Dim D As String

        ' Pads to five digits, for example "42" becomes "00042"; the later CDbl lookup still
        ' compares the number 42.
        BaseCode.Text = VB6.Format(BaseCode.Text, "00000")

        If Len(BaseCode.Text) = 0 Then
            D = "ﮐﺪ را وارد ﮐﻨﯿﺪ"
            Msg(D, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If IsNormal(BaseCode.Text) = False Then
            D = "ﮐﺪ ﺑﺎﯾﺴﺘﯽ ﯾﮏ ﻋﺪد ﺻﺤﯿﺢ ﺑﺰرﮔﺘﺮ از ﺻﻔﺮ ﺑﺎﺷﺪ"
            Msg(D, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        BaseDesc.Enabled = True
        cmdOk.Enabled = True

        cond = " BaseCode = " & Trim(BaseCode.Text)
        If FormName_.dtcBaseSource.Count <> 0 Then FormName_.dtcBaseSource.MoveFirst()

        FormName_.dtcBaseSource.Position = FormName_.dtcBaseSource.find("BaseCode", CDbl(BaseCode.Text))

        ' A code not found is new (state 2; Position never goes below 0 while rows exist); otherwise the
        ' row's description is loaded and the code locked for editing (state 3).
        If FormName_.dtcBaseSource.find("BaseCode", CDbl(BaseCode.Text)) = -1 Then
            state = 2
        Else

            BaseCode.Enabled = False
            BaseDesc.Text = CStr(FormName_.dtcBaseSource.Current.Item("BaseDesc"))

            state = 3

        End If

        BaseDesc.Focus()
    End Sub

    Private Sub frmBaseInfo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        CntFrm((Me))
    End Sub

    Private Sub frmBaseInfo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim I As Short

        I = KeyCode
        MoveHandle(I)
    End Sub

    ''' <summary>
    ''' Sets the controls from state before display; any state other than 2 or 3 leaves the designer
    ''' defaults.
    ''' </summary>
    Private Sub frmBaseInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Select Case state

            Case 2

                BaseCode.Text = ""
                BaseDesc.Text = ""

                BaseDesc.Enabled = False
                cmdOk.Enabled = False

            Case 3

                BaseCode.Text = VB6.Format(ParrentForm.dtcBaseSource.Current("BaseCode"), "0000")
                BaseDesc.Text = CStr(ParrentForm.dtcBaseSource.Current("BaseDesc"))

                BaseCode.Enabled = False

        End Select
    End Sub

    Private Sub BaseCode_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseCode.DoubleClick
        BaseCode_Valid(ParrentForm)
    End Sub

    Private Sub BaseCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim I As Short
        ' Enter runs the same validation as a double click; every other key goes to MoveHandleKey.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            BaseCode_Valid(ParrentForm)
        Else
            I = KeyCode
            MoveHandleKey(I)
        End If
    End Sub

    Private Sub BaseDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseDesc.Enter
        ' Selecting the whole text on entry lets typing replace a loaded description.
        BaseDesc.SelectAll()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        On Error GoTo err1


        Dim sql As String
        Dim x As Integer

        ' Checks run in order: code present, description present, code numeric; focus goes to the
        ' first field that fails.
        If Len(Trim(BaseCode.Text)) = 0 Then
            Msg("ﮐﺪ وارد ﻧﺸﺪه", MsgBoxStyle.OkOnly)
            BaseCode.Focus()
            Exit Sub
        End If

        If Len(BaseDesc.Text) = 0 Then
            Msg("ﺷﺮح وارد ﻧﺸﺪه", MsgBoxStyle.OkOnly)
            BaseDesc.Focus()
            Exit Sub
        End If

        If IsNormal(BaseCode.Text) = False Then
            Msg("ﮐﺪ ﺑﺎﯾﺴﺘﯽ ﻋﺪد ﺻﺤﯿﺢ ﺑﺰرﮔﺘﺮ از ﺻﻔﺮ ﺑﺎﺷﺪ", MsgBoxStyle.OkOnly)
            BaseCode.Focus()
            Exit Sub
        End If

        If ParrentForm.dtcBaseSource.IsSynchronized = False Then
            ParrentForm.dtcBaseSource.ResetBindings(False)
        End If

        ' Edit mode matches on both BaseType and BaseCode; the padded text such as "00042" reads
        ' as the number 42 in the SQL.
        If state = 3 Then
            ParrentForm.dtcBaseSource.Position = ParrentForm.dtcBaseSource.find("BaseCode", CDbl(BaseCode.Text))
            ' Each single quote is doubled so that a quote in the description stays inside the SQL
            ' string literal.
            sql = "UPDATE G_Base SET BaseDesc= '" & Replace(BaseDesc.Text, "'", "''") & "' WHERE BaseType =" & CurBaseKind & " AND BaseCode =" & BaseCode.Text
            x = SQLLib.ExecuteX(sql, False, 200, False, True, 0, Nothing)
            If x < 0 Then
                ' A negative result from ExecuteX leaves the form open with the entered values.
                Exit Sub
            End If
            ' Re-reads the rows of this kind so the parent list shows the new description.
            ParrentForm.dtcBaseSource.DataSource = SQLLib.UseX("G_Base", " BaseType = " & CurBaseKind)
        Else
            sql = "INSERT INTO G_Base(BaseType,BaseCode,BaseDesc) Values( "
            sql = sql & CurBaseKind & ", " & Trim(BaseCode.Text) & ", '" & Replace(Trim(BaseDesc.Text), "'", "''") & "')"
            x = SQLLib.ExecuteX(sql, True, 200, False, True, 0, Nothing)
            If x < 0 Then Exit Sub
            ' Refresh the list (read again) and the count label, then move to the new row.
            ParrentForm.dtcBaseSource.DataSource = SQLLib.UseX("G_Base", " BaseType = " & CurBaseKind)
            ParrentForm.RecCount.Text = CStr(ParrentForm.dtcBaseSource.Count)
            ' Padding the code again and converting it finds the inserted row by its numeric
            ' value.
            ParrentForm.dtcBaseSource.Position = ParrentForm.dtcBaseSource.find("BaseCode", CDbl(VB6.Format(BaseCode.Text)))
        End If

        ' Reached only after the write and reload succeed.
        Me.Close()

        Exit Sub

err1:
        ' Errors jump here; only this error number shows a message, and the form stays open so the
        ' code can be changed.
        If Err.Number = -2147217873 Then
            MsgBox("ﮐﺪ وارده ﺗﮑﺮارى اﺳﺖ")
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
