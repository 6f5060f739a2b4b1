' Builds a report form of receipts with DevID 2. The load handler fills the branch and
' detail-account pickers and sets a default date range. The report button checks the inputs, then
' queries R_fnLastStatusRemain for the date range and the chosen branches, and optionally for
' chosen detail accounts. The results are bound to a banded grid, grouped by FactComp, with a
' VosolPrice sum in each group footer.
Imports DevExpress.XtraGrid.Views.BandedGrid

Namespace RP
Public Class frmDevRef

    Private Sub frmDevRef_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim FromDateS As String = JMPUB.Pub1.curDate.Substring(0, 7) & "/01"
        ' Builds the end of the current month from curDate, read as yyyy/mm/dd: months 1–6 end on
        ' 31, months 7–11 on 30, and month 12 on 29. For example, "1402/08/15" becomes
        ' "1402/08/30".
        Dim MonthDayNsh As String = JMPUB.Pub1.curDate.Substring(0, 7) & "/" & IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 1 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 7, 31, IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 7 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 12, 30, 29))
        ' The start date defaults to the fiscal year's start, not to the first of the month.
        mskFromDate.Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
        MskTodate.Text = MonthDayNsh

        Dim DTBa As New DataTable
        ' Works on a copy so that adding items never touches the shared branch table. Each item's
        ' value is DetailCode, and that value later feeds the InvCode IN list.
        DTBa = JMPUB.Pub1.ABranch.Copy

        If DTBa.Rows.Count > 0 Then
            For Each rowBr As DataRow In DTBa.Rows
                Dim itembr As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(rowBr("DetailCode"), CStr(rowBr("InvName")), System.Windows.Forms.CheckState.Unchecked, True)

                ChkComboInv.Properties.Items.Add(itembr)
            Next
        End If
        Dim DtSource As DataTable
        ' Trims each description and swaps the listed character codes so that the picker shows one
        ' consistent spelling. The query only takes detail accounts whose class has ClassType 2.
        Dim sqlS = String.Format("SELECT   DetailAccCode, REPLACE(REPLACE(LTRIM(RTRIM(DetailAccDesc)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603)) As DetailAccDesc  " &
   "FROM A_DetailAccIdent  " &
   "INNER join A_DetailClass DC ON A_DetailAccIdent.DetailClass = DC.ClassCode  " &
     "where DC.ClassType = 2  ")

        DtSource = JMPUB.SQLLib.SelectX(sqlS, Nothing, "", True, 0, 200, False, False, 3600)
        If DtSource.Rows.Count > 0 Then
            ChkDetail.Properties.DataSource = DtSource
            ChkDetail.Properties.PopulateViewColumns()

            ChkDetail.Properties.ValueMember = "DetailAccCode"
            ChkDetail.Properties.DisplayMember = "DetailAccDesc"
            ' Column indexes follow the SELECT order: code first, then description.
            ChkDetail.Properties.View.Columns(0).Caption = "کد"
            ChkDetail.Properties.View.Columns(1).Caption = "نام مشتری"
        End If
    End Sub


    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub CmdRet_Click(sender As Object, e As EventArgs) Handles CmdRet.Click
        If ChkComboInv.EditValue Is Nothing Then
            Dim size As String, Style As MsgBoxStyle

            size = ".شعب خالی است"
            Style = vbOKOnly
            JMPUB.Message.Msg(size, Style)
            ChkComboInv.Focus()
            Exit Sub
        End If
        ' DtoN returns a negative value for an unusable date, so that value stops the report
        ' before the query runs.
        If JMPUB.DateConvert.DtoN(mskFromDate.Text) < 0 Then
            Dim size As String, Style As MsgBoxStyle

            size = "تاریخ شروع فروش  مشخص گردد"
            Style = vbOKOnly
            JMPUB.Message.Msg(size, Style)
            mskFromDate.Focus()
            Exit Sub
        End If
        If JMPUB.DateConvert.DtoN(MskTodate.Text) < 0 Then
            Dim size As String, Style As MsgBoxStyle

            size = "تاریخ پایان فروش  مشخص گردد"
            Style = vbOKOnly
            JMPUB.Message.Msg(size, Style)
            MskTodate.Focus()
            Exit Sub
        End If
        Dim lDtSource As DataTable
        Me.Cursor = Cursors.WaitCursor
        ' The checked-combo EditValue is placed straight into the IN lists. The DetailCode1
        ' filter, with placeholder {3}, is appended only when the detail picker has both text and
        ' a value. Otherwise the extra format argument is simply ignored.
        Dim Sqls As String = String.Format("SELECT R.FinancYear,R.CheqNo,R.StrCheqDate, R.DevID,R.StatusName  " &
                                    ",R.ReceiveNo,R.Price,R.IdRPR " &
                                    ",R.VosolPrice,R.CheqNoR, R.StrCheqDateR,R.RemPrice,R.DevNameR,R.BaseNo,Trim(R.BaseYear) as BaseYear,R.DetailAccDesc1,R.FactPrice,Concat(R.DetailAccDesc1 ,'-',Trim(R.BaseYear),'-',R.BaseNo ) As FactComp
                                    FROM R_fnLastStatusRemain() R 
                                    Where R.DevID = 2 And ReceiveDate Between {0}  And {1} And InvCode in ({2}) " +
                                     IIf(ChkDetail.Text.Trim = "" Or ChkDetail.EditValue Is Nothing, "", " And  R.DetailCode1 In ({3})"
                                    ), JMPUB.DateConvert.DtoN(mskFromDate.Text), JMPUB.DateConvert.DtoN(MskTodate.Text), ChkComboInv.EditValue, ChkDetail.EditValue)

        lDtSource = JMPUB.SQLLib.SelectX(Sqls, Nothing, "", True, 0, 200, False, False, 3600)

        If lDtSource.Rows.Count > 0 Then

            Grid.DataSource = lDtSource
            Dim FactCompC As BandedGridColumn = GV.Columns("FactComp")

            ' AllowGroup False stops users from regrouping, while the panel stays visible to show
            ' the forced FactComp grouping.
            GV.OptionsView.ShowGroupPanel = False
            GV.OptionsCustomization.AllowGroup = False
            GV.OptionsView.ShowGroupPanel = True
            ' BeginSort/EndSort batch the grouping change, and the Finally block keeps them paired
            ' even if setting GroupIndex throws.
            GV.BeginSort()
            Try
                FactCompC.GroupIndex = 0
            Catch ex As Exception
            Finally
                GV.EndSort()
            End Try
            Dim item2 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item2.FieldName = "VosolPrice"
            item2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item2.DisplayFormat = "{0:c}"
            item2.ShowInGroupColumnFooter = GV.Columns("VosolPrice")
            ' The sum item is added only while exactly one group summary exists. After the first
            ' run the count is 2, so later clicks add no duplicates.
            If GV.GroupSummary.Count = 1 Then GV.GroupSummary.Add(item2)
            GV.OptionsView.ShowFooter = True
        Else
            Dim lM = MsgBox("اطلاعات موجود نیست !!", MsgBoxStyle.OkOnly)
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Closes the form without keeping any results.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Close()

    End Sub

End Class
End Namespace
