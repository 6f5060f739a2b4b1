' Lets the user choose among the report files listed in G_multiChap for one op code, then prints
' the caller's query with the chosen file. The form is meant to be opened through outcall, which
' stores the query and loads the rows that Load, Activated and btnOK_Click read. The choice
' travels through Dsc_Srch.glbintChapFile, which the grid events keep in step with the selected
' row.
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress
Imports JMPUB

Friend Class frmMultiChap
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Rows of G_multiChap for the op code given to outcall, ordered by idChap.
    ''' </summary>
    Dim adoPrimaryRS As DataTable
    Public sqlString As String
    Public PF As Windows.Forms.Form

    ''' <summary>
    ''' The query text is kept for btnOK_Click, and ShowDialog blocks until the form closes.
    ''' </summary>
    Public Sub outcall(ByRef POPCode As Short, ByRef pSqlString As String)
        sqlString = pSqlString
        adoPrimaryRS = JMPUB.SQLLib.SelectX("SELECT * FROM G_multiChap " & " where  OpCode = " & POPCode & " order by idChap ")
        Me.ShowDialog()

    End Sub

    Private Sub frmMultiChap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim lRecords, lcount As Short
        Dim lData As String
        On Error GoTo ErrHandler

        ' Grid row 0 is the header, so there is one more row than there are records: 3 records
        ' give 4 rows, filled in rows 1 to 3.
        VSFlexGrid1.Rows = adoPrimaryRS.Rows.Count + 1

        lRecords = 1
        For Each adoPrimaryRSRow As DataRow In adoPrimaryRS.Rows
            ' Columns from 2 onward are matched by ColKey to fields of the same name; column 1
            ' holds the selection mark, and null fields leave their cell empty.
            For lcount = 2 To VSFlexGrid1.Cols - 1
                If Not IsDBNull(adoPrimaryRSRow(Trim(VSFlexGrid1.ColKey(lcount)))) Then
                    lData = adoPrimaryRSRow((Trim(VSFlexGrid1.ColKey(lcount))))
                    VSFlexGrid1.TextMatrix(lRecords, lcount) = lData
                End If
            Next


            lRecords = lRecords + 1

        Next
        JMPUB.Tools.CFP(Me)

        VSFlexGrid1.RowHeight(0) = 450

        ' Preselects the first record and takes its file name from column 3, which is then hidden
        ' but still read by the handlers.
        If VSFlexGrid1.Rows > 1 Then
            VSFlexGrid1.TextMatrix(1, 1) = True
            Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(1, 3))
        End If
        VSFlexGrid1.ColHidden(3) = True
ExitHandler:
        Exit Sub
ErrHandler:
        MsgBox("Error in function Form_Load error is " & Err.Description, MsgBoxStyle.OkOnly, "خطا")
        Resume ExitHandler
    End Sub
    Private Sub frmMultiChap_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        ' With no records, OK runs at once on whatever glbintChapFile already holds; with one
        ' record, the user is not asked; with two or more, the form waits for a choice. This check
        ' runs on every activation.
        If adoPrimaryRS.Rows.Count = 0 Then
            btnOK_Click(btnOK, New System.EventArgs())
        ElseIf adoPrimaryRS.Rows.Count = 1 Then
            Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(1, 3))
            btnOK_Click(btnOK, New System.EventArgs())
        End If

    End Sub

    Private Sub VSFlexGrid1_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSFlexGrid1.AfterEdit
        On Error GoTo ErrHandler
        ' Column 1 acts as a single choice: all marks are cleared, then the edited row is marked
        ' and its file is taken.
        If eventArgs.Col = 1 Then
            VSFlexGrid1.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, 1, VSFlexGrid1.Rows - 1, 1) = False

            VSFlexGrid1.TextMatrix(eventArgs.Row, 1) = True

            Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(eventArgs.Row, 3))
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        MsgBox("Error in function VSFlexGrid1_AfterEdit error is " & Err.Description, MsgBoxStyle.OkOnly, "خطا")
        Resume ExitHandler
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click


        Report1.ReportFileName = My.Application.Info.DirectoryPath & "\..\Indiv\" & Dsc_Srch.glbintChapFile
        With Report1
            .SQLQuery = sqlString
            .Connect = JMPUB.Pub1.objConnect.RepCon
            .Formulas(30) = "UserName =" & "'" & JMPUB.Pub1.MyUserName & "'"
        End With
        ' The report file is already set, so the print uses the current choice. Moving down a row
        ' fires AfterRowColChange, which puts the next row's file in glbintChapFile for the next
        ' OK. On the last row, the form is closed instead, and the print line still runs.
        If VSFlexGrid1.Row = VSFlexGrid1.Rows - 1 Then
            Me.Close()
        Else
            VSFlexGrid1.Row += 1
        End If
        Report1.Action = 1
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        On Error GoTo ErrHandler
        ' Clears the shared file name so no earlier choice remains after cancelling.
        Dsc_Srch.glbintChapFile = ""
        Me.Close()
ExitHandler:
        Exit Sub
ErrHandler:
        MsgBox("Error in function btnCancel_Click error is " & Err.Description, MsgBoxStyle.OkOnly, "خطا")
        Resume ExitHandler
    End Sub

    Private Sub VSFlexGrid1_AfterRowColChange(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles VSFlexGrid1.AfterRowColChange
        ' Applies the same single-choice marking as AfterEdit, here driven by any row move,
        ' whether from the keyboard, the mouse or code.
        VSFlexGrid1.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, 1, 1, VSFlexGrid1.Rows - 1, 1) = 0
        VSFlexGrid1.TextMatrix(EventArgs.NewRange.r1, 1) = 1
        Dsc_Srch.glbintChapFile = RTrim(VSFlexGrid1.TextMatrix(EventArgs.NewRange.r1, 3))
    End Sub

    Private Sub VSFlexGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VSFlexGrid1.MouseUp
        ' DoEvents lets the row change from the click finish first, so glbintChapFile holds the
        ' clicked row's file before OK prints.
        Call System.Windows.Forms.Application.DoEvents()

        btnOK_Click(btnOK, New System.EventArgs())
    End Sub
End Class
