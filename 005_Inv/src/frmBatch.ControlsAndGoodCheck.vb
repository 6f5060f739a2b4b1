' Declares the batch form's labels, text boxes, barcode and provider controls, and checks the
' entered good code against the goods view. GoodCode_Valid reads GoodCode.Text and looks up the
' matching row. It then either clears GoodName and CountUnit or fills them, sets batchLife and may
' reveal a grid column.
Imports Janus.Windows.GridEX
Imports JMPUB
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents CompExp As System.Windows.Forms.TextBox
    Public WithEvents InvPlace As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents LabelLang As System.Windows.Forms.Label
    Public WithEvents BCount As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents CountUnit As System.Windows.Forms.TextBox
    Public WithEvents UID As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents GTIN As System.Windows.Forms.TextBox
    Public WithEvents IRC As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents BrCodeControl As DevExpress.XtraEditors.BarCodeControl
    Public WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents chkProvider As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents ChkBarcode As System.Windows.Forms.CheckBox
    Public WithEvents CmdBarcodeRet As System.Windows.Forms.Button

    ''' <summary>
    ''' Returns True only when a non-empty code matches at least one row; an empty code or no match
    ''' clears the name and unit fields and returns False, leaving batchLife and the grid columns
    ''' untouched.
    ''' </summary>
    Public Function GoodCode_Valid() As Boolean
        Dim res As Boolean = False
        If GoodCode.Text = "" Then
            GoodName.Text = ""
            CountUnit.Text = ""
        Else
            ' Single quotes are doubled, so a code such as AB'C becomes AB''C inside the SQL
            ' literal instead of ending it early.
            Dim DT As DataTable = SQLLib.UseX("GoodV", "GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "'", Nothing, "", 0, 200, False, 3600)
            If DT.Rows.Count = 0 Then
                GoodName.Text = ""
                CountUnit.Text = ""
            Else
                ' When several rows match, only the first row is used.
                batchLife = DT.Rows(0).Item("batchLife")
                ' The IsDBNull test runs first, so a null Spec8 never reaches ToSingle; a value of
                ' 0 or less leaves column 8 as it was.
                If Not IsDBNull(DT.Rows(0).Item("Spec8")) AndAlso System.Convert.ToSingle(DT.Rows(0).Item("Spec8")) > 0 Then
                    GV.Columns(8).Visible = True

                End If
                GoodName.Text = DT.Rows(0).Item("GoodName")
                ' Spec8 follows the unit after a space, with an empty string as the NullCheck
                ' fallback, so unit "kg" with Spec8 2.5 shows "kg 2.5".
                CountUnit.Text = DT.Rows(0).Item("CountUnit") + " " + Tools.NullCheck(DT.Rows(0).Item("Spec8"), "")
                res = True
            End If
        End If
        Return res
    End Function

End Class
