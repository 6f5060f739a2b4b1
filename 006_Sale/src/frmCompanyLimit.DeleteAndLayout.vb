' Clears, deletes and lays out the company record form. cmdDel_Click checks delete rights and asks
' for confirmation. It then uses isDetailCodeValid and isDetailAccExist to make sure the code is
' numeric and on file, deletes its rows in a transaction, and calls clearForm if rows were
' removed. FrmHeight shows only the fields whose lblDesc caption has text and stacks them inside
' Frame2, which DefaultPlace puts under Frame1. It then moves the buttons below and sizes the form
' to fit. Positions are worked out in twips and turned into pixels with the VB6 compatibility
' helpers.
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmCompanyLimit
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Empties every detail field except CompanyCode, which cmdDel_Click clears separately. Dsc3
	''' and Dsc4 go back to "0", and StrDate and FText8 go back to their "____/__/__" placeholder
	''' rather than empty text.
	''' </summary>
	Private Sub clearForm()
        detailGroupCode.Text = ""
        detailGroupName.Text = ""

        Manager.Text = ""
        ActArea.Text = ""
        Address.Text = ""
        Tel.Text = ""
        Fax.Text = ""
        EconomicCode.Text = ""
        Dsc1.Text = ""
        Dsc2.Text = ""
        Dsc3.Text = (0)
        Dsc4.Text = (0)
        StrDate.Text = "____/__/__"
        DetailAccDesc.Text = ""
        OtherSpec.Text = ""
        FText1.Text = ""
        FText2.Text = ""
        FText3.Text = ""
        FText4.Text = ""
        FText5.Text = ""
        FText6.Text = ""
        FText7.Text = ""
        FText8.Text = "____/__/__"
        BranchCode.Text = ""

        ' Clearing Text does not drop the combo's selected item, so setting the index to -1 leaves
        ' ActArea with no selection.
        ActArea.SelectedIndex = -1
    End Sub


	''' <summary>
	''' Deletes the company in CompanyCode after checking permission, confirmation, a numeric code
	''' and an existing a_detailAccIdent row, in that order.
	''' </summary>
	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click


        Dim n As Integer
        Dim str As String
        Dim Tran As SqlClient.SqlTransaction

        ' Without delete rights the user gets a message and nothing else runs, not even the
        ' confirmation.
        If UserAcR.IsDel = False Then
            str = "اجازه حذف نداريد"
            JMPUB.Message.Msg(str, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' str is passed to Msg as a message number here, not as text. Answering No ends the
        ' handler before the error trap or any database work.
        str = 3
        If JMPUB.Message.Msg(str, vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' From here on, errors jump to err_, including those raised by hand after a failed delete.
        On Error GoTo err_

        ' And evaluates both sides, so isDetailAccExist runs even for a non-numeric code, but it
        ' returns False for one without querying. A non-numeric or unknown code ends the handler
        ' silently.
        If isDetailCodeValid(CompanyCode.Text) And isDetailAccExist(CompanyCode.Text) Then

            ' The CompanyPersonIdent row is removed before the a_detailAccIdent row, in one
            ' transaction, so a failed second delete keeps the first. The code is
            ' put into both statements unquoted, so it must already be numeric.
            Tran = JMPUB.Pub1.MyCn.BeginTransaction
            str = "delete from CompanyPersonIdent where companyCode = " & CompanyCode.Text
            n = JMPUB.SQLLib.ExecuteX(str, False, 200, False, True, 0, Tran)
            ' ExecuteX reports failure with a negative count, which becomes a raised error
            ' carrying the SQL error text.
            If n < 0 Then Err.Raise(vbObjectError + 1, , JMPUB.SQLLib.SqlErrorDesc)

            str = "delete from a_detailAccIdent where detailAccCode = " & CompanyCode.Text
            n = JMPUB.SQLLib.ExecuteX(str, False, 200, False, True, 0, Tran)
            If n < 0 Then Err.Raise(vbObjectError + 1, , JMPUB.SQLLib.SqlErrorDesc)
            Tran.Commit()


            ' n now holds the row count of the a_detailAccIdent delete. The form and code are
            ' emptied only if that delete removed at least one row; with 0 rows the values stay on
            ' screen.
            If n > 0 Then
                Call clearForm()
                CompanyCode.Text = ""
            End If

            ' Focus returns to CompanyCode whether or not the form was cleared, so the next code
            ' can be typed.
            CompanyCode.Focus()

        End If
        Exit Sub

err_:
        ' 3200 is shown to the user and 3426 is passed over without a message. Any other number
        ' is shown with its description and the delete stops.
        Select Case Err.Number
            Case 3200
                str = "اين كد در سيستم استفاده شده است"
                JMPUB.Message.Msg(str, MsgBoxStyle.OkOnly)
            Case 3426
            Case Else
                ' Rollback runs only if a transaction was begun and still has its connection.
                ' After Commit a SqlTransaction's Connection is Nothing, so an error after the
                ' commit rolls nothing back.
                If Not Tran Is Nothing AndAlso Not Tran.Connection Is Nothing Then Tran.Rollback()
                JMPUB.Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
                Exit Sub
        End Select
        ' For 3200 and 3426, execution continues after the failing statement. A failed delete
        ' raises its SQL error text, which the Case Else above shows, after rolling both deletes
        ' back, before stopping.
        Resume Next
    End Sub


	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

    ''' <summary>
    ''' Passes CompanyCode and DetailAccDesc to Dsc_Srch.DscSrch with the DetailAcc search code and
    ''' the Dsc call type, with the remaining arguments left at blank, default or zero.
    ''' </summary>
    Private Sub cmdhelp_Click()

        Call Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.DetailAcc, CompanyCode, DetailAccDesc, JMPUB.Pub1.CallTypeEnum.Dsc, "", , 0, 0, DevTools.DataLoadType.Common)

    End Sub

    ''' <summary>
    ''' Action values 6 and 7 set save to True and every other value sets it to False. Because save
    ''' is a Short, True is stored as -1.
    ''' </summary>
    Private Sub adcCompanyPersonIdent_Validate(ByRef Action As Short, ByRef save As Short)
        Select Case Action
            Case 6, 7
                save = True
            Case Else
                save = False
        End Select
    End Sub

    ''' <summary>
    ''' Tells whether a_DetailAccIdent holds a row for the given code. isDetailCodeValid and this
    ''' function both gate cmdDel_Click.
    ''' </summary>
    Private Function isDetailAccExist(ByVal DetailCode As String) As Boolean

        Dim strSql As String
        Dim adoData As DataView

        isDetailAccExist = False

        ' A non-numeric code returns False before any query, so only numeric text reaches the
        ' unquoted SQL below.
        If Not IsNumeric(DetailCode) Then
            Exit Function
        End If

        strSql = "select * from a_DetailAccIdent where detailAccCode = " & DetailCode
        adoData = New DataView(JMPUB.SQLLib.SelectX(strSql))

        ' Any matching row counts as existing; the row contents are never read.
        If adoData.Count > 0 Then
            isDetailAccExist = True
        End If

        adoData.Dispose()
    End Function

    ''' <summary>
    ''' True when IsNumeric accepts the text. That includes values such as "12.5", while an empty
    ''' string gives False.
    ''' </summary>
    Private Function isDetailCodeValid(ByVal DetailCode As String) As Boolean
        isDetailCodeValid = False
        If IsNumeric(DetailCode) Then
            isDetailCodeValid = True
        End If
    End Function

    ' Frame2 goes back right under Frame1; FrmHeight then lays out its fields and the buttons.
    Private Sub DefaultPlace()
        Frame2.Top = Frame1.Top + Frame1.Height
    End Sub

    ''' <summary>
    ''' Places the optional fields inside Frame2 in twips. Captions 14 to 16 each take a full row,
    ''' and the rest fill a two-column grid, right column first. Each field sits on the same row as
    ''' its caption.
    ''' </summary>
    Public Sub FrmHeight()
        Dim i As Short
        Dim j As Short
        Dim nc As Short
        Dim nr As Short
        Dim Num As Short
        Dim b As Boolean
        Dim vps As Short

        ' Frame2 is first put back under Frame1, so the button and form heights below start from a
        ' known place.
        DefaultPlace()

        Num = 0
        b = False
        ' nr is the top of the current row in twips, starting at 240. Each new row after the first
        ' adds 360.
        nr = 240

        ' A caption with empty text hides its label. Num counts only captions 0 to 16, so it
        ' decides below whether Frame2 shows at all.
        For i = 0 To 16
            If CStr(Me.lblDesc(i).Text) = "" Then
                lblDesc(i).Visible = False
            Else
                lblDesc(i).Visible = True
                Num = Num + 1
            End If
        Next

        If lblDesc(14).Visible = True Then

            nc = 7800 : vps = 120
            ' b records whether any field has been placed yet. The first field placed stays on row
            ' 240, and every later field that starts a row moves nr down 360 twips.
            If nc = 7800 And b Then
                nr = nr + 360
            End If
            b = True
            Address.Visible = True
            lblDesc(14).Top = VB6.TwipsToPixelsY(nr)
            Address.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(14).Left = VB6.TwipsToPixelsX(7800)

            ' Full-row fields put their caption at 7800 twips and their control at 120, leaving
            ' the width between for the control.
            Address.Left = VB6.TwipsToPixelsX(120)
        Else
            Address.Visible = False
        End If

        If lblDesc(15).Visible = True Then

            nc = 7800 : vps = 120
            If nc = 7800 And b Then
                nr = nr + 360
            End If
            b = True
            ActArea.Visible = True
            lblDesc(15).Top = VB6.TwipsToPixelsY(nr)
            ActArea.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(15).Left = VB6.TwipsToPixelsX(nc)

            ActArea.Left = VB6.TwipsToPixelsX(vps)
        Else
            ActArea.Visible = False
        End If

        If lblDesc(16).Visible = True Then

            nc = 7800 : vps = 120
            If nc = 7800 And b Then
                nr = nr + 360
            End If
            b = True
            OtherSpec.Visible = True
            lblDesc(16).Top = VB6.TwipsToPixelsY(nr)
            OtherSpec.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(16).Left = VB6.TwipsToPixelsX(nc)

            OtherSpec.Left = VB6.TwipsToPixelsX(vps)
        Else
            OtherSpec.Visible = False
        End If


        ' nc is reset to 7800 so the two-column part always begins in the right column on a new
        ' row. This holds even after one of the full-row fields.
        nc = 7800 : vps = 4680
        If lblDesc(0).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            EconomicCode.Visible = True
            lblDesc(0).Top = VB6.TwipsToPixelsY(nr)
            EconomicCode.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(0).Left = VB6.TwipsToPixelsX(nc)

            EconomicCode.Left = VB6.TwipsToPixelsX(vps)

            ' After each field the column flips. A right-column caption at 7800 with its control
            ' at 4680 is followed by a left-column caption at 3240 with its control at 120, and
            ' the next field starts a new row. Example: captions 0, 1 and 2 shown after Address at
            ' 240 give rows 600, 600 and 960.
            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            EconomicCode.Visible = False
        End If

        '''''''''''''''''''
        If lblDesc(1).Visible = True Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText1.Visible = True
            lblDesc(1).Top = VB6.TwipsToPixelsY(nr)
            FText1.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(1).Left = VB6.TwipsToPixelsX(nc)

            FText1.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText1.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(2).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            Manager.Visible = True
            lblDesc(2).Top = VB6.TwipsToPixelsY(nr)
            Manager.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(2).Left = VB6.TwipsToPixelsX(nc)

            Manager.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            Manager.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(3).Visible = True Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText2.Visible = True
            lblDesc(3).Top = VB6.TwipsToPixelsY(nr)
            FText2.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(3).Left = VB6.TwipsToPixelsX(nc)

            FText2.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText2.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(4).Visible = True Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            Tel.Visible = True
            lblDesc(4).Top = VB6.TwipsToPixelsY(nr)
            Tel.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(4).Left = VB6.TwipsToPixelsX(nc)

            Tel.Left = VB6.TwipsToPixelsX(vps)
            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            Tel.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(5).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText3.Visible = True
            lblDesc(5).Top = VB6.TwipsToPixelsY(nr)
            FText3.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(5).Left = VB6.TwipsToPixelsX(nc)

            FText3.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText3.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(6).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            Fax.Visible = True
            lblDesc(6).Top = VB6.TwipsToPixelsY(nr)
            Fax.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(6).Left = VB6.TwipsToPixelsX(nc)

            Fax.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            Fax.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(7).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText4.Visible = True
            lblDesc(7).Top = VB6.TwipsToPixelsY(nr)
            FText4.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(7).Left = VB6.TwipsToPixelsX(nc)

            FText4.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText4.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(8).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            Dsc1.Visible = True
            lblDesc(8).Top = VB6.TwipsToPixelsY(nr)
            Dsc1.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(8).Left = VB6.TwipsToPixelsX(nc)

            Dsc1.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            Dsc1.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(9).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText5.Visible = True
            lblDesc(9).Top = VB6.TwipsToPixelsY(nr)
            FText5.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(9).Left = VB6.TwipsToPixelsX(nc)

            FText5.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText5.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(10).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            Dsc2.Visible = True
            lblDesc(10).Top = VB6.TwipsToPixelsY(nr)
            Dsc2.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(10).Left = VB6.TwipsToPixelsX(nc)

            Dsc2.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            Dsc2.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(11).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText6.Visible = True
            lblDesc(11).Top = VB6.TwipsToPixelsY(nr)
            FText6.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(11).Left = VB6.TwipsToPixelsX(nc)

            FText6.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText6.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(12).Visible = True Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText7.Visible = True
            lblDesc(12).Top = VB6.TwipsToPixelsY(nr)
            FText7.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(12).Left = VB6.TwipsToPixelsX(nc)

            FText7.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText7.Visible = False
        End If
        '''''''''''''''''''
        If lblDesc(13).Visible Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            FText8.Visible = True
            lblDesc(13).Top = VB6.TwipsToPixelsY(nr)
            FText8.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(13).Left = VB6.TwipsToPixelsX(nc)

            ' FText8 is placed from the caption position rather than vps: 6279 twips in the right
            ' column and 1719 in the left.
            FText8.Left = VB6.TwipsToPixelsX(nc - 1521)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            FText8.Visible = False
        End If
        '''''''''''''''''''
        If Trim(lblDesc(18).Text) <> "" Then

            If nc = 7800 And b Then
                nr = nr + 360
            End If

            b = True
            BranchCode.Visible = True
            lblDesc(18).Top = VB6.TwipsToPixelsY(nr)
            BranchCode.Top = VB6.TwipsToPixelsY(nr)
            lblDesc(18).Left = VB6.TwipsToPixelsX(nc)

            BranchCode.Left = VB6.TwipsToPixelsX(vps)

            If nc = 3240 Then
                nc = 7800 : vps = 4680
            Else
                nc = 3240 : vps = 120
            End If

        Else
            BranchCode.Visible = False
        End If
        '''''''''''''''''''

        Dim Frame2Top As Integer

        ' 450 twips covers the last row plus a margin. For example, a last row at 960 gives a
        ' Frame2 height of 1410 twips.
        Frame2.Height = VB6.TwipsToPixelsY(nr + 450)

        ' With no captions counted, Frame2 is hidden and contributes no height, so the buttons
        ' move up to sit right under Frame1.
        If Num = 0 Then
            Frame2.Visible = False
            Frame2Top = 0
        Else
            Frame2.Visible = True
            Frame2Top = VB6.PixelsToTwipsY(Frame2.Height)
        End If

        ' All four buttons share one top: Frame1's height plus Frame2's height plus a 70-twip gap,
        ' with the pixel heights read back as twips before adding.
        cmdSave.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame1.Height) + Frame2Top + 70)
        cmdExit.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame1.Height) + Frame2Top + 70)
        cmdDel.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame1.Height) + Frame2Top + 70)
        Command1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame1.Height) + Frame2Top + 70)

        ' The form is made 1200 twips taller than the button top, leaving room for the buttons and
        ' the window border.
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdSave.Top) + 1200)

        CFP(Me)

    End Sub

End Class
