' Shows one base document read-only with the same layout as the invoice viewer: disabled header
' boxes over a non-editable grid. outcallInvoke fills them from the GRDBHeader row and from the
' G_GRD_vwBase rows that share the base's type, financial year and number. Of the public members
' beyond the controls, only adcBaseTypeSource is filled here, with the BaseType row of the shown
' type. viewerCall reads the three keys from the first row of a DataTable and opens the form
' without an owner.
Imports JMPUB
''' <summary>
''' Base document (GRDBHeader and its rows) opened for viewing from the related-documents tree and
''' the archive viewer. Its public members are the ones the base dialogs (frmGRDBchild,
''' frmGRDBFilter) read.
''' </summary>
Friend Class frmGRDB
    Inherits DevExpress.XtraEditors.XtraForm
    Public DetailFilter As String
    Public FeeRetrieveType As Short
    Public catType As Short
    ''' <summary>
    ''' Bound in outcallInvoke to the single BaseType row of the shown type, kept apart from the
    ''' combo's full list.
    ''' </summary>
    Public adcBaseTypeSource As New System.Windows.Forms.BindingSource
    Public WithEvents dcmTypeNo As New System.Windows.Forms.ComboBox
    Public WithEvents FinancYear As New System.Windows.Forms.TextBox
    Public WithEvents RDBaseNo As New System.Windows.Forms.TextBox
    Public WithEvents StrDate As New System.Windows.Forms.TextBox
    Public WithEvents DetailCode1 As New System.Windows.Forms.TextBox
    Public WithEvents DetailCode2 As New System.Windows.Forms.TextBox
    Public WithEvents txtDesc As New System.Windows.Forms.TextBox
    Public WithEvents fgList As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

    Public Sub New()
        Me.Text = "مبنا"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ClientSize = New System.Drawing.Size(760, 460)
        Dim top As New System.Windows.Forms.TableLayoutPanel
        ' Seven pairs make fourteen cells, which wrap into two rows of eight columns inside the
        ' fixed 64-pixel band.
        top.Dock = System.Windows.Forms.DockStyle.Top : top.Height = 64 : top.ColumnCount = 8
        Dim cap() As String = {"نوع مبنا", "سال", "شماره", "تاريخ", "تفصيل 1", "تفصيل 2", "شرح"}
        Dim box() As System.Windows.Forms.Control = {dcmTypeNo, FinancYear, RDBaseNo, StrDate, DetailCode1, DetailCode2, txtDesc}
        For i As Integer = 0 To box.Length - 1
            top.Controls.Add(New System.Windows.Forms.Label With {.Text = cap(i), .AutoSize = True})
            box(i).Enabled = False
            top.Controls.Add(box(i))
        Next
        fgList.Dock = System.Windows.Forms.DockStyle.Fill
        fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
        ' The grid is added before the panel so that reverse z-order docking places the Top panel
        ' first and the grid fills the rest.
        Me.Controls.Add(fgList)
        Me.Controls.Add(top)
        dcmTypeNo.DisplayMember = "TypeDsc"
        dcmTypeNo.ValueMember = "TypeNo"
    End Sub

    ''' <summary>Shows the base of the first row of RS (TypeNo, FinancYear, RDBaseNo).</summary>
    Public Sub viewerCall(ByRef RS As DataTable)
        ' An empty table does nothing. A DBNull RDBaseNo or TypeNo would fail the implicit numeric
        ' conversion.
        If RS.Rows.Count = 0 Then Exit Sub
        ' Nothing is passed as the owner, so the form opens unowned.
        outcallInvoke(RS.Rows(0)("FinancYear"), RS.Rows(0)("RDBaseNo"), RS.Rows(0)("TypeNo"), Nothing)
    End Sub

    Public Sub outcallInvoke(ByVal pFinancYear As Object, ByVal pRDBaseNo As Integer, ByVal pTypeNo As Short, ByVal OwnerForm As System.Windows.Forms.Form, Optional ByVal IdRow As Decimal = 0)
        ' The header is checked before anything is bound, so a missing base leaves the form
        ' untouched and unshown.
        Dim h As DataTable = DevTools.ParamSelect("SELECT * FROM GRDBHeader WHERE TypeNo = @p0 AND FinancYear = @p1 AND RDBaseNo = @p2", Nothing, pTypeNo, Trim(CStr(pFinancYear)), pRDBaseNo)
        If h.Rows.Count = 0 Then
            Message.Msg("مبنا يافت نشد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        dcmTypeNo.DataSource = SQLLib.SelectX("Select * From BaseType Order by TypeDsc")
        dcmTypeNo.SelectedValue = pTypeNo
        adcBaseTypeSource.DataSource = DevTools.ParamSelect("SELECT * FROM BaseType WHERE TypeNo = @p0", Nothing, pTypeNo)
        FinancYear.Text = Trim(CStr(pFinancYear))
        RDBaseNo.Text = pRDBaseNo
        With h.Rows(0)
            ' BaseDate is converted for display by DateConvert.NtoD, and a null date reaches it as
            ' 0.
            StrDate.Text = DateConvert.NtoD(Tools.NullCheck(.Item("BaseDate"), 0))
            DetailCode1.Text = Tools.NullCheck(.Item("DetailCode1"), "")
            DetailCode2.Text = Tools.NullCheck(.Item("DetailCode2"), "")
            ' Unlike frmFact, these columns are read without a Contains check, so GRDBHeader must
            ' have all of them or indexing throws.
            txtDesc.Text = Tools.NullCheck(.Item("Description"), "")
        End With
        Dim Rows As DataTable = DevTools.ParamSelect("SELECT * FROM G_GRD_vwBase WHERE TypeNo = @p0 AND FinancYear = @p1 AND RDBaseNo = @p2", Nothing, pTypeNo, Trim(CStr(pFinancYear)), pRDBaseNo)
        DevTools.ShowTableInFG(Rows, fgList)
        ' This uses the combo text, so it must come after the SelectedValue assignment.
        Me.Text = "مبنا " & dcmTypeNo.Text & " - " & pRDBaseNo
        If OwnerForm Is Nothing Then Me.Show() Else Me.Show(OwnerForm)
    End Sub
End Class
