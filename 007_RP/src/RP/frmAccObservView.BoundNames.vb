' Handlers for the range fields of the account-observation form, one from/to pair each for total,
' assistant, detail and cost codes. Each text-change handler compares the field with its default
' bound. On a match it clears the tooltip on the field and its caption label and paints the field
' white. Otherwise it fetches a string from JMPUB.Tools, shows it as the tooltip on both controls
' and paints the field bisque, so a changed bound stands out. The two doc-type handlers write one
' shared setting, JMPUB.Pub1.SendReportGenerator_DocType.
Namespace RP
Partial Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One tooltip component serves every field and label; passing Nothing to SetToolTip removes
    ''' the text for that control.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents LblGFCost As System.Windows.Forms.Label
    Public WithEvents LblGFDet As System.Windows.Forms.Label

    Private Sub FromTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.TextChanged
        ' The comparison is on exact text: "1" and "001" count as the default lower bound, but
        ' "01" does not, so it goes to the lookup and turns the field bisque.
        If FromTotal.Text = "1" Or FromTotal.Text = "001" Then
            ToolTip1.SetToolTip(LblGFTot, Nothing)
            ToolTip1.SetToolTip(FromTotal, Nothing)
            FromTotal.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        ' The same string becomes the tooltip of both the field and its label, so hovering over
        ' either one shows it.
        na = JMPUB.Tools.RetTotAccOver(FromTotal.Text)
        ToolTip1.SetToolTip(LblGFTot, na)
        ToolTip1.SetToolTip(FromTotal, na)
        FromTotal.BackColor = Color.Bisque
    End Sub

    Private Sub FromAsstant_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.TextChanged
        ' For assistant codes the defaults are "1" and "000001".
        If FromAsstant.Text = "1" Or FromAsstant.Text = "000001" Then
            ToolTip1.SetToolTip(FromAsstant, Nothing)
            ToolTip1.SetToolTip(LblGFAst, Nothing)
            FromAsstant.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetAstAccOver(FromAsstant.Text)
        ToolTip1.SetToolTip(LblGFAst, na)
        ToolTip1.SetToolTip(FromAsstant, na)
        FromAsstant.BackColor = Color.Bisque
    End Sub

    Private Sub FromDetail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDetail.TextChanged
        ' Unlike the total and assistant fields, which treat 1 as the default, the detail lower
        ' bound's default is "0" or "00000000".
        If FromDetail.Text = "00000000" Or FromDetail.Text = "0" Then
            ToolTip1.SetToolTip(LblGFDet, Nothing)
            ToolTip1.SetToolTip(FromDetail, Nothing)
            FromDetail.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetDetailAccOver(FromDetail.Text)
        ToolTip1.SetToolTip(LblGFDet, na)
        ToolTip1.SetToolTip(FromDetail, na)
        FromDetail.BackColor = Color.Bisque
    End Sub

    Private Sub FromCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromCost.TextChanged
        ' TmpFcost holds this field's own default, and "0" is also accepted; cost codes are looked
        ' up through RetDetailAccOver, as the detail fields are.
        If FromCost.Text = TmpFcost Or FromCost.Text = "0" Then
            ToolTip1.SetToolTip(LblGFCost, Nothing)
            ToolTip1.SetToolTip(FromCost, Nothing)
            FromCost.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetDetailAccOver(FromCost.Text)
        ToolTip1.SetToolTip(LblGFCost, na)
        ToolTip1.SetToolTip(FromCost, na)
        FromCost.BackColor = Color.Bisque
    End Sub

    Private Sub ToTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.TextChanged
        ' Upper bounds accept a single default value, so any other text, even an empty field, goes
        ' to the lookup.
        If ToTotal.Text = "999" Then
            ToolTip1.SetToolTip(LblGTTot, Nothing)
            ToolTip1.SetToolTip(ToTotal, Nothing)
            ToTotal.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetTotAccOver(ToTotal.Text)
        ToolTip1.SetToolTip(LblGTTot, na)
        ToolTip1.SetToolTip(ToTotal, na)
        ToTotal.BackColor = Color.Bisque
    End Sub

    Private Sub ToAsstant_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.TextChanged
        If ToAsstant.Text = "99999" Then
            ToolTip1.SetToolTip(LblGTAst, Nothing)
            ToolTip1.SetToolTip(ToAsstant, Nothing)
            ToAsstant.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetAstAccOver(ToAsstant.Text)
        ToolTip1.SetToolTip(LblGTAst, na)
        ToolTip1.SetToolTip(ToAsstant, na)
        ToAsstant.BackColor = Color.Bisque
    End Sub

    Private Sub ToDetail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDetail.TextChanged
        If ToDetail.Text = "99999999" Then
            ToolTip1.SetToolTip(LblGTDet, Nothing)
            ToolTip1.SetToolTip(ToDetail, Nothing)
            ToDetail.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetDetailAccOver(ToDetail.Text)
        ToolTip1.SetToolTip(LblGTDet, na)
        ToolTip1.SetToolTip(ToDetail, na)
        ToDetail.BackColor = Color.Bisque
    End Sub

    Private Sub ToCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToCost.TextChanged
        ' TmpTcost is checked first, then the fixed "99999999"; either match clears the tooltip.
        If ToCost.Text = TmpTcost Or ToCost.Text = "99999999" Then
            ToolTip1.SetToolTip(LblGTCost, Nothing)
            ToolTip1.SetToolTip(ToCost, Nothing)
            ToCost.BackColor = Color.White
            Exit Sub
        End If
        Dim na As String
        na = JMPUB.Tools.RetDetailAccOver(ToCost.Text)
        ToolTip1.SetToolTip(LblGTCost, na)
        ToolTip1.SetToolTip(ToCost, na)
        ToCost.BackColor = Color.Bisque
    End Sub

    Private Sub _ssdoctype_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _ssdoctype_0.CheckedChanged
        ' A checked _ssdoctype_0 stores -1 and a checked _ssdoctype_1 stores 0. If the two
        ' controls are mutually exclusive, both handlers fire on one switch and write the same
        ' value, so their order does not matter.
        If _ssdoctype_0.Checked Then
            JMPUB.Pub1.SendReportGenerator_DocType = -1
        Else
            JMPUB.Pub1.SendReportGenerator_DocType = 0
        End If
    End Sub

    Private Sub _ssdoctype_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _ssdoctype_1.CheckedChanged
        ' This mirrors the handler above: unchecking this control stores -1.
        If _ssdoctype_1.Checked Then
            JMPUB.Pub1.SendReportGenerator_DocType = 0
        Else
            JMPUB.Pub1.SendReportGenerator_DocType = -1
        End If
    End Sub


End Class
End Namespace
