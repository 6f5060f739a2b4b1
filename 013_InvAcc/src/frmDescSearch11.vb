' Shows a modal lookup dialog whose search query and optional group list come from the
' Z_reportFieldSearch row matching the given search number. outcall loads that configuration, sets
' up the group filter checkbox and combo, then blocks on ShowDialog. While the dialog is open,
' GetData turns the typed text and the chosen group into a RowFilter over the query's rows. The
' chosen row's scode and SName are handed back through the shared Dsc_Srch fields, which the
' caller reads after outcall returns.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid.Classic
Imports DevExpress
Friend Class frmDescSearch11
    Inherits DevExpress.XtraEditors.XtraForm

    Private UserAcR As JMPUB.Pub1.typAccess
    Private TableName As String
    Private FieldCode As String
    Private FieldDesc As String
    Private fldRBaseCode As String
    Private BaseTableName As String
    Private fldBaseName As String
    Private fldPBaseCode As String
    Private RecCount As Integer
    Private searchSqlStr As String
    ''' <summary>
    ''' Kept so cmdOK_Click can tell when search number 14 also needs the idpost column returned.
    ''' </summary>
    Dim Temp_PSearchNo As Short
    Public varCallType As JMPUB.Pub1.CallTypeEnum
    ''' <summary>
    ''' Holds the group to preselect. The Shown handler applies it once and then clears it.
    ''' </summary>
    Private strDefaultGroupCode As String

    ''' <summary>
    ''' Blocks until the dialog closes and then disposes the form, so callers must read Dsc_Srch
    ''' afterwards and must not reuse this instance.
    ''' </summary>
    Public Sub outcall(ByRef pSearchno As Short, Optional ByRef strDefaultGroupCode_ As String = "")
        On Error GoTo err_

        Temp_PSearchNo = pSearchno

        Dim rs As DataTable = JMPUB.SQLLib.UseX("Z_reportFieldSearch", "FieldType =" & pSearchno, Nothing, "", 0, 200, False, 3600)

        If rs.Rows.Count = 0 Then
            MsgBox("كدي براي محدوده مذكور موجود نميباشد")
            ' This path returns before Load runs, so the Dsc_Srch values are reset here.
            Dsc_Srch.fvpCode = 0
            Dsc_Srch.fvpDesc = ""
            Close()
            Exit Sub
        End If

        ' The handler is called directly so that the combo's visibility matches the checkbox state
        ' before the form is shown.
        If strDefaultGroupCode_ = "" Then
            Check1.CheckState = 0
            Check1_CheckedChanged(Check1, New System.EventArgs())
        Else
            Check1.CheckState = 1
            Check1_CheckedChanged(Check1, New System.EventArgs())

        End If
        strDefaultGroupCode = strDefaultGroupCode_
        searchSqlStr = rs.Rows(0).Item("viewsql")

        ' groupsql is optional. When it is DBNull, no group source is bound and the checkbox keeps
        ' its designer visibility.
        If Not IsDBNull(rs.Rows(0).Item("groupsql")) Then
            adcBase.DataSource = JMPUB.SQLLib.SelectX(rs.Rows(0).Item("groupsql"), Nothing, "", True, 0, 200, False, False, 3600)
        End If


        If Not IsDBNull(rs.Rows(0).Item("groupsql")) Then
            Check1.Text = "طبقه بندي  :"
            Check1.Visible = True
            Text = rs.Rows(0).Item("FieldDesc")
            Me.ShowDialog()
        Else
            Text = Text & " " & rs.Rows(0).Item("FieldDesc")
            Me.ShowDialog()
        End If
        Me.Dispose()


        Exit Sub
