' Keeps the S_CompanySets table in step with an editable grid whose columns 1 to 3 hold the set
' code, the description and the introduction date. Load fills the grid and adds one empty row at
' the end. Finishing an edit in that last row inserts it as a new record. Edits to other rows are
' saved as an UPDATE only when the cursor moves to another row or focus leaves the grid. StartEdit
' stores the row's original code in SetID and sets IsChanged, and the update step uses both.
Option Strict Off
Option Explicit On
Imports JMPUB.Tools
Friend Class frmSetIntroduction
	Inherits DevExpress.XtraEditors.XtraForm
	Dim Str1 As String
	Dim Str2 As String
	Dim Str3 As String
	Dim Str5 As String
	Dim IsChanged As Boolean
	Dim SetID As String
	''' <summary>
	''' Starts at -1, which is not a grid row index, so the first StartEdit always captures a code.
	''' </summary>
	Dim SetRow As Integer = -1
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        ' A non-numeric code in the current row makes SqlNumber return Nothing, so nothing is
        ' deleted, but the grid is still reloaded below.
        Dim DelID As String = SqlNumber(vsfCompanySets.TextMatrix(vsfCompanySets.Row, 1))
        If DelID IsNot Nothing Then
            Call JMPUB.SQLLib.ExecuteX("Delete from S_CompanySets where SetID = " & DelID, False, 200, False, True, 0, Nothing)
        End If

        Call ReportFGOLE("S_CompanySets", Me.vsfCompanySets, "", False, True, False, -1, 1, Nothing, "")

        ' The reload drops the blank row, so it is added again to give the user a row for new
        ' entries.
        vsfCompanySets.Rows = vsfCompanySets.Rows + 1
    End Sub
    Private Sub cmdOK_Click()
        ' Reads only the last, blank row, and is reached only from AfterEdit on that row.
        Str1 = vsfCompanySets.TextMatrix(vsfCompanySets.Rows - 1, 1)
        If Not (IsNumeric(Str1)) OrElse SqlNumber(Str1) Is Nothing Then
            MsgBox("كد مجموعه بايد يك مقدار عددي باشد")
            vsfCompanySets.TextMatrix(vsfCompanySets.Rows - 1, 1) = ""
            vsfCompanySets.TextMatrix(vsfCompanySets.Rows - 1, 2) = ""
            vsfCompanySets.TextMatrix(vsfCompanySets.Rows - 1, 3) = ""
            IsChanged = False
            Exit Sub
        End If
        Str2 = vsfCompanySets.TextMatrix(vsfCompanySets.Rows - 1, 2)
        Str3 = vsfCompanySets.TextMatrix(vsfCompanySets.Rows - 1, 3)
        Str5 = "Insert Into S_CompanySets" & " (SetID , SetDesc , IntroductionDate )"
        Str5 = Str5 & "values("
        Str5 = Str5 & SqlNumber(Str1) & " ,'" & Replace(Str2, "'", "''") & "' ,'" & Replace(Str3, "'", "''") & "' )"
        Call JMPUB.SQLLib.ExecuteX(Str5, False, 200, False, True, 0, Nothing)

        ' Adding a new blank row turns the row just inserted into an ordinary row, so later edits
        ' to it go through the update path.
        vsfCompanySets.Rows = vsfCompanySets.Rows + 1
        IsChanged = False
    End Sub
    Private Function SqlNumber(ByVal value As String) As String
        Dim number As Decimal
        ' Parses with the current culture and writes with the invariant one. In a culture that
        ' uses a comma for decimals, "12,5" gives "12.5". Blank or non-numeric text gives Nothing.
        If Not Decimal.TryParse(Trim(value), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, number) Then Return Nothing
        Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub frmSetIntroduction_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        IsChanged = False

        Call JMPUB.Tools.ReportFGOLE("S_CompanySets", Me.vsfCompanySets, " 1=1 Order by SetID", False, True, False, -1, 1, Nothing, "")
        vsfCompanySets.Rows = vsfCompanySets.Rows + 1
        Call JMPUB.Tools.CFP(Me)
    End Sub

    Private Sub vsfCompanySets_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfCompanySets.AfterEdit
        ' Edits to other rows are not saved here but wait for a row change.
        If EventArgs.Row = vsfCompanySets.Rows - 1 Then
            Call cmdOK_Click()
        End If

    End Sub

    Private Sub vsfCompanySets_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles vsfCompanySets.AfterRowColChange
        Str1 = vsfCompanySets.TextMatrix(eventArgs.OldRange.r1, 1)
        ' Checks the row being left, but only when the row really changes and that row is not the
        ' blank insert row.
        If (Not (IsNumeric(Str1)) OrElse SqlNumber(Str1) Is Nothing) And (eventArgs.NewRange.r1 <> eventArgs.OldRange.r1) And (eventArgs.OldRange.r1 <> vsfCompanySets.Rows - 1) Then
            MsgBox("كد مجموعه بايد يك مقدار عددي باشد")
            vsfCompanySets.TextMatrix(eventArgs.OldRange.r1, 1) = ""
            vsfCompanySets.TextMatrix(eventArgs.OldRange.r1, 2) = ""
            vsfCompanySets.TextMatrix(eventArgs.OldRange.r1, 3) = ""
            IsChanged = False
            Exit Sub
        End If
        ' The WHERE clause uses the code captured at StartEdit, so the key itself can be changed.
        ' For example, editing code 5 to 7 builds "set SetID = 7 … where SetId = 5".
        If (IsChanged) And (eventArgs.NewRange.r1 <> eventArgs.OldRange.r1) And (Str1 <> "") And (eventArgs.OldRange.r1 <> vsfCompanySets.Rows - 1) AndAlso SqlNumber(SetID) IsNot Nothing Then
            Str2 = vsfCompanySets.TextMatrix(eventArgs.OldRange.r1, 2)
            Str3 = vsfCompanySets.TextMatrix(eventArgs.OldRange.r1, 3)
            Str5 = "UpDate S_CompanySets set SetID = " & "" & SqlNumber(Str1) & ""
            Str5 = Str5 & ", SetDesc = '" & Replace(Str2, "'", "''") & "'"
            Str5 = Str5 & " , IntroductionDate = '" & Replace(Str3, "'", "''") & "'"
            Str5 = Str5 & " where SetId = " & SqlNumber(SetID)
            Call JMPUB.SQLLib.ExecuteX(Str5, False, 200, False, True, 0, Nothing)
            IsChanged = False
        End If
    End Sub

    Private Sub vsfCompanySets_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfCompanySets.Leave
        ' Fakes a move from the current cell to cell (0,0) so a pending edit is checked and saved.
        ' If the current row is 0, the rows match and nothing happens.
        Call vsfCompanySets_AfterRowColChange(vsfCompanySets, New C1.Win.C1FlexGrid.RangeEventArgs(vsfCompanySets.GetCellRange(vsfCompanySets.Row, vsfCompanySets.Col), vsfCompanySets.GetCellRange(0, 0)))

    End Sub

    Private Sub vsfCompanySets_StartEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfCompanySets.StartEdit
        ' Keeps the first captured code while more cells in the same row are edited, so the update
        ' still finds the original record.
        If Not IsChanged OrElse EventArgs.Row <> SetRow Then
            SetID = vsfCompanySets.TextMatrix(EventArgs.Row, 1)
            SetRow = EventArgs.Row
        End If
        IsChanged = True

    End Sub
End Class
