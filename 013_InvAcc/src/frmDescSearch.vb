' Shows a modal lookup dialog for picking one code and description row from one of several tables,
' chosen by a numeric search code. The caller sets varCallType if needed and calls outcall, which
' stores the code in Dsc_Srch.SrchCode and opens the form. Load then maps that code to a table,
' its code and description columns and an optional grouping table. GetData builds a SQL filter
' from the typed words and the optional group from DataCombo1, queries the rows, adds group names
' through MergeData and binds the result to dgList. Choosing a row writes its code and description
' to Dsc_Srch.fvpCode and fvpDesc, which the caller reads after outcall returns.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmDescSearch
    Inherits DevExpress.XtraEditors.XtraForm


    Private UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Set by Load from Dsc_Srch.SrchCode; every query in GetData and the Shown handler is
    ''' assembled from these names, so they must be filled before GetData runs.
    ''' </summary>
    Dim TableName, FieldCode As String, FieldDesc As String
    ''' <summary>
    ''' Name of the group key column as it appears in the searched table; it is aliased to
    ''' fldPBaseCode in the data query so MergeData can match it against the group table's key
    ''' column.
    ''' </summary>
    Dim fldRBaseCode As String
    ''' <summary>
    ''' An empty value means the search has no grouping table, and GetData then queries the searched
    ''' table alone.
    ''' </summary>
    Dim BaseTableName As String
    Dim fldBaseName As String
    Dim fldPBaseCode As String
    ''' <summary>
    ''' Row count of the last successful GetData, shown in the adcHelp label.
    ''' </summary>
    Dim RecCount As Integer
    ''' <summary>
    ''' Public so the caller can set it before outcall; Load reads it for search code 4 to pick the
    ''' goods table and the title, and the Shown handler uses it to filter categories.
    ''' </summary>
    Public varCallType As JMPUB.Pub1.CallTypeEnum
    ''' <summary>
    ''' Rebuilt on every grid resize and used to paint the background of data cells.
    ''' </summary>
    Private m_GradientBrush As System.Drawing.Drawing2D.LinearGradientBrush

    ''' <summary>
    ''' Results come back through Dsc_Srch, not a return value: fvpCode stays 0 unless the user
    ''' picks a row.
    ''' </summary>
    Public Sub outcall(ByRef pSearchno As Short _
            , Optional ByRef strDefaultGroupCode_ As String = ""  _
            )
        On Error GoTo RD_Srch_1

        ' Load reads SrchCode during ShowDialog, so it must be set before the form is shown.
        Dsc_Srch.SrchCode = pSearchno
        Dim DT As DataTable = SQLLib.UseX("Z_reportFieldSearch", "FieldType =" & pSearchno)

        ' An empty settings result means no search is defined for this code, so the dialog is
        ' never shown.
        If DT.Rows.Count = 0 Then MsgBox("كدي براي محدوده مذكور موجود نميباشد") : Me.Close() : Exit Sub
        If Not IsDBNull(DT.Rows(0)("groupsql")) Then
            ' The Shown handler overwrites this combo source again whenever Check1 is visible.
            adcBase.DataSource = SQLLib.SelectX(DT.Rows(0)("groupsql"))
        End If
        ' Both branches open the dialog; they differ only in the title. ShowDialog blocks until
        ' the form closes, and Load may replace this title for the search codes it knows.
        If Not IsDBNull(DT.Rows(0)("groupsql")) Then Me.Text = DT.Rows(0)("FieldDesc") : Me.ShowDialog() Else Me.Text = Me.Text & " " & DT.Rows(0)("FieldDesc") : Me.ShowDialog()

        ' The form is released only after the modal loop ends, and the results are already stored
        ' in Dsc_Srch by then.
        Me.Dispose()


        Exit Sub

RD_Srch_1:
        MsgBox(Err.Description)

    End Sub

    Public Function GetData() As Boolean
        Dim tbl As DataTable
        GetData = False
        Dim FilterStr As String = ""

        ' The group condition is added only when the box is ticked and a group is selected, and it
        ' always comes first in the filter.
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked And DataCombo1.SelectedIndex <> -1 Then
            FilterStr = fldRBaseCode & " = " & DataCombo1.SelectedValue
        End If

        Dim lngMod, L1, i1 As Short
        Dim Temp As String
        Dim TempSrch, TmpStr As String
        ' The text is split on '+' and each piece becomes its own LIKE term, joined with AND, so
        ' every piece must appear. For "ab+cd": the '+' is at 3, so Temp is "ab" and i1 becomes 4;
        ' no further '+' is found, so lngMod is 6, Temp is "cd" and i1 becomes 7, which ends the
        ' loop.
        If Description.Text <> "" Then
            L1 = Len(Trim(Description.Text))
            TempSrch = Trim(Description.Text)
            i1 = 1
            lngMod = Len(TempSrch)
            While i1 <= Len(TempSrch)
                If InStr(i1, TempSrch, "+", CompareMethod.Text) Then
                    ' If there is no '+' after i1, the end of the current piece is set one
                    ' character past the text, so Mid takes the rest of it.
                    lngMod = InStr(i1, TempSrch, "+", CompareMethod.Text)
                Else
                    lngMod = Len(TempSrch) + 1
                End If
                Temp = Mid(TempSrch, i1, lngMod - i1)
                ' Single quotes are doubled so the typed text stays inside the SQL string literal.
                FilterStr = FilterStr & IIf(FilterStr = "", "", " AND ") & FieldDesc & " Like '%" & Replace(Trim(Temp), "'", "''") & "%'"
                i1 = lngMod + 1
            End While
        End If

        TmpStr = FilterStr
        ' Builds a copy of the filter with the other spelling of common letters: Persian keh, yeh
        ' and alef-madda become Arabic kaf, yeh and plain alef, or Arabic kaf and yeh become
        ' Persian. Stored text in either spelling can then match.
        If InStr(1, TmpStr, "ی") Or InStr(1, TmpStr, "ک") Or InStr(1, TmpStr, "آ") Then
            TmpStr = Replace(Replace(Replace(FilterStr, "ک", "ك"), "ی", "ي"), "آ", "ا")
        ElseIf InStr(1, TmpStr, "ك") Or InStr(1, TmpStr, "ي") Then
            TmpStr = Replace(Replace(FilterStr, "ك", "ک"), "ي", "ی")
        End If


        ' In SQL, AND binds tighter than OR, so each spelling variant stays a complete group of
        ' conditions. When no letter was swapped, TmpStr is the same as FilterStr and the OR just
        ' repeats it. An empty filter becomes "1 = 1".
        FilterStr = IIf(FilterStr = "", "1 = 1", FilterStr & " OR " & TmpStr)
        Dim tblData, tblGrp As DataTable
        If BaseTableName <> "" Then
            Dim tString() As String
            tString = {fldBaseName}
            Dim tGrp() As String
            tGrp = {FieldCode, FieldDesc}
            Dim stKey As String = fldPBaseCode
            ' With the group box ticked, the WHERE is always applied, even if it is only "1 = 1".
            ' Otherwise it is applied only when search text was typed, which means no filter at
            ' all for blank text.
            If Check1.Visible And Check1.Checked Then
                ' Aliasing fldRBaseCode to fldPBaseCode gives the data rows a key column with the
                ' same name as the group table's key, which MergeData needs.
                tblData = SQLLib.SelectX("select " & fldRBaseCode & " As " & fldPBaseCode & " , " & FieldCode & "," & FieldDesc & " from " & TableName & " where " & FilterStr)
            Else
                tblData = SQLLib.SelectX("select " & fldRBaseCode & " As " & fldPBaseCode & " , " & FieldCode & "," & FieldDesc & " from " & TableName & IIf(Trim(Description.Text) = "", "", " where " & FilterStr))
            End If

            tblGrp = SQLLib.SelectX("select " & fldPBaseCode & " , " & fldBaseName & " from " & BaseTableName)
            ' The result has exactly three columns in this order: code, description and group
            ' name, which fit the three captions set below.
            tbl = MergeData(tblData, tblGrp, tGrp, tString, stKey)
            tblData.Dispose()
            tblGrp.Dispose()
        Else
            If Check1.Visible And Check1.Checked Then
                ' The constant blank third column keeps the three-column layout that the caption
                ' code expects when there is no grouping table.
                tbl = SQLLib.SelectX("select  " & FieldCode & "," & FieldDesc & " , ' ' from " & TableName & " where " & FilterStr)
            Else
                tbl = SQLLib.SelectX("select  " & FieldCode & "," & FieldDesc & " , ' ' from " & TableName & IIf(Trim(Description.Text) = "", "", " where " & FilterStr))
            End If
        End If


        AdcHelpSource.DataSource = tbl
        dgList.ColumnCollection.Item(0).Caption = "کد"
        dgList.ColumnCollection.Item(1).Caption = "شرح"
        dgList.ColumnCollection.Item(2).Caption = "طبقه"
        If tbl.Columns.Count > 3 Then dgList.ColHidden(3) = True
        dgList.AutoSize(0, 2)
        ' GetData reports True only when at least one row was found; the grid is still rebound
        ' when nothing matched.
        If AdcHelpSource.Count <= 0 Then

        Else
            GetData = True
        End If

    End Function

    ''' <summary>
    ''' On success the grid and OK become usable and take focus; with no rows, focus goes to Cancel.
    ''' </summary>
    Sub Description_Valid()
        If GetData() Then
            RecCount = AdcHelpSource.Count
            ' The label text is built from RecCount and the 1-based current position.
            adcHelp.Text = Space(25) & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
            dgList.Enabled = True
            cmdOk.Enabled = True
            dgList.Focus()
        Else
            cmdCancel.Focus()
        End If
    End Sub
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        ' Keeps the group picker visible only while the group restriction is ticked.
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            DataCombo1.Visible = True
        Else
            DataCombo1.Visible = False
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Description_Valid()
    End Sub
    Private Sub dgList_KeyDown(sender As Object, e As KeyEventArgs) Handles dgList.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the grid confirms the current row in the same way as the OK button.
            cmdOK_Click(cmdOk, New EventArgs())
        End If
    End Sub


    ''' <summary>
    ''' Runs on Shown, after Load has set the table names. It loads the group list with BaseCode and
    ''' BaseName columns for DataCombo1.
    ''' </summary>
    Private Sub frmDescSearch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
        If Check1.Visible Then
            Dim tString As String = "SELECT " & fldPBaseCode & " AS BaseCode , " & fldBaseName & " AS BaseName  FROM " & BaseTableName
            ' For goods (code 4) with a call type set, only categories of that CatType are listed.
            If Dsc_Srch.SrchCode = 4 Then
                If varCallType > 0 Then tString = tString & " Where CatType = " & varCallType
            End If
            adcBase.DataSource = SQLLib.SelectX(tString)
        End If
        Description.Focus()
    End Sub

    Private Sub frmDescSearch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit in the high bits of KeyData (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division leaves 1, 2 and 4. For example, Ctrl+Shift+A is &H30041,
        ' which gives 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.PrgKeyPress(KeyCode, JMPUB.mduRS.KeyMode.kmNORMAL)

    End Sub
    Private Sub frmDescSearch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        Tools.CFP(Me)
        ' Resetting these here means a dialog closed without a choice leaves code 0 and an empty
        ' description for the caller.
        Dsc_Srch.fvpCode = 0
        Dsc_Srch.fvpDesc = ""

        ' Each case names the searched table (sometimes a join or a derived table aliased T, so
        ' that "from " & TableName still works), its code and description columns, and the group
        ' table with its key and name columns.
        Select Case Dsc_Srch.SrchCode
            Case 1
                Me.Text = "جستجوي كل"
                TableName = "A_TotalAccIdent"
                FieldCode = "TotalAccCode"
                FieldDesc = "TotalAccDesc"
                BaseTableName = "A_AccSubGroup"
                fldRBaseCode = "SubGrpCode"
                fldPBaseCode = "SubGrpCode"
                fldBaseName = "SubGrpDesc"
                Check1.Text = " زیرگروه حساب کل :"
                Check1.Visible = True
            Case 3
                Me.Text = "جستجوي تفصيل"
                TableName = "A_DetailAccIdent"
                FieldCode = "DetailAccCode"
                FieldDesc = "DetailAccDesc"
                BaseTableName = "A_DetailClass"
                fldRBaseCode = "DetailClass"
                fldPBaseCode = "ClassCode"
                fldBaseName = "ClassDesc"
                Check1.Text = "طبقه تفصيل :"
                Check1.Visible = True
            Case 2
                Me.Text = "جستجوي معين"
                TableName = "A_AstAccIdent"
                FieldCode = "AstAccCode"
                FieldDesc = "AstAccDesc"
                BaseTableName = "A_TotalAccIdent"
                fldRBaseCode = "TotalAccCode"
                fldPBaseCode = "TotalAccCode"
                fldBaseName = "TotalAccDesc"
                Check1.Text = "حساب کل :"
                Check1.Visible = True
            Case 10
                Me.Text = "جستجوي پرسنل"
                TableName = "P_Personel"
                FieldCode = "PCode"
                FieldDesc = "LName"
                BaseTableName = ""
                fldRBaseCode = "P.PCode"
                fldPBaseCode = "P.PCode"
                fldBaseName = "P.LName"
                Check1.Text = "کد پرسنل :"
                Check1.Visible = False
            Case 4
                Me.Text = "جستجوي " & JMPUB.Pub1.GoodLabel(varCallType)
                ' The goods table depends on the call type: the service and installment types each
                ' have their own table, and any other type uses Good.
                Select Case varCallType
                    Case JMPUB.Pub1.CallTypeEnum.clService
                        TableName = "GoodS"
                    Case JMPUB.Pub1.CallTypeEnum.clInstallment
                        TableName = "GoodI"
                    Case Else
                        TableName = "Good"
                End Select
                FieldCode = "GoodCode"
                FieldDesc = "GoodName"
                BaseTableName = "GoodCategory"
                fldRBaseCode = "CatCode"
                fldPBaseCode = "CatCode"
                fldBaseName = "CatName"
                Check1.Visible = True
                Check1.Text = "طبقه " & JMPUB.Pub1.GoodLabel(varCallType) & ":"
            Case 8
                'جستجوي منبع
                Me.Text = "جستجوي منبع"
                TableName = "( SELECT RT.grpCode,grpDesc,RPID,RPDsc FROM  RecPayType RT INNER JOIN R_RPGroup RG ON RT.grpCode = RG.grpCode WHERE     RT.RPCode = 1) T "
                FieldCode = "RPID"
                FieldDesc = "RPDsc"
                BaseTableName = "R_RPGroup"
                fldRBaseCode = "grpCode"
                fldPBaseCode = "grpCode"
                fldBaseName = "grpDesc"
            Case 9
                'جستجوي مصرف
                Me.Text = "جستجوي مصرف"
                TableName = "( SELECT RT.grpCode,grpDesc,RPID,RPDsc FROM  RecPayType RT INNER JOIN R_RPGroup RG ON RT.grpCode = RG.grpCode WHERE  RT.RPCode = 2) T"
                FieldCode = "RPID"
                FieldDesc = "RPDsc"
                BaseTableName = "R_RPGroup"
                fldRBaseCode = "grpCode"
                fldPBaseCode = "grpCode"
                fldBaseName = "grpDesc"
            Case 6
                'جستجوی گروه منابع و مصارف
                Me.Text = "جستجوی گروه منابع و مصارف"
                TableName = "R_vwRPLeaveGroup RG INNER JOIN R_RPLevel RL ON RG.grpLevel=RL.levelCode"
                FieldCode = "grpcode"
                FieldDesc = "grpDesc"
                BaseTableName = "R_RPLevel"
                fldRBaseCode = "grpLevel"
                fldPBaseCode = "levelCode"
                fldBaseName = "levelName"
            Case 15
                'جستجوی اموال
                Me.Text = "جستجوی اموال"
                TableName = "Ast_Asset A LEFT OUTER JOIN Ast_AssetCategory C ON A.AstCatCode = C.AstCatCode"

                FieldCode = "AssetNo"
                FieldDesc = "AssetName"
                BaseTableName = "Ast_AssetCategory"
                fldRBaseCode = "A.AstCatCode"
                fldPBaseCode = "AstCatCode"
                fldBaseName = "AstCatName"
            Case 11
                Me.Text = "فعالیت/جستجوی مراکزهزینه"
                TableName = "( select * from A_DetailAccIdent D INNER JOIN A_DetailClass ON D.DetailClass = dbo.A_DetailClass.ClassCode WHERE " & _
                                    "ClassType in (7,14,4)) T "
                FieldCode = "DetailAccCode"
                FieldDesc = "DetailAccDesc"
                BaseTableName = "A_DetailClass"
                fldRBaseCode = "DetailClass"
                fldPBaseCode = "ClassCode"
                fldBaseName = "ClassDesc"

            Case 12 'P_vwJobs
                'جستجوی شغل
                Me.Text = "جستجوی شغل"
                TableName = "P_vwJobs"
                FieldCode = "JobCode"
                FieldDesc = "JobDesc"
                BaseTableName = ""
                fldRBaseCode = "JobCode"
                fldPBaseCode = "JobCode"
                fldBaseName = "1 as GRP "
            Case 13
                'جستجوی واحد
                Me.Text = "جستجوی واحد"
                TableName = "P_Chart"
                FieldCode = "DepCode"
                FieldDesc = "DepDesc"
                BaseTableName = ""
                fldRBaseCode = "DepCode"
                fldPBaseCode = "DepCode"
                fldBaseName = "1 as GRP "
            Case 14
                'جستجوی سمت
                Me.Text = "جستجوی سمت"
                TableName = "( SELECT * FROM P_Base " & " WHERE  BaseType = 22) T"
                FieldCode = "idBase"
                FieldDesc = "BaseDesc"
                BaseTableName = ""
                fldRBaseCode = "idBase"
                fldPBaseCode = "BaseCode"
                fldBaseName = "1 as GRP "
        End Select
        ' The picker starts out following Check1's visibility; after that,
        ' Check1_CheckStateChanged ties it to the tick state.
        If Check1.Visible Then
            DataCombo1.Visible = True
        Else
            DataCombo1.Visible = False
        End If

        dgList.Styles.Normal.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        dgList.Styles.Normal.Border.Style = C1.Win.C1FlexGrid.BorderStyleEnum.None
        ' Owner drawing routes data cells through fg_OwnerDrawCell, which paints the gradient
        ' background.
        dgList.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw


        Dim cs As C1.Win.C1FlexGrid.CellStyle
        cs = dgList.Styles.Add("Node")
        cs.Font = New Font(Font, FontStyle.Bold _
                            Or FontStyle.Italic)
        cs.ForeColor = Color.DarkBlue
        ' Tree lines and node glyphs are drawn in the first (code) column.
        dgList.Tree.Column = 0
        dgList.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Complete _
            Or C1.Win.C1FlexGrid.TreeStyleFlags.Leaf
        dgList.Tree.LineColor = Color.DarkBlue
    End Sub

    Private Sub Description_Enter(sender As Object, e As EventArgs) Handles Description.Enter
        Description.SelectAll()
    End Sub
    Private Sub Description_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyDown

    End Sub
    Private Sub dgList_MouseClick(sender As Object, e As MouseEventArgs) Handles dgList.MouseClick
        dgList.Refresh()
    End Sub

    Private Sub dgList_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgList.MouseDoubleClick
        ' Ignores double-clicks on an empty list, so Current is never read with no rows.
        If AdcHelpSource.Count <= 0 Then Exit Sub
        Dsc_Srch.fvpCode = AdcHelpSource.Current(FieldCode)
        Dsc_Srch.fvpDesc = AdcHelpSource.Current(FieldDesc)
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        With AdcHelpSource

            ' While binding is suspended, the current row cannot be relied on, so the click is
            ' ignored.
            If .IsBindingSuspended = True Then Exit Sub
            If .Count <= 0 Then
                MsgBox("ليست خالي است")
            Else
                Dsc_Srch.fvpCode = AdcHelpSource.Current(FieldCode)
                Dsc_Srch.fvpDesc = AdcHelpSource.Current(FieldDesc)
                Me.Close()
            End If
        End With
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Only the code is reset here; the description keeps the empty value set in Load.
        Dsc_Srch.fvpCode = 0
        Me.Close()
    End Sub

    Private Sub adcHelp_Reposition()
        ' Uses the same label format as Description_Valid, with the position taken from the
        ' binding source.
        adcHelp.Text = Space(25) & Str(RecCount) & "ý ازý" & Str(AdcHelpSource.Position + 1)
    End Sub

    Private Sub MidWay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MidWay.Enter

    End Sub
    Private Sub fg_Resize(sender As Object, e As EventArgs) Handles dgList.Resize
        ' The brush spans the form's client area at a 45 degree angle, so cell fills share one
        ' continuous gradient rather than restarting in each cell.
        m_GradientBrush _
                    = New System.Drawing.Drawing2D.LinearGradientBrush _
                    (Me.ClientRectangle, Color.AliceBlue _
                    , Color.White, 45)

    End Sub

    '  handles drawing backgroud grid
    Private Sub fg_OwnerDrawCell(ByVal sender As Object, _
    ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) _
                Handles dgList.OwnerDrawCell
        ' Row 0 is the header and keeps the grid's default drawing. Data rows need m_GradientBrush
        ' to have been created by fg_Resize first.
        If (e.Row > 0) Then
            ' fill the background, then draw the cell content
            e.Graphics.FillRectangle(m_GradientBrush, e.Bounds)
            e.DrawCell(C1.Win.C1FlexGrid.DrawCellFlags.Content)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Works like a left join done in memory: each row of tblA becomes one output row holding
    ''' colsA, and colsB are filled from the single tblB row whose sKey matches. sKey must name a
    ''' column present in both tables.
    ''' </summary>
    Private Function MergeData(ByVal tblA As DataTable, ByVal tblB As DataTable, ByVal colsA() As String, ByVal colsB() As String, ByVal sKey As String) As DataTable
        Dim dt As New DataTable
        For Each sColName As String In colsA
            Dim col As DataColumn = tblA.Columns(sColName)
            dt.Columns.Add(New DataColumn(col.ColumnName, col.DataType))
        Next
        For Each sColName As String In colsB
            Dim col As DataColumn = tblB.Columns(sColName)
            dt.Columns.Add(New DataColumn(col.ColumnName, col.DataType))
        Next
        ' The filter is set on tblB's own DefaultView for each row, so that view is left filtered
        ' on the last key.
        Dim dv As DataView = tblB.DefaultView
        For Each row As DataRow In tblA.Rows
            Dim r As DataRow = dt.NewRow
            For Each sColName As String In colsA
                r.Item(sColName) = row.Item(sColName)
            Next
            ' A null key can only match group rows whose key is also null; other values are
            ' written into the filter as plain text.
            If IsDBNull(row.Item(sKey)) Then
                dv.RowFilter = sKey & " IS NULL"
            Else
                dv.RowFilter = sKey & " = " & row.Item(sKey).ToString
            End If
            ' With zero matches, or more than one, the group columns stay DBNull, but the row is
            ' still added.
            If dv.Count = 1 Then
                For Each sColName As String In colsB
                    r.Item(sColName) = dv.Item(0).Item(sColName)
                Next
            End If
            dt.Rows.Add(r)
        Next
        Return dt
    End Function
End Class
