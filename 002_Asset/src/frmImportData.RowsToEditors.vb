' Loads the rows currently selected in EqGrid into the form's single-record editors, so several
' rows can be shown in one set of fields at once. LoadData walks every selected row and every grid
' column and keeps one running value per recognised field name. A field's value falls back to the
' mismatch marker as soon as two selected rows disagree on it. Each editor then receives either
' the value shared by all selected rows or that marker. Once every editor is filled,
' GetDocDesciption, Calc_Value and the Leave handlers of txtSccj and TXTPerson are run.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DevExpress.DataAccess.Excel
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports C1.C1Excel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Holds no state between calls; all accumulators are locals, so each call starts afresh from
    ''' the current grid selection.
    ''' </summary>
    Private Sub LoadData()
        Dim RowSelected As Integer
        ' Every accumulator starts at "!", meaning no row has supplied a value yet. With no rows
        ' selected the loop never runs, so "!" itself is what gets written into the editors below.
        Dim Selected As Object = "!"
        Dim bh As Object = "!"
        Dim MC As Object = "!"
        Dim xh As Object = "!"
        Dim Zclb As Object = "!"
        Dim Xxpz As Object = "!"
        Dim Gjbh As Object = "!"
        Dim Sccj As Object = "!"
        Dim Spare As Object = "!"
        Dim Ccrq As Object = "!"
        Dim Zjfs As Object = "!"
        Dim Sybm As Object = "!"
        Dim Syqk As Object = "!"
        Dim Cfdd As Object = "!"
        Dim Bgry As Object = "!"
        Dim Rzrq As Object = "!"
        Dim Sl As Object = "!"
        Dim dw As Object = "!"
        Dim Jz As Object = "!"
        Dim dj As Object = "!"
        Dim Yz As Object = "!"
        Dim detailcode As Object = "!"
        Dim detailcodeDesc As Object = "!"
        Dim Ljzj As Object = "!"
        Dim Jczl As Object = "!"
        Dim Zjff As Object = "!"
        Dim Nx As Object = "!"
        Dim TempDocNo As Object = "!"
        Dim RdNoBuy As Object = "!"
        Dim RdNoUse As Object = "!"
        Dim YearRdNoUse As Object = "!"
        Dim YearDocNoBuy As Object = "!"
        Dim TempDocNoUse As Object = "!"
        Dim YearDocNoUse As Object = "!"
        ' valdispose is typed String while the others are Object, but every comparison below
        ' treats them alike as string values.
        Dim valdispose As String = "!"
        ' Receives each cell as text, or "" when the cell is Nothing, so an empty cell and a
        ' missing cell compare as equal.
        Dim CellValue As Object

        ' GetSelectedRows(i) turns the i-th selection index into a row handle, and that handle is
        ' what GetRowCellValue expects.
        For i = 0 To EqGrid.SelectedRowsCount - 1
            RowSelected = EqGrid.GetSelectedRows(i)
            ' Every column is visited, but only the field names listed in the Select Case feed an
            ' accumulator; all other columns are skipped.
            For j = 0 To EqGrid.Columns.Count - 1
                If EqGrid.GetRowCellValue(RowSelected, EqGrid.Columns(j)) Is Nothing Then
                    CellValue = ""
                Else
                    ' The cell is read a second time here and converted to a string, so numbers,
                    ' dates and booleans are all compared by their text.
                    CellValue = EqGrid.GetRowCellValue(RowSelected, EqGrid.Columns(j)).ToString
                    ' Boolean cells read as "False" and "True" are turned into "0" and "1", so a
                    ' check column compares, and later converts through Val, as digits.
                    CellValue = Replace(CellValue, "False", 0)
                    CellValue = Replace(CellValue, "True", 1)
                End If
                ' Matching is on the lowercased FieldName, so a column named "BH" or "Bh" feeds
                ' the same case as "bh".
                Select Case EqGrid.Columns(j).FieldName.ToLower
                    Case "selected"
                        ' Once a field holds the marker it is final for this call; later rows are
                        ' not compared again.
                        If Selected <> "{نابرابر}" Then
                            ' The first row to reach this field sets the value, and the next line
                            ' then compares it with itself and leaves it unchanged. For example,
                            ' bh values "A", "A", "B" across three rows give "A", then "A", then
                            ' the marker.
                            If Selected = "!" Then Selected = CellValue
                            ' Any later row whose text differs replaces the value with the marker.
                            ' Even a difference between "" and a real value counts.
                            If Selected <> CellValue Then
                                Selected = "{نابرابر}"
                            End If
                        End If
                    Case "bh"
                        If bh <> "{نابرابر}" Then
                            If bh = "!" Then bh = CellValue
                            If bh <> CellValue Then
                                bh = "{نابرابر}"
                            End If
                        End If

                    Case "mc"
                        If MC <> "{نابرابر}" Then
                            If MC = "!" Then MC = CellValue
                            If MC <> CellValue Then MC = "{نابرابر}"
                        End If

                    Case "xh"
                        If xh <> "{نابرابر}" Then
                            If xh = "!" Then xh = CellValue
                            If xh <> CellValue Then xh = "{نابرابر}"
                        End If

                    Case "zclb"
                        If Zclb <> "{نابرابر}" Then
                            If Zclb = "!" Then Zclb = CellValue
                            If Zclb <> CellValue Then Zclb = "{نابرابر}"
                        End If

                    Case "xxpz"
                        If Xxpz <> "{نابرابر}" Then
                            If Xxpz = "!" Then Xxpz = CellValue
                            If Xxpz <> CellValue Then Xxpz = "{نابرابر}"
                        End If
                    ' The grid column is gbbh, but its value is collected into Gjbh and shown in
                    ' txtGjbh.
                    Case "gbbh"
                        If Gjbh <> "{نابرابر}" Then
                            If Gjbh = "!" Then Gjbh = CellValue
                            If Gjbh <> CellValue Then Gjbh = "{نابرابر}"
                        End If
                    Case "sccj"
                        If Sccj <> "{نابرابر}" Then
                            If Sccj = "!" Then Sccj = CellValue
                            If Sccj <> CellValue Then Sccj = "{نابرابر}"
                        End If
                    Case "ccrq"
                        If Ccrq <> "{نابرابر}" Then
                            If Ccrq = "!" Then Ccrq = CellValue
                            If Ccrq <> CellValue Then Ccrq = "{نابرابر}"
                        End If
                    Case "zjfs"
                        If Zjfs <> "{نابرابر}" Then
                            If Zjfs = "!" Then Zjfs = CellValue
                            If Zjfs <> CellValue Then Zjfs = "{نابرابر}"
                        End If
                    Case "sybm"
                        If Sybm <> "{نابرابر}" Then
                            If Sybm = "!" Then Sybm = CellValue
                            If Sybm <> CellValue Then Sybm = "{نابرابر}"
                        End If
                    Case "syqk"
                        If Syqk <> "{نابرابر}" Then
                            If Syqk = "!" Then Syqk = CellValue
                            If Syqk <> CellValue Then Syqk = "{نابرابر}"
                        End If
                    Case "cfdd"
                        If Cfdd <> "{نابرابر}" Then
                            If Cfdd = "!" Then Cfdd = CellValue
                            If Cfdd <> CellValue Then Cfdd = "{نابرابر}"
                        End If
                    Case "bgry"
                        If Bgry <> "{نابرابر}" Then
                            If Bgry = "!" Then Bgry = CellValue
                            If Bgry <> CellValue Then Bgry = "{نابرابر}"
                        End If
                    Case "rzrq"
                        If Rzrq <> "{نابرابر}" Then
                            If Rzrq = "!" Then Rzrq = CellValue
                            If Rzrq <> CellValue Then Rzrq = "{نابرابر}"
                        End If
                    Case "sl"
                        If Sl <> "{نابرابر}" Then
                            If Sl = "!" Then Sl = CellValue
                            If Sl <> CellValue Then Sl = "{نابرابر}"
                        End If
                    Case "dw"
                        If dw <> "{نابرابر}" Then
                            If dw = "!" Then dw = CellValue
                            If dw <> CellValue Then dw = "{نابرابر}"
                        End If
                    ' Column zcjz feeds the Jz accumulator, which fills txtJZ.
                    Case "zcjz"
                        If Jz <> "{نابرابر}" Then
                            If Jz = "!" Then Jz = CellValue
                            If Jz <> CellValue Then Jz = "{نابرابر}"
                        End If
                    Case "dj"
                        If dj <> "{نابرابر}" Then
                            If dj = "!" Then dj = CellValue
                            If dj <> CellValue Then dj = "{نابرابر}"
                        End If
                    Case "yz"
                        If Yz <> "{نابرابر}" Then
                            If Yz = "!" Then Yz = CellValue
                            If Yz <> CellValue Then Yz = "{نابرابر}"
                        End If
                    Case "ljzj"
                        If Ljzj <> "{نابرابر}" Then
                            If Ljzj = "!" Then Ljzj = CellValue
                            If Ljzj <> CellValue Then Ljzj = "{نابرابر}"
                        End If
                    Case "jczl"
                        If Jczl <> "{نابرابر}" Then
                            If Jczl = "!" Then Jczl = CellValue
                            If Jczl <> CellValue Then Jczl = "{نابرابر}"
                        End If
                    Case "zjff"
                        If Zjff <> "{نابرابر}" Then
                            If Zjff = "!" Then Zjff = CellValue
                            If Zjff <> CellValue Then Zjff = "{نابرابر}"
                        End If
                    Case "nx"
                        If Nx <> "{نابرابر}" Then
                            If Nx = "!" Then Nx = CellValue
                            If Nx <> CellValue Then Nx = "{نابرابر}"
                        End If
                    Case "tempdocno"
                        If TempDocNo <> "{نابرابر}" Then
                            If TempDocNo = "!" Then TempDocNo = CellValue
                            If TempDocNo <> CellValue Then TempDocNo = "{نابرابر}"
                        End If
                    ' Column rdno is the buy-side number shown in TxtRdNoBuy; the use-side number
                    ' comes from column rdnouse further down.
                    Case "rdno"
                        If RdNoBuy <> "{نابرابر}" Then
                            If RdNoBuy = "!" Then RdNoBuy = CellValue
                            If RdNoBuy <> CellValue Then RdNoBuy = "{نابرابر}"
                        End If
                    ' Column docyear feeds YearDocNoBuy, which is paired with docyearuse for the
                    ' use side.
                    Case "docyear"
                        If YearDocNoBuy <> "{نابرابر}" Then
                            If YearDocNoBuy = "!" Then YearDocNoBuy = CellValue
                            If YearDocNoBuy <> CellValue Then YearDocNoBuy = "{نابرابر}"
                        End If
                    Case "tempdocnouse"
                        If TempDocNoUse <> "{نابرابر}" Then
                            If TempDocNoUse = "!" Then TempDocNoUse = CellValue
                            If TempDocNoUse <> CellValue Then TempDocNoUse = "{نابرابر}"
                        End If
                    Case "docyearuse"
                        If YearDocNoUse <> "{نابرابر}" Then
                            If YearDocNoUse = "!" Then YearDocNoUse = CellValue
                            If YearDocNoUse <> CellValue Then YearDocNoUse = "{نابرابر}"
                        End If
                    Case "detailcode"
                        If detailcode <> "{نابرابر}" Then
                            If detailcode = "!" Then detailcode = CellValue
                            If detailcode <> CellValue Then detailcode = "{نابرابر}"
                        End If
                    Case "detailcodedesc"
                        If detailcodeDesc <> "{نابرابر}" Then
                            If detailcodeDesc = "!" Then detailcodeDesc = CellValue
                            If detailcodeDesc <> CellValue Then detailcodeDesc = "{نابرابر}"
                        End If
                    Case "valdispose"
                        If valdispose <> "{نابرابر}" Then
                            If valdispose = "!" Then valdispose = CellValue
                            If valdispose <> CellValue Then valdispose = "{نابرابر}"
                        End If
                    Case "rdnouse"
                        If RdNoUse <> "{نابرابر}" Then
                            If RdNoUse = "!" Then RdNoUse = CellValue
                            If RdNoUse <> CellValue Then RdNoUse = "{نابرابر}"
                        End If
                    Case "yearrdnouse"
                        If YearRdNoUse <> "{نابرابر}" Then
                            If YearRdNoUse = "!" Then YearRdNoUse = CellValue
                            If YearRdNoUse <> CellValue Then YearRdNoUse = "{نابرابر}"
                        End If
                End Select
            Next
        Next


        ' The check editor gets -1 when the selected rows disagree. Otherwise Val turns the text
        ' into a number: "0" gives False and "1" gives True. Because Val("") is 0, an empty cell
        ' also gives False.
        chkSelected.EditValue = If(Selected = "{نابرابر}", -1, IIf(Val(Selected) = "0", False, True))
        ' From here on, each editor receives either the common value, the marker, or "!" when
        ' nothing was selected.
        txtBH.Text = bh
        CmbMC.EditValue = MC
        txtXH.Text = xh
        cmbZclb.EditValue = Zclb
        txtXxpz.Text = Xxpz
        ' The existing text is kept unless the box is blank or holds the mismatch marker. The
        ' marker is spelled here exactly as the loop above writes it.
        If txtGjbh.Text = "" Or txtGjbh.Text = "{نابرابر}" Then
            ' The collected value overwrites txtGjbh only when the box is empty or already shows
            ' the marker.
            txtGjbh.Text = Gjbh
        End If
        txtSccj.Text = Sccj
        ' Date editors are filled through Text, so they receive the collected text as it is,
        ' including the marker when dates differ.
        dtpCcrq.Text = Ccrq
        cmbZjfs.EditValue = Zjfs
        cmbSybm.EditValue = Sybm
        cmbSyqk.EditValue = Syqk
        cmbCfdd.EditValue = Cfdd
        cmbBgry.EditValue = Bgry
        dtpRzrq.Text = Rzrq
        TxtPerson.Text = detailcode
        TXtPersonDesc.Text = detailcodeDesc
        txtSL.Text = Sl
        Cmbdw.EditValue = dw
        txtJZ.Text = Jz
        txtdj.Text = dj
        txtLjzj.Text = Ljzj
        TxtJczl.Text = Jczl
        CMBZJFF.EditValue = Zjff
        TxtNx.Text = Nx
        ' When the selected rows disagree on zjff, TxtJczl is shown as the marker even if every
        ' row had the same jczl value.
        If Zjff = "{نابرابر}" Then
            TxtJczl.Text = "{نابرابر}"
            TxtJczl.Text = "{نابرابر}"
        End If

        ' The document numbers and years go into plain text boxes with no further processing.
        TxtTempDocNo.Text = TempDocNo
        TxtRdNoBuy.Text = RdNoBuy
        TxtRdNoUse.Text = RdNoUse
        TxtYearRdNoUse.Text = YearRdNoUse
        TxtYearDocNoBuy.Text = YearDocNoBuy
        TxtTempDocNoUse.Text = TempDocNoUse
        TxtYearDocNoUse.Text = YearDocNoUse
        txtValdispose.Text = valdispose
        ' These calls run only after every editor has been filled, so they see the values just
        ' loaded rather than the previous ones.
        GetDocDesciption()
        Calc_Value()
        ' The Leave handlers are called directly with Nothing as both sender and event arguments,
        ' not raised by a focus change.
        txtSccj_Leave(Nothing, Nothing)
        TXTPerson_Leave(Nothing, Nothing)
    End Sub
End Class
