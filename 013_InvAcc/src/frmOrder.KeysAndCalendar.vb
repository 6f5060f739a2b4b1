' Gives the order form a Ctrl+D shortcut that switches its date fields between two calendar
' displays, plus helpers that fill and extend lookup combo boxes from the G_Base table. Key
' handlers on several input controls pass key codes to DownKey and UpKey, which share the
' ControlPress_ flag: Control's key-down sets it, its key-up clears it, and D pressed while it is
' set triggers the switch. The current display is held in lblLanguage as "EN" or "FA"; DownKey
' converts each field through ConvertDateToFarsi or ConvertDateToEnglish, both of which may query
' the database through SQLLib.SelectX, and only then flips the label. The blank mask "____/__/__"
' stands for an empty date throughout.
Imports JMPUB
Partial Friend Class frmOrder
	Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' These masked boxes are among the date fields that DownKey rewrites on Ctrl+D, so their text
    ''' must stay in a form that the two conversion functions accept.
    ''' </summary>
    Public WithEvents PInssuranceDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents PInssuranceExpireDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents PExpireDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents PDate As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Only the Control key's release matters here; UpKey clears the shared flag so a later D
    ''' without Control does nothing.
    ''' </summary>
    Private Sub tLeaveCompany_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tLeaveCompany.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub


    ''' <summary>
    ''' Each KeyDown/KeyUp pair below routes keys to DownKey and UpKey, which makes Ctrl+D work
    ''' while any of these controls has focus.
    ''' </summary>
    Private Sub tLeaveCustom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tLeaveCustom.KeyDown
        Dim KeyCode As Short = e.KeyCode
        DownKey(KeyCode)
    End Sub

    Private Sub tLeaveCustom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tLeaveCustom.KeyUp
        Dim KeyCode As Short = e.KeyCode
        UpKey(KeyCode)
    End Sub

    Private Sub tNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    Private Sub tNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    Private Sub tPackingType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tPackingType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        DownKey(KeyCode)
    End Sub

    Private Sub tPackingType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tPackingType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        UpKey(KeyCode)
    End Sub

    Private Sub TransVic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransVic.KeyDown
        Dim KeyCode As Short = e.KeyCode
        DownKey(KeyCode)
    End Sub

    Private Sub TransVic_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransVic.KeyUp
        Dim KeyCode As Short = e.KeyCode
        UpKey(KeyCode)
    End Sub
    ''' <summary>
    ''' Key_ 17 is the Keys.ControlKey value, so pressing Control arms the flag that a following D
    ''' consumes.
    ''' </summary>
    Public Sub DownKey(ByRef Key_ As Short)
        ' Any error in a single conversion is skipped, so the remaining fields are still converted
        ' and the label still flips.
        On Error Resume Next
        If Key_ = 17 Then
            ControlPress_ = True
        End If
        ' The flag is cleared at the end of this block, so a second toggle needs another Control
        ' key-down event before D.
        If (Key_ = System.Windows.Forms.Keys.D) And ControlPress_ = True Then
            ' The "EN" branch converts 26 fields: tDate, tExpireDate, the four P boxes, lDate1 to
            ' lDate10 and lExpireDate1 to lExpireDate10.
            If lblLanguage.Text = "EN" Then
                tDate.Text = ConvertDateToFarsi(lblLanguage.Text, tDate.Text)
                tExpireDate.Text = ConvertDateToFarsi(lblLanguage.Text, tExpireDate.Text)
                PDate.Text = ConvertDateToFarsi(lblLanguage.Text, PDate.Text)
                PExpireDate.Text = ConvertDateToFarsi(lblLanguage.Text, PExpireDate.Text)
                PInssuranceExpireDate.Text = ConvertDateToFarsi(lblLanguage.Text, PInssuranceExpireDate.Text)
                PInssuranceDate.Text = ConvertDateToFarsi(lblLanguage.Text, PInssuranceDate.Text)
                lDate1.Text = ConvertDateToFarsi(lblLanguage.Text, lDate1.Text)
                lDate2.Text = ConvertDateToFarsi(lblLanguage.Text, lDate2.Text)
                lDate3.Text = ConvertDateToFarsi(lblLanguage.Text, lDate3.Text)
                lDate4.Text = ConvertDateToFarsi(lblLanguage.Text, lDate4.Text)
                lDate5.Text = ConvertDateToFarsi(lblLanguage.Text, lDate5.Text)
                lDate6.Text = ConvertDateToFarsi(lblLanguage.Text, lDate6.Text)
                lDate7.Text = ConvertDateToFarsi(lblLanguage.Text, lDate7.Text)
                lDate8.Text = ConvertDateToFarsi(lblLanguage.Text, lDate8.Text)
                lDate9.Text = ConvertDateToFarsi(lblLanguage.Text, lDate9.Text)
                lDate10.Text = ConvertDateToFarsi(lblLanguage.Text, lDate10.Text)
                lExpireDate1.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate1.Text)
                lExpireDate2.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate2.Text)
                lExpireDate3.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate3.Text)
                lExpireDate4.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate4.Text)
                lExpireDate5.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate5.Text)
                lExpireDate6.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate6.Text)
                lExpireDate7.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate7.Text)
                lExpireDate8.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate8.Text)
                lExpireDate9.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate9.Text)
                lExpireDate10.Text = ConvertDateToFarsi(lblLanguage.Text, lExpireDate10.Text)
                ' The label must change only after every field is converted: each call reads
                ' lblLanguage.Text, and if it already said "FA" ConvertDateToFarsi would return
                ' each input unchanged.
                lblLanguage.Text = "FA"
            Else
                ' DateConvert.DtoN first turns the field text into a number; ConvertDateToEnglish
                ' then returns the blank mask for zero or negative values.
                tDate.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(tDate.Text))
                tExpireDate.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(tExpireDate.Text))
                PDate.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(PDate.Text))
                PExpireDate.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(PExpireDate.Text))
                PInssuranceExpireDate.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(PInssuranceExpireDate.Text))
                PInssuranceDate.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(PInssuranceDate.Text))
                lDate1.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate1.Text))
                lDate2.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate2.Text))
                lDate3.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate3.Text))
                lDate4.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate4.Text))
                lDate5.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate5.Text))
                lDate6.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate6.Text))
                lDate7.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate7.Text))
                lDate8.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate8.Text))
                lDate9.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate9.Text))
                lDate10.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lDate10.Text))
                lExpireDate1.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate1.Text))
                lExpireDate2.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate2.Text))
                lExpireDate3.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate3.Text))
                lExpireDate4.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate4.Text))
                lExpireDate5.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate5.Text))
                lExpireDate6.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate6.Text))
                lExpireDate7.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate7.Text))
                lExpireDate8.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate8.Text))
                lExpireDate9.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate9.Text))
                lExpireDate10.Text = ConvertDateToEnglish(lblLanguage.Text, DateConvert.DtoN(lExpireDate10.Text))
                ' Set last for the same reason as "FA" above: an "EN" label would send every field
                ' down the DateConvert.NtoD path instead of the database query.
                lblLanguage.Text = "EN"
            End If
            ControlPress_ = False
        End If
    End Sub
    Public Sub UpKey(ByRef Key_ As Short)
        If (Key_ = 17) Then
            ControlPress_ = False
        End If
    End Sub
    ''' <summary>
    ''' Empty or blank-mask input returns the blank mask, and "FA" returns the input as is; only
    ''' other languages reach the database. If the query fails or returns no row, the function ends
    ''' without assigning a result, so it returns Nothing.
    ''' </summary>
    Public Function ConvertDateToFarsi(ByRef Language_ As String, ByRef strDate_ As String) As String
        Dim dt As DataTable

        If (strDate_ = "" Or strDate_ = "____/__/__" Or strDate_ = "13__/__/__") Then
            ConvertDateToFarsi = "____/__/__"
            Exit Function
        End If
        If Language_ = "FA" Then
            ConvertDateToFarsi = strDate_
            Exit Function
        End If
        ' The day difference from a fixed base date plus a fixed offset is handed to the server
        ' function dbo.ntod, whose result in column X becomes the return value.
        dt = SQLLib.SelectX("select dbo.ntod(datediff(day ,  '2002/08/25' ,  '" & Replace(strDate_, "'", "''") & "'   )+11481) as X", Nothing, "", True, 16, 200, False, False, 3600)
        If SQLLib.SqlError Then
            ' The message is shown on each failing field, so one bad conversion pass can raise
            ' several boxes.
            MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
            Exit Function
        End If
        If Not dt.Rows.Count > 0 Then
            dt.Dispose()
            Exit Function
        End If
        ConvertDateToFarsi = Trim(dt.Rows(0)("X"))
        dt.Dispose()
    End Function
    ''' <summary>
    ''' Zero or negative numbers return the blank mask; any language other than "FA" converts
    ''' locally with DateConvert.NtoD, and only "FA" asks the server for year, month and day.
    ''' </summary>
    Public Function ConvertDateToEnglish(ByRef Language_ As String, ByRef strDblDate_ As Double) As String
        Dim dt As DataTable
        If strDblDate_ <= 0 Then
            ConvertDateToEnglish = "____/__/__"
            Exit Function
        End If
        If Language_ <> "FA" Then
            ConvertDateToEnglish = DateConvert.NtoD(strDblDate_)
            Exit Function
        End If
        ' The same base date and offset as ConvertDateToFarsi are applied in reverse with DATEADD,
        ' and each date part comes back as a separate column.
        dt = SQLLib.SelectX("select datepart(year,(DATEADD(day," & strDblDate_ & " -11481,'2002/08/25'))) as Y, datepart(month,(DATEADD(day, " & strDblDate_ & " -11481,'2002/08/25'))) as M, datepart(day,(DATEADD(day, " & strDblDate_ & " -11481,'2002/08/25'))) as D", Nothing, "", True, 0, 200, False, False, 3600)
        If SQLLib.SqlError Then
            MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
            Exit Function
        End If
        If Not dt.Rows.Count > 0 Then
            dt.Dispose()
            Exit Function
        End If
        ' Month and day are padded by Doublex, so year 2021, month 3, day 7 becomes "2021/03/07".
        ConvertDateToEnglish = Trim(dt.Rows(0)("Y")) & "/" & Doublex(dt.Rows(0)("M")) & "/" & Doublex(dt.Rows(0)("d"))
        dt.Dispose()
    End Function
    ''' <summary>
    ''' Pads a one-digit number with a leading zero: "7" becomes "07", while "12" is returned
    ''' unchanged. An empty string returns empty.
    ''' </summary>
    Public Function Doublex(ByRef strValue_ As String) As String
        If strValue_ = "" Then
            Doublex = ""
            Exit Function
        End If
        ' The trimmed text is compared with the number 10 by late-bound conversion, so text that
        ' is not numeric raises an error here.
        If Trim(strValue_) < 10 Then
            Doublex = "0" & Trim(strValue_)
        Else
            Doublex = strValue_
        End If
    End Function
    ''' <summary>
    ''' Loads the distinct code and description pairs for one BaseType; when no rows match, the
    ''' combo keeps its current DataSource.
    ''' </summary>
    Public Sub SetCombo(ByRef CMB_ As System.Windows.Forms.ComboBox, ByRef Type_ As Short)
        Dim Dt As DataTable
        Dt = SQLLib.SelectX("SELECT distinct BaseCode as CMBCode, BaseDesc  as CMBDesc FROM  G_Base WHERE BaseType = " & Type_, Nothing, "", True, 0, 200, False, False, 3600)
        If Dt.Rows.Count > 0 Then
            CMB_.DataSource = Dt
        End If
        Dt.Dispose()
    End Sub
    ''' <summary>
    ''' Adds the combo's trimmed text as a new G_Base entry for the given type unless a matching
    ''' description already exists, so repeated calls with the same text insert one row.
    ''' </summary>
    Public Sub InsertComboText(ByRef CMB_ As System.Windows.Forms.ComboBox, ByRef Type_ As Short)
        ' Any error jumps to L0 and leaves quietly with nothing inserted and no message.
        On Error GoTo L0
        Dim Dt As DataTable
        Dim StrSql As String
        Dt = SQLLib.SelectX("SELECT distinct BaseCode as CMBCode, BaseDesc  as CMBDesc FROM  G_Base WHERE BaseType = " & Type_ & " and BaseDesc ='" & Replace(Trim(CMB_.Text), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
        If Dt.Rows.Count = 0 Then
            StrSql = " Declare @NewCode bigint "
            ' The next code is computed on the server in the same batch as the insert: with codes
            ' 1, 2 and 5 the new code is 6, and a type with no rows starts at 1.
            StrSql = StrSql & " Select @NewCode=isnull(Max(BaseCode)+1,1) from G_Base where BaseType = " & Type_
            StrSql = StrSql & " Insert Into G_Base ( BaseType, BaseCode, BaseDesc ) values (" & Type_ & ",@NewCode,'" & Replace(Trim(CMB_.Text), "'", "''") & "' ) "
            ' A result of -1 from ExecuteX leaves the sub at once, skipping the Dispose below.
            If SQLLib.ExecuteX(StrSql, False, 200, False, True, 1, Nothing) = -1 Then
                Exit Sub
            End If
        End If
        Call Dt.Dispose()
        Exit Sub
L0:
    End Sub


    Private Sub tRegisterNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tRegisterNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    Private Sub tRegisterNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tRegisterNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub
    Private Sub tRial_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tRial.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    Private Sub tRial_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tRial.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

End Class
