' Shows a lookup list of personnel codes and names for rows whose idLeaveCause is null, searchable
' by last name. Keys pressed while the grid has focus are turned into characters and appended to
' Pname, mostly through the FChar table. Each change to Pname rebuilds the query and rebinds the
' grid. The Load handler fills FChar before any typed key is looked up.
Imports JMPUB.pub1
Imports JMPUB.SQLLib
Imports System.Data.SqlClient
Imports JMPUB.Common
Imports JMPUB.SchemaDB
Friend Class PcodeHelp
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Holds 26 entries, indices 0 to 25, one for each letter key A to Z.
    ''' </summary>
    Dim FChar(25) As String
    Sub Init_Fchar()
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

    Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyDown
        Select Case e.KeyCode
            Case Keys.A To Keys.Z
                ' Keys.A has code 65, so subtracting 65 gives the table index. For example,
                ' pressing C (67) appends FChar(2).
                Pname.Text = Pname.Text & FChar(e.KeyCode - 65)
            Case Keys.Space
                Pname.Text = Pname.Text & " "
            Case Keys.OemPipe
                Pname.Text = Pname.Text & "ژ"
            Case Keys.OemCloseBrackets
                Pname.Text = Pname.Text & "چ"
            Case Keys.OemOpenBrackets
                Pname.Text = Pname.Text & "ج"
            Case Keys.OemSemicolon
                Pname.Text = Pname.Text & "ك"
            Case Keys.Oemcomma
                Pname.Text = Pname.Text & "و"
            Case Keys.Oemtilde
                Pname.Text = Pname.Text & "پ"
            Case Keys.OemQuotes
                Pname.Text = Pname.Text & "گ"
            Case Keys.Escape
                Me.Close()
            Case Keys.Back 'backspace
                ' Removes the last character. Text made only of spaces trims to length 0, so it is
                ' left as is.
                If Len(Trim(PName.Text)) > 0 Then
                    Pname.text = Microsoft.VisualBasic.Left(Pname.Text, Len(PName.Text) - 1)
                End If
            Case Keys.Delete
                If Len(Trim(PName.Text)) > 0 Then
                    ' Delete removes the first character, not the last.
                    Pname.Text = Microsoft.VisualBasic.Right(Pname.Text, Len(PName.Text) - 1)
                End If
        End Select
    End Sub
    Private Sub Exit_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Exit_Renamed.Click
        Me.Close()
    End Sub
    Private Sub PcodeHelp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Column index 2 is the third column, which the query fills with Lname.
        DataGrid1.Col = 2
        System.Windows.Forms.Application.DoEvents()
        dtcPerSource.DataSource = SelectX(" select Pcode,Fname,Lname From P_Personel Where idLeaveCause is Null ")
        System.Windows.Forms.Application.DoEvents()
        DataGrid1.DataSource = dtcPerSource
        System.Windows.Forms.Application.DoEvents()
        DataGrid1.ColumnCollection(0).Caption = "کد"
        DataGrid1.ColumnCollection(1).Caption = "نام"
        DataGrid1.ColumnCollection(2).Caption = "نام خانوادگی"
        ' This runs last in Load. The table is still filled before any key is handled.
        Init_Fchar()
    End Sub

    Private Sub Pname_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pname.TextChanged
        ' Blank or whitespace-only text brings back the unfiltered list.
        If Len(Trim(Pname.Text)) <> 0 Then
            System.Windows.Forms.Application.DoEvents()
            DataGrid1.DataSource = Nothing
            System.Windows.Forms.Application.DoEvents()
            ' Single quotes are doubled so the search text stays inside the SQL literal. The % on
            ' both sides matches the text anywhere in lname.
            Cond = " idLeaveCause is Null  And  lname like '%" & Replace(Trim(Pname.Text), "'", "''") & "%' "
            System.Windows.Forms.Application.DoEvents()
            dtcPerSource.DataSource = SelectX(" select Pcode,Fname,Lname From P_Personel Where " & Cond)
        Else
            System.Windows.Forms.Application.DoEvents()
            dtcPerSource.DataSource = SelectX(" select Pcode,Fname,Lname From P_Personel Where idLeaveCause is Null ")
        End If
        System.Windows.Forms.Application.DoEvents()
        ' Captions are set again after the grid is bound to the new result.
        DataGrid1.DataSource = dtcPerSource
        DataGrid1.ColumnCollection(0).Caption = "کد"
        DataGrid1.ColumnCollection(1).Caption = "نام"
        DataGrid1.ColumnCollection(2).Caption = "نام خانوادگی"
        System.Windows.Forms.Application.DoEvents()
        DataGrid1.Refresh()
        System.Windows.Forms.Application.DoEvents()
        ' Puts the cursor back on the last-name column, matching the Load handler.
        DataGrid1.Col = 2
    End Sub
End Class
