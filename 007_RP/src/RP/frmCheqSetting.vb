' Lets the user pick how cheque amounts are rendered, namely font, size and bold for the amount
' words and for the digits, a separator character and a template, and stores the choices in the
' single settings table. On load, the stored values fill the controls and the two preview labels
' are built. Edits then redraw the matching preview through FontStyleMAnager or
' NumberFontStyleMAnager. Saving writes the controls back as list indexes and flags. The shared
' Connection is opened and closed again within each load or save.
Imports System.Data.SQLite

Namespace RP
Public Class frmCheqSetting
    ''' <summary>
    ''' Declared without a type, so it is an Object and every call on it is late-bound.
    ''' </summary>
    Friend Connection = New SQLiteConnection("data source = data ; version = 3 ;")

    Private sampleStringFont As Font
    Private sampleNumberFont As Font

    Private Sub BTN_Save_Click(sender As Object, e As EventArgs)
        If Connection IsNot Nothing And Connection.State <> ConnectionState.Open Then Connection.Open()
        ' There is no WHERE clause, so every row of setting_tb receives the same values.
        Dim cmd As Object = New SQLiteCommand("update setting_tb set cfont = @cfont , csize = @csize , cbold = @cbold , cslash = @cslash , cTemplate = @ctemplate , charsupport = @charsupport , cfontNumber = @cfontNumber , csizeNumber = @csizeNumber , cboldNumber = @cboldNumber , PrintLAtin = @PrintLAtin", Connection)
        ' Combo boxes are stored by SelectedIndex rather than by text, so reordering their items
        ' changes the meaning of saved rows.
        cmd.Parameters.AddWithValue("cfont", CMB_Font.SelectedIndex)
        cmd.Parameters.AddWithValue("csize", CMB_Size.SelectedIndex)
        cmd.Parameters.AddWithValue("cbold", CH_Bold.Checked)
        cmd.Parameters.AddWithValue("cslash", CH_Support.Checked)
        cmd.Parameters.AddWithValue("cTemplate", CMB_AmountStringType.SelectedIndex)
        cmd.Parameters.AddWithValue("charsupport", TXT_Char.Text)
        cmd.Parameters.AddWithValue("cfontNumber", CMB_FontNumber.SelectedIndex)
        cmd.Parameters.AddWithValue("csizeNumber", CMB_SizeNumber.SelectedIndex)
        cmd.Parameters.AddWithValue("cboldNumber", CH_BoldNumber.Checked)
        cmd.Parameters.AddWithValue("PrintLAtin", CH_PrintLAtin.Checked)
        cmd.ExecuteNonQuery()
        Connection.close()

        MessageBox.Show("تغییرات با موفقیت انجام شد", "پیام سیستم", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Setting DialogResult closes the form when it was opened with ShowDialog and returns OK
        ' to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CH_Bold_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The sample labels get their text only near the end of SettingForm_Load, so changes made
        ' before then skip the preview rebuild.
        If Not String.IsNullOrEmpty(LBL_SampleString.Text) Then
            FontStyleMAnager()
        End If
    End Sub

    Private Sub CH_BoldNumber_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty(LBL_SampleNumber.Text) Then
            NumberFontStyleMAnager()
        End If
    End Sub

    Private Sub CMB_Font_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty(LBL_SampleString.Text) Then
            FontStyleMAnager()
        End If
    End Sub

    Private Sub CMB_FontNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty(LBL_SampleNumber.Text) Then
            NumberFontStyleMAnager()
        End If
    End Sub

    Private Sub CMB_Size_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty(LBL_SampleString.Text) Then
            FontStyleMAnager()
        End If
    End Sub

    Private Sub CMB_SizeNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty(LBL_SampleNumber.Text) Then
            NumberFontStyleMAnager()
        End If
    End Sub


    ''' <summary>
    ''' Maps CMB_Font indexes 0 to 4 to a font family, with the point size parsed from CMB_Size.Text
    ''' and bold taken from CH_Bold. For example, index 2, text "14" and bold checked give B Yekan
    ''' 14pt Bold. Any other index, including -1, leaves the label font untouched. Non-numeric size
    ''' text makes Integer.Parse throw FormatException.
    ''' </summary>
    Private Sub FontStyleMAnager()
        Dim oldFont As Font = LBL_SampleString.Font
        Select Case CMB_Font.SelectedIndex

            Case 0
                LBL_SampleString.Font = New Font("IranNastaliq", Integer.Parse(CMB_Size.Text), If(CH_Bold.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 1
                LBL_SampleString.Font = New Font("B Nazanin", Integer.Parse(CMB_Size.Text), If(CH_Bold.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 2
                LBL_SampleString.Font = New Font("B Yekan", Integer.Parse(CMB_Size.Text), If(CH_Bold.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 3
                LBL_SampleString.Font = New Font("B Traffic", Integer.Parse(CMB_Size.Text), If(CH_Bold.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 4
                LBL_SampleString.Font = New Font("Tahoma", Integer.Parse(CMB_Size.Text), If(CH_Bold.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select
        End Select
        ' Only fonts this method created are disposed. The label's first, original font is never
        ' stored in sampleStringFont, and an unchanged font is not released while still in use.
        If LBL_SampleString.Font IsNot oldFont Then
            If sampleStringFont IsNot Nothing Then sampleStringFont.Dispose()
            sampleStringFont = LBL_SampleString.Font
        End If
    End Sub

    ''' <summary>
    ''' Restores default selections on screen without saving them. CH_BoldNumber and CH_PrintLAtin
    ''' keep their current state.
    ''' </summary>
    Private Sub LBL_Reset_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        CMB_AmountStringType.SelectedIndex = 0
        CMB_Font.SelectedIndex = 2
        CMB_Size.SelectedIndex = 4
        CH_Bold.Checked = False
        CH_Support.Checked = True
        TXT_Char.Text = "-"
        CMB_FontNumber.SelectedIndex = 3
        CMB_SizeNumber.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Follows the same index-to-family mapping and disposal rule as FontStyleMAnager, using the
    ''' number controls and sampleNumberFont.
    ''' </summary>
    Private Sub NumberFontStyleMAnager()
        Dim oldFont As Font = LBL_SampleNumber.Font
        Select Case CMB_FontNumber.SelectedIndex

            Case 0
                LBL_SampleNumber.Font = New Font("IranNastaliq", Integer.Parse(CMB_SizeNumber.Text), If(CH_BoldNumber.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 1
                LBL_SampleNumber.Font = New Font("B Nazanin", Integer.Parse(CMB_SizeNumber.Text), If(CH_BoldNumber.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 2
                LBL_SampleNumber.Font = New Font("B Yekan", Integer.Parse(CMB_SizeNumber.Text), If(CH_BoldNumber.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 3
                LBL_SampleNumber.Font = New Font("B Traffic", Integer.Parse(CMB_SizeNumber.Text), If(CH_BoldNumber.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select

            Case 4
                LBL_SampleNumber.Font = New Font("Tahoma", Integer.Parse(CMB_SizeNumber.Text), If(CH_BoldNumber.Checked, FontStyle.Bold, FontStyle.Regular))
                Exit Select
        End Select
        If LBL_SampleNumber.Font IsNot oldFont Then
            If sampleNumberFont IsNot Nothing Then sampleNumberFont.Dispose()
            sampleNumberFont = LBL_SampleNumber.Font
        End If
    End Sub

    Private Sub SettingForm_Load(ByVal sender As Object, ByVal e As EventArgs)
        If (Connection IsNot Nothing) And (Connection.State <> ConnectionState.Open) Then
            Connection.Open()
        End If
        ' The reader is disposed with Close before the connection is closed at the end.
        Dim cmd = New SQLiteCommand("select * from setting_tb ", Connection).ExecuteReader
        ' Each row overwrites the controls, so the last row read wins. An empty table leaves the
        ' controls at their designer values.
        While cmd.Read
            ' Every stored index must be a valid item index for its combo box, or setting
            ' SelectedIndex throws ArgumentOutOfRangeException.
            CMB_AmountStringType.SelectedIndex = Integer.Parse(cmd.Item("cTemplate").ToString)
            CMB_Font.SelectedIndex = Integer.Parse(cmd.Item("cFont").ToString)
            CMB_Size.SelectedIndex = Integer.Parse(cmd.Item("cSize").ToString)
            ' Boolean.Parse accepts only the text "True" or "False" in any letter case. Any other
            ' text throws FormatException.
            CH_Bold.Checked = Boolean.Parse(cmd.Item("cbold").ToString)
            CH_Support.Checked = Boolean.Parse(cmd.Item("cslash").ToString)
            TXT_Char.Text = cmd.Item("charSupport").ToString
            CMB_FontNumber.SelectedIndex = Integer.Parse(cmd.Item("cFontNumber").ToString)
            CMB_SizeNumber.SelectedIndex = Integer.Parse(cmd.Item("cSizeNumber").ToString)
            CH_BoldNumber.Checked = Boolean.Parse(cmd.Item("cboldNumber").ToString)
            CH_PrintLAtin.Checked = Boolean.Parse(cmd.Item("PrintLAtin").ToString)
        End While
        cmd.Close()

        ' Filling the labels first lets the guarded change handlers refresh previews from now on.
        ' The two explicit calls then draw the initial previews.
        LBL_SampleString.Text = "نرم افزار چاپ چک"
        LBL_SampleNumber.Text = "0123456789"
        FontStyleMAnager()
        NumberFontStyleMAnager()

        Connection.close()
    End Sub


End Class
End Namespace
