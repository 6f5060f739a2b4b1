' Lets the user search stored base documents of one base type, list the matching item rows, and
' return the chosen document either through shared fvp variables or as item rows appended to the
' caller's grid. The caller sets Srch_Type, BaseType and optionally OutList before the form loads.
' The Load handler reads configuration for that type, which hides or labels the filter controls
' and the grid columns. Command1_Click turns the filter controls into a WHERE clause, and GetData
' runs it against a view chosen by Srch_Type. cmdOK_Click then either copies the current row's key
' or sends each ticked row to a stored procedure and writes the rows it returns into OutList.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Imports DevExpress.XtraEditors

Friend Class frmBaseSearch

    ''' <summary>
    ''' Chooses the configuration query in Load, the view searched in Command1_Click, and whether
    ''' the ticked filter means CompFlag = 0 or FactNo IS Null; any value other than the three
    ''' handled cases makes Load close the form.
    ''' </summary>
    Public Srch_Type As enuSRCH_Type
    ''' <summary>
    ''' Concatenated unquoted into both the configuration query and the search filter, so it must be
    ''' set before Load and before the first search.
    ''' </summary>
    Public BaseType As Short
    ''' <summary>
    ''' Set by Command1_Click and read only by GetData; it names one of the SRCH_BaseSearch views.
    ''' </summary>
    Private TableName As String
    Private FieldCode As String
    Private FieldDesc As String
    Private RecCount As Integer
    ''' <summary>
    ''' Rebuilt from scratch on every search, beginning with the BaseType term, so earlier criteria
    ''' never carry over into the next search.
    ''' </summary>
    Private strFilter As String
    Public InvCode As String
    ''' <summary>
    ''' Built once in Load with a fixed column order. It is passed to SQL Server as a table-valued
    ''' parameter, which maps columns by position, so the order and types must stay in line with
    ''' dbo.RDTable.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' The grid that receives the returned item rows. It is used only when it is a
    ''' C1FlexGridClassic and the second option of ChkListAmount is ticked.
    ''' </summary>
    Public OutList As Object

    ''' <summary>
    ''' Column positions in dgList that cmdOK_Click and dgList_AfterEdit read through TextMatrix;
    ''' column 1 holds the tick box for each row.
    ''' </summary>
    Const clRowId As Short = 0
    Const clFlag As Short = 1
    Const clBaseYear As Short = 2
    Const clInvCode As Short = 3
    Const clBaseNo As Short = 4
    Const clSerialNo As Short = 5
    Const clstrBaseDate As Short = 6
    Const clDetailCode1 As Short = 7
    Const clDetailDesc1 As Short = 8
    Const clDetailCode2 As Short = 9
    Const clDetailDesc2 As Short = 10
    Const clGoodCode As Short = 11
    Const clGoodName As Short = 12
    Const clBatchYear As Short = 13
    Const clBatchNo As Short = 14
    Const clAmount As Short = 15
    Const clSecondAmount As Short = 16
    Const clRemain As Short = 17
    Const clBBaseNo As Short = 18
    Const clDescription As Short = 19

    Const clBaseName As Short = 20
    Const clBaseType As Short = 21
    Const clid As Short = 22
    Const clHid As Short = 23

    'Grid Constants
    Const clGRDRwId As Short = 0
    Const clGRDBaseTypeNo As Short = 1
    Const clGRDBaseYear As Short = 2
    Const clGRDBaseNo As Short = 3
    Const clGRDCompFlag As Short = 4
    Const clGRDBaseItemRow As Short = 5
    Const clGRDGoodCode As Short = 6
    Const clGRDGoodName As Short = 7
    Const clGRDBatchNo As Short = 8
    Const clGRDStock As Short = 9
    Const clGRDLogicalStock As Short = 10
    Const clGRDSecondAmount As Short = 11
    Const clGRDSecondUnit As Short = 12
    Const clGRDUnitsRatio As Short = 13
    Const clGRDAmount As Short = 14
    Const clGRDCountUnit As Short = 15
    Const clGRDcreditDate As Short = 16
    Const clGRDstrCreditDate As Short = 17
    Const clGRDBaseIdGRDB As Short = 18
    Const clGRDFee As Short = 19
    Const clGRDPrice As Short = 20
    Const clGRDItemDesc1 As Short = 21
    Const clGRDItemDesc2 As Short = 22
    Const clGRDItemDesc3 As Short = 23
    Const clGRDItemDesc4 As Short = 24
    Const clGRDItemDesc5 As Short = 25
    Const clGRDProdGoodCode As Short = 26
    Const clGRDProdBatchNo As Short = 27
    Const clGRDProdBatchYear As Short = 28
    Const clGRDRowDesc As Short = 29
    Const clGRDBaseID As Short = 30
    Const clGRDID As Short = 31
    Const clGRDBOMid As Short = 32
    Const clGRDItemRow As Short = 33
    Const clGRDBatchYear As Short = 34

    ''' <summary>
    ''' Returns True only when the query found rows. On an empty result the binding source still
    ''' gets the empty table, but adcHelp is not rebound and the captions are left unchanged.
    ''' </summary>
    Function GetData() As Boolean
        GetData = False
        Dim Sql As String
        ' The literal RowId and the constant bit Flag give the grid a row-number column and an
        ' editable tick column in front of the view's data.
        Sql = "Select  '' as RowId, Cast(0 AS bit)  As Flag, BaseYear,InvCode,BaseNo,SerialNo,strBaseDate,DetailCode1, DetailDesc1, " &
              "DetailCode2, DetailDesc2,GoodName,BatchYear,BatchNo,Amount,secondAmount,BBaseNo,Description,BaseType,Remain,GoodCode,id,HId,ItemRow " &
              " From " & TableName & " Where " & strFilter
        ' The search runs synchronously through the shared SQL helper, with a long timeout passed
        ' as its last argument.
        Dim TblUses As DataTable = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
        AdcHelpSource.DataSource = TblUses

        ' Stops before binding the grid, so the caller sees False and the previous grid contents
        ' stay visible.
        If AdcHelpSource.Count = 0 Then
            Exit Function
        End If

        adcHelp.BindingSource = AdcHelpSource
        ' Captions are set by position. Columns 11 and 17 keep the captions that come from the
        ' bound data, and column 20 may be renamed again by Load from the configured base name.
        dgList.ColumnCollection.Item(0).Caption = ""
        dgList.ColumnCollection.Item(1).Caption = ""
        dgList.ColumnCollection.Item(2).Caption = "سال"
        dgList.ColumnCollection.Item(3).Caption = "انبار"
        dgList.ColumnCollection.Item(4).Caption = "شماره"
        dgList.ColumnCollection.Item(5).Caption = "ش.سریال"
        dgList.ColumnCollection.Item(6).Caption = "تاریخ"
        dgList.ColumnCollection.Item(7).Caption = "تفضیل 1"
        dgList.ColumnCollection.Item(8).Caption = "شرح تفضیل 1"
        dgList.ColumnCollection.Item(9).Caption = "تفضیل 2"
        dgList.ColumnCollection.Item(10).Caption = "2 شرح تفضیل"
        dgList.ColumnCollection.Item(12).Caption = "کالا"
        dgList.ColumnCollection.Item(13).Caption = "سال سری ساخت"
        dgList.ColumnCollection.Item(14).Caption = "سری ساخت"
        dgList.ColumnCollection.Item(15).Caption = "مقداراصلی"
        dgList.ColumnCollection.Item(16).Caption = "مقدارفرعی"
        dgList.ColumnCollection.Item(18).Caption = "مبنا"
        dgList.ColumnCollection.Item(19).Caption = "شرح"
        dgList.ColumnCollection.Item(20).Caption = "نام مبنا"

        GetData = True

    End Function

    ''' <summary>
    ''' Runs the current search and switches the form between its browse state and its nothing-found
    ''' state. After a successful search the navigator shows the row count followed by the 1-based
    ''' current position.
    ''' </summary>
    Sub Description_Valid()
        If GetData() = True Then
            RecCount = adcHelp.BindingSource.Count
            BindingNavigatorPositionItem.Text = Space(25) & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
            ' The grid and the OK button are only enabled here; an empty result leaves them in
            ' whatever state they had and moves focus to Cancel.
            dgList.Enabled = True
            cmdOk.Enabled = True
            dgList.Focus()
        Else
            cmdCancel.Focus()
        End If
    End Sub

    Private Sub BaseDate1_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles BaseDate1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Hands the key to MoveHandleKey; the same pattern is used for the other plain input
        ' fields.
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub BaseDate2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles BaseDate2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub cmdHelp1_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdHelp1.Click
        ' A read-only detail code cannot be replaced from the lookup, so the button then does
        ' nothing.
        If DetailCode1.ReadOnly Then Exit Sub
        ' Opens the shared lookup for detail accounts, giving it the code and description boxes to
        ' work on.
        DscSrch(enmSearchCode.e_accDetail, DetailCode1, DetailDesc1, CallTypeEnum.e_Normal, "", enmSystemCode.e_None, 0, 0, DevTools.DataLoadType.Common)
        DetailCode1.Focus()
    End Sub

    Private Sub cmdHelp2_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdHelp2.Click
        If DetailCode2.ReadOnly Then Exit Sub
        DscSrch(enmSearchCode.e_accDetail, DetailCode2, DetailDesc2, CallTypeEnum.e_Normal, "", enmSystemCode.e_None, 0, 0, DevTools.DataLoadType.Common)
    End Sub

    Private Sub cmdHelp3_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdHelp3.Click
        DscSrch(enmSearchCode.e_GoodName, txtGoodCode, txtGoodName, CallTypeEnum.e_Normal, "", enmSystemCode.e_None, 0, 0, DevTools.DataLoadType.Common)
        txtGoodCode.Focus()
    End Sub
    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click
        ' Builds the WHERE clause in a fixed order; each optional filter adds an AND term only
        ' when its control has a value.
        strFilter = "BaseType = " & BaseType

        ' The dates are converted by DtoN and inlined without quotes, so both boxes must hold
        ' dates it can convert. The range is inclusive at both ends.
        strFilter = strFilter & "  AND BaseDate Between " & DtoN(BaseDate1.Text) & " AND " & DtoN(BaseDate2.Text)

        ' Free text is matched as a substring, and single quotes are doubled to keep the literal
        ' intact; for example O'12 becomes SerialNo Like '%O''12%'.
        If serialNo.Text <> "" Then strFilter = strFilter & " AND  SerialNo Like '%" & Replace(Trim(serialNo.Text), "'", "''") & "%'"
        If Description.Text <> "" Then strFilter = strFilter & " AND  Description Like '%" & Replace(Trim(Description.Text), "'", "''") & "%'"

        ' The referenced-base filter applies only when Load left the base-number box visible, that
        ' is, when the type's BaseFlag is set.
        If txtBaseNo.Visible And txtBaseNo.Text <> "" Then
            strFilter = strFilter & " AND BBaseYear = " & Val(txtBaseYear.Text) & " AND BBaseNo = " & Val(txtBaseNo.Text)
        End If
        ' Val returns 0 for empty or non-numeric text, so zero means no filter on that detail
        ' code.
        If Val(DetailCode1.Text) <> 0 Then strFilter = strFilter & " AND DetailCode1 = " & Val(DetailCode1.Text)
        If Val(DetailCode2.Text) <> 0 Then strFilter = strFilter & " AND DetailCode2 = " & Val(DetailCode2.Text)
        If txtGoodCode.Text <> "" Then strFilter = strFilter & " AND GoodCode = '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "' "

        ' The same check box means different things per search type: not yet completed (CompFlag =
        ' 0) for base-and-state searches, and not yet invoiced (FactNo IS Null) for invoice
        ' searches.
        If chkFact.Visible And chkFact.CheckState = System.Windows.Forms.CheckState.Checked Then
            If Srch_Type = enuSRCH_Type.e_BaseAndState Then
                strFilter = strFilter & " AND CompFlag = 0 "
            Else
                strFilter = strFilter & " AND FactNo IS  Null "
            End If
        End If
        ' Sales and purchase share one view and are told apart by the RDType term added here.
        Select Case Srch_Type
            Case enuSRCH_Type.e_BaseAndState
                TableName = "SRCH_BaseSearch_V3"
            Case enuSRCH_Type.e_InvoiceSales
                TableName = "SRCH_BaseSearch_V1"
                strFilter = strFilter & "  AND RDType =  1"

            Case enuSRCH_Type.e_InvoicePurchase
                TableName = "SRCH_BaseSearch_V1"
                strFilter = strFilter & "  AND RDType =  2"

        End Select

        ' TableName and strFilter are both complete at this point, and GetData reads them from the
        ' fields.
        Description_Valid()

    End Sub

    Private Sub Command1_Enter(eventSender As Object, eventArgs As EventArgs) Handles Command1.Enter
        ' Entering the search button hides every lookup button, because each one belongs only to
        ' its own input field.
        cmdHelp1.Visible = False
        cmdHelp2.Visible = False
        cmdHelp3.Visible = False
    End Sub

    Private Sub Description_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Description.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub DetailCode1_Enter(eventSender As Object, eventArgs As EventArgs) Handles DetailCode1.Enter
        ' Shows the F2 hint in the status ribbon and only the lookup button for this field.
        RearangeStatusRibbon("F2: جستجو روي شرح حساب")
        cmdHelp1.Visible = True
        cmdHelp2.Visible = False
        cmdHelp3.Visible = False

        DetailCode1.Focus()
        DetailCode1.SelectAll()
    End Sub
    Private Sub DetailCode1_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles DetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 opens the same lookup as clicking the button.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            cmdHelp1_Click(cmdHelp1, New EventArgs())
        End If
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter is turned into a Down-arrow keystroke so that the user can move through the
            ' fields with Enter.
            System.Windows.Forms.SendKeys.Send("{DOWN}")
        End If
    End Sub

    Private Sub DetailCode1_Leave(eventSender As Object, eventArgs As EventArgs) Handles DetailCode1.Leave
        ' Passes the typed code and its description box to RetDetailAcc when the field loses
        ' focus, then hides every lookup button.
        RetDetailAcc(DetailCode1.Text, DetailDesc1.Text)
        cmdHelp1.Visible = False
        cmdHelp2.Visible = False
        cmdHelp3.Visible = False
    End Sub

    Private Sub DetailCode2_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Enter
        RearangeStatusRibbon("F2: جستجو روي شرح حساب")
        cmdHelp1.Visible = False
        cmdHelp2.Visible = True
        cmdHelp3.Visible = False
        DetailCode2.Focus()
        DetailCode2.SelectAll()
    End Sub
    Private Sub DetailCode2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            cmdHelp2_Click(cmdHelp2, New EventArgs())
        End If
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{DOWN}")
        End If
    End Sub

    Private Sub DetailCode2_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Leave
        RetDetailAcc(DetailCode2.Text, DetailDesc2.Text)
        cmdHelp1.Visible = False
        cmdHelp2.Visible = False
        cmdHelp3.Visible = False
    End Sub

    Private Sub dgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Treats Return in the result grid as pressing OK.
        If e.KeyCode = Keys.Return Then
            cmdOK_Click(cmdOk, New EventArgs())
        End If
    End Sub

    Private Sub frmBaseSearch_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Both the form preparation done by CFP and the default date range, from the start of the
        ' financial year to sdate(), are in place before the user can search.
        CFP(Me)

        BaseDate1.Text = NtoD(objYear.StartDate)
        BaseDate2.Text = sdate()

        Dim SQL As String
        ' Reads one configuration row for the search type. For invoice searches it comes from
        ' GoodRDType, filtered by RDType 1 or 2 and by BaseType; for base-and-state searches it
        ' comes from BaseType.
        Select Case Srch_Type
            Case enuSRCH_Type.e_InvoiceSales '1
                ' isnull turns a missing detail type into 0, which the later flag tests treat as
                ' off.
                SQL = " select  0 as flag, BaseFlag , BaseName , isnull(detailNo,0) as DetailFlag1 , DetailName AS  DetailName1 , " &
                     "isnull(PrjDetailType,0) as DetailFlag2 , PrjDetailName as DetailName2,GoodCode,Remain,GoodCode" &
                     " from GoodRDType where rdtype = 1  and RecDlvType = " & BaseType
                chkFact.Visible = True

            Case enuSRCH_Type.e_InvoicePurchase
                SQL = " select  0 as flag,BaseFlag , BaseName , isnull(detailNo,0) as DetailFlag1 , DetailName AS  DetailName1 , " &
                      "isnull(PrjDetailType,0) as DetailFlag2 , PrjDetailName as DetailName2,GoodCode,Remain,GoodCode" &
                      " from GoodRDType where rdtype = 2  and RecDlvType = " & BaseType
                chkFact.Visible = True
            Case enuSRCH_Type.e_BaseAndState
                SQL = " select  0 as flag,*  from BaseType  where TypeNo = " & BaseType
                chkFact.Visible = True
                ' For base-and-state searches the check box caption changes, because the filter it
                ' drives there is CompFlag rather than FactNo.
                chkFact.Text = "تكميل نشده"
            Case Else
                ' Closes the form during Load for any unsupported search type, and returns before
                ' any other setup runs.
                Me.Close()
                Exit Sub
        End Select
        adcBaseType.DataSource = SQLLib.SelectX(SQL, Nothing, "", True, 0, 200, False, False, 3600)
        With adcBaseType
            ' Only the first configuration row is used. If there is none, every field stays
            ' visible and keeps its designer caption.
            If .Count > 0 Then
                If .Item(0).Item("BaseFlag") Then
                    lblBaseName.Text = .Item(0).Item("BaseName")
                    Me.dgList.ColumnCollection.Item(20).Caption = Trim(CStr(.Item(0).Item("BaseName")))
                Else
                    ' Hiding the base year and number boxes also turns off the BBaseYear/BBaseNo
                    ' filter, because Command1_Click checks txtBaseNo.Visible.
                    txtBaseYear.Visible = False
                    txtBaseNo.Visible = False
                    lblBaseName.Visible = False
                End If


                ' NullCheck with a False default lets a NULL detail flag hide the first detail
                ' group instead of raising an error.
                If NullCheck(.Item(0).Item("DetailFlag1"), False) Then
                    DetailName1.Text = .Item(0).Item("DetailName1")
                Else
                    DetailName1.Visible = False
                    DetailCode1.Visible = False
                    DetailDesc1.Visible = False
                End If


                If .Item(0).Item("DetailFlag2") Then
                    DetailName2.Text = .Item(0).Item("DetailName2")
                Else
                    DetailName2.Visible = False
                    DetailCode2.Visible = False
                    DetailDesc2.Visible = False
                End If
            End If
        End With
        ' The detail column captions follow the labels even when those labels were hidden above.
        Me.dgList.ColumnCollection.Item(7).Caption = DetailName1.Text
        Me.dgList.ColumnCollection.Item(8).Caption = DetailName2.Text

        dt = New DataTable
        ' Column names, order and types here form the row shape of dbo.RDTable that cmdOK_Click
        ' sends to the stored procedure.
        dt.Columns.Add("RDType", GetType(Integer))
        dt.Columns.Add("FinancYear", GetType(String))
        dt.Columns.Add("InvCode", GetType(String))
        dt.Columns.Add("GoodCode", GetType(String))
        dt.Columns.Add("GoodName", GetType(String))
        dt.Columns.Add("Amount", GetType(Decimal))
        dt.Columns.Add("SecondAmount", GetType(Decimal))
        dt.Columns.Add("RowDesc", GetType(String))
        dt.Columns.Add("BaseNo", GetType(Integer))
        dt.Columns.Add("BaseYear", GetType(String))
        dt.Columns.Add("BaseTypeNo", GetType(Integer))
        dt.Columns.Add("BaseItemID", GetType(String))
        dt.Columns.Add("BaseItemRow", GetType(Integer))
        dt.Columns.Add("ItemRow", GetType(Integer))
        dt.Columns.Add("idBaseRD", GetType(String))
        dt.Columns.Add("BaseType", GetType(Integer))
        dt.Columns.Add("BaseInv", GetType(Integer))
        dt.Columns.Add("BatchNo", GetType(Integer))
        dt.Columns.Add("BatchYear", GetType(String))
        dt.Columns.Add("prodGoodCode", GetType(Integer))
        dt.Columns.Add("prodBatchYear", GetType(String))
        dt.Columns.Add("prodBatchNo", GetType(Integer))
        dt.Columns.Add("LcnCodeS", GetType(String))
        dt.Columns.Add("Fee", GetType(Decimal))
        dt.Columns.Add("Price", GetType(Decimal))
        dt.Columns.Add("stock", GetType(Decimal))
        dt.Columns.Add("CompeletedAmount", GetType(Decimal))
        dt.Columns.Add("CountUnit", GetType(String))
        dt.Columns.Add("batchDsc", GetType(String))
        dt.Columns.Add("UID", GetType(String))

        ' By default the first option is selected, so OK returns only the current document's key
        ' unless the user switches to the item-copy option.
        ChkListAmount.SetItemCheckState(0, CheckState.Checked)
        ChkListAmount.SetItemCheckState(1, CheckState.Unchecked)
        TxtMinExpDays.BringToFront()
        TxtMaxExpDays.BringToFront()
        ' The expiry-day boxes are stacked 35 pixels above the option list and brought to the
        ' front so that they are not covered.
        TxtMinExpDays.Top = ChkListAmount.Top - 35
        TxtMaxExpDays.Top = ChkListAmount.Top - 35
        ' The warehouse combo is bound only when the Inventory query returns rows. Its
        ' SelectedValue becomes the InvCode of every row sent to the stored procedure.
        Dim dt1 As DataTable = SQLLib.UseX("Inventory", "", Nothing, "", 0, 200, False, 3600)
        If dt1.Rows.Count > 0 Then
            CmbInv.DataSource = dt1
        End If
        ' Grid columns 21 to 23 are hidden from the user but can still be read through TextMatrix,
        ' as cmdOK_Click does for id and HId.
        dgList.ColHidden(21) = True
        dgList.ColHidden(23) = True
        dgList.ColHidden(22) = True

    End Sub

    Private Sub dgList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        dgList.Refresh()

    End Sub

    Private Sub dgList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' With no FieldCode set, a double click does nothing.
        If Trim(FieldCode) = "" Then Exit Sub

        ' Reads the first bound row, not the current one. Focusing MidWay then closes the form
        ' through its Enter handler.
        fvpCode = adcHelp.BindingSource.Item(0).Item(FieldCode)
        fvpDesc = adcHelp.BindingSource.Item(0).Item(FieldDesc)
        MidWay.Focus()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' An empty list shows a message and keeps the form open; every other path below ends by
        ' closing it.
        If adcHelp.BindingSource.Count <= 0 Then
            MsgBox("ليست خالي است", MsgBoxStyle.OkOnly)
        Else
            Dim ItmRw As Integer
            Dim ItmRw_LastItem As Integer
            Dim OutRw As Integer
            Dim rowData As DataRow
            Dim pr() As SqlParameter
            Dim rdItem, dtSrc As DataTable

            Me.Cursor = Cursors.WaitCursor
            ' First option: return only the current row's year, number and warehouse, with a NULL
            ' warehouse returned as 0.
            If ChkListAmount.GetItemChecked(0) Then
                fvpBaseYear = adcHelp.BindingSource.Current.Item("BaseYear")
                fvpBaseNo = adcHelp.BindingSource.Current.Item("BaseNo")
                fvpInvCode = IIf(IsDBNull(adcHelp.BindingSource.Current.Item("InvCode")), 0, adcHelp.BindingSource.Current.Item("InvCode"))
            Else
                ' Second option: only a C1FlexGridClassic target is filled. With any other OutList
                ' nothing is copied, but the form still closes.
                If TypeOf (OutList) Is C1.Win.C1FlexGrid.Classic.C1FlexGridClassic Then
                    Dim mOutList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = OutList
                    ItmRw_LastItem = dgList.Rows - 1
                    ' Row 0 is the header, so data rows run from 1 to Rows - 1. Each row ticked in
                    ' column 1 is handled on its own through one stored-procedure call.
                    For ItmRw = 1 To ItmRw_LastItem
                        If dgList.TextMatrix(ItmRw, 1) Then
                            ' dt is cleared for each ticked row, so each call carries exactly one
                            ' row.
                            dt.Clear()
                            dt.BeginLoadData()
                            rowData = dt.NewRow
                            ' Only the good, amount, base and warehouse fields carry real values;
                            ' every other column is filled with a zero or empty default so that
                            ' the row matches the table type.
                            rowData.Item("RDType") = 0
                            rowData.Item("FinancYear") = objYear.financyear
                            rowData.Item("InvCode") = CmbInv.SelectedValue
                            rowData.Item("GoodCode") = dgList.TextMatrix(ItmRw, clGoodCode)
                            rowData.Item("GoodName") = dgList.TextMatrix(ItmRw, clGoodName)
                            ' The row's Remain column is sent as the requested amount.
                            rowData.Item("Amount") = dgList.TextMatrix(ItmRw, clRemain)
                            rowData.Item("SecondAmount") = 0
                            rowData.Item("RowDesc") = ""
                            rowData.Item("BaseNo") = dgList.TextMatrix(ItmRw, clBaseNo)
                            rowData.Item("BaseYear") = dgList.TextMatrix(ItmRw, clBaseYear)
                            rowData.Item("BaseTypeNo") = dgList.TextMatrix(ItmRw, clBaseType)
                            rowData.Item("BaseItemID") = 0
                            rowData.Item("BaseItemRow") = 0
                            rowData.Item("ItemRow") = 0
                            rowData.Item("idBaseRD") = 0
                            rowData.Item("BaseType") = 0
                            rowData.Item("BaseInv") = 0
                            rowData.Item("BatchNo") = 0
                            rowData.Item("BatchYear") = ""
                            rowData.Item("prodGoodCode") = 0
                            rowData.Item("prodBatchYear") = ""
                            rowData.Item("prodBatchNo") = 0
                            rowData.Item("LcnCodeS") = ""
                            rowData.Item("Fee") = 0
                            rowData.Item("Price") = 0
                            rowData.Item("stock") = 0
                            rowData.Item("CompeletedAmount") = 0
                            rowData.Item("CountUnit") = ""
                            rowData.Item("batchDsc") = ""
                            rowData.Item("UID") = ""

                            dt.Rows.Add(rowData)
                            dt.AcceptChanges()
                            ReDim pr(3)
                            pr(0) = New SqlClient.SqlParameter("@RDDate", SqlDbType.VarChar, 10)
                            pr(0).Value = curDate
                            pr(1) = New SqlClient.SqlParameter("@ExpMinDays", SqlDbType.Int)
                            ' An empty expiry-day box is sent as NULL rather than 0.
                            pr(1).Value = IIf(TxtMinExpDays.Text = "", DBNull.Value, Val(TxtMinExpDays.Text))
                            pr(2) = New SqlClient.SqlParameter("@ExpMaxDays", SqlDbType.Int)
                            pr(2).Value = IIf(TxtMaxExpDays.Text = "", DBNull.Value, Val(TxtMaxExpDays.Text))
                            pr(3) = New SqlClient.SqlParameter("@RDItems", SqlDbType.Structured)
                            pr(3).TypeName = "dbo.RDTable"
                            pr(3).Value = dt

                            ' An empty table whose columns are the ones read back from the result
                            ' rows below; it is passed to ReadSQLTableValue together with the
                            ' call.
                            rdItem = New DataTable
                            rdItem.Columns.Add("BaseItemID", GetType(Long))
                            rdItem.Columns.Add("idBaseRD", GetType(Long))
                            rdItem.Columns.Add("GoodCode", GetType(String))
                            rdItem.Columns.Add("Amount", GetType(Double))
                            rdItem.Columns.Add("stock", GetType(Double))
                            rdItem.Columns.Add("SecondAmount", GetType(Double))
                            rdItem.Columns.Add("BatchNo", GetType(Integer))
                            rdItem.Columns.Add("BatchYear", GetType(String))
                            rdItem.Columns.Add("BaseItemRow", GetType(Integer))
                            rdItem.Columns.Add("ItemRow", GetType(Integer))
                            rdItem.Columns.Add("batchDsc", GetType(String))
                            rdItem.Columns.Add("UID", GetType(String))

                            rdItem.AcceptChanges()

                            dtSrc = ReadSQLTableValue(MyCn, "TabletSPGetRDItemsAmountExp", pr, CommandType.StoredProcedure, rdItem)
                            If dtSrc.Rows.Count > 0 Then
                                ' Writing starts at the receiving grid's last existing row and
                                ' appends one new row before each write, so one spare row always
                                ' stays below the data. For example, with a header and one blank
                                ' row (Rows = 2), two result rows fill rows 1 and 2, and OutRw
                                ' ends at 3, the new trailing row.
                                OutRw = mOutList.Rows - 1

                                ' Each result row from the procedure becomes one line in the
                                ' receiving grid; base type, year, number, good, id and HId are
                                ' copied from the ticked search row.
                                For Each rowData In dtSrc.Rows
                                    mOutList.AddItem(CStr(mOutList.Rows))
                                    mOutList.TextMatrix(OutRw, 0) = OutRw
                                    mOutList.TextMatrix(OutRw, 1) = dgList.TextMatrix(ItmRw, clBaseType)
                                    mOutList.TextMatrix(OutRw, 5) = NullCheck(rowData.Item("ItemRow"), 0)
                                    mOutList.TextMatrix(OutRw, 2) = dgList.TextMatrix(ItmRw, clBaseYear)
                                    mOutList.TextMatrix(OutRw, 3) = dgList.TextMatrix(ItmRw, clBaseNo)
                                    mOutList.TextMatrix(OutRw, 6) = dgList.TextMatrix(ItmRw, clGoodCode)
                                    mOutList.TextMatrix(OutRw, 7) = dgList.TextMatrix(ItmRw, clGoodName)

                                    mOutList.TextMatrix(OutRw, 30) = dgList.TextMatrix(ItmRw, clid)
                                    mOutList.TextMatrix(OutRw, 18) = dgList.TextMatrix(ItmRw, clHid)

                                    mOutList.TextMatrix(OutRw, 11) = NullCheck(rowData.Item("SecondAmount"), 0)
                                    mOutList.TextMatrix(OutRw, 14) = NullCheck(rowData.Item("Amount"), 0)
                                    ' Column 4 is set to False on every copied line.
                                    mOutList.TextMatrix(OutRw, 4) = False

                                    ' Batch number, batch year and batch description are written
                                    ' only when the receiving grid shows its batch column. A
                                    ' missing batch number becomes -1.
                                    If Not mOutList.ColHidden(8) Then
                                        mOutList.TextMatrix(OutRw, 8) = NullCheck(rowData.Item("BatchNo"), -1)
                                        mOutList.TextMatrix(OutRw, 34) = NullCheck(rowData.Item("BatchYear"), "")
                                        mOutList.TextMatrix(OutRw, 9) = NullCheck(rowData.Item("batchDsc"), "")
                                    End If

                                    mOutList.TextMatrix(OutRw, 29) = NullCheck(rowData.Item("UID"), "")
                                    OutRw = OutRw + 1
                                Next
                            End If

                        End If
                    Next

                    ' OutRw stays 0 when no call returned rows, so this block runs only after at
                    ' least one line was written.
                    If OutRw > 1 Then
                        DetailCode1.Text = NullCheck(adcHelp.BindingSource.Current("DetailCode1"), 0)
                        DetailCode2.Text = NullCheck(adcHelp.BindingSource.Current("DetailCode2"), 0)
                        DetailDesc1.Text = NullCheck(adcHelp.BindingSource.Current("DetailDesc1"), "")
                        DetailDesc2.Text = NullCheck(adcHelp.BindingSource.Current("DetailDesc2"), "")
                        ' The spare trailing row takes the type and year of the line above and the
                        ' current document's number. It is then made the current row and editing
                        ' is finished, so the receiving grid registers the change.
                        mOutList.TextMatrix(OutRw, 1) = mOutList.TextMatrix(OutRw - 1, 1)
                        mOutList.TextMatrix(OutRw, 2) = mOutList.TextMatrix(OutRw - 1, 2)
                        mOutList.Row = OutRw
                        mOutList.TextMatrix(OutRw, 3) = adcHelp.BindingSource.Current("BaseNo")
                        mOutList.FinishEditing()
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Cancel clears the shared lookup results so that the caller sees nothing selected; OK
        ' does not touch fvpCode or fvpDesc.
        fvpCode = 0
        fvpDesc = ""
        fvpCond = ""
        Me.Close()
    End Sub

    Private Sub adcHelp_Reposition()
        ' Shows the row count followed by the 1-based position, in the same form as
        ' Description_Valid.
        adcHelp.Text = Space(25) & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
    End Sub

    Private Sub MidWay_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MidWay.Enter
        ' Focus reaching MidWay closes the form; the double-click handler uses this to finish
        ' after storing its result.
        Me.Close()
    End Sub

    Private Sub SerialNo_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles serialNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub txtGoodCode_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtGoodCode.Enter
        cmdHelp1.Visible = False
        cmdHelp2.Visible = False
        ' Entering the good code shows only the goods lookup button; F2 in this box opens the same
        ' lookup.
        cmdHelp3.Visible = True

    End Sub
    Private Sub txtGoodCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            cmdHelp3_Click(cmdHelp3, New EventArgs())
        End If
    End Sub

    Private Sub txtGoodCode_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtGoodCode.Leave
        cmdHelp1.Visible = False
        cmdHelp2.Visible = False
        cmdHelp3.Visible = False

    End Sub


    ''' <summary>
    ''' Makes the option list behave like radio buttons: checking one option unchecks all the
    ''' others. Unchecking the only checked option leaves none checked, and OK then takes the
    ''' item-copy path.
    ''' </summary>
    Private Sub CheckedListBox_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ChkListAmount.ItemCheck
        If e.NewValue = CheckState.Checked Then
            For i As Integer = 0 To ChkListAmount.Items.Count - 1
                If i <> e.Index Then
                    ' Unchecking raises ItemCheck again, but with an Unchecked NewValue, so it
                    ' stops there and does not recurse.
                    ChkListAmount.SetItemChecked(i, False)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Keeps all ticked rows on the same pair of detail codes. A newly edited tick is undone when
    ''' its DetailCode1 or DetailCode2 differs from those of the first other ticked row.
    ''' </summary>
    Private Sub dgList_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles dgList.AfterEdit
        Dim BaseItem, BaseItemCountUnit As String
        Dim i As Integer
        Dim CheckForFind As Boolean
        If e.Col = 1 Then
            i = 1
            CheckForFind = False
            ' Scans from row 1 for the first ticked row other than the edited one. Because i is
            ' incremented after a match, the matching row is i - 1.
            Do While i < dgList.Rows And CheckForFind = False
                If Not i = e.Row And dgList.Item(i, 1) = True Then
                    CheckForFind = True
                End If
                i = i + 1
            Loop
            ' If no other row is ticked, any edit is accepted. The check also tests CheckForFind,
            ' because a match on the last row also leaves i equal to Rows.
            If CheckForFind = False And i = dgList.Rows Then
                Exit Sub
            End If

            i = i - 1
            BaseItem = Trim(dgList.TextMatrix(i, clDetailCode1))
            BaseItemCountUnit = Trim(dgList.TextMatrix(i, clDetailCode2))

            ' Example: row 2 is ticked with codes 100 and 7, and the user ticks row 4 with 100 and
            ' 8. The scan stops at row 2, the first codes match, the second ones differ, and row 4
            ' is unticked.
            If dgList.TextMatrix(e.Row, clDetailCode1) <> BaseItem Then
                dgList.Item(e.Row, 1) = False
                Exit Sub
            End If
            If dgList.TextMatrix(e.Row, clDetailCode2) <> BaseItemCountUnit Then
                dgList.Item(e.Row, 1) = False
                Exit Sub
            End If
        End If
    End Sub
End Class
