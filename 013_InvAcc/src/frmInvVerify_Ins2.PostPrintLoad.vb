' Verifies, saves and prints stocktake counts for one warehouse, financial year, month and
' optional tag range; every query here builds that same filter from the form's controls. Command1
' checks preconditions, sets whether the grid can be edited and calls LoadData. cmdPost writes the
' grid rows whose marker cell is yellow inside one transaction, then reloads the grid. cmdPrint
' runs a report over Inv_fnAmountMode with the same filter, and the Load handler fills the lookups
' and leaves them unselected.
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.mduRS
Imports System.Data.SqLClient
Imports System.Data.DataTable
Partial Friend Class frmInvVerify_Ins2
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cmdPost_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPost.Click
        On Error GoTo CmdSave_ER1:
        Dim DupRow As DataView
        Dim trn As SqlClient.SqlTransaction
        Dim CmS As Boolean
        Dim lClgCode As Integer
        Dim strSQL As String
        Dim u As String
        Dim FirstField As Short = 1
        CmS = False
        ' Month is SelectedIndex + 1, so index 2 gives [Month]=3. Quotes in the year are doubled.
        ' Each tag bound is added only when its box is not blank, and Val keeps only the leading
        ' number, so "12a" gives TagNo>=12.
        strSQL = "FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' and [Month]=" & CInt(Month_Renamed.SelectedIndex + 1) & " and InvCode=" & Trim(cmbInvCode.SelectedValue)
        strSQL = strSQL +
                 IIf(Trim(txtFTag.Text) = "", "", " and TagNo>=" & Val(Trim(txtFTag.Text))) +
                 IIf(Trim(txtETag.Text) = "", "", " and TagNo<=" & Val(Trim(txtETag.Text)))
        ' If any row in range has a non-null VfyRDType, posting locks the grid and stops before
        ' any write; only the row count of the result is used.
        strSQL = strSQL + " AND VfyRDType IS NOT NULL   "
        u = "Select InvCode From  dbo.I_InvVerify Where " & strSQL
        DupRow = SQLLib.SelectX(u, Nothing, " TagNo , GoodCode , BatchYear , BatchNo ", True, 500, 200, False, False, 3600).DefaultView
        If DupRow.Count > 0 Then
            fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            MsgBox("در حین ورود اطلاعات انبار گردانی توسط شما رسید و تحویل انبارگردانی صادر شده برای ثبت مجدد تغییرات لطفا با مدیر سیستم هماهنگ فرمایید ")
            Exit Sub
        End If
        ' The filter is cleared first so the check below and the write loop reach every grid row,
        ' not just the visible ones.
        fgList.ClearFilter()
        For lClgCode = 1 To fgList.Rows - 1
            ' Index 0 needs nothing. Index 1 puts the first row with an empty FirstAmount into
            ' edit mode and abandons the post before the transaction opens.
            If RadLock.SelectedIndex = 0 Then
            ElseIf RadLock.SelectedIndex = 1 Then
                If fgList.TextMatrix(lClgCode, clFirstAmount) = "" Then
                    fgList.Col = clFirstAmount
                    fgList.Row = lClgCode
                    fgList.EditCell()
                    Exit Sub
                End If

            End If
        Next

        Me.Cursor = Cursors.WaitCursor
        ChkGoodCode.CheckState = 0

        ' CmS records that the transaction is open, so the error path rolls back only in that
        ' case.
        trn = MyCn.BeginTransaction()
        CmS = True
        strSQL = ""
        With fgList
            For lClgCode = 1 To .Rows - 1
                ' A row is written only when the back color of its clIdRow cell is yellow; every
                ' other row is left untouched in the database.
                If CType(.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, lClgCode, clIdRow, lClgCode, clIdRow), System.Drawing.Color) = System.Drawing.Color.Yellow Then
                    strSQL = strSQL & " Update I_InvVerify  Set "
                    ' A blank cell is written as SQL null, otherwise the cell's numeric value is
                    ' written.
                    strSQL = strSQL & " FirstAmount= " & IIf(Trim(.TextMatrix(lClgCode, clFirstAmount)) = "", "null", Trim(.ValueMatrix(lClgCode, clFirstAmount)))
                    strSQL = strSQL & " ,SecondAmount= " & IIf(Trim(.TextMatrix(lClgCode, clSecondAmount)) = "", "null", Trim(.ValueMatrix(lClgCode, clSecondAmount)))
                    strSQL = strSQL & " ,ThirdAmount= " & IIf(Trim(.TextMatrix(lClgCode, clThirdAmount)) = "", "null", Trim(.ValueMatrix(lClgCode, clThirdAmount)))

                    ' Each faulty value depends on its matching amount. With FirstAmount blank and
                    ' FirstFaulty 3, FirstFaulty is still written as null.
                    strSQL = strSQL & " ,FirstFaulty= " & IIf(Trim(.TextMatrix(lClgCode, clFirstAmount)) = "", "null", IIf(Trim(.TextMatrix(lClgCode, clFirstFaulty)) = "", "null", Trim(.ValueMatrix(lClgCode, clFirstFaulty))))
                    strSQL = strSQL & " ,SecondFaulty= " & IIf(Trim(.TextMatrix(lClgCode, clSecondAmount)) = "", "null", IIf(Trim(.TextMatrix(lClgCode, clSecondFaulty)) = "", "null", Trim(.ValueMatrix(lClgCode, clSecondFaulty))))
                    strSQL = strSQL & " ,ThirdFaulty= " & IIf(Trim(.TextMatrix(lClgCode, clThirdAmount)) = "", "null", IIf(Trim(.TextMatrix(lClgCode, clThirdFaulty)) = "", "null", Trim(.ValueMatrix(lClgCode, clThirdFaulty))))
                    strSQL = strSQL & " ,Stock= " & IIf(Trim(.TextMatrix(lClgCode, clStock)) = "", "null", IIf(Trim(.TextMatrix(lClgCode, clStock)) = "", "null", Trim(.ValueMatrix(lClgCode, clStock))))
                    ' The row is matched by financial year, month, warehouse and TagNo.
                    strSQL = strSQL & " Where   FinancYear='" & Replace(Trim(txtFinancYear.Text), "'", "''") & "'"
                    strSQL = strSQL & " And  [Month]=" & CInt(Month_Renamed.SelectedIndex + 1)
                    strSQL = strSQL & " And  InvCode=" & cmbInvCode.SelectedValue
                    strSQL = strSQL & " And  TagNo=" & Trim(.ValueMatrix(lClgCode, clTagNo))
                    ' A negative result from ExecuteX skips the commit and jumps to CmdSave_ER,
                    ' which rolls back.
                    If SQLLib.ExecuteX(strSQL, False, 200, False, True, FirstField + 1, trn) < 0 Then GoTo CmdSave_ER
                End If

            Next
        End With
        Me.Cursor = Cursors.Default
        ' CmS is cleared before Commit, so an error raised from here on does not reach the
        ' rollback.
        CmS = False
        trn.Commit()
        ' Reloading after the commit shows the saved values in the grid.
        LoadData()

        MsgBox("ثبت اطلاعات انجام شد")

        Exit Sub
