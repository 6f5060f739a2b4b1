' Maintains job definitions as p_Base rows, edited in the fgList grid and loaded from
' Prs_vuDefinejob with an extra Flag column set to NOEDIT. Grid events and buttons change a row's
' hidden flag rather than the database: an edit sets EDIT, the Add button sets ADD, and Delete
' hides the row and sets DELETE. Save_Form reads these flags and issues DELETE, UPDATE or INSERT
' statements inside one transaction, then reloads through Recovery_Form. Access rights are fetched
' on every activation and checked before saving or deleting. The grade column is edited through a
' combo box listing p_Base rows of BaseType 7, whose selected idBase is copied into the hidden
' grade code column.
Imports VB = Microsoft.VisualBasic
Imports JMPUB.mduRS
Imports System.Data.SqlClient
Imports JMPUB.mduLanguage
Imports JMPUB.MsgConnect
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Friend Class frmDefineJob

#Region "constants of FlexGrid  "
    ''' <summary>
    ''' Column indexes into fgList; clGradCode, clidBase and clFlag are hidden on load and hold
    ''' per-row bookkeeping rather than user-visible data.
    ''' </summary>
    Const clBaseCode As Short = 0
    Const clBaseDesc As Short = 1
    Const clGradName As Short = 2
    Const clGradCode As Short = 3
    Const clExpyear As Short = 4
    Const clGroupCode As Short = 5
    Const clDescr As Short = 6
    Const clidBase As Short = 7
    Const clFlag As Short = 8
#End Region

