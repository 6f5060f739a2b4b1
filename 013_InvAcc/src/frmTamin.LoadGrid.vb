' Loads a grid of per-good rows for one financial year, month and company group. On load, the form
' reads two access-right sets, fills the company list and defaults the date range to the current
' month. loadGrid then checks the year, month and company. If rows for them are already stored in
' B_BuzPardakht, a Yes/No prompt decides whether to bind those rows or rebuild them through
' Sansp102316 over the chosen date range. The retrieve button reruns this whole path.
Partial Public Class frmTamin
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Public WithEvents CmdChapAward As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents CmbTakhFeeType As System.Windows.Forms.ComboBox
    Public WithEvents CmdApplyFeeTakh As System.Windows.Forms.Button

    Private Sub frmTamin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 100)
        UserDocAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 122)
        ' Sizes the form to the parent's client area, so a parent form must exist when it loads.
        Width = ParentForm.ClientSize.Width

        Height = ParentForm.ClientSize.Height - 200
        JMPUB.Tools.CFP(Me)
        txtFinancyear.Text = JMPUB.Pub1.objYear.Financyear
        ' The company combo's SelectedValue is GId, and loadGrid filters on it.
        CmbCompany.DataSource = JMPUB.SQLLib.SelectX("SELECT GId, DetailAccDesc AS   GName FROM dbo.GoodGroup LEFT OUTER JOIN dbo.A_DetailAccIdent D ON DetailAccCode=Capacity WHERE PGId = 416 Order By DetailAccDesc")

        Dim BeginDate, EndDate As String
        ' curDate is taken as "yyyy/mm/dd", so the first seven characters give year and month, and
        ' the range starts at day 01.
        BeginDate = JMPUB.Pub1.curDate.Substring(0, 7) & "/01"
        ' The last day depends only on the month: 1–6 gives 31, 7–11 gives 30 and 12 gives 29. For
        ' example, "1402/08/15" gives "1402/08/30".
        EndDate = JMPUB.Pub1.curDate.Substring(0, 7) & "/" & IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 1 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 7, 31, IIf(CInt(JMPUB.Pub1.curDate.Substring(5, 2)) >= 7 And CInt(JMPUB.Pub1.curDate.Substring(5, 2)) < 12, 30, 29))
        TxtFdate.Text = BeginDate
        TxtTdate.Text = EndDate

        GV.OptionsSelection.MultiSelect = False
        GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Append

        ' The document group follows the read right from the second access check, not the first.
        If UserDocAcR.IsRead Then
            GrpDoc.Enabled = True
        Else
            GrpDoc.Enabled = False
        End If
        DefaultToolTipController1.SetToolTip(WindowsUIButtonPanel1, "برای Paste شدن روی ستون وضعیت ابتدا کلیک کنید")
    End Sub
    Public Sub loadGrid()
        Dim SQL As String, DT As DataTable
        Dim i As Integer
        Dim ToDay As Short
        If txtFinancyear.Text = "" Then
            JMPUB.Message.Msg(".سال را وارد كنيد", vbOKOnly)
            txtFinancyear.Focus()
            Exit Sub
        End If
        If CMbMonth.Text = "" Then
            JMPUB.Message.Msg(".ماه را وارد كنيد", vbOKOnly)
            CMbMonth.Focus()
            Exit Sub
        End If
        If CmbCompany.SelectedIndex = -1 Then
            JMPUB.Message.Msg("شعبه مشخص نشده است", vbOKOnly)
            CmbCompany.Focus()
            Exit Sub
        Else
            ' The wait cursor and disabled grid are restored after every branch below.
            Me.Cursor = Cursors.WaitCursor
            MGrid.Enabled = False
            ' The month number is the combo index plus one, so the first entry is month 1.
            ToDay = CMbMonth.SelectedIndex + 1
            MGrid.DataSource = Nothing
            ' Only the year text has its quotes doubled; the month and company values go into the
            ' query as they are.
            SQL = String.Format("SELECT P.* ,G.GoodName,G.GName,G.CountUnit FROM dbo.B_BuzPardakht P inner Join GoodV G on P.GoodCode= G.GoodCode WHERE FinancYear='{0}' and Month = {1} AND P.GID ={2} order by P.GoodCode,P.todate", txtFinancyear.Text.Replace("'", "''"), ToDay.ToString, CmbCompany.SelectedValue)
            DT = JMPUB.SQLLib.SelectX(SQL)
            If DT.Rows.Count > 0 Then
                ' Answering Yes binds the stored rows. Answering No discards them and recomputes
                ' from the procedure.
                If JMPUB.Message.Msg("برای ماه فوق اطلاعات بازپرداخت موجود است آیا اطلاعات  بازیابی شود؟ ", vbYesNo) = vbYes Then
                    MGrid.DataSource = DT
                Else
                    ' The dates are converted with DtoN. The month, fee-type and award values are
                    ' passed as combo index plus one.
                    SQL = String.Format("dbo.Sansp102316 '{0}', {1}, {2} , {3}, {4}, {5},{6}  ", txtFinancyear.Text.Replace("'", "''"), JMPUB.DateConvert.DtoN(TxtFdate.Text), JMPUB.DateConvert.DtoN(TxtTdate.Text), CMbMonth.SelectedIndex + 1, CmbCompany.SelectedValue, CmbFeeType.SelectedIndex + 1, CmbAward.SelectedIndex + 1)
                    DT = JMPUB.SQLLib.SelectX(SQL, Nothing, "", True, 0, 0, False, False, 3600)
                    If DT.Rows.Count > 0 Then
                        MGrid.DataSource = DT
                    Else
                        JMPUB.SQLLib.PushErr("CmdLoad:  Error Load sanfn102316! ", i)
                        JMPUB.Message.Msg("اطلاعاتی برای نمایش یافت نشد", vbOKOnly)
                    End If

                End If
            Else
                ' This is the same procedure call as the No branch, used when nothing is stored
                ' yet.
                SQL = String.Format("dbo.Sansp102316 '{0}', {1}, {2} , {3}, {4}, {5},{6}   ", txtFinancyear.Text.Replace("'", "''"), JMPUB.DateConvert.DtoN(TxtFdate.Text), JMPUB.DateConvert.DtoN(TxtTdate.Text), CMbMonth.SelectedIndex + 1, CmbCompany.SelectedValue, CmbFeeType.SelectedIndex + 1, CmbAward.SelectedIndex + 1)
                DT = JMPUB.SQLLib.SelectX(SQL, Nothing, "", True, 0, 0, False, False, 3600)
                If DT.Rows.Count > 0 Then
                    MGrid.DataSource = DT
                Else
                    JMPUB.SQLLib.PushErr("CmdLoad:  Error Load sanfn102316! ", i)
                    JMPUB.Message.Msg("اطلاعاتی برای نمایش یافت نشد", vbOKOnly)
                End If

            End If

            ' Any sort the user applied is cleared, then rows are ordered by GoodCode whichever
            ' source was bound.
            GV.ClearSorting()
            With GV
                .Columns("GoodCode").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            End With
            Me.Cursor = Cursors.Default
            MGrid.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Reruns the full validation and load with the current selections.
    ''' </summary>
    Private Sub CmdRet_Click(sender As Object, e As EventArgs) Handles CmdRet.Click
        loadGrid()
    End Sub
End Class