' Runtime errors are classified by CheckAdoErr and then CheckVBErr. The Select then falls through
' into CmdSave_ER, so every error also gets the rollback and the final report.
CmdSave_ER1:
        ' ERROR
        Select Case SQLLib.CheckAdoErr(Err, FirstField, False)

        Case True

        Case Else
            If SQLLib.CheckVBErr(FirstField) Then
            Else
                SQLLib.PushErr("CmdSave: Unknown Error! ", FirstField)
            End If
        End Select

CmdSave_ER:
        ' ERROR
        If CmS Then
            trn.Rollback()
            CmS = False
        End If

        ' The failure is pushed after any rollback, and QueryErrors then presents the collected
        ' errors.
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", FirstField)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds the report query from the same filter as posting but without the VfyRDType condition.
    ''' Inv_fnAmountMode gets the year, month and warehouse as arguments, and its result is filtered
    ''' by the Where text.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        On Error GoTo PrintSave_ER:
        Dim strSQL As String

        With rptPreview
            ' The report file is located relative to RepPath, in its parent's Sisrep\Inv folder.
            .ReportFileName = objConnect.RepPath & "\..\Sisrep\Inv\" & "ina_grCardexNegative" & ".rpt"

            .Connect = pub1.objConnect.RepCon

            strSQL = "FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' and [Month]=" & CInt(Month_Renamed.SelectedIndex + 1) & " and InvCode=" & Trim(cmbInvCode.SelectedValue)
            strSQL = strSQL +
                     IIf(Trim(txtFTag.Text) = "", "", " and TagNo>=" & Val(Trim(txtFTag.Text))) +
                     IIf(Trim(txtETag.Text) = "", "", " and TagNo<=" & Val(Trim(txtETag.Text)))
            ' The Order By is appended to the filter text, so it ends the outer query after the
            ' Where conditions.
            strSQL += " Order By  TagNo , GoodCode , BatchYear  , BatchNo "
            .SQLQuery = " Select * from ( Select *  from Inv_fnAmountMode('" & Replace(Trim(txtFinancYear.Text), "'", "''") & "'," & CInt(Month_Renamed.SelectedIndex + 1) & "," &
                        Trim(cmbInvCode.SelectedValue) & ")) T  Where " + Trim(strSQL)
            ' Setting Action to 1 starts the report with the settings assigned above.
            .Action = 1
        End With

