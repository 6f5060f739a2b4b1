' Shows one invoice read-only. The constructor builds a fixed layout of disabled header boxes over
' a non-editable grid. outcallInvoke fills it from the Fact header row and from the FactItem1 rows
' that share the invoice's type, financial year and number, then shows the form non-modally.
' viewerCall is a thin entry that takes those three keys from the first row of a DataTable. A
' missing header stops before the form is shown.
Imports JMPUB
''' <summary>
''' Invoice (Fact and its rows FactItem1) opened for viewing from the related-documents tree and the
''' archive viewer. Its public members are the ones the invoice dialogs (frmCHAPFact, frmFactCancel)
''' read.
''' </summary>
Friend Class frmFact
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Set only in outcallInvoke from the requested type, so it stays zero until an invoice has
    ''' loaded.
    ''' </summary>
    Public typeNo As Short
    Public CancelState As Boolean
    Public CancelResult As Boolean
    Public WithEvents dcmTypeNo As New System.Windows.Forms.ComboBox
    Public WithEvents FactNo As New System.Windows.Forms.TextBox
    Public WithEvents StrDate As New System.Windows.Forms.TextBox
    Public WithEvents FactPrice As New System.Windows.Forms.TextBox
    Public WithEvents TempDocNo As New System.Windows.Forms.TextBox
    Public WithEvents txtDesc As New System.Windows.Forms.TextBox
    Public WithEvents fgList As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

    Public Sub New()
        Me.Text = "صورتحساب"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ClientSize = New System.Drawing.Size(760, 460)
        Dim top As New System.Windows.Forms.TableLayoutPanel
        ' Six label and box pairs make twelve cells, so across eight columns they wrap into a
        ' second row inside the fixed 64-pixel band.
        top.Dock = System.Windows.Forms.DockStyle.Top : top.Height = 64 : top.ColumnCount = 8
        Dim cap() As String = {"نوع", "شماره", "تاريخ", "مبلغ", "سند", "شرح"}
        Dim box() As System.Windows.Forms.Control = {dcmTypeNo, FactNo, StrDate, FactPrice, TempDocNo, txtDesc}
        For i As Integer = 0 To box.Length - 1
            top.Controls.Add(New System.Windows.Forms.Label With {.Text = cap(i), .AutoSize = True})
            box(i).Enabled = False
            top.Controls.Add(box(i))
        Next
        fgList.Dock = System.Windows.Forms.DockStyle.Fill
        fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
        ' The Fill grid is added before the Top panel. Docking runs in reverse z-order, so the
        ' panel is placed first and the grid takes only the space left below it.
        Me.Controls.Add(fgList)
        Me.Controls.Add(top)
        ' These members are set here so the SelectedValue assignment in outcallInvoke can match a
        ' type code once the FactType list is bound.
        dcmTypeNo.DisplayMember = "TypeDsc"
        dcmTypeNo.ValueMember = "TypeNo"
    End Sub

    ''' <summary>Shows the invoice of the first row of RS (TypeNo, FinancYear, FactNo).</summary>
    Public Sub viewerCall(ByRef RS As DataTable, ByRef POwnedForm As System.Windows.Forms.Form, Optional ByVal pCallType As Pub1.CallTypeEnum = 0, Optional ByVal pFactClass As Short = 2)
        ' An empty table returns with no message and no form. A DBNull key would fail the implicit
        ' conversion to the Integer or Short parameters.
        If RS.Rows.Count = 0 Then Exit Sub
        ' outcallInvoke takes year, number and type in that order, which differs from the column
        ' order in the summary.
        outcallInvoke(RS.Rows(0)("FinancYear"), RS.Rows(0)("FactNo"), RS.Rows(0)("TypeNo"), pCallType, pFactClass, POwnedForm)
    End Sub

    Public Sub outcallInvoke(ByVal pFinancYear As Object, ByVal pFactNo As Integer, ByVal pTypeNo As Short, ByVal pCallType As Pub1.CallTypeEnum, ByVal pFactClass As Short, ByVal OwnerForm As System.Windows.Forms.Form, Optional ByVal IdRow As Decimal = 0)
        ' The year is passed as trimmed text, the same key the rows query below uses.
        Dim h As DataTable = DevTools.ParamSelect("SELECT * FROM Fact WHERE TypeNo = @p0 AND FinancYear = @p1 AND FactNo = @p2", Nothing, pTypeNo, Trim(CStr(pFinancYear)), pFactNo)
        If h.Rows.Count = 0 Then
            Message.Msg("صورتحساب يافت نشد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        typeNo = pTypeNo
        ' The list is bound before SelectedValue is set, so the combo can resolve the type code
        ' and supply its TypeDsc for the title.
        dcmTypeNo.DataSource = SQLLib.SelectX("Select * From FactType Order by TypeDsc")
        dcmTypeNo.SelectedValue = pTypeNo
        FactNo.Text = pFactNo
        With h.Rows(0)
            StrDate.Text = Tools.NullCheck(.Item("StrDate"), "")
            FactPrice.Text = Tools.NullCheck(.Item("FactPrice"), 0)
            ' These two columns are read only when the result has them, so a Fact table without
            ' them leaves the boxes empty.
            If h.Columns.Contains("TempDocNo") Then TempDocNo.Text = Tools.NullCheck(.Item("TempDocNo"), 0)
            If h.Columns.Contains("Description") Then txtDesc.Text = Tools.NullCheck(.Item("Description"), "")
        End With
        Dim Rows As DataTable = DevTools.ParamSelect("SELECT * FROM FactItem1 WHERE TypeNo = @p0 AND FinancYear = @p1 AND FactNo = @p2", Nothing, pTypeNo, Trim(CStr(pFinancYear)), pFactNo)
        DevTools.ShowTableInFG(Rows, fgList)
        ' This reads the combo text, so it must follow the SelectedValue assignment.
        Me.Text = "صورتحساب " & dcmTypeNo.Text & " - " & pFactNo
        ' Show is non-modal. With an owner, the form stays above the owner and closes with it.
        If OwnerForm Is Nothing Then Me.Show() Else Me.Show(OwnerForm)
    End Sub
End Class
