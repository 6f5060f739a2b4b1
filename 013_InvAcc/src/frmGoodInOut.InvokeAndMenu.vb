' Runs a goods receipt or delivery document screen. It prints a barcode label for the selected
' grid row, opens data views of the document's rows and of its archived change history, and sets
' up the form for a call type and an optional existing document. It also builds a table of base
' documents and drives the grid's right-click menu for copying, cutting, pasting and deleting
' rows. All of this shares vsfGoodList, whose columns are addressed by fixed index, together with
' varRdType, C_State and the year, inventory and number fields. outcallInvoke sets varRdType and
' C_State, so the mode checks in the menu handlers depend on it having run first.
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1Input
Imports System.Math
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds one label line from the current grid row (columns 21, 5 and 6, then 8 and 7 joined by
    ''' a dash, then 9 and the numeric value of 13). It renders BrCodeControl into a page-sized
    ''' bitmap and draws that bitmap over the page bounds.
    ''' </summary>
    Private Sub OnPrintPage(sender As Object, e As Printing.PrintPageEventArgs)

        BrCodeControl.Text = vsfGoodList.TextMatrix(vsfGoodList.Row, 21).Trim &
      " ● " & vsfGoodList.TextMatrix(vsfGoodList.Row, 5) &
      " ● " & vsfGoodList.TextMatrix(vsfGoodList.Row, 6) &
      " ● " & vsfGoodList.TextMatrix(vsfGoodList.Row, 8) & "-" & vsfGoodList.TextMatrix(vsfGoodList.Row, 7) &
      " ● " & vsfGoodList.TextMatrix(vsfGoodList.Row, 9) &
      " ● م : " & vsfGoodList.ValueMatrix(vsfGoodList.Row, 13).ToString

        Dim bmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)

        ' SetResolution changes only the bitmap's stored DPI, not its pixel size; DrawImage with a
        ' destination rectangle still scales it to the page bounds.
        bmp.SetResolution(300, 300)
        BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        BrCodeControl.HorizontalAlignment = DevExpress.Utils.HorzAlignment.Center
        BrCodeControl.HorizontalTextAlignment = DevExpress.Utils.HorzAlignment.Center
        BrCodeControl.DrawToBitmap(bmp, e.PageBounds)
        e.Graphics.DrawImage(bmp, e.PageBounds)
        ' A new bitmap is created for each page, so it is released here once drawn.
        bmp.Dispose()
        ' Only one label is printed per print job.
        e.HasMorePages = False
    End Sub

    Private Sub CmdPageSetup_Click(sender As Object, e As System.EventArgs) Handles CmdPageSetup.Click
        ' The dialog is bound to PrintDocument1, so paper and margin choices made here apply to
        ' later prints of that same document.
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Commits any pending grid edit and detaches the editor from column 21, so that column goes
    ''' back to the grid's default editing once the print button loses focus.
    ''' </summary>
    Private Sub CmdBarcodePrintMain_Leave(sender As Object, e As EventArgs) Handles CmdBarcodePrintMain.Leave
        vsfGoodList.Focus()
        vsfGoodList.FinishEditing()

        vsfGoodList.ColumnCollection(21).Editor = Nothing

    End Sub

    Private Sub cmdRDViewAllGrid_Click(sender As System.Object, e As System.EventArgs) Handles cmdRDViewAllGrid.Click
        Dim frm As New frmDataView
        ' Single quotes in the year are doubled and the inventory code goes through SqlLiteral, so
        ' the values stay inside their SQL string literals.
        Dim cond = "  GV.FinancYear = '" & mseFinancYear.Text.Trim.Replace("'", "''") & "' And  GV.RDType =" & varRdType & " And GV.InvCode =" & SqlLiteral(Me.txtInvCode.Text)
        frm.OutCall(varRdType, False, True, "", "", cond, "", "", Me, "", "", "")
    End Sub

    ''' <summary>
    ''' Shows the change history of the current document from the archive header table, left-joined
    ''' to the archive detail rows, lookups and users, with newest changes first.
    ''' </summary>
    Private Sub CmdDocChanges_Click(sender As System.Object, e As System.EventArgs) Handles CmdDocChanges.Click
        Dim frm As New frmDataView
        Dim FirstField As String = "RowId,actionDate,UserCode,UserEdit,hostName,appName,SAction,BackFlag ,RDType,RDTypeDsc, FinancYear, InvCode,InvName, RDNo, StrDate,TypeNo,RecDlvTypeDsc,Description, SerialNo,BaseTypeNo,BaseYear,BaseNo,DetailCode,DetailAccDesc1,PrjDetCode,DetailAccDesc2,RecDeliver, Driver,BarNo,Cost,Distance,Machine,Plak,GoodCode,GoodName,Amount,SecondAmount,Price, InsertDate"
        ' SAction codes Ins, Del and Up are mapped to display words. The isnull calls take the
        ' header's base type, year and number, falling back to the detail row's values only where
        ' the header value is null.
        Dim sqlStr As String = "SELECT Distinct 0 as RowId ,dbo.Sdate(A.actionDate) as actionDate,A.UserCode,UE.UserName as UserEdit,A.hostName,A.appName,case when SAction = 'Ins' then 'ایجاد' when SAction = 'Del' then 'حذف' when SAction = 'Up' then 'اصلاح' else SAction end as SAction ,GT.BackFlag,A.RDType , Case when A.RDType=1 then 'رسید' when A.RDType=2 then 'تحویل' End As RDTypeDsc, a.FinancYear,A.InvCode , I.InvName , a.RDNo, a.StrDate,A.TypeNo,GT.RecDlvTypeDsc,A.Description ,A.SerialNo, isnull(A.BaseTypeNo,AI.BaseTypeNo) as BaseTypeNo,isnull(A.BaseYear,AI.BaseYear) as BaseYear ,isnull(A.BaseNo,AI.BaseNo) as BaseNo,A.DetailCode,D1.DetailAccDesc as DetailAccDesc1,A.PrjDetCode,D2.DetailAccDesc as DetailAccDesc2,A.RecDeliver,A.Driver,A.BarNo,A.Cost,A.Distance,A.Machine,A.Plak,AI.GoodCode,GoodName,Amount,AI.SecondAmount,Price, A.InsertDate  From dbo.Z_ArchGoodRecDlvH  A LEFT OUTER Join dbo.Z_ArchGoodRecDlv AI  On A.RDType = AI.RDType And A.FinancYear = AI.FinancYear And A.InvCode = AI.InvCode And A.RDNo = AI.RDNo   LEFT OUTER JOIN dbo.Inventory I ON A.InvCode = I.InvCode  Left OUTER JOIN dbo.A_DetailAccIdent D1  On A.DetailCode = D1.DetailAccCode   Left OUTER JOIN dbo.A_DetailAccIdent D2  On A.PrjDetCode = D2.DetailAccCode  Left OUTER JOIN dbo.Good G  On AI.GoodCode = G.GoodCode  Left OUTER JOIN dbo.Z_Users UE  On A.UserCode = UE.UserCode  Left OUTER JOIN dbo.GoodRDType GT ON A.RDType = GT.RDType And A.TypeNo = GT.RecDlvType "
        Dim cond As String = " Where A.RDNo = " & SqlLiteral(mseRDNo.Text) & " And A.RDType = " & varRdType & " And A.InvCode = " & SqlLiteral(txtInvCode.Text) & " And A.FinancYear ='" & mseFinancYear.Text.Replace("'", "''") & "'"
        ' Captions follow the same order as the FirstField list.
        Dim showFieldsNamez As String = "ردیف, تاریخ تغییر,کدکاربر,نام کاربر,کامپیوتر,برنامه,تغییر,برگشتی,رسید/تحویل,شرح رسید/تحویل,سال, کدانبار,نام انبار, شماره,  تاریخ , نوع,شرح نوع ,توضیحات,سریال,نوع مبنا,سال مبنا,شماره مبنا,کدتفصیل 1,شرح تفصیل 1,کدتفصیل 2,شرح تفصیل 2,تحویل گیرنده,راننده,بارنامه,هزینه,فاصله,وسیله,پلاک,کدکالا,نام کالا,مقدار,مقدارفرعی,قیمت,تاریخ درج,"
        frm.OutCall(varRdType, True, False, sqlStr, FirstField, cond, "actionDate Desc", showFieldsNamez, Me, "", "", "")

    End Sub

    ''' <summary>
    ''' Wraps a value in single quotes and doubles embedded quotes; Nothing becomes an empty
    ''' literal. For example, O'Neil yields 'O''Neil'.
    ''' </summary>
    Private Shared Function SqlLiteral(value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function
    ''' <summary>
    ''' Entry point that puts the form into entry mode for a call type and receipt/delivery type. It
    ''' sets labels and hidden columns, loads the financial year range and the permitted
    ''' inventories, shows the form and, when pRDNo is positive, loads that existing document.
    ''' </summary>
    Public Sub outcallInvoke(ByRef pCallType As Pub1.CallTypeEnum, ByRef pRDType As Short,
                    ByRef pBakFlag As Short, Optional ByRef pFinancYear As String = "", Optional ByRef pRDNo As Integer = 0,
                    Optional ByRef pInvCode As Short = 0,
                    Optional ByRef pViewMode As Boolean = False,
                    Optional ByRef pShowDialog As Boolean = False, Optional ByVal OwnerForm As Form = Nothing,
                    Optional ByVal ItemRow As Decimal = Nothing)

        varRdType = pRDType

        _ItemRow = ItemRow
        ViewMode = pViewMode

        C_State = enmScreenState.EntryMode

        mseStrDate.Text = SQLLib.SSDate()

        Me.Height = 526

        CFP(Me)

        ' Hidden columns are chosen by index, the same column layout that OnPrintPage, ProcState
        ' and CopyRows read from.
        vsfGoodList.ColHidden(17) = True
        vsfGoodList.ColHidden(25) = True
        vsfGoodList.ColHidden(26) = True
        vsfGoodList.ColHidden(8) = True 'LNo
        vsfGoodList.ColHidden(19) = True
        vsfGoodList.ColHidden(20) = True
        vsfGoodList.ColHidden(18) = True
        vsfGoodList.ColHidden(27) = True ' Total Amount
        vsfGoodList.ColHidden(28) = True
        vsfGoodList.ColHidden(29) = True
        Dim ObjTbl As DataTable
        Dim Cmd As String
        Dim ObjTblGoodRecDlv As DataTable
        Dim rdtyp1 As Short
        ' Any varRdType other than 1 is treated as 2 for the access-right lookup.
        If varRdType = 1 Then
            rdtyp1 = 1
        Else
            rdtyp1 = 2
        End If
        visFlag = True
        UserAcR = UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, rdtyp1)
        Label4.Text = Pub1.InvLabel(pCallType) & ":"
        vsfGoodList.TextMatrix(0, 5) = Pub1.GoodCodeLabel(pCallType)
        vsfGoodList.TextMatrix(0, 6) = Pub1.GoodNameLabel(pCallType)

        If pCallType = Pub1.CallTypeEnum.Services Or pCallType = Pub1.CallTypeEnum.Assets Then
            vsfGoodList.ColHidden(10) = True ' GoodCof
        End If
        If pCallType = Pub1.CallTypeEnum.Assets Then
            Label2.Text = "محل "
            vsfGoodList.ColHidden(13) = True ' LOC ID
        End If
        ' An empty pFinancYear falls back to the current year in objYear.
        mseFinancYear.Text = IIf(pFinancYear = "", objYear.Financyear, pFinancYear)
        ObjTbl = SQLLib.UseX("A_FinancYearInf", " financYear = " & "'" & mseFinancYear.Text.Replace("'", "''") & "'")
        If ObjTbl.Rows.Count > 0 Then
            StartDate = ObjTbl.Rows(0)("StartDate")
            EndDate = ObjTbl.Rows(0)("EndDate")
        Else
            ' With no year record, sentinel values are stored with the start greater than the end.
            StartDate = -1 : EndDate = -2
        End If

        Me.Height = 526

        varCallType = pCallType
        ' Index 0 of cmbRDType is the normal type and index 1 the return type, so pBakFlag selects
        ' between them; a value past the item count makes the ComboBox throw
        ' ArgumentOutOfRangeException.
        If varRdType = 2 Then
            cmbRDType.Items.Add("تحويل از انبار")
            cmbRDType.Items.Add("برگشت از رسيد")
            If varCallType <> Pub1.CallTypeEnum.Services Then
                Text = "خروج از انبار"
            Else
                Text = "ارائه خدمات "
            End If
        Else
            cmbRDType.Items.Add("رسید")
            cmbRDType.Items.Add("برگشت")
            If varCallType <> Pub1.CallTypeEnum.Services Then
                Text = "ورود به انبار"
            Else
                Text = "دريافت خدمات "
            End If
        End If
        cmbRDType.SelectedIndex = pBakFlag


        lblRecDeliver.Text = IIf(pRDType = 1, "تحويل دهنده :", "تحويل گيرنده :")


        ' Lists inventories of this call type. Non-developers are limited to their system, to
        ' allowed rows and to their user type; a user type of 0 turns the filter into usertypecode
        ' = usertypecode, which matches every non-null type.
        Cmd = " SELECT DISTINCT InvCode , InvName,InvClass FROM  I_LimitInvUserType where InvType = " & pCallType
        If objConnect.DeveloperFlag = False Then
            Cmd &= " AND UserTypeCode = case " & CStr(objConnect.UserTypeCode) & " when 0 then usertypecode else " & CStr(objConnect.UserTypeCode) & "  end " &
                     " AND  SysCode  = " & CStr(objConnect.SystemCode) &
                     " AND AllowFlag = 1"
        End If
        Cmd = Cmd & " Order By InvCode "
        Invs = SQLLib.SelectX(Cmd)
        dcmInvCode.DataSource = Invs

        ' Any error raised by Show is swallowed, so setup continues regardless.
        On Error Resume Next
        If Not pShowDialog Then
            Show(OwnerForm)
        End If
        On Error GoTo 0
        ' An existing document is loaded only after its header is found. The inventory and type
        ' are set before mseRDNo_KeyDown is fed a synthetic Enter key, so that handler reads the
        ' right context.
        If pRDNo > 0 Then
            cond = " RDType = " & varRdType & " And FinancYear = '" & mseFinancYear.Text.Replace("'", "''") & "' And RDNo = " & pRDNo & " And InvCOde = " & pInvCode
            ObjTblGoodRecDlv = SQLLib.UseX("GoodRecDlvH", cond)
            If ObjTblGoodRecDlv.Rows.Count = 0 Then
                MsgBox("رسيد/تحويل شماره " & pRDNo & " پيدا نشد ")
                ' Closing here stops setup, and the modal ShowDialog below is never reached.
                Me.Close()
                Exit Sub
            End If
            Call filltypes()
            dcmInvCode.SelectedValue = ObjTblGoodRecDlv.Rows(0)("InvCode")
            activefilter = False
            cmbRDType_Leave(cmbRDType, New System.EventArgs())
            ObjTblGoodRecDlv.Dispose()
            mseRDNo.Text = pRDNo

            mseRDNo_KeyDown(mseRDNo, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        Else
            Call filltypes()
        End If
        ' Selects the number text so the user can type a new number over it directly.
        mseRDNo.SelectAll()


        ' To Save Doc As
        tlbMain.Items("TlbSaveAs").Visible = True
        tlbMain.Items("TlbSaveAs").Enabled = True

        ' The modal dialog is opened last, because ShowDialog blocks until the form closes and all
        ' setup must be done by then.
        If pShowDialog Then
            On Error Resume Next
            ShowDialog()
            On Error GoTo 0
        End If

    End Sub
    ''' <summary>
    ''' Returns a string-typed table of base-document rows. With PorC = 1 it queries the current
    ''' document; with any other value it collects the ids held in grid columns 26 or 24. Rows are
    ''' accepted before returning.
    ''' </summary>
    Public Function ProcState(PorC As Short) As DataTable
        Dim Cmd As String
        Dim Fnd As DataTable

        Dim DisArchDT As DataTable
        DisArchDT = New DataTable

        With DisArchDT.Columns
            .AddRange(New System.Data.DataColumn() {
                New System.Data.DataColumn("idRD", System.Type.GetType("System.String")),
                New System.Data.DataColumn("BaseType", System.Type.GetType("System.String")),
                New System.Data.DataColumn("TypeNo", System.Type.GetType("System.String")),
                New System.Data.DataColumn("FinancYear", System.Type.GetType("System.String")),
                New System.Data.DataColumn("InvCode", System.Type.GetType("System.String")),
                New System.Data.DataColumn("RDNo", System.Type.GetType("System.String"))})
        End With

        If PorC = 1 Then
            Cmd = " RdType = " & varRdType & " and FinancYear = '" & Trim(mseFinancYear.Text).Replace("'", "''") & "' and RDNo=" & SqlLiteral(mseRDNo.Text) & " and TypeNo = " & SqlLiteral(Trim(txtTypeNo.Text)) & " and invcode = " & SqlLiteral(Trim(txtInvCode.Text))
            ' Self-joins GoodRecDlvV so that RD holds documents whose IdBaseRD equals the RD_UID
            ' of the current document's rows, giving the documents that use this one as their
            ' base.
            Cmd = " select Distinct   RD.idRD 	From	GoodRecDlvV		GV  Join  ( 	Select	Distinct	FinancYear , TypeNo , RDNo , RDType , RecDlvTypeDsc , IdBaseRD , strDate, InvCode , AutoDocNo , UserCode, idRD 		From	GoodRecDlvV	  )			RD 	 On	GV.RD_UID	=	RD.IdBaseRD 	Where	GV.TypeNo	= " & dcmTypeNo.SelectedValue & "	And	GV.RDType	= " & varRdType & "	And	GV.FinancYear	= '" & mseFinancYear.Text.Replace("'", "''") & "'" & "	And	GV.RDNo	=	Isnull( " & SqlLiteral(mseRDNo.Text) & ", GV.RDNo ) " &
                                  "            And	GV.InvCode	=	Isnull( " & dcmInvCode.SelectedValue & ", GV.InvCode ) "

            Fnd = SQLLib.SelectX(Cmd)
            ' When nothing refers to this document, a single row with a null IdRD still describes
            ' the current document.
            If Fnd.Rows.Count = 0 Then

                Dim row As DataRow = DisArchDT.NewRow
                row = DisArchDT.NewRow
                row("IdRD") = Nothing
                row("BaseType") = varRdType

                row("TypeNo") = dcmTypeNo.SelectedValue
                row("FinancYear") = mseFinancYear.Text
                row("InvCode") = dcmInvCode.SelectedValue
                row("RDNo") = mseRDNo.Text

                DisArchDT.Rows.Add(row)
            Else
                For Each rws As DataRow In Fnd.Rows
                    ' Only rows whose idRD is nonzero after NullCheck with a default of 0 are
                    ' copied, each one tagged with the current type, year, inventory and number.
                    If NullCheck(rws.Item("idRD"), 0) <> 0 Then
                        Dim row As DataRow = DisArchDT.NewRow
                        row = DisArchDT.NewRow
                        row("IdRD") = rws("IdRD")
                        row("BaseType") = varRdType

                        row("TypeNo") = dcmTypeNo.SelectedValue
                        row("FinancYear") = mseFinancYear.Text
                        row("InvCode") = dcmInvCode.SelectedValue
                        row("RDNo") = mseRDNo.Text

                        DisArchDT.Rows.Add(row)
                    End If
                Next
            End If
        Else
            ' Row 0 is the header, so scanning starts at row 1. Column 26 wins over column 24,
            ' with BaseType 1 for column 26 and 3 for column 24, and an IdRD already in the table
            ' is skipped. For example, rows holding 15 (col 26), 15 (col 26) and 7 (col 24) give
            ' two rows: 15 with type 1 and 7 with type 3.
            If vsfGoodList.Rows > 1 Then
                For i = 1 To vsfGoodList.Rows - 1
                    If vsfGoodList.TextMatrix(i, 26) <> "" Or vsfGoodList.TextMatrix(i, 24) <> "" Then
                        Dim row As DataRow
                        Dim dv As DataRow() = DisArchDT.Select(IIf(vsfGoodList.TextMatrix(i, 26) <> "", "IdRD = " & vsfGoodList.TextMatrix(i, 26), "IdRD = " & vsfGoodList.TextMatrix(i, 24)))
                        If dv.Length = 0 Then
                            row = DisArchDT.NewRow
                            row("IdRD") = IIf(vsfGoodList.TextMatrix(i, 26) <> "", vsfGoodList.Item(i, 26), vsfGoodList.Item(i, 24))
                            row("BaseType") = IIf(vsfGoodList.TextMatrix(i, 26) <> "", 1, 3)

                            row("TypeNo") = vsfGoodList.Item(i, 1)
                            row("FinancYear") = vsfGoodList.Item(i, 2)
                            row("InvCode") = dcmInvCode.SelectedValue
                            row("RDNo") = vsfGoodList.Item(i, 3)

                            DisArchDT.Rows.Add(row)

                        End If
                    End If
                Next
            End If

        End If

        ' Marks the added rows as unchanged, so callers see no pending additions.
        DisArchDT.AcceptChanges()
        Return DisArchDT
    End Function
    Private Sub frmGoodInOut_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fillProviders()


        originalFormwidth = Me.Width

        ' Collapsed width is the form width minus the left panel plus 10; for example, 1000 − 300
        ' + 10 = 710.
        originalFormCollapsed = Me.Width - SplitMain.Panel1.Width + 10
        ChkBarcode.Checked = False

        txtGoodCode.AutoCompleteDataSource = DevTools.GoodTextSuggestTable
        txtGoodCode.AutoCompleteValueMember = "GoodCode"
        ' Column 5 (good code) edits through txtGoodCode, which suggests codes from the shared
        ' suggestion table.
        vsfGoodList.ColumnCollection(5).Editor = txtGoodCode


    End Sub

    ''' <summary>
    ''' On right-click, the edit items are enabled only in entry or edit mode, while Copy is not
    ''' toggled. The menu is then shown and kept as the grid's context menu.
    ''' </summary>
    Private Sub fgList_MouseClick(sender As Object, e As MouseEventArgs) Handles vsfGoodList.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If C_State = enmScreenState.EntryMode Or C_State = enmScreenState.EditMode Then
                MnuDel.Enabled = True
                MnuPaste.Enabled = True
                MnuAddRow.Enabled = True
                MnuCut.Enabled = True
                MnuUp.Enabled = True
                MnuDown.Enabled = True

            Else
                MnuDel.Enabled = False
                MnuPaste.Enabled = False
                MnuAddRow.Enabled = False
                MnuCut.Enabled = False
                MnuUp.Enabled = False
                MnuDown.Enabled = False
            End If
            MenuDoc.Show(vsfGoodList, System.Windows.Forms.Cursor.Position)
            MenuDoc.BringToFront()
            MenuDoc.Show(Cursor.Position)
            vsfGoodList.ContextMenuStrip = Me.MenuDoc
        End If
    End Sub


    Private Sub MnuUp_Click(sender As Object, e As EventArgs) Handles MnuUp.Click
        ' Scrolling up stops once the top visible row reaches 2.
        If vsfGoodList.TopRow > 2 Then vsfGoodList.TopRow = vsfGoodList.TopRow - 1
    End Sub

    Private Sub MnuDown_Click(sender As Object, e As EventArgs) Handles MnuDown.Click
        If vsfGoodList.TopRow < vsfGoodList.Rows Then vsfGoodList.TopRow = vsfGoodList.TopRow + 1
    End Sub


    Private Sub MnuAddRow_Click(sender As Object, e As EventArgs) Handles MnuAddRow.Click
        ' Inserts one empty row at the current row, only while the document is editable.
        If C_State = enmScreenState.EntryMode Or C_State = enmScreenState.EditMode Then AddNrowEmpty(vsfGoodList.Row, 1)
    End Sub
    Private Sub MnuCopy_Click(sender As Object, e As EventArgs) Handles MnuCopy.Click
        CopyRows()
    End Sub
    Private Sub MnuPaste_Click(sender As Object, e As EventArgs) Handles MnuPaste.Click
        If C_State = enmScreenState.EntryMode Or C_State = enmScreenState.EditMode Then
            ' Rows are renumbered after pasting, because pasted rows carry their old numbers.
            PastRows()
            InsertRowNumberOLE(vsfGoodList)
        End If
    End Sub
    Private Sub MnuDel_Click(sender As Object, e As EventArgs) Handles MnuDel.Click

        If C_State <> enmScreenState.EntryMode And C_State <> enmScreenState.EditMode Then Exit Sub

        If MsgBox("آيا حذف شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DelRows()
            ' Column 5 holds the good code, so if the last row still has one after deletion, a
            ' blank row is appended to keep an empty entry row at the bottom.
            If vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5) <> "" Then vsfGoodList.AddItem("")

            InsertRowNumberOLE(vsfGoodList)

        End If

    End Sub
    Private Sub MnuCut_Click(sender As Object, e As EventArgs) Handles MnuCut.Click
        If C_State <> enmScreenState.EntryMode And C_State <> enmScreenState.EditMode Then Exit Sub

        If MsgBox("آيا برش شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Copying happens before deletion so the clipboard still holds the removed rows.
            CopyRows()
            DelRows()
            If vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5) <> "" Then vsfGoodList.AddItem("")

            InsertRowNumberOLE(vsfGoodList)

        End If
    End Sub
    ''' <summary>
    ''' Copies the selected rows into CopyData, skipping column 0, so inner index 4 is grid column 5
    ''' (good code). It then puts the rows that have a good code on the clipboard as tab-separated
    ''' lines.
    ''' </summary>
    Public Sub CopyRows()

        CopyData.Clear()
        Dim rowIdx As Integer
        rowIdx = vsfGoodList.Selection.TopRow


        ' Rows are stored from index 0 relative to the selection top; for example, selected rows 3
        ' to 5 fill CopyData(0) to CopyData(2).
        While rowIdx <= vsfGoodList.Selection.BottomRow
            'Here I had created a new list object and added it to the data list
            CopyData.Add(New List(Of String)())
            For i As Integer = 1 To vsfGoodList.Cols - 1
                'Here I am Adding the selected cell values  for the current row to the current list
                CopyData(rowIdx - vsfGoodList.Selection.TopRow).Add(vsfGoodList.TextMatrix(rowIdx, i))
            Next
            rowIdx = rowIdx + 1
        End While


        ' The clipboard is cleared first, so copying only blank rows leaves it empty rather than
        ' keeping older content.
        Clipboard.Clear()
        rowIdx = 0
        Dim sb As New Text.StringBuilder()
        While rowIdx < CopyData.Count
            'For checking if the row is empty
            If CopyData(rowIdx)(4).Trim <> "" Then sb.AppendLine(String.Join(vbTab, CopyData(rowIdx)))
            rowIdx = rowIdx + 1
        End While

        'For checking if the data is empty(all data in the list is empty)
        If sb.ToString() <> "" Then Clipboard.SetText(sb.ToString())

    End Sub

    ''' <summary>
    ''' Removes the selected rows from the bottom up, so earlier indexes do not shift; for rows 3 to
    ''' 5 it removes 5, then 4, then 3.
    ''' </summary>
    Public Sub DelRows()
        Dim startRow, stopRow, r As Integer

        startRow = vsfGoodList.Selection.TopRow
        stopRow = vsfGoodList.Selection.BottomRow

        For r = stopRow To startRow Step -1
            vsfGoodList.RemoveItem(r)
        Next
    End Sub


End Class