#Region " "
    ''' <summary>
    ''' Refreshed in frmDefineJob_Activated and read by Command1_Click to allow or refuse save and
    ''' delete.
    ''' </summary>
    Dim UserAcR As typAccess
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Command1 is a control array, so the button index picks the action: 0 close, 1 save, 2
        ' reload, 3 add row, 4 delete row.
        Dim Index As Short = Command1.GetIndex(eventSender)
        Select Case Index
            Case 0
                Me.Close()

            Case 1
                If Not UserAcR.IsWrite Then
                    eMsg(enmMssg.MssgNotWriteErr, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Call Save_Form()

            Case 2

                Call Recovery_Form()

            Case 3
                ' The new row has no idBase, so Save_Form inserts it rather than updating it.
                fgList.Rows = fgList.Rows + 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
                fgList.Refresh()

            Case 4
                If Not UserAcR.IsDel Then
                    eMsg(enmMssg.MssgNotDelErr, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Deletion is deferred until Save_Form, so reloading before saving brings the row
                ' back.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, clFlag) = "DELETE"
        End Select
    End Sub

    Private Sub Save_Form()

        On Error GoTo Err_Cmd_Save
        Dim ErrCall As Boolean = True
        Dim Mysql As String
        Dim myTrans As SqlTransaction
        Dim myType As Short
        Dim I As Integer
        ' Every statement in the loop uses myTrans, so either all flagged rows are saved or,
        ' through the error handler, none are.
        myTrans = MyCn.BeginTransaction

        ' Row 0 is the header row.
        For I = 1 To fgList.Rows - 1

            If fgList.TextMatrix(I, clFlag) = "NOEDIT" Then Continue For
            ' A row that was added and then deleted before saving has no idBase and never reached
            ' the database, so it is skipped.
            If fgList.TextMatrix(I, clFlag) = "DELETE" And fgList.TextMatrix(I, clidBase) = "" Then Continue For

            If (fgList.TextMatrix(I, clFlag) = "DELETE" And fgList.TextMatrix(I, clidBase) <> "") Then
                Mysql = "DELETE From p_Base Where idbase=" & SqlNumber(fgList.TextMatrix(I, clidBase))
                ExecuteX(Mysql, False, 200, False, True, 0, myTrans)
            ElseIf (fgList.TextMatrix(I, clFlag) = "EDIT" And fgList.TextMatrix(I, clidBase) <> "") Then
                Mysql = "UPDATE p_Base SET " & _
                        " BaseDesc='" & Replace(fgList.TextMatrix(I, clBaseDesc), "'", "''") & "' ," & _
                        " idGradCode=" & SqlNumber(fgList.TextMatrix(I, clGradCode)) & " ," & _
                        " Expyear=" & SqlNumber(fgList.TextMatrix(I, clExpyear)) & " ," & _
                        " Descr='" & Replace(fgList.TextMatrix(I, clDescr), "'", "''") & "', " & _
                        " GroupCode=" & SqlNumber(fgList.TextMatrix(I, clGroupCode)) & "" & _
                        " WHERE idBase=" & SqlNumber(fgList.TextMatrix(I, clidBase))
                ExecuteX(Mysql, False, 200, False, True, 0, myTrans)
            ElseIf (fgList.TextMatrix(I, clFlag) = "EDIT" Or fgList.TextMatrix(I, clFlag) = "ADD") _
                            And fgList.TextMatrix(I, clidBase) = "" Then
                Mysql = "INSERT p_Base(" & _
                        " BaseType" & ",BaseCode" & ",BaseDesc" & ",idGradCode" & ",Expyear" & _
                        ",Descr" & ",GroupCode" & ") " & _
                        "Values(" & _
                        "4" & ", " & _
                        SqlNumber(fgList.TextMatrix(I, clBaseCode)) & " ," & _
                        "'" & Replace(fgList.TextMatrix(I, clBaseDesc), "'", "''") & "'," & _
                        "" & _
                        SqlNumber(fgList.TextMatrix(I, clGradCode)) & " ," & _
                        "" & _
                        SqlNumber(fgList.TextMatrix(I, clExpyear)) & " ," & _
                        "'" & Replace(fgList.TextMatrix(I, clDescr), "'", "''") & "', " & _
                        "" & _
                        SqlNumber(fgList.TextMatrix(I, clGroupCode)) & ")"

                ExecuteX(Mysql, False, 200, False, True, 0, myTrans)

            End If

        Next
        ' ErrCall stays True until Commit succeeds, so a failing Commit still reaches the rollback
        ' in the handler.
        myTrans.Commit()
        ErrCall = False
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        ' Reloading resets every flag to NOEDIT and fills in the idBase values of newly inserted
        ' rows.
        Call Recovery_Form()
        Exit Sub

Err_Cmd_Save:
        If Not CheckAdoErr(Err, myType, False) Then
            If Not CheckVBErr(myType) Then
                PushErr("CmdSave: Unknown Error! ", myType)
            End If
        End If
        ' Rollback runs only while the transaction is still pending, so it is skipped once Commit
        ' has succeeded.
        If ErrCall AndAlso myTrans IsNot Nothing Then
            myTrans.Rollback()
            ErrCall = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", myType)
        DevTools.QueryErrors(False)
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub


    End Sub


    ''' <summary>
    ''' Empty cells become NULL, and other text is normalised with the invariant culture: "1,250.5"
    ''' parses to 1250.5 and is written as "1250.5". Non-numeric text throws, which sends Save_Form
    ''' to its error handler and rollback.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        If value = "" Then Return "NULL"
        Return Decimal.Parse(value, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub Recovery_Form()

        ' Keeping only the header row clears old rows before the same query used in Load refills
        ' the grid.
        fgList.Rows = 1
        Call ReportFGOLE("select *,'NOEDIT' as Flag From Prs_vuDefinejob", fgList, "", False, False, False, -1, 1, Nothing, "")
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If eventArgs.Col = clGradName Then
            ' The grade column shows the name, while the combo's SelectedValue gives the idBase of
            ' the chosen BaseType 7 row, which is saved as idGradCode.
            fgList.TextMatrix(eventArgs.Row, clGradCode) = CType(fgList.ColumnCollection(clGradName).Editor, System.Windows.Forms.ComboBox).SelectedValue
        End If
        ' Any edit sets EDIT, including on rows flagged ADD.
        fgList.TextMatrix(eventArgs.Row, clFlag) = "EDIT"
    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' BaseCode can be typed only on rows not yet saved.
        If eventArgs.Col = clBaseCode Then
            If fgList.TextMatrix(eventArgs.Row, clidBase) <> "" Then eventArgs.Cancel = True

        End If
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The Insert key appends an empty row and scrolls to it without setting a flag. Save_Form
        ' skips such a row until an edit sets its flag to EDIT, after which it is inserted.
        If KeyCode = System.Windows.Forms.Keys.Insert Then
            fgList.Rows = fgList.Rows + 1
            fgList.TopRow = fgList.Rows - 1
            fgList.Row = fgList.Rows - 1
            Exit Sub
        End If


    End Sub

    Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit
        ' Code, experience-year and group-code cells accept numeric keys only, and PrgKeyPress
        ' sets KeyAscii to 0 to reject a key.
        If eventArgs.Col = clGroupCode Or eventArgs.Col = clExpyear Or eventArgs.Col = clBaseCode Then
            Dim KeyAscii As Integer = AscW(eventArgs.KeyChar)
            PrgKeyPress(KeyAscii, KeyMode.KeyNumber)
            If KeyAscii = 0 Then eventArgs.Handled = True Else eventArgs.KeyChar = ChrW(KeyAscii)
        End If
    End Sub


#End Region
#Region " Form Events"
    Private Sub frmDefineJob_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Rights are looked up for this user under form number 806 each time the form becomes
        ' active.
        UserAcR = JMPUB.UserAccess.AccessRight(CType(MyUserCode, Integer), objConnect.SystemCode, 806)
    End Sub

    Private Sub frmDefineJob_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim ComboAge As System.Windows.Forms.ComboBox
        Call CntFrm(Me)

        Call ReportFGOLE("select *,'NOEDIT' as Flag From Prs_vuDefinejob", fgList, "", False, False, False, -1, 1, Nothing, "")

        With Me.fgList
            .ColHidden(clGradCode) = True
            .ColHidden(clidBase) = True
            .ColHidden(clFlag) = True
        End With
        ' The combo box serves as the cell editor for the grade-name column.
        ComboAge = New System.Windows.Forms.ComboBox
        ComboAge.ValueMember = "idBase"
        ComboAge.DisplayMember = "BaseDesc"
        ' Grades are p_Base rows of BaseType 7, with idBase as the value and BaseDesc as the
        ' displayed text.
        ComboAge.DataSource = SelectX("select idBase,BaseDesc from P_Base WHERE BaseType = " & 7, _
                                        Nothing, "", True, 0, 200, False, False, 3600)
        fgList.ColumnCollection(clGradName).Editor = ComboAge
    End Sub

#End Region
End Class
