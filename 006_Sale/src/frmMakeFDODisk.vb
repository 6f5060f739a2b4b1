' Exports sales data for a chosen year and month as a fixed-layout text file, one line per row
' returned by the stored procedure Sansp1020017. The load handler fills the month list and picks a
' default month. The save handler checks write access, asks the user for a folder, builds each
' line from the row's columns and writes it through file number 1. OpenFile separately opens a
' named file for input on the same file number 1.
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmMakeFDODisk
    Inherits DevExpress.XtraEditors.XtraForm

    Private DSKpath As String
    Private DSWpath As String
    Private TxtLine As String
    Private MaxWork As Double
    Private InsRecNo As Integer

    Public txtMoonth As String
    Dim UserAcR As Pub1.typAccess


    Private cnStr As String


    Private rsFish As DataTable
    Private rsQ80 As DataTable
    Private rsQ81 As DataTable
    Private rs6001 As DataTable
    Private DelayTestRS As DataTable
    Private cnt1 As Integer
    Private DD As Double
    Private Num1 As Double
    Private Rooz As Double
    Private Mah As Double
    Private Mash As Double
    Private Bime As Double

    Private TDD As Double
    Private TNum As Double
    Private TRooz As Double
    Private TMah As Double
    Private TMash As Double
    Private TBime As Double

    Enum OutCallType
        TypeSalary = 1
        TypeAdvance
    End Enum
    Private CallType_ As OutCallType

    Private Sub frmMakeInsDisk_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The rights fetched here are checked before any export runs, so loading the form never
        ' needs write access.
        UserAcR = AccessRight(CInt(MyUserCode), objConnect.SystemCode, 102)
        CntFrm(Me)
        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("خرداد")
        Moonth.Items.Add("تير")
        Moonth.Items.Add("مرداد")
        Moonth.Items.Add("شهريور")
        Moonth.Items.Add("مهر")
        Moonth.Items.Add("آبان")
        Moonth.Items.Add("آذر")
        Moonth.Items.Add("دي")
        Moonth.Items.Add("بهمن")
        Moonth.Items.Add("اسفند")
        TxtYeeaar.Text = objYear.Financyear

        ' The first row's LastMonth is 1-based, so 1 becomes index 0. Without a row, the month
        ' comes from characters 6–7 of curDate.
        Dim Res As DataTable = UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
        If Res.Rows.Count > 0 Then
            Moonth.SelectedIndex = Res.Rows(0).Item("LastMonth") - 1
        Else
            Moonth.SelectedIndex = Val(Mid(curDate, 6, 2)) - 1
        End If
        ' If either source gives a value outside 1–12, the month falls back to the first entry
        ' rather than leaving the list unselected.
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then Moonth.SelectedIndex = 0
    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    Private Sub m_SaveText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_saveText.Click
        If UserAcR.IsWrite = False Then
            eMsg(Message.enmMssg.NoAccessWrite, MsgBoxStyle.OkOnly) : Exit Sub
        End If
        Dim s As String
        Dim tmp As String, tmpName As String, FullName As String
        Dim Res As DataTable
        Dim InRow As DataRow
        Dim Line As Integer
        Dim i As Short
        ' This holds the month number without padding, so month 4 becomes "4" and not "04".
        txtMoonth = Trim(Str(Moonth.SelectedIndex + 1))
        If FolderBrowserDialogTextDBF.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Text1.Text = FolderBrowserDialogTextDBF.SelectedPath
        If Microsoft.VisualBasic.Right(FolderBrowserDialogTextDBF.SelectedPath, 1) <> "\" Then
            tmp = FolderBrowserDialogTextDBF.SelectedPath + "\"
        Else
            tmp = FolderBrowserDialogTextDBF.SelectedPath
        End If
        tmp = UCase(tmp)
        ' For example, folder C:\out, year 1402 and month 4 give C:\OUT\FDO14024.TXT, since the
        ' whole path is upper-cased.
        FullName = tmp + "FDO" + Trim(TxtYeeaar.Text) + Trim(txtMoonth) + ".TXT"
        m_saveText.Enabled = False
        ' The year and month go into the procedure call as plain text. An empty result stops the
        ' export before any file is created.
        Res = SelectX("Sansp1020017 " + CStr(Val(TxtYeeaar.Text)) + " , " + txtMoonth, Nothing, "", True, 0, 200, False, False, 3600)
        If Res.Rows.Count = 0 Then
            MsgBox("اطلاعات موجودنیست")
            m_saveText.Enabled = True
            Exit Sub
        End If
        On Error GoTo Ers
        FileOpen(1, FullName, OpenMode.Output)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = Res.Rows.Count
        ProgressBar1.Value = 0
        Line = 0
        ' Fields are appended in the result set's column order. Columns with unlisted names add
        ' nothing, so the line layout depends on the order in which the procedure returns its
        ' columns.
        For Each InRow In Res.Rows
            Application.DoEvents()
            ProgressBar1.Value = Line
            s = ""
            For i = 0 To Res.Columns.Count - 1
                Select Case Res.Columns(i).ColumnName
                    Case "Opcode"
                        s = s & Trim(InRow(i))
                    Case "Pname"
                        s = s & Trim(InRow(i))
                    Case "DrugCode"
                        ' A missing drug code or producer name stops the whole export at that row.
                        ' Err.Number is still zero on this jump, so only the custom message is
                        ' shown. Lines already written stay in the file when it is closed.
                        If IsDBNull(InRow(i)) Then
                            MsgBox(" کد وزارتخانه تعریف گردد " & InRow("GoodCode"))
                            GoTo Ers
                        Else
                            s = s + VB6.Format(Trim(InRow(i).ToString), "00000")
                        End If
                    Case "CityCode"
                        s = s + VB6.Format(Trim(InRow(i).ToString), "00000")
                    Case "Amount"
                        s = s + VB6.Format(Trim(InRow(i).ToString), "00000000")
                    Case "CountUnit"
                        ' numOnly is applied before the count is padded to four digits.
                        s = s + VB6.Format(Trim(numOnly(InRow(i))), "0000")
                    Case "Puprice"
                        s = s + VB6.Format(Trim(InRow(i).ToString), "00000000")
                    Case "TName"
                        If IsDBNull(InRow(i)) Then
                            MsgBox(" تولید کننده در معرفی کالا تعیین گردد  " & InRow("GoodCode"))
                            GoTo Ers
                        Else
                            s = s & Trim(InRow(i).ToString)
                        End If
                    Case "TForm"
                        s = s + Trim(InRow(i).ToString)
                End Select
            Next
            ' Each line ends with a zero-based 7-digit sequence, then characters 3–5 of the year
            ' text, then a two-digit month. For example, row 0, year 1402 and month 4 give
            ' "00000000204".
            s = s + VB6.Format(Trim(Line.ToString), "0000000") + Mid(TxtYeeaar.Text, 3, 3) + VB6.Format(Moonth.SelectedIndex + 1, "00")
            PrintLine(1, s)
            Line = Line + 1
        Next
        Res.Dispose()
        MsgBox("دراين مسير انجام شد TEXT  ثبت فايل ها به صورت " + vbCr + FullName + vbCr + tmpName + vbCr)

        ProgressBar1.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_saveText.Enabled = True
        FileClose(1)
        Exit Sub
Ers:
        If Err.Number <> 0 Then MsgBox(Err.Number & "  " & Err.Description)
        ProgressBar1.Visible = False
        ' The error path closes both file numbers 1 and 2 and restores the UI, whether it was
        ' reached by a runtime error or by a deliberate jump.
        Me.Cursor = System.Windows.Forms.Cursors.Default : FileClose(1) : FileClose(2)
        m_saveText.Enabled = True
    End Sub



    ''' <summary>
    ''' The function returns True only when file number 1 opens for input. On failure it shows the
    ''' name and error text and closes that number.
    ''' </summary>
    Function OpenFile(ByRef Fname As String) As Boolean
        OpenFile = False
        Err.Clear()
        On Error Resume Next
        FileOpen(1, Fname, OpenMode.Input)
        If Err.Number > 0 Then
            MsgBox(Fname & Err.Description)
            FileClose(1)
        Else
            OpenFile = True
        End If
    End Function
End Class