PrintSave_Quit:
        Exit Sub
' Any error is shown as a message and the handler exits through PrintSave_Quit.
PrintSave_ER:
        MsgBox(Err.Description)
        Resume PrintSave_Quit:

    End Sub
    ''' <summary>
    ''' Loads the grid for the chosen range after two checks. A row whose ToDate is null stops the
    ''' load. A row whose VfyRDType is set only makes the grid read-only.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim DupRow As DataView
        Dim strSQL As String

        ' Only the year and warehouse are validated; an unselected month (index -1) turns into
        ' [Month]=0 in the filter.
        If txtFinancYear.Text = "" Then
            MsgBox("سال مالي را وارد كنيد. ")
            Exit Sub
        End If
        If cmbInvCode.SelectedIndex = -1 Then
            MsgBox("انبار را انتخاب كنيد. ")
            Exit Sub

        End If

        ' The check box is reset before each load, as cmdPost also does.
        ChkGoodCode.CheckState = 0

        strSQL = "FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' and [Month]=" & CInt(Month_Renamed.SelectedIndex + 1) & " and InvCode=" & Trim(cmbInvCode.SelectedValue)
        strSQL = strSQL +
                 IIf(Trim(txtFTag.Text) = "", "", " and TagNo>=" & Val(Trim(txtFTag.Text))) +
                 IIf(Trim(txtETag.Text) = "", "", " and TagNo<=" & Val(Trim(txtETag.Text)))
        ' A null ToDate on any tag in range blocks loading entirely.
        strSQL = strSQL + " AND  ToDate IS NULL  "

        Dim Temp As String = "Select InvCode From  dbo.I_InvVerify Where " & strSQL

        DupRow = SQLLib.SelectX(Temp, Nothing, " TagNo , GoodCode , BatchYear , BatchNo ", True, 500, 200, False, False, 3600).DefaultView
        If DupRow.Count > 0 Then
            MsgBox("در محدوده فوق تاریخ شروع انبارگردانی برای بعضی از تگ ها ذخیره نگردیده لطفا یکبار تاریخ شروع ثبت گرددو سپس به ورود اطلاعات بپردازید")
            Exit Sub
        End If


        strSQL = "FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' and [Month]=" & CInt(Month_Renamed.SelectedIndex + 1) & " and InvCode=" & Trim(cmbInvCode.SelectedValue)
        strSQL = strSQL +
                 IIf(Trim(txtFTag.Text) = "", "", " and TagNo>=" & Val(Trim(txtFTag.Text))) +
                 IIf(Trim(txtETag.Text) = "", "", " and TagNo<=" & Val(Trim(txtETag.Text)))
        strSQL = strSQL + " AND VfyRDType IS NOT NULL   "

        Dim DupRow1 As DataView
        Dim Temp1 As String = "Select InvCode From  dbo.I_InvVerify Where " & strSQL

        DupRow1 = SQLLib.SelectX(Temp1, Nothing, " TagNo , GoodCode , BatchYear , BatchNo ", True, 500, 200, False, False, 3600).DefaultView
        ' Unlike the ToDate check, this case does not exit: the data still loads, but the grid
        ' cannot be edited.
        If DupRow1.Count > 0 Then
            fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            MsgBox("برای اطلاعات فوق رسید و تحویل انبار گردانی صادر شده ابتدا این رسیدها و تحویل هاحذف و بعد مراجعه فرمایید در این حالت فقط اطلاعات قابل مشاهده است و غیر قابل تغییر")
        Else
            ' Without such rows, keyboard and mouse editing is enabled again, undoing a lock left
            ' by an earlier load or post.
            fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse

        End If

        ' The grid filter is cleared before LoadData refills the rows.
        fgList.ClearFilter()

        LoadData()

    End Sub

    ''' <summary>
    ''' The form is sized from the parent's client area. A 1200 by 800 parent gives a form 1160 wide
    ''' and 600 high.
    ''' </summary>
    Private Sub frmInvVerify_Ins2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = Me.ParentForm.ClientSize.Width - 40
        Me.Height = Me.ParentForm.ClientSize.Height - 200
        Dim Frm = DirectCast(Application.OpenForms("frmMain"), frmMain)

        Dim dr As DataTable
        Dim StrSQL As String

        SetFormToCenter(Me.MdiParent, Me, 1, -10)

        ' -- Setting the Grid States --
        fgList.AutoGenerateColumns = False

        '-- My Temporary Interface --
        txtFinancYear.Text = pub1.objYear.financyear

        Tools.CFP(Me)

        ' GoodCategory is bound to the GoodCategory table and left unselected further below.
        GoodCategory.DataSource = SQLLib.UseX("GoodCategory", "", Nothing, "", 0, 200, False, 3600)

        With fgList
            .ColHidden(clBatchNo) = False
            .ColHidden(clBatchYear) = False
            ' The OLD amount columns are hidden, while the batch columns are shown.
            .ColHidden(clOLDFirstAmount) = True
            .ColHidden(clOLDSecondAmount) = True
            .ColHidden(clOLDThirdAmount) = True

        End With

        With fgList
            If Not pub1.objConnect.DeveloperFlag Then
                .ColHidden(clFirstFaulty) = False
                .ColHidden(clSecondFaulty) = False
                .ColHidden(clThirdFaulty) = False
                .ColHidden(clStock) = False

            Else
                .ColHidden(clFirstFaulty) = False
                .ColHidden(clSecondFaulty) = False
                .ColHidden(clThirdFaulty) = False
                .ColHidden(clStock) = False
            End If
        End With

        ' -- add check by usertypecode
        StrSQL = " SELECT DISTINCT InvCode , InvName FROM  I_LimitInvUserType where InvType = 1 "

        ' -- Check for developer Flag
        If Not pub1.objConnect.DeveloperFlag Then
            ' Outside developer mode, warehouses are limited to the user's type, system code and
            ' AllowFlag = 1. A user type of 0 makes the CASE return the column itself, so every
            ' row with a non-null UserTypeCode matches.
            StrSQL &= " AND UserTypeCode = case " & CInt(pub1.objConnect.UserTypeCode) & " when 0 then usertypecode else " & CInt(pub1.objConnect.UserTypeCode) & "  end " &
                      " AND  SysCode  = " & CInt(pub1.objConnect.SystemCode) &
                " AND AllowFlag = 1"
        End If
        StrSQL = StrSQL & " Order By InvCode "

        dr = SQLLib.SelectX(StrSQL, Nothing, "", True, 0, 200, False, False, 3600)

        cmbInvCode.DataSource = dr

        ' The warehouse, month and category start unselected, so the user must choose them before
        ' Command1 will load.
        cmbInvCode.SelectedIndex = -1
        Month_Renamed.SelectedIndex = -1

        GoodCategory.SelectedIndex = -1

        ' The toggle starts off, which collapses the second split panel.
        ToggleSwitch1.IsOn = False
        If Not ToggleSwitch1.IsOn Then
            SplitContainer1.Panel2Collapsed = True
        End If

        '-- مغایرت
        fgList.ColHidden(clGoodFirstFaulty) = True
        ' These faulty columns start hidden along with clGoodFirstFaulty.
        fgList.ColHidden(clGoodSecondFaulty) = True
        fgList.ColHidden(clGoodThirdFaulty) = True
    End Sub
End Class
