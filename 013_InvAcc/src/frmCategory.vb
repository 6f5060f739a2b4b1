' Lets a user list, add, edit and delete goods categories of type 1 in the VSCATEGORY grid, which
' mirrors the GoodCategory table. outcall fills the combo lists and rows, then resets the select
' column 0 and the hidden new-row flag. Editing a cell ticks column 0 and colours the row yellow,
' with BeforeWas holding the text from before the edit. cmdSave and cmdDel act only on ticked rows
' and run one transaction per row: an INSERT when colNewFlag is 1, otherwise an UPDATE or DELETE
' keyed on the category code. The loading flag stops outcall's own writes from marking rows as
' edited.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports JMPUB
Friend Class frmCategory
    Inherits DevExpress.XtraEditors.XtraForm
    Dim FLoad As Boolean
    Dim AstCode As String
    ''' <summary>
    ''' Access flags for this form, read in Load; IsDel, IsWrite and IsMod gate delete, new and
    ''' save.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim catType As Short
    Dim ComboStr As String
    ''' <summary>
    ''' Cell text captured in BeforeEdit; AfterEdit and CellChanged compare against it to decide
    ''' whether a row really changed.
    ''' </summary>
    Dim BeforeWas As String
    ''' <summary>
    ''' True only while outcall fills the grid, so CellChanged ignores those programmatic writes.
    ''' </summary>
    Dim loading As Boolean
    ''' <summary>
    ''' Column 0 holds 1 or 0 and marks the rows that save and delete will process.
    ''' </summary>
    Const colSelect As Short = 0
    Const colCatCode As Short = 1
    Const colCatName As Short = 2
    Const colAstCode As Short = 3
    Const coldivAstCode As Short = 4
    Const colDetailName As Short = 6
    Const colCatType As Short = 8
    Const colCatClassCode As Short = 9
    Const colOrdering As Short = 26
    Const colNewFlag As Short = 27
    ''' <summary>
    ''' colSpecdesc1 through colSpecdesc15 cover grid columns 11 to 25, the block hidden in Load and
    ''' labelled from GoodCatFeature in outcall.
    ''' </summary>
    Const colSpecdesc1 As Short = 11
    Const colSpecdesc15 As Short = 25

    ''' <summary>
    ''' Ticks or clears every data row (row 0 is the header), including rows hidden after delete;
    ''' CellChanged skips column 0, so no yellow highlight is added here.
    ''' </summary>
    Private Sub Check3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check3.CheckStateChanged
        Dim i As Short
        If Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            System.Windows.Forms.Application.DoEvents()
            For i = 1 To VSCATEGORY.Rows - 1
                System.Windows.Forms.Application.DoEvents()
                VSCATEGORY.set_TextMatrix(i, colSelect, (1))
            Next i
        Else
            For i = 1 To VSCATEGORY.Rows - 1
                System.Windows.Forms.Application.DoEvents()
                VSCATEGORY.set_TextMatrix(i, colSelect, (0))
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Each selected row gets its own transaction and commit, so rows deleted before a failure stay
    ''' deleted and the loop stops at the failing row.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim i As Short, NoDeleted As Short
        Dim Tr As SqlTransaction

        If UserAcR.IsDel = False Then
            MsgBox("اجازه حذف نداريد" & UserAcR.OpCode, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim Rs As New DataTable
        Err.Clear()
        ' On an error, and when ExecuteX returns below 0, control jumps to L1 with i still
        ' pointing at the failing row, which the error message then names.
        On Error GoTo L1

        System.Windows.Forms.Application.DoEvents()

        Dim InTrans As Boolean = False

        For i = 1 To VSCATEGORY.Rows - 1
            System.Windows.Forms.Application.DoEvents()
            If VSCATEGORY.get_TextMatrix(i, colSelect) <> "0" Then
                ' A row whose new flag is 1 was never inserted, so it is only hidden, with no SQL,
                ' and is not counted in NoDeleted.
                If VSCATEGORY.get_TextMatrix(i, colNewFlag) = 1 Then
                Else
                    ' Answering No skips to L100 and leaves that row ticked and visible.
                    If MsgBox(" طبقه " & VSCATEGORY.get_TextMatrix(i, 2) & " حذف شود ؟ ", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then GoTo L100
                    Tr = MyCn.BeginTransaction
                    InTrans = True
                    Dim qstr As String = Make_Del_Str(i)
                    Debug.Print(qstr)
                    If SQLLib.ExecuteX(qstr, False, 200, False, True, 1, Tr) < 0 Then GoTo L1
                    NoDeleted += 1
                End If
                VSCATEGORY.set_TextMatrix(i, colSelect, 0)
                ' Restores the normal striping, with even rows getting the alternate colour, so
                ' the row no longer looks selected.
                VSCATEGORY.set_Cell(Classic.CellPropertySettings.flexcpBackColor, i, 1, i, VSCATEGORY.Cols - 1, IIf(i Mod 2 = 0, System.Drawing.ColorTranslator.ToOle(VSCATEGORY.BackColorAlternate), System.Drawing.ColorTranslator.ToOle(VSCATEGORY.BackColor)))
                VSCATEGORY.set_RowHidden(i, True)

                If InTrans Then
                    Tr.Commit()
                    InTrans = False
                End If

            End If

L100:
        Next i

        System.Windows.Forms.Application.DoEvents()


        ' The grid reloads only when at least one saved row was deleted; hidden unsaved rows
        ' vanish on that reload.
        If NoDeleted > 0 Then
            MsgBox(" حذف شد", MsgBoxStyle.Information)
            cmdRefresh_Click(CmdRefresh, New System.EventArgs())
        End If
        CmdRefresh.Focus()
        Exit Sub
L1:
        MsgBox(" حذف نشد", MsgBoxStyle.Critical)

        SQLLib.PushErr("  اشكال در حذف طبقه  " & VSCATEGORY.get_TextMatrix(i, colCatName), 1)
        QueryErrors(False)

        ' Only the current row's transaction can still be open here, because every earlier row
        ' already committed.
        If InTrans Then Tr.Rollback()

        Err.Clear()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        If UserAcR.IsWrite = False Then
            MsgBox("اجازه درج نداريد" & UserAcR.OpCode, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        On Error Resume Next

        ' Appends a row that is already ticked and flagged as new, so cmdSave will INSERT it and
        ' BeforeEdit lets its category code be edited.
        VSCATEGORY.Rows = VSCATEGORY.Rows + 1
        VSCATEGORY.set_TextMatrix(VSCATEGORY.Rows - 1, colSelect, 1)
        VSCATEGORY.Col = colCatCode
        VSCATEGORY.Row = VSCATEGORY.Rows - 1

        VSCATEGORY.set_TextMatrix(VSCATEGORY.Row, colNewFlag, 1)

        VSCATEGORY.EditCell()
    End Sub

    Private Sub cmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdRefresh.Click

        ' Setting Rows to 1 keeps only the header row; outcall then reloads from the database, and
        ' its query filters on Cattype=1 itself.
        VSCATEGORY.Rows = 1
        System.Windows.Forms.Application.DoEvents()


        outcall(CShort(1))
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim I As Short
        Dim SQLX As String
        Dim qstr As String
        Dim InTrans As Boolean
        Dim Tr As SqlTransaction

        Dim Rs As New DataTable

        If UserAcR.IsMod = False Then
            MsgBox("اجازه تغيير نداريد" & UserAcR.OpCode, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Err.Clear()
        On Error GoTo L2

        System.Windows.Forms.Application.DoEvents()


        InTrans = False

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdSave.Enabled = False

        ' Rows are validated and saved one at a time, so rows before a failing one stay committed.
        For I = 1 To VSCATEGORY.Rows - 1
            If VSCATEGORY.get_TextMatrix(I, colSelect) <> "0" Then

                'Validate data

                If Trim(VSCATEGORY.get_TextMatrix(I, colCatCode)) = "" Or _
                    Not IsNumeric(VSCATEGORY.get_TextMatrix(I, colCatCode)) Then
                    MsgBox("شماره طبقه را صحيح وارد كنيد", MsgBoxStyle.Exclamation)
                    VSCATEGORY.Col = colCatCode

                    GoTo L1
                End If

                If Trim(VSCATEGORY.get_TextMatrix(I, colCatName)) = "" Then
                    MsgBox("نام طبقه را صحيح وارد كنيد", MsgBoxStyle.Exclamation)
                    VSCATEGORY.Col = colCatName
                    GoTo L1
                End If


                If Trim(VSCATEGORY.get_TextMatrix(I, colAstCode)) <> "" Then
                    ' A non-numeric code becomes the literal NULL, and "AstAccCode = NULL" returns
                    ' no rows; for example "12a" is reported as invalid, as is any number missing
                    ' from A_AstAccIdent.
                    Rs = SQLLib.UseX("A_AstAccIdent", " AstAccCode = " & IIf(IsNumeric(Trim(VSCATEGORY.get_TextMatrix(I, colAstCode))), Trim(VSCATEGORY.get_TextMatrix(I, colAstCode)), "NULL"), Nothing, "", 0, 200, False, 3600)
                    If Rs.Rows.Count = 0 Then
                        MsgBox("كد معين معتبر نيست", MsgBoxStyle.Exclamation)
                        VSCATEGORY.Col = colAstCode
                        GoTo L1
                    End If
                End If

                If Trim(VSCATEGORY.get_TextMatrix(I, coldivAstCode)) <> "" Then
                    Rs = SQLLib.UseX("A_AstAccIdent", " AstAccCode = " & IIf(IsNumeric(Trim(VSCATEGORY.get_TextMatrix(I, coldivAstCode))), Trim(VSCATEGORY.get_TextMatrix(I, coldivAstCode)), "NULL"), Nothing, "", 0, 200, False, 3600)
                    If Rs.Rows.Count = 0 Then
                        MsgBox("كد انحراف معين معتبر نيست", MsgBoxStyle.Exclamation)
                        VSCATEGORY.Col = coldivAstCode
                        GoTo L1
                    End If
                End If
                ' The transaction opens only after validation passes, so the L1 path never leaves
                ' a transaction open.
                Tr = MyCn.BeginTransaction()
                InTrans = True

                System.Windows.Forms.Application.DoEvents()


                If VSCATEGORY.get_TextMatrix(I, colNewFlag) = 1 Then

                    qstr = Make_INSERT_Str(I)
                    Debug.Print(qstr)
                    System.Windows.Forms.Application.DoEvents()

                    If SQLLib.ExecuteX(qstr, False, 200, False, True, 1, Tr) < 0 Then GoTo L2
                    ' Clearing the flag makes the next save of this row an UPDATE instead of a
                    ' second INSERT.
                    VSCATEGORY.set_TextMatrix(I, colNewFlag, 0)
                Else
                    SQLX = Make_Update_Str(I)

                    System.Windows.Forms.Application.DoEvents()

                    If SQLLib.ExecuteX(SQLX, False, 200, False, True, 1, Tr) < 0 Then GoTo L2
                End If

                System.Windows.Forms.Application.DoEvents()

                VSCATEGORY.set_TextMatrix(I, colSelect, 0)
                VSCATEGORY.set_Cell(Classic.CellPropertySettings.flexcpBackColor, I, 1, I, VSCATEGORY.Cols - 1, IIf(I Mod 2 = 0, System.Drawing.ColorTranslator.ToOle(VSCATEGORY.BackColorAlternate), System.Drawing.ColorTranslator.ToOle(VSCATEGORY.BackColor)))

                If InTrans Then
                    Tr.Commit()
                    InTrans = False
                End If

            End If
        Next I

        System.Windows.Forms.Application.DoEvents()

        Cursor = System.Windows.Forms.Cursors.Default
        cmdSave.Enabled = True

        MsgBox("تغييرات ذخيره شد", MsgBoxStyle.Information)

        cmdExit.Focus()
        Exit Sub
' Validation failure: the offending row and column (Col was set before the jump) go into edit
' mode, and later rows are not saved.
L1:
        VSCATEGORY.Row = I
        VSCATEGORY.EditCell()

        Cursor = System.Windows.Forms.Cursors.Default
        cmdSave.Enabled = True
        Exit Sub
' Database or runtime failure: the current row's transaction is rolled back, while rows committed
' earlier remain saved.
L2:
        MsgBox("تغييرات ذخيره نشد", MsgBoxStyle.Critical)

        Cursor = System.Windows.Forms.Cursors.Default
        cmdSave.Enabled = True

        SQLLib.PushErr("  اشكال در ثبت طبقه  " & VSCATEGORY.get_TextMatrix(I, colCatName), 1)
        QueryErrors(False)

        If InTrans Then
            Tr.Rollback()
            InTrans = False
        End If
        Err.Clear()
    End Sub


    Private Sub VSCATEGORY_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSCATEGORY.AfterEdit
        ' Ticking column 0 colours the row yellow; unticking restores the striping colour for an
        ' even or odd row.
        If eventArgs.Col = 0 Then
            VSCATEGORY.set_Cell(Classic.CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, VSCATEGORY.Cols - 1, IIf(VSCATEGORY.Item(eventArgs.Row, 0) = False, IIf(eventArgs.Row Mod 2 = 0, VSCATEGORY.BackColorAlternate, VSCATEGORY.BackColor), System.Drawing.Color.Yellow))
        End If

        ' Any real change to a data column ticks the row so that save will include it.
        If VSCATEGORY.get_TextMatrix(eventArgs.Row, eventArgs.Col) <> BeforeWas And eventArgs.Col <> 0 Then
            VSCATEGORY.set_TextMatrix(eventArgs.Row, 0, 1)
        End If
    End Sub

    Private Sub VSCATEGORY_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles VSCATEGORY.AfterRowColChange
        ' Moving onto a cell opens its editor at once, except in boolean columns and columns with
        ' a combo list.
        If Type.GetTypeCode(VSCATEGORY.get_ColDataType(e.NewRange.c1)) <> TypeCode.Boolean And VSCATEGORY.get_ColComboList(e.NewRange.c1) = "" Then
            VSCATEGORY.EditCell()
        End If
    End Sub

    Private Sub VSCATEGORY_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSCATEGORY.BeforeEdit
        BeforeWas = VSCATEGORY.get_TextMatrix(eventArgs.Row, eventArgs.Col)

        ' The category code is the key in the UPDATE and DELETE statements, so it can only be
        ' edited on unsaved new rows.
        If eventArgs.Row > 0 Then
            If eventArgs.Col = colCatCode And VSCATEGORY.get_TextMatrix(eventArgs.Row, colNewFlag) <> "1" Then eventArgs.Cancel = True
        End If
    End Sub
    Private Sub frmCategory_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Access rights are looked up for the current user and system before any button handler
        ' checks them.
        UserAcR = JMPUB.UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 4115)


        Tools.CFP(Me)
        FLoad = True
        catType = 1
        With VSCATEGORY


            ' Hides the fifteen feature columns 11 to 25; outcall puts the feature names in their
            ' headers from GoodCatFeature.
            .set_ColHidden(11, True)
            .set_ColHidden(12, True)
            .set_ColHidden(13, True)
            .set_ColHidden(14, True)
            .set_ColHidden(15, True)
            .set_ColHidden(16, True)
            .set_ColHidden(17, True)
            .set_ColHidden(18, True)
            .set_ColHidden(19, True)
            .set_ColHidden(20, True)
            .set_ColHidden(21, True)
            .set_ColHidden(22, True)
            .set_ColHidden(23, True)
            .set_ColHidden(24, True)
            .set_ColHidden(25, True)
        End With

    End Sub

    ''' <summary>
    ''' Builds the combo lists for type, ordering and class before loading rows, then normalises the
    ''' rows and resizes columns; pCatType is not read.
    ''' </summary>
    Public Sub outcall(ByRef pCatType As Short)
        Dim Rs As DataTable
        Dim Row As DataRow
        Dim r, c As Short

        On Error Resume Next

        loading = True

        Rs = SQLLib.UseX("I_GoodCategoryClass", "", Nothing, "", 0, 200, False, 3600)

        ComboStr = "|#1*1;انبار" & vbTab & "1"
        ComboStr = ComboStr & "|#3;خدمات" & vbTab & "3"


        ' The type column offers two fixed choices keyed 1 and 3.
        VSCATEGORY.set_ColComboList(colCatType, ComboStr)

        ComboStr = "|#1*1;FIFO" & vbTab & "1"
        ComboStr = ComboStr & "|#2;LIFO" & vbTab & "2"
        ComboStr = ComboStr & "|#3;AVG" & vbTab & "3"

        VSCATEGORY.set_ColComboList(colOrdering, ComboStr)

        Debug.Print(ComboStr)
        ComboStr = ""
        ' Each class from I_GoodCategoryClass becomes one combo entry keyed by ClassCode and
        ' showing the code and Classname.
        For Each Row In Rs.Rows
            ComboStr = ComboStr & "|#" & Row("ClassCode") & ";" & Row("ClassCode") & vbTab & Row("Classname")
        Next
        Debug.Print(ComboStr)

        VSCATEGORY.set_ColComboList(colCatClassCode, ComboStr)

        Tools.ReportFGOLE("Goodcategory", VSCATEGORY, " Cattype=1 order by catcode ", False, True, False, -1, 1, Nothing, "")

        System.Windows.Forms.Application.DoEvents()


        ' The new-flag column stays hidden, which also keeps it out of the INSERT and UPDATE
        ' column lists.
        VSCATEGORY.set_ColHidden(colNewFlag, True)

        ' Freshly loaded rows already exist in the database, so they are marked not new and not
        ' selected.
        For r = 1 To VSCATEGORY.Rows - 1
            VSCATEGORY.set_TextMatrix(r, colNewFlag, 0)
            VSCATEGORY.set_TextMatrix(r, 0, 0)
        Next


        System.Windows.Forms.Application.DoEvents()

        Rs = SQLLib.UseX("GoodCatFeature", "", Nothing, "", 0, 200, False, 3600)

        If Rs.Rows.Count > 0 Then
            ' Feature field c of the first row labels grid column 11 + c, e.g. field 3 names column 14.
            For c = 0 To 14
                If IsDBNull(Rs.Rows(0)(c)) Then
                    VSCATEGORY.set_ColHidden(11 + c, True)
                Else
                    VSCATEGORY.set_TextMatrix(0, 11 + c, Rs.Rows(0)(c).ToString)
                End If
            Next c
        End If
        System.Windows.Forms.Application.DoEvents()


        For r = 1 To VSCATEGORY.Rows - 1
            For c = 1 To VSCATEGORY.Cols - 1
                If Type.GetTypeCode(VSCATEGORY.get_ColDataType(c)) = TypeCode.Boolean Then
                    ' Boolean cells use 1/0: "TRUE" or "-1" becomes 1, and "FALSE" becomes 0.
                    If UCase(VSCATEGORY.get_TextMatrix(r, c)) = "TRUE" Or UCase(VSCATEGORY.get_TextMatrix(r, c)) = "-1" Then
                        VSCATEGORY.set_TextMatrix(r, c, 1)
                    ElseIf UCase(VSCATEGORY.get_TextMatrix(r, c)) = "FALSE" Then
                        VSCATEGORY.set_TextMatrix(r, c, 0)
                    End If
                End If
            Next c
        Next r
        System.Windows.Forms.Application.DoEvents()


        For c = 0 To VSCATEGORY.Cols - 1
            ' Sizes each column to fit its content after all text has been set.
            VSCATEGORY.AutoSize(c, c, False, 1)
        Next

        Me.Show()
        loading = False
    End Sub
    ''' <summary>
    ''' Builds an INSERT from every visible, non-blank cell in row r, using the column key as the
    ''' field name, so blank cells are left to the table defaults.
    ''' </summary>
    Public Function Make_INSERT_Str(ByVal r As Short) As String
        Dim c As Short
        Dim FIELDS As String
        Dim VALUES As String
        Dim std As String

        std = "INSERT INTO GoodCategory "

        For c = 1 To VSCATEGORY.Cols - 1
            If Not VSCATEGORY.get_ColHidden(c) And Trim(VSCATEGORY.get_TextMatrix(r, c)) <> "" Then
                FIELDS = FIELDS & IIf(FIELDS = "", "", " , ") & VSCATEGORY.get_ColKey(c)
                ' Category and detail names get an N prefix so their Unicode text is sent as an
                ' nvarchar literal.
                VALUES = VALUES & IIf(VALUES = "", "", " , ") & IIf(c = colCatName Or c = colDetailName, "N", "") & SqlLiteral(VSCATEGORY.get_TextMatrix(r, c))
            End If
        Next

        std = std & " ( " & FIELDS & " ) " & "Values ( " & VALUES & " ) "

        ' The whole statement is upper-cased, and then any remaining TRUE or FALSE text becomes 1
        ' or 0.
        std = Replace(UCase(std), "TRUE", "1")
        std = Replace(UCase(std), "FALSE", "0")

        Debug.Print(std)
        Return std
    End Function
    ''' <summary>
    ''' Builds "col = value , " pairs for visible, non-blank cells; a cell left blank is not
    ''' written, so its stored value stays as it was.
    ''' </summary>
    Public Function Make_Update_Str(ByVal r As Short) As String
        Dim c As Short
        Dim FIELDS As String
        Dim VALUES As String
        Dim std As String

        std = "Update GoodCategory Set "

        For c = 1 To VSCATEGORY.Cols - 1
            If Not VSCATEGORY.get_ColHidden(c) And Trim(VSCATEGORY.get_TextMatrix(r, c)) <> "" And c <> colNewFlag Then
                std = std & VSCATEGORY.get_ColKey(c) & " = "

                std = std + IIf(c = colCatName Or c = colDetailName, "N", "") & SqlLiteral(VSCATEGORY.get_TextMatrix(r, c)) & " , "
            End If

        Next

        std = Replace(UCase(std), "TRUE", "1")
        std = Replace(UCase(std), "FALSE", "0")

        ' Removes the trailing " , " (three characters), so "SET CATNAME = N'A' , " becomes "SET
        ' CATNAME = N'A'".
        std = Strings.Left(std, Len(std) - 3)  'Del last ","

        ' The key is the grid's category code, which BeforeEdit locks on saved rows so that it
        ' still matches the stored row.
        std = std + " Where Catcode = " + SqlLiteral(VSCATEGORY.get_TextMatrix(r, colCatCode))
        Debug.Print(std)
        Return std
    End Function

    ''' <summary>
    ''' Wraps the text in single quotes and doubles any inner quote, so a'b becomes 'a''b'.
    ''' </summary>
    Private Function SqlLiteral(ByVal v As String) As String
        Return "'" & Replace(v, "'", "''") & "'"
    End Function
    Public Function Make_Del_Str(ByVal r As Short) As String
        Dim std As String
        std = "Delete from GoodCategory Where " + "Catcode = " + SqlLiteral(VSCATEGORY.get_TextMatrix(r, colCatCode))
        Return std
    End Function
    
    ''' <summary>
    ''' Marks and highlights a row when a data cell changes outside loading; column 0 is skipped so
    ''' ticking alone does not turn the row yellow.
    ''' </summary>
    Private Sub VSCATEGORY_CellChanged(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSCATEGORY.CellChanged
        If loading Then Exit Sub

        If eventArgs.Col <> 0 Then
            If VSCATEGORY.get_TextMatrix(eventArgs.Row, eventArgs.Col) <> BeforeWas Then
                VSCATEGORY.set_TextMatrix(eventArgs.Row, 0, (1))
                VSCATEGORY.set_Cell(Classic.CellPropertySettings.flexcpBackColor, eventArgs.Row, 1, eventArgs.Row, VSCATEGORY.Cols - 1, RGB(255, 255, 0))
            End If
        End If



    End Sub
End Class