err_:
        MsgBox(Err.Description)
    End Sub

    Function GetData() As Boolean
        Dim Sqlstr As String
        Dim dvResult As DataView
        Dim StartPoint, i, TempLen As Short
        Dim Temp As String
        Dim FirstLetter, LastLetter, FarsiStr, ArabiStr, MerkeNoStr, ArabiMerkeStr As String
        GetData = False
        ' Nothing is searched unless there is text or a selected group with the checkbox ticked.
        If Len(Trim(Description.Text)) = 0 And ((Check1.CheckState <> 1) Or (DataCombo1.SelectedIndex = -1)) Then Exit Function
        Sqlstr = ""
        If Check1.CheckState = 1 And DataCombo1.SelectedIndex > -1 Then Sqlstr = " GCode = " & DataCombo1.SelectedValue

        If Description.Text <> "" Then
            TempLen = Len(Trim(Description.Text))
            MerkeNoStr = Trim(Description.Text)
            i = 1
            StartPoint = Len(MerkeNoStr)
            ' Splits the text on "+" and requires every piece. For example, "ab+cd" gives Temp
            ' "ab", then i=4, no further "+", StartPoint=6, Temp "cd", and the filter " SName Like
            ' '%ab%' AND  SName Like '%cd%'". Quotes are doubled so the RowFilter expression stays
            ' valid.
            Do Until i > Len(MerkeNoStr)
                If InStr(i, MerkeNoStr, "+", CompareMethod.Text) Then
                    StartPoint = InStr(i, MerkeNoStr, "+", CompareMethod.Text)
                Else
                    StartPoint = Len(MerkeNoStr) + 1
                End If
                Temp = Mid(MerkeNoStr, i, StartPoint - i)
                Sqlstr = Sqlstr & IIf(Sqlstr = "", "", " AND ") & " SName Like '%" & Replace(Trim(Temp), "'", "''") & "%'"
                i = StartPoint + 1
            Loop
        End If


        ' Builds a second copy of the filter with the Persian and Arabic forms of kaf and yeh
        ' swapped, so a match is found whichever form the data uses. If neither form appears, the
        ' copy equals the original and the OR changes nothing.
        FarsiStr = Sqlstr
        If InStr(1, FarsiStr, "ی") Or InStr(1, FarsiStr, "ک") Then
            FarsiStr = Replace(Replace(Sqlstr, "ک", "ك"), "ی", "ي")
        ElseIf InStr(1, FarsiStr, "ك") Or InStr(1, FarsiStr, "ي") Then
            FarsiStr = Replace(Replace(Sqlstr, "ك", "ک"), "ي", "ی")
        End If

        Sqlstr = Sqlstr & " OR " & FarsiStr

        ' The full viewsql result is fetched on every search, and filtering happens in memory on
        ' the DataView.
        dvResult = New DataView(JMPUB.SQLLib.SelectX(searchSqlStr, Nothing, "", True, 0, 200, False, False, 3600))
        If dvResult.Count > 0 Then dvResult.RowFilter = Sqlstr
        AdcHelpSource.DataSource = dvResult
        dgList.ColumnCollection(0).Caption = "کد"
        dgList.ColumnCollection(1).Caption = "شرح"
        If AdcHelpSource.Count = 0 Then Exit Function
        ' Any third column, such as idpost for search 14, stays in the row data but is hidden from
        ' the grid.
        If dvResult.Table.Columns.Count > 2 Then dgList.ColHidden(2) = True
        GetData = True
    End Function

    Sub Description_Valid()

        Dim X As String
        Dim mybol As Boolean

        mybol = GetData()
        If mybol = True Then
            RecCount = AdcHelpSource.Count
            ' The status text shows the total row count and the 1-based current position.
            adcHelp.Text = "                         " & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
            dgList.Enabled = True
            cmdOk.Enabled = True
            dgList.Focus()
        Else
            cmdCancel.Focus()
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Description_Valid()

    End Sub

    Private Sub dgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgList.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdOK_Click(cmdOk, New System.EventArgs())
        End If
    End Sub

    Private Sub frmDescSearch10_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Shown
        ' The default group only becomes visible when outcall ticked the checkbox. CShort requires
        ' the stored value to be numeric.
        If strDefaultGroupCode <> "" And DataCombo1.Visible = True Then
            DataCombo1.SelectedValue = CStr(CShort(strDefaultGroupCode))
            strDefaultGroupCode = ""
        End If
    End Sub

    Private Sub frmDescSearch10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub frmDescSearch10_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)
        ' Resets the outputs so a dialog closed without a selection leaves code 0 and an empty
        ' description.
        Dsc_Srch.fvpCode = 0
        Dsc_Srch.fvpDesc = ""
        DataCombo1.DisplayMember = "SGName"
        DataCombo1.ValueMember = "SGCode"
    End Sub

    Private Sub Description_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DevTools.MoveHandleKey(CShort(KeyCode))
    End Sub

    Private Sub dgList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgList.MouseClick
        dgList.Refresh()
    End Sub

    Private Sub dgList_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgList.MouseDoubleClick
        ' Stores the current row, then moves focus to MidWay, whose Enter handler closes the form.
        If AdcHelpSource.Count > 0 AndAlso Not IsNothing(AdcHelpSource.Current("scode")) Then
            Dsc_Srch.fvpCode = AdcHelpSource.Current("scode")
            Dsc_Srch.fvpDesc = AdcHelpSource.Current("SName")
        End If
        MidWay.Focus()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' While binding is suspended, Current cannot be relied on, so the click is ignored.
        If AdcHelpSource.IsBindingSuspended = True Then Exit Sub
        If AdcHelpSource.Count <= 0 Then
            MsgBox("ليست خالي است")
            Exit Sub
        End If
        Dsc_Srch.fvpCode = CStr(AdcHelpSource.Current("scode"))
        Dsc_Srch.fvpDesc = CStr(AdcHelpSource.Current("SName"))
        If Temp_PSearchNo = 14 Then
            Dsc_Srch.fvpTemp = AdcHelpSource.Current("idpost")
        End If
        Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Only the code is reset here. The description keeps the value Load cleared.
        Dsc_Srch.fvpCode = 0

        Close()
    End Sub


    Private Sub adcHelp_Reposition()
        adcHelp.Text = "                         " & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
    End Sub


    ''' <summary>
    ''' MidWay acts as a close trigger. Entering it by focus or tab ends the dialog.
    ''' </summary>
    Private Sub MidWay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MidWay.Enter
        Me.Close()
    End Sub

    Private Sub Check1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        ' The group combo is shown only while the box is checked. GetData likewise ignores the
        ' group unless the box is checked.
        If Check1.CheckState = 1 Then
            DataCombo1.Visible = True
        Else
            DataCombo1.Visible = False
        End If
    End Sub
End Class
