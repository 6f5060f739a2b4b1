''' <summary>
''' Search dialogs and callers exchange results through these shared fields. The helpers here read
''' them after ShowDialog returns. Only fvpInvCode (in BaseSearch and NestedBaseSearch) and fvpCode
''' (in srchDescPublic) are reset before a search.
''' </summary>
Friend Module Dsc_Srch

    ''' <summary>
    ''' BaseSearch and NestedBaseSearch read these after their dialogs close. A nonzero fvpBaseNo
    ''' means a base was picked; although it is a String, it is compared with 0 as a number.
    ''' </summary>
    Public fvpBaseYear, fvpBaseNo As String
    Public fvpInvCode, fvpInvCode2 As Short
    Public classDefault() As String
    ''' <summary>
    ''' fvpCode and fvpDesc carry the picked code and description back to SearchCatSpec,
    ''' srchDescPublic and DscSrch. DscSrch fills fvpCond from its Cond argument before its dialog
    ''' opens.
    ''' </summary>
    Public fvpCode, fvpDesc, fvpCond, BackCallQuery As String
    Public strMoveFilterRet As String
    Public FirstLastRet As Boolean
    Public condRet As String
    Public fvpTemp As Integer
    ''' <summary>
    ''' srchDescPublic copies its search code here before it calls outcall.
    ''' </summary>
    Public SrchCode As Short
    Public ProdBasetypeNo, ProdFinancyear, ProdRDBaseno, ProdBatchNo As Integer
    Public ProdBaseDesc1, ProdBaseDesc2 As String
    Public glbintChapFile As String

    Public Sub SearchCatSpec(ByRef objFieldCode As String, ByRef objFieldName As String)
        ' Errors raised while the form runs are skipped. The out arguments still receive fvpCode
        ' and fvpDesc, which this method does not clear, so they may hold values from an earlier
        ' search.
        On Error Resume Next
        Dim f_SearchCatSpecKalaha As New frmSearchCatSpecKalaha : f_SearchCatSpecKalaha.ShowDialog()
        objFieldCode = fvpCode : objFieldName = fvpDesc
    End Sub


    Public Sub BaseSearch(ByRef pSrch_Type As JMPUB.Pub1.enuSRCH_Type, _
                          ByRef pBaseType As Short, _
                          ByRef pBaseDesc As String, _
                          Optional ByRef OutBaseYear As String = "", _
                          Optional ByRef OutBaseNo As System.Windows.Forms.TextBox = Nothing, _
                          Optional ByRef pDetailCode1 As Integer = -1, _
                          Optional ByRef pDetailCode2 As Integer = -1, _
                          Optional ByRef pInvCode As Short = 0, _
                          Optional ByRef pOutList As Object = Nothing)


        Dim f_BaseSearch As New frmBaseSearch
        fvpInvCode = 0
        With f_BaseSearch
            .Srch_Type = pSrch_Type
            .BaseType = pBaseType
            .OutList = pOutList
            .Text = "جستجو روي " & pBaseDesc

            ' -1 marks a detail code that was not passed. A passed code is shown in the dialog and
            ' locked read-only.
            If pDetailCode1 > -1 Then
                .DetailCode1.Text = pDetailCode1
                .DetailCode1.ReadOnly = True
            End If
            If pDetailCode2 > -1 Then
                .DetailCode2.Text = pDetailCode2
                .DetailCode2.ReadOnly = True
            End If

            .ShowDialog()
            ' Detail codes go back to the caller after the dialog closes. Val of an empty box is
            ' 0, so clearing DetailCode1 in the dialog sets pDetailCode1 to 0, not -1.
            If Val(.DetailCode1.Text) > -1 Then pDetailCode1 = Val(.DetailCode1.Text)
            If Val(.DetailCode2.Text) > -1 Then pDetailCode2 = Val(.DetailCode2.Text)
        End With
        ' Year, number and inventory code are written back only when a base was chosen. OutBaseNo
        ' must be supplied for this to work.
        If fvpBaseNo <> 0 Then
            OutBaseYear = fvpBaseYear
            OutBaseNo.Text = fvpBaseNo
            pInvCode = fvpInvCode
        End If
    End Sub

    Public Sub NestedBaseSearch(ByRef pSrch_Type As JMPUB.Pub1.enuSRCH_Type, _
                          ByRef pBaseType As Short, _
                          ByRef pBaseDesc As String, _
                          Optional ByRef pOutYear As System.Windows.Forms.TextBox = Nothing, _
                          Optional ByRef pOutList As Object = Nothing, _
                          Optional ByRef pDetailCode1 As Integer = -1, _
                          Optional ByRef pDetailCode2 As Integer = -1, _
                          Optional ByVal pInvCode As TextBox = Nothing, _
                          Optional ByRef pGoodCodeLock As Boolean = False, _
                          Optional ByRef pParent As Short = 1, _
                          Optional ByRef pLockPassedDetails As Boolean = False, _
                          Optional ByRef pAllowDifferentDet1 As Boolean = True, _
                          Optional ByRef pAllowDifferentDet2 As Boolean = True, _
                          Optional ByRef pMInvcode As String = "")

        Dim f_BaseSearchNested As New frmBaseSearchNested
        ' Reset so an inventory code from an earlier search is not returned.
        fvpInvCode = 0
        With f_BaseSearchNested
            .allowDifferentDet1 = pAllowDifferentDet1
            .allowDifferentDet2 = pAllowDifferentDet2
            .Srch_Type = pSrch_Type
            .BaseType = pBaseType
            .ParentForm_Renamed = pParent
            .InvCode = pMInvcode

            .Text = "جستجو روي " & pBaseDesc
            If Not pInvCode Is Nothing Then
                ' The inventory list is filled only when the caller passes an inventory box. A
                ' nonempty box preselects its value and disables the list, so the user cannot
                ' change it.
                .dcmInvCode.DataSource = JMPUB.SQLLib.UseX("Inventory")
                If pInvCode.Text <> "" Then
                    .dcmInvCode.SelectedValue = CInt(pInvCode.Text)
                    .dcmInvCode.Enabled = False
                End If
            End If
            .OutList = pOutList
            If pDetailCode1 > -1 Then
                .DetailCode1.Text = pDetailCode1
                ' A detail code is locked only when pLockPassedDetails is set and the code is
                ' nonzero, so a passed 0 stays editable.
                If pLockPassedDetails And pDetailCode1 <> 0 Then
                    .DetailCode1.ReadOnly = True
                End If
            End If
            If pDetailCode2 > -1 Then
                .DetailCode2.Text = pDetailCode2
                If pLockPassedDetails And pDetailCode2 <> 0 Then
                    .DetailCode2.ReadOnly = True
                End If
            End If
            ' pGoodCodeLock decides which of the two Command1 buttons is shown: False shows index
            ' 1 and True shows index 0.
            If pGoodCodeLock = False Then
                .Command1(1).Visible = True
                .Command1(0).Visible = False
            Else
                .Command1(1).Visible = False
                .Command1(0).Visible = True
            End If
            .ShowDialog()
        End With
        ' Unlike BaseSearch, this method does not copy detail codes back. The inventory code is
        ' written whenever it is nonzero, even if no base was chosen.
        If Not fvpBaseNo = 0 Then
            pOutYear.Text = fvpBaseYear
            pOutList.Text = fvpBaseNo
            If Not fvpInvCode = 0 Then
                pInvCode.Text = fvpInvCode
            End If
        Else
            If Not fvpInvCode = 0 Then
                pInvCode.Text = fvpInvCode
            End If
        End If
    End Sub

    Public Sub srchDescPublic(ByRef Srch_Code As JMPUB.Pub1.enmSearchCode, _
                             Optional ByRef OutCode2 As System.Windows.Forms.TextBox = Nothing, _
                             Optional ByRef OutDesc As System.Windows.Forms.TextBox = Nothing, _
                             Optional ByRef pformShowFlag As Boolean = True)


        SrchCode = Srch_Code
        Dim strcode As String = ""
        fvpCode = 0
        ' TypeOf on Nothing is False, so with no OutCode2 strcode stays "".
        If TypeOf (OutCode2) Is TextBox Then strcode = OutCode2.Text
        ' When the flag is True, the user picks in frmDescSearch. When it is False, the code
        ' already in OutCode2 is looked up silently.
        If pformShowFlag Then
            Dim fmySearch As New frmDescSearch
            fmySearch.outcall(SrchCode, "")
        Else
            ' With no code to look up, the method returns with fvpCode at 0 and the boxes
            ' untouched.
            If strcode = "" Then Exit Sub
            Dim str As String
            ' The batch reads a stored SELECT text from Z_reportFieldSearch for this field type
            ' and runs it. The result must have SCode and SName columns for the filter and the
            ' reads below. Srch_Code is an enum, so it is concatenated as its number.
            str = "declare @s varchar(100) SELECT @s= viewSql FROM  Z_reportFieldSearch  where fieldType =" & Srch_Code & " exec ( @s ) "
            Dim _dataview As DataView = New DataView(JMPUB.SQLLib.SelectX(str))
            If Not IsNothing(strcode) Then
                _dataview.Sort = "SCode"
                ' strcode is compared with the code as text, quoted with its quotes doubled, so text that
                ' is no code (letters for a numeric code) finds nothing. For example, "12" gives
                ' " Convert(SCode, 'System.String') = '12'".
                _dataview.RowFilter = " Convert(SCode, 'System.String') = '" + Replace(strcode, "'", "''") + "'"
            End If
            ' The first match wins. With no match the code becomes 0 and the description empty.
            If _dataview.Count > 0 Then
                fvpCode = (_dataview(0).Item("scode"))
                fvpDesc = _dataview(0).Item("SName")
            Else
                fvpCode = 0
                fvpDesc = ""
            End If
        End If
        ' OutCode2 must be supplied here. A DBNull code is written as "", and a code of 0 after a
        ' failed lookup is written as "0".
        If Not IsNothing(fvpCode) Then
            If Not OutDesc Is Nothing Then
                OutDesc.Text = fvpDesc
            End If
            OutCode2.Text = IIf(IsDBNull(fvpCode), "", fvpCode)
        End If
    End Sub

    ''' <summary>
    ''' Code/description search: opens frmDescSearch for the search code and, when a row is picked,
    ''' writes its code and description to the caller's boxes (a control's Text, or the value itself
    ''' for a grid cell). Cancel leaves them as they were.
    ''' </summary>
    Public Sub DscSrch(ByVal Srch_Code As JMPUB.Pub1.enmSearchCode, _
                       Optional ByRef OutCode As Object = Nothing, _
                       Optional ByRef OutDesc As Object = Nothing, _
                       Optional ByVal CallType As JMPUB.Pub1.CallTypeEnum = 0, _
                       Optional ByVal Cond As String = "", _
                       Optional ByVal SysCode As JMPUB.Pub1.enmSystemCode = 0, _
                       Optional ByVal pLeft As Integer = 0, _
                       Optional ByVal pTop As Integer = 0, _
                       Optional ByVal LoadType As DevTools.DataLoadType = DevTools.DataLoadType.Common)
        ' Cond reaches the dialog only through the shared fvpCond field; it is not passed to
        ' outcall.
        fvpCond = Cond
        Dim fmySearch As New frmDescSearch
        fmySearch.varCallType = CallType
        fmySearch.outcall(CShort(Srch_Code), "")
        ' The code is trimmed before the test, so " 0 " also counts as nothing picked. The code
        ' written below is trimmed too, but the description is not.
        If Trim(fvpCode) = "" OrElse Trim(fvpCode) = "0" Then Exit Sub
        If TypeOf OutCode Is Control Then OutCode.Text = Trim(fvpCode) Else OutCode = Trim(fvpCode)
        If TypeOf OutDesc Is Control Then OutDesc.Text = fvpDesc Else OutDesc = fvpDesc
    End Sub

    Private Function DataTableToStringArray(dt As DataTable, columnName As String) As String()
        ' Select with no arguments returns every row, and each row's column value is converted to
        ' String on return.
        Return Array.ConvertAll(Of DataRow, String)(dt.Select, Function(row As DataRow) row(columnName))
    End Function

    ''' <summary>
    ''' Returns a parenthesised SQL list of class types, ready to follow IN. For example, system 8
    ''' gives "(3)". Systems 20, 21 and 31, and any unlisted code, get the subquery over
    ''' A_DetailGroupType.
    ''' </summary>
    Public Function DetailClassTypeForSystems(ByVal SystemCde As Short) As String

        Select Case SystemCde
            Case 1, 2
                DetailClassTypeForSystems = "(1,2,3,4,7,14,5,99)"
            Case 3, 5, 6, 10, 25
                DetailClassTypeForSystems = "(1,2,4,5,6,7,8,9,10,11,12,13,14,99)"
            Case 8, 12
                DetailClassTypeForSystems = "(3)"
            Case 4, 15, 24
                DetailClassTypeForSystems = "(2,3,5,6,7,14,8,9,11,12,13,99)"
            Case 20, 21, 31
                DetailClassTypeForSystems = "(SELECT ClassType FROM dbo.A_DetailGroupType)"
            Case 23
                DetailClassTypeForSystems = "(4)"
            Case Else
                DetailClassTypeForSystems = "(SELECT ClassType FROM dbo.A_DetailGroupType)"
        End Select
    End Function
End Module
