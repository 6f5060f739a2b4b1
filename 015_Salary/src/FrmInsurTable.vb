' Loads, edits and saves one year's insurance rows in a grid. Load reads the user's access rights
' into UserAcR, takes the current year from P_Constant into Yeeaar(1) and fills fgList from
' P_vwInsurTable for that year. If P_InsurTable has no rows for the year, it can fill the grid
' from the P_InsurType defaults instead. Command1 then writes every grid row back in one
' transaction, updating or inserting by year and type. The write handlers rely on UserAcR, which
' is set in Load, so Load must run first.
Imports JMPUB.Message.enmMssg
Imports System.Data.SqlClient
Imports JMPUB

Partial Friend Class FrmInsurTable
    Inherits DevExpress.XtraEditors.XtraForm
    Dim UserAcR As Pub1.typAccess
    Dim flagboolean As Boolean
    Dim loop_index As Short
    Dim total As Short
    ''' <summary>
    ''' Val reads only the leading numeric part of the text, so "12.5abc" becomes "12.5" and blank
    ''' text becomes "0". The invariant culture keeps "." as the decimal mark, so every value
    ''' spliced into SQL text is a plain number.
    ''' </summary>
    Private Function SqlNum(ByVal value As String) As String
        Return Val(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If UserAcR.IsWrite = False Then
            Call JMPUB.Message.eMsg(NoAccessWrite, MsgBoxStyle.OkOnly)
        Else
            ' Any error after this point jumps to return_catch, which shows the message and rolls
            ' back, so no row from this save is kept.
            On Error GoTo return_catch
            Dim tran As SqlTransaction
            tran = Pub1.MyCn.BeginTransaction
            Dim CO As Short
            Dim temp As DataTable
            Dim St As String
            ' Row 0 is the header, so data rows run from 1 to Rows - 1. Column 2 holds the type
            ' code used as the key, and columns 3 to 6 hold the values.
            For CO = 1 To fgList.Rows - 1
                ' The lookup runs inside the same transaction and decides between update and
                ' insert: if the shown year already has type 3, that row is updated, otherwise a
                ' new one is inserted.
                temp = SQLLib.UseX("P_InsurTable", " yeeaar = " & SqlNum(Yeeaar(CShort(1)).Text) & " and insurtype = " & SqlNum(fgList.TextMatrix(CO, 2)), tran, "", 0, 200, False, 3600)
                If temp.Rows.Count Then
                    St = " Update  P_insurtable set insurtype = " & SqlNum(fgList.TextMatrix(CO, 2)) & ", EmpIns = " & SqlNum(fgList.TextMatrix(CO, 3)) & ",  BossIns = " & SqlNum(fgList.TextMatrix(CO, 4)) & ",  IdeLins = " & SqlNum(fgList.TextMatrix(CO, 5)) & ",  InsInCome = " & SqlNum(fgList.TextMatrix(CO, 6)) & " where  yeeaar = " & SqlNum(Yeeaar(CShort(1)).Text) & " and insurtype = " & SqlNum(fgList.TextMatrix(CO, 2))
                Else
                    St = ""
                    St = " INSERT INTO  P_InsurTable( yeeaar ,insurtype, EmpIns , BossIns , IdeLins , InsInCome)"
                    St = St & " VALUES( " & SqlNum(Yeeaar(CShort(1)).Text) & " , " & SqlNum(fgList.TextMatrix(CO, 2)) & " , " & SqlNum(fgList.TextMatrix(CO, 3)) & " , " & SqlNum(fgList.TextMatrix(CO, 4)) & " , " & SqlNum(fgList.TextMatrix(CO, 5)) & " ," & SqlNum(fgList.TextMatrix(CO, 6)) & " ) "
                End If
                ' Each statement joins tran, so nothing is committed until every row has been
                ' written.
                SQLLib.ExecuteX(St, False, 200, False, True, 0, tran)
            Next
            tran.Commit()
            exitbutton.Focus()
            ' The success message appears only after the commit has completed.
            MsgBox(" عمليات ثبت انجام شد.")
            Exit Sub
return_catch:
            MsgBox(Err.Description)
            tran.Rollback()
        End If
    End Sub
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only columns 3, 4 and 5 are checked, and column 6 is not. A value above 100, such as 120
    ''' typed in column 4, shows a message and is reset to 0.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If Val(fgList.TextMatrix(fgList.Row, 3)) > 100 Then
            MsgBox(" مقدار ورودي غير قابل قبول است لطفا ان را دوباره وارد كنيد.")
            fgList.TextMatrix(e.Row, 3) = 0
        End If
        If Val(fgList.TextMatrix(fgList.Row, 4)) > 100 Then
            MsgBox(" مقدار ورودي غير قابل قبول است لطفا ان را دوباره وارد كنيد.")
            fgList.TextMatrix(e.Row, 4) = 0
        End If
        If Val(fgList.TextMatrix(fgList.Row, 5)) > 100 Then
            MsgBox(" مقدار ورودي غير قابل قبول است لطفا ان را دوباره وارد كنيد.")
            fgList.TextMatrix(e.Row, 5) = 0
        End If
    End Sub
    ''' <summary>
    ''' Leaving the grid checks only column 3, and it warns without resetting the value.
    ''' </summary>
    Private Sub fgList_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles fgList.Leave
        If Val(fgList.TextMatrix(fgList.Row, 3)) > 100 Then
            MsgBox(" مقدار ورودي غير قابل قبول است لطفا ان را دوباره وارد كنيد.")
        End If
    End Sub
    Private Sub FrmInsurTable_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Key code 13 (Enter) is passed on to Tools.MoveHandle, and other keys are ignored.
        If KeyCode = 13 Then
            Call Tools.MoveHandle(KeyCode)
        End If
    End Sub
    Private Sub FrmInsurTable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim RowIndex As Short
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 851)
        ' Without read access the form returns early with an empty grid and no year.
        If UserAcR.IsRead = False Then Exit Sub
        total = 0
        ' Column 2 is hidden but still read as the key when saving.
        fgList.ColHidden(2) = True
        Dim temp As DataTable
        ' The first P_Constant row supplies CYear. An empty table leaves the year blank, and
        ' SqlNum then turns a blank year into 0.
        temp = JMPUB.SQLLib.UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
        If temp.Rows.Count Then
            Yeeaar(CShort(1)).Text = temp.Rows(0).Item("CYear")
        Else
            Yeeaar(CShort(1)).Text = ""
        End If
        ' total gets the number of data rows only when ReportFGOLE returns True.
        If Tools.ReportFGOLE("P_vwInsurTable", fgList, " yeeaar = " & SqlNum(Yeeaar(CShort(1)).Text), False, True, False, -1, 1, Nothing, "") Then total = fgList.Rows - 1
        ' Keeps at least one editable row below the header.
        If fgList.Rows = 1 Then fgList.Rows = 2
        Dim sql As String = "SELECT     Yeeaar FROM   P_InsurTable WHERE     (Yeeaar = " & SqlNum(Yeeaar(CShort(1)).Text) & ")"
        Dim tmpdt As Data.DataTable = SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)
        ' The base table, not the view, decides whether to offer the defaults.
        If tmpdt.Rows.Count = 0 Then
            If MsgBox("براى سال مالى :" & Yeeaar(CShort(1)).Text & " جدول بيمه خالى است.آيا مقدار پيش فرض فراخوانى شود؟", MsgBoxStyle.YesNo, "جدول بيمه") = vbYes Then
                sql = "SELECT     InsurType,InsurDesc, EmpIns, BossIns, IdelIns, InsInCome FROM  P_InsurType "
                tmpdt = SQLLib.SelectX(sql, Nothing, "", True, 0, 200, False, False, 3600)
                If tmpdt.Rows.Count > 0 Then
                    With fgList
                        ' Resizes the grid to the number of defaults plus the header, replacing
                        ' the rows already loaded. RowIndex starts at 0, so the first default goes
                        ' into row 1.
                        .Rows = tmpdt.Rows.Count + 1
                        Dim dtr As DataRow
                        For Each dtr In tmpdt.Rows
                            RowIndex += 1
                            .TextMatrix(RowIndex, 1) = dtr("InsurDesc")
                            .TextMatrix(RowIndex, 2) = dtr("InsurType")
                            .TextMatrix(RowIndex, 3) = dtr("EmpIns")
                            .TextMatrix(RowIndex, 4) = dtr("BossIns")
                            .TextMatrix(RowIndex, 5) = dtr("IdelIns")
                            .TextMatrix(RowIndex, 6) = dtr("InsInCome")
                        Next dtr
                    End With
                Else
                    MsgBox("مقاددير پيش فرض سيستم پيدا نشده است")
                End If
            End If
        End If
        tmpdt.Dispose()
    End Sub
    ''' <summary>
    ''' Inserts only the current grid row in its own transaction, taking column 1 as the type and
    ''' quoting column 2 as text after doubling its apostrophes.
    ''' </summary>
    Private Sub m_Save_Click()
        On Error GoTo return_catch
        Dim St As String
        If UserAcR.IsWrite = False Then
            Call JMPUB.Message.eMsg(NoAccessWrite, MsgBoxStyle.OkOnly)
        Else
            On Error GoTo return_catch
            Dim tran As SqlTransaction
            tran = Pub1.MyCn.BeginTransaction
            St = " INSERT INTO  P_insurtable ( yeeaar ,insurtype,insurtypedesk, EmpIns , BossIns , IdeLins , InsInCome)"
            St = St & " VALUES( " & SqlNum(Yeeaar(CShort(1)).Text) & " ," & SqlNum(fgList.TextMatrix(fgList.Row, 1)) & " , '" & Replace(fgList.TextMatrix(fgList.Row, 2), "'", "''") & "' , " & SqlNum(fgList.TextMatrix(fgList.Row, 3)) & " , " & SqlNum(fgList.TextMatrix(fgList.Row, 4)) & " , " & SqlNum(fgList.TextMatrix(fgList.Row, 5)) & " ," & SqlNum(fgList.TextMatrix(fgList.Row, 6)) & " ) "
            SQLLib.ExecuteX(St, False, 200, False, True, 0, tran)
            tran.Commit()
            exitbutton.Focus()
            Exit Sub
return_catch:
            MsgBox(Err.Description)
            tran.Rollback()
        End If
    End Sub
    ''' <summary>
    ''' Appends one blank row at the end of the grid and sets flagboolean to True.
    ''' </summary>
    Private Sub insertbutton_Click()
        flagboolean = True
        fgList.Rows = fgList.Rows + 1
    End Sub
End Class
