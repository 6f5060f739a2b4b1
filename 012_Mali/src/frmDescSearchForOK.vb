' Provides a lookup dialog for picking a detail account: the list is filtered by a substring of
' the account description, and the chosen account's code and description are handed back through
' the shared Dsc_Srch fields. On activation the search text is seeded from the current row of the
' owning okdetail grid, which fires the text-changed filter, and the class combo's source is
' loaded. Letter keys pressed while the grid has focus are turned into characters appended to the
' search text, so the filter keeps updating without moving focus. A choice ends through OK, or
' through a double-click that focuses MidWay, whose Enter handler closes the form.
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Friend Class frmDescSearchForOK
    Inherits DevExpress.XtraEditors.XtraForm
    Dim TableName As String
    Dim FieldCode As String
    Dim FieldDesc As String
    Dim fldRBaseCode As String
    Dim BaseTableName As String
    Dim fldBaseName As String
    Dim fldPBaseCode As String
    Dim RecCount As Short
    ''' <summary>
    ''' Narrows the class query only when Dsc_Srch.SrchCode is 4 and this value is positive.
    ''' </summary>
    Public varCallType As CallTypeEnum
    ''' <summary>
    ''' Must be set before the form is activated, because Activated reads the current row of its
    ''' fgList.
    ''' </summary>
    Public okdetail As frmOkDetail
    ''' <summary>
    ''' One slot per key from A to Z, filled by Init_Fchar; until then each entry is Nothing, and
    ''' appending Nothing leaves the text unchanged.
    ''' </summary>
    Private FChar(25) As String

    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged

        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            DataCombo1.Visible = True
        Else
            DataCombo1.Visible = False
        End If
    End Sub

    Private Sub Description_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Description.TextChanged
        ' The trimmed length is used as the condition, so blank or spaces-only text shows every
        ' row instead of filtering.
        If Len(Trim(Description.Text)) Then
            ' Single quotes are doubled so the typed text stays inside the SQL literal, e.g.
            ' O'Neil becomes LIKE '%O''Neil%'.
            AdcHelpSource.DataSource = UseX("a_detailaccident", "detailaccdesc Like '%" & Replace(Trim(Description.Text), "'", "''") & "%'")
        Else
            AdcHelpSource.DataSource = UseX("a_detailaccident")
        End If
        dgList.ColumnCollection(0).UserData = FieldCode
        dgList.ColumnCollection(1).UserData = FieldDesc

        ' The grid is rebound after every text change so it shows the newly filtered rowset.
        dgList.DataSource = AdcHelpSource
        dgList.Refresh()

    End Sub

    Private Sub dgList_KeyDown(sender As Object, e As KeyEventArgs) Handles dgList.KeyDown

        Select Case e.KeyCode

            Case Keys.A To Keys.Z
                ' Keys.A is 65, so subtracting 65 gives the FChar index: pressing C (67) appends
                ' FChar(2).
                Description.Text = Description.Text & FChar(e.KeyCode - 65)

            Case Keys.Space
                Description.Text = Description.Text & " "

            Case Keys.OemPipe
                Description.Text = Description.Text & "ژ"

            Case Keys.OemCloseBrackets
                Description.Text = Description.Text & "چ"

            Case Keys.OemOpenBrackets
                Description.Text = Description.Text & "ج"

            Case Keys.OemSemicolon
                Description.Text = Description.Text & "ك"

            Case Keys.Oemcomma
                Description.Text = Description.Text & "و"

            Case Keys.Oemtilde
                Description.Text = Description.Text & "پ"

            Case Keys.OemQuotes
                Description.Text = Description.Text & "گ"

            Case Keys.Escape
                Me.Close()

            Case Keys.Back
                ' Because of the Trim check, text made only of spaces is never shortened.
                If Len(Trim(Description.Text)) > 0 Then
                    ' Drops the last character, e.g. "abc" becomes "ab".
                    Description.Text = Strings.Left(Description.Text, Len(Description.Text) - 1)
                End If

            Case Keys.Delete
                If Len(Trim(Description.Text)) > 0 Then
                    ' Delete drops the first character instead, e.g. "abc" becomes "bc".
                    Description.Text = Strings.Right(Description.Text, Len(Description.Text) - 1)
                End If
        End Select
    End Sub


    Private Sub frmDescSearchForOK_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Setting the text fires Description_TextChanged, so the list opens already filtered by
        ' column 2 of the grid's current row.
        Description.Text = okdetail.fgList.TextMatrix(okdetail.fgList.Row, 2)
        If Check1.Visible = True Then
            Dim FString As String = "SELECT " & fldPBaseCode & " AS BaseCode , " & fldBaseName & " AS BaseName " & " FROM " & BaseTableName
            ' The CatType condition is added only when SrchCode is 4 and varCallType is positive;
            ' otherwise every class is loaded.
            If Dsc_Srch.SrchCode = 4 Then
                If varCallType > 0 Then
                    FString = FString & " Where CatType = " & varCallType
                End If
            End If
            adcBase.DataSource = SelectX(FString)
        End If

        Description.Focus()
    End Sub

    Private Sub frmDescSearchForOK_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call MoveHandle(KeyCode)
    End Sub

    Private Sub frmDescSearchForOK_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call CFP(Me)

        ' Cleared so that closing without a choice leaves the caller with code 0 and an empty
        ' description.
        Dsc_Srch.fvpCode = 0 'clear last search selection
        Dsc_Srch.fvpDesc = ""
        Text = "جستجوي تفصيل"
        TableName = "A_DetailAccIdent"
        FieldCode = "DetailAccCode"
        FieldDesc = "DetailAccDesc"
        BaseTableName = "A_DetailClass"
        fldRBaseCode = "DetailClass"
        fldPBaseCode = "ClassCode"
        fldBaseName = "ClassDesc"
        Check1.Text = "طبقه تفصيل :"
        Check1.Visible = True
    End Sub


    Private Sub Description_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call DevTools.MoveHandleKey(KeyCode)

    End Sub

    Private Sub dgList_Click(sender As Object, e As EventArgs) Handles dgList.Click
        dgList.Refresh()
    End Sub

    Private Sub dgList_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgList.MouseDoubleClick
        ' An empty list gives nothing to read, so the double-click does nothing.
        If AdcHelpSource.Count <= 0 Then Exit Sub
        Dsc_Srch.fvpCode = AdcHelpSource.Current(FieldCode)
        Dsc_Srch.fvpDesc = AdcHelpSource.Current(FieldDesc)
        ' Focusing MidWay raises its Enter event, which closes the form after the selection has
        ' been stored.
        Me.MidWay.Focus()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' Nothing is done while binding is suspended, since Current may not point at a valid row.
        If AdcHelpSource.IsBindingSuspended Then Exit Sub
        If AdcHelpSource.Count <= 0 Then 'check bound rowset before continuing
            MsgBox("ليست خالي است")
        Else
            Dsc_Srch.fvpCode = AdcHelpSource.Current(FieldCode)
            Dsc_Srch.fvpDesc = AdcHelpSource.Current(FieldDesc)
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Only the code is reset; fvpDesc keeps its last value, so callers should test the code to
        ' detect a cancel.
        Dsc_Srch.fvpCode = 0
        Me.Close()
    End Sub

    Private Sub adcHelp_Reposition()
        ' Position is zero-based, so adding 1 shows the first row as 1; Str puts a leading space
        ' before positive numbers.
        adcHelp.Text = Space(25) & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
    End Sub


    Private Sub MidWay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MidWay.Enter
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills FChar so each index matches a key's offset from A, as used in dgList_KeyDown.
    ''' </summary>
    Public Sub Init_Fchar()
        FChar(0) = "ش"
        FChar(1) = "ذ"
        FChar(2) = "ز"
        FChar(3) = "ي"
        FChar(4) = "ث"
        FChar(5) = "ب"
        FChar(6) = "ل"
        FChar(7) = "ا"
        FChar(8) = "ه"
        FChar(9) = "ت"
        FChar(10) = "ن"
        FChar(11) = "م"
        FChar(12) = "ئ"
        FChar(13) = "د"
        FChar(14) = "خ"
        FChar(15) = "ح"
        FChar(16) = "ض"
        FChar(17) = "ق"
        FChar(18) = "س"
        FChar(19) = "ف"
        FChar(20) = "ع"
        FChar(21) = "ر"
        FChar(22) = "ص"
        FChar(23) = "ط"
        FChar(24) = "غ"
        FChar(25) = "ظ"
    End Sub
End Class
