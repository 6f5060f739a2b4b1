' Imports a fixed-width text file of monthly work records in two steps, each inside its own
' transaction on Pub1.MyCn. CmdRet_Click picks the file, and ReadData cuts each line into up to 40
' numeric fields, using widths read from P_ActionSetup in Load, then refills the staging table
' P_ActionLoad. m_Save_Click then runs Save_Data, which uses the SQL column expressions stored in
' P_ActionSql to read the staged rows and insert one P_Action row per accepted personnel code for
' the chosen year and month. The staging step must succeed first, because Save_Data reads only
' what is in P_ActionLoad. Each button disables itself after a committed run, and InsRecNo carries
' the row count of the last step to the status label.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmGetActionNew
	Inherits DevExpress.xtraeditors.xtraform
	''' <summary>
	''' The line being parsed; the header skip leaves the first data line here before the read loop
	''' starts.
	''' </summary>
	Dim TxtLine As String
	Const MaxField As Short = 40


	''' <summary>
	''' Field widths in characters, filled from columns f1L..f40L; index 0 is unused and a width of
	''' 0 yields a field value of 0.
	''' </summary>
	Dim FLen(MaxField) As Byte


	''' <summary>
	''' Numeric values of the current line, indexed 1..MaxField like FLen, written to columns
	''' c1..c40.
	''' </summary>
	Dim m_Field(MaxField) As Double
	Dim FldSeq(MaxField) As Short

	Dim UserAcR As Pub1.typAccess
	''' <summary>
	''' Monthly base hours, set in Save_Data from the month and used to derive Work for SalaryType
	''' 0.
	''' </summary>
	Dim MaxWork As Double
	''' <summary>
	''' Rows inserted by whichever step ran last; ReadData and Save_Data both reset it to 0.
	''' </summary>
	Dim InsRecNo As Integer
	''' <summary>
	''' One-row setup tables loaded once in Load; every step reads only Rows(0).
	''' </summary>
	Dim rsSetup, rsActionSql As DataTable


	Private Sub frmGetActionNew_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated

        ' Load leaves rsSetup empty when no setup exists, and every later step indexes Rows(0), so
        ' saving is turned off here.
        If rsSetup.Rows.Count = 0 Then
            Message.Msg("تنظيمات انتقال كاركرد موجود نيست")
            m_Save.Enabled = False
            Exit Sub
        Else
            If rsActionSql.Rows.Count = 0 Then
                Message.Msg("اطلاعات بازيابي اطلاعات كامل نيست")
                FileClose(1)
                m_Save.Enabled = False
                Exit Sub
            End If
            ' IsYMinText = 0 means the year and month are typed in these controls; otherwise
            ' Save_Data takes them from the staged data.
            If rsSetup.Rows(0).Item("IsYMinText") = 0 Then
                yeeaar.Visible = True
                Moonth.Visible = True
                Label1.Visible = True
                Label2.Visible = True
                yeeaar.Focus()
            End If
        End If
    End Sub

	Private Sub frmGetActionNew_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim Atmp As DataTable
        ' The access result is checked only on save, where IsWrite gates the whole import.
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 812)
        Atmp = SQLLib.UseX("P_Constant", "", Nothing, "", 0, , False, 3600)
        If Atmp.Rows.Count > 0 Then
            yeeaar.Text = CStr(Atmp.Rows(0).Item("CYear"))
        Else
            ' Default year when P_Constant has no row.
            yeeaar.Text = 1371
        End If

        Call Tools.CntFrm(Me)

        rsSetup = SQLLib.UseX("P_ActionSetup", "", Nothing, "", 0, , False, 3600)

        rsActionSql = SQLLib.UseX("P_ActionSql", "", Nothing, "", 0, , False, 3600)
        ' Without setup the FLen widths stay 0, so any parsed line would give all-zero fields.
        If rsSetup.Rows.Count = 0 Then Exit Sub

        FLen(1) = rsSetup.Rows(0).Item("f1L")
        FLen(2) = rsSetup.Rows(0).Item("f2L")
        FLen(3) = rsSetup.Rows(0).Item("f3L")
        FLen(4) = rsSetup.Rows(0).Item("f4L")
        FLen(5) = rsSetup.Rows(0).Item("f5L")
        FLen(6) = rsSetup.Rows(0).Item("f6L")
        FLen(7) = rsSetup.Rows(0).Item("f7L")
        FLen(8) = rsSetup.Rows(0).Item("f8L")
        FLen(9) = rsSetup.Rows(0).Item("f9L")
        FLen(10) = rsSetup.Rows(0).Item("f10L")
        FLen(11) = rsSetup.Rows(0).Item("f11L")
        FLen(12) = rsSetup.Rows(0).Item("f12L")
        FLen(13) = rsSetup.Rows(0).Item("f13L")
        FLen(14) = rsSetup.Rows(0).Item("f14L")
        FLen(15) = rsSetup.Rows(0).Item("f15L")
        FLen(16) = rsSetup.Rows(0).Item("f16L")
        FLen(17) = rsSetup.Rows(0).Item("f17L")
        FLen(18) = rsSetup.Rows(0).Item("f18L")
        FLen(19) = rsSetup.Rows(0).Item("f19L")
        FLen(20) = rsSetup.Rows(0).Item("f20L")
        FLen(21) = rsSetup.Rows(0).Item("f21L")
        FLen(22) = rsSetup.Rows(0).Item("f22L")
        FLen(23) = rsSetup.Rows(0).Item("f23L")
        FLen(24) = rsSetup.Rows(0).Item("f24L")
        FLen(25) = rsSetup.Rows(0).Item("f25L")
        FLen(26) = rsSetup.Rows(0).Item("f26L")
        FLen(27) = rsSetup.Rows(0).Item("f27L")
        FLen(28) = rsSetup.Rows(0).Item("f28L")
        FLen(29) = rsSetup.Rows(0).Item("f29L")
        FLen(30) = rsSetup.Rows(0).Item("f30L")
        FLen(31) = rsSetup.Rows(0).Item("f31L")
        FLen(32) = rsSetup.Rows(0).Item("f32L")
        FLen(33) = rsSetup.Rows(0).Item("f33L")
        FLen(34) = rsSetup.Rows(0).Item("f34L")
        FLen(35) = rsSetup.Rows(0).Item("f35L")
        FLen(36) = rsSetup.Rows(0).Item("f36L")
        FLen(37) = rsSetup.Rows(0).Item("f37L")
        FLen(38) = rsSetup.Rows(0).Item("f38L")
        FLen(39) = rsSetup.Rows(0).Item("f39L")
        FLen(40) = rsSetup.Rows(0).Item("f40L")


    End Sub

    Private Sub m_exit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    Private Sub m_Save_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_Save.Click
        Dim MyTran As SqlClient.SqlTransaction
        ' Validation happens before the transaction starts, so an early exit leaves nothing open.
        If Not UserAcR.IsWrite Then
            Call Message.eMsg(Message.enmMssg.AccessDenied)
            Exit Sub
        End If
        If rsSetup.Rows(0).Item("IsYMinText") = 0 Then
            If Not Tools.IsNormal(yeeaar.Text) Or Not Tools.IsNormal(Moonth.Text) Then
                Message.Msg("سال يا ماه صحيح نمي باشد")
                Exit Sub
            End If
            ' The typed year must lie in 1380..1406 and the month in 1..12; these checks apply
            ' only when the year and month come from the controls.
            If Val(yeeaar.Text) < 1380 Or Val(yeeaar.Text) > 1406 Then
                Message.Msg("سال صحيح نمي باشد")
                Exit Sub
            End If
            If Val(Moonth.Text) < 1 Or Val(Moonth.Text) > 12 Then
                Message.Msg("ماه صحيح نمي باشد")
                Exit Sub
            End If
        End If

        MyTran = Pub1.MyCn.BeginTransaction
        Dim Saved As Boolean
        Try
            ' An exception inside Save_Data rolls back and is rethrown; a False result rolls back
            ' below, so no partial period is ever committed.
            Saved = Save_Data(MyTran)
        Catch
            MyTran.Rollback()
            Throw
        End Try
        If Saved Then
            MyTran.Commit()
            InfLabel.Text = "اطلاعات كاركرد براي  " & InsRecNo & "  نفر منتقل شد"
            m_Save.Enabled = False
        Else
            InfLabel.Text = "خطا !!!" & "انتقال اطلاعات انجام نشد"
            MyTran.Rollback()
        End If

    End Sub

    ''' <summary>
    ''' Opens Fname for sequential input under file number Arn; on failure it shows the error text
    ''' and returns False instead of raising.
    ''' </summary>
    Function OpenFile(ByRef Fname As String, ByRef Arn As Short) As Boolean
        Dim Flag As Boolean

        Flag = False
        On Error Resume Next
        Err.Clear()
        ' On Error Resume Next above means a failed open only sets Err, which the next test reads.
        FileOpen(Arn, Fname, OpenMode.Input)
        If Err.Number > 0 Then
            MsgBox(Fname & Err.Description)
            FileClose(1)

        Else
            Flag = True
        End If
        OpenFile = Flag
    End Function

	''' <summary>
	''' Loads the selected file into P_ActionLoad inside OwnTrans and returns True only after every
	''' non-blank line was inserted; the caller commits or rolls back on that result.
	''' </summary>
	Function ReadData(ByRef OwnTrans As IDbTransaction) As Boolean
		
		Dim Fn As String
		
		Dim j As Short
		Dim i As Short
		Dim I2 As Short
		
		Dim CFld As String
		Dim FldName, FldName2 As String
		
		ReadData = False
		
		Fn = ExpDlg.FileName
		If OpenFile(Fn, 1) = False Then
			ReadData = False
			Exit Function
		End If
		
		If Not EOF(1) Then
			TxtLine = LineInput(1)
		Else
			Message.Msg(" پرونده انتخاب شده  اطلاعاتي ندارد")
			FileClose(1)
			Exit Function
		End If
		
		If rsSetup.Rows(0).Item("Header") <> 0 Then
			For i = 1 To CInt(rsSetup.Rows(0).Item("Header"))
				TxtLine = LineInput(1)
			Next 
		End If
		
		' A first data line shorter than 10 characters rejects the whole file before the staging
		' table is touched.
		If Len(TxtLine) < 10 Then
			Message.Msg("ساختار پرونده انتخاب شده  صحيح نمي باشد")
			FileClose(1)
			Exit Function
		End If
		
		
		i = 1
        ' Staging is cleared inside the same transaction, so a failed load rolls back to the
        ' previous staged rows.
        SQLLib.ExecuteX(" delete from P_ActionLoad ", False, 200, False, True, 0, OwnTrans)
        
		
		
		InsRecNo = 0
		Do 
			If Trim(TxtLine) <> "" Then
				
				I2 = 1
				' Fields are consecutive slices: with FLen(1)=5 and FLen(2)=3, field 1 is
				' characters 1–5 and field 2 is 6–8. Slices past the end of a short line are empty
				' and become 0.
				For j = 1 To MaxField
					CFld = Mid(TxtLine, I2, FLen(j))
					m_Field(j) = Val(IIf(CFld = "", 0, Mid(TxtLine, I2, FLen(j))))
					I2 = I2 + FLen(j)
				Next 
				' Builds one INSERT listing c1..c40 with the 40 parsed numbers in the same order.
				FldName = "INSERT INTO P_ActionLoad(" & "c" & Trim(Str(1))
				FldName2 = "VALUES(" & m_Field(1)
				For i = 2 To MaxField
					CFld = "c" & Trim(Str(i))
					FldName = FldName & "," & CFld
					FldName2 = FldName2 & "," & m_Field(i)
				Next 
				FldName = FldName & ")"
				FldName2 = FldName2 & ")"
				If SQLLib.ExecuteX(CStr(FldName & FldName2), False, 200, False, True, 0, OwnTrans) > 0 Then
                    InsRecNo = InsRecNo + 1
                Else
					MsgBox(Err.Number & Err.Description)
					FileClose(1)
					Exit Function
				End If
			End If
			' At end of file TxtLine becomes empty, which together with EOF ends the loop; blank
			' lines in the middle are skipped, not treated as the end.
			If Not EOF(1) Then
				TxtLine = LineInput(1)
			Else
				TxtLine = ""
			End If
		Loop Until Trim(TxtLine) = "" And EOF(1) = True
		
		FileClose(1)
		ReadData = True
	End Function
	
	
	''' <summary>
	''' Moves staged rows into P_Action for one year and month and returns True when the loop
	''' finishes; any return before that yields False, so the caller rolls back.
	''' </summary>
	Function Save_Data(ByRef OwnTrans As IDbTransaction) As Boolean
		Dim rsStoreField2, rsOtherCd, rsA3, rs, rsEmp As DataTable
		
		Dim Sql As String
		Dim NewYear, NewMonth As Integer
		Dim Rec As Long
        Dim HourOrMin As Short
		Dim YourRs As DataTable
		Dim SalaryType As Short
		
        If rsSetup.Rows(0).Item("IsYMinText") <> 0 Then

            ' Year and month are taken from the first staged row through the expressions stored in
            ' P_ActionSql.
            Sql = " select " + rsActionSql.Rows(0).Item("Yeeaar") + " As YY  , " + rsActionSql.Rows(0).Item("Moonth") + " As MM  from P_ActionLoad "
            With OwnTrans
                rs = SQLLib.SelectX(Sql, OwnTrans, "", True, 0, 200, False)

            End With
            NewYear = rs.Rows(0).Item("YY")
            NewMonth = rs.Rows(0).Item("MM")

            If Message.Msg("اطلاعات كاركرد مربوط به ماه " & NewMonth & " / " & NewYear & "مي باشد. آيا ادامه مي دهيد ؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                FileClose(1)
                Save_Data = False
                Exit Function
            End If
        Else
            NewYear = Val(yeeaar.Text)
            NewMonth = Val(Moonth.Text)
        End If
        ' Uncalculated rows (ISCalc = 0) for the period are replaced after confirmation;
        ' calculated rows are kept and block their codes later.
        rs = SQLLib.UseX(" P_Action", " Yeeaar = " & NewYear & " And Moonth = " & NewMonth & " AND ISCalc = 0 ", OwnTrans, "", 0, , False, 3600)

        If rs.Rows.Count > 0 Then
            If Message.Msg("اطلاعات كاركرد  محاسبه نشده مربوط به ماه  " & NewMonth & " / " & NewYear & " وجود دارد . آيا ادامه مي دهيد ؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                FileClose(1)
                Save_Data = False
                Exit Function
            End If
            Sql = " delete from P_action where   Yeeaar = " & NewYear & " And Moonth = " & NewMonth & " And IsCalc = 0"
            Rec = SQLLib.ExecuteX(CStr(Sql), False, 200, False, True, 0, OwnTrans)
            If Rec < 0 Then Exit Function
        End If
        ' Months 1–6 use 227.334, month 12 uses 212.67, and every other month uses 220.
        If NewMonth < 7 Then
            MaxWork = 227.334
        ElseIf NewMonth = 12 Then
            MaxWork = 212.67
        Else
            MaxWork = 220
        End If

        ' Each P_ActionSql column holds an SQL expression over P_ActionLoad columns, aliased here
        ' to the P_Action field names; Over becomes Over_ and IsCalc is fixed at 0.
        Sql = " select " & NewYear & " As Yeeaar  , " & NewMonth & " As Moonth ,  " & rsActionSql.Rows(0).Item("Pcode") & " As Pcode ,  " & rsActionSql.Rows(0).Item("Work") & " As Work ,  " & rsActionSql.Rows(0).Item("Over") & " As Over_ ,  " & rsActionSql.Rows(0).Item("Night") & " As Night ,  " & rsActionSql.Rows(0).Item("DefWork") & " As DefWork ,  " & rsActionSql.Rows(0).Item("VacWithS") & " As VacWithS ,  " & rsActionSql.Rows(0).Item("VacNonS") & " As VacNonS ,  " & rsActionSql.Rows(0).Item("Absence") & " As Absence ,  " & rsActionSql.Rows(0).Item("Friday") & " As Friday ,  " & rsActionSql.Rows(0).Item("Disease") & " As Disease ,  " & rsActionSql.Rows(0).Item("Trafic") & " As Trafic ,  " & rsActionSql.Rows(0).Item("Lunch") & " As Lunch ,  " & rsActionSql.Rows(0).Item("DefLunch") & " As DefLunch ,  " & rsActionSql.Rows(0).Item("DefWash") & " As DefWash ,  " & rsActionSql.Rows(0).Item("Mision") & " As Mision ,  " & rsActionSql.Rows(0).Item("PrePay") & " As PrePay ,  " & rsActionSql.Rows(0).Item("Shift") & " As  Shift , " & rsActionSql.Rows(0).Item("Seek") & " As Seek ,  " & " 0  As  IsCalc , " & rsActionSql.Rows(0).Item("OverHoliday") & " As OverHoliday , " & rsActionSql.Rows(0).Item("ShiftTime") & " As ShiftTime " & " from P_ActionLoad  "
        rsA3 = SQLLib.SelectX(Sql, OwnTrans, "", True, 0, 200, False)

        If rsA3.Rows.Count = 0 Then Exit Function


        ' Collects already calculated P_Action rows for the period whose PCode matches a staged
        ' code; those codes are skipped in the loop.
        Sql = " SELECT  F.*  FROM P_Action F Inner Join P_ActionLoad A " & " ON F.PCode = " & rsActionSql.Rows(0).Item("Pcode") & " WHERE F.Yeeaar = " & CStr(NewYear) & "   AND F.Moonth  = " & CStr(NewMonth) & "   AND ISCalc = 1 "
        rsOtherCd = SQLLib.SelectX(Sql, OwnTrans, "", True, 0, 200, False)

        rsStoreField2 = SQLLib.UseX("P_Action", "Yeeaar = " & NewYear & " AND Moonth = " & NewMonth, OwnTrans, "", 0, , False, 3600)


        InsRecNo = 0


        ' HourORMinute = 0 means the durations are in minutes, so they are divided by 60 (90
        ' becomes 1.5); otherwise they are divided by 1 and stay as they are.
        If rsSetup.Rows(0).Item("HourORMinute") = 0 Then
            HourOrMin = 60
        Else
            HourOrMin = 1
        End If

        For Each r As DataRow In rsA3.Rows
            With rsOtherCd
                If .Select("Pcode = " & r.Item("PCode")).Length > 0 Then
                    Call MsgBox("براي كد " & r.Item("PCode") & "حقوق محاسبه شده و امكان انتقال وجود ندارد. ")
                    GoTo Nxt
                End If
            End With

            ' Only personnel with no leave cause count as known; for others the user may stop the
            ' whole save or skip the code.
            rsEmp = SQLLib.UseX("P_Personel", " idLeaveCause is null and Pcode = " & r.Item("PCode"), OwnTrans, "", 0, , False, 3600)

            If rsEmp.Rows.Count = 0 Then
                If Message.Msg(" پرسنل با كد  " & r.Item("Pcode") & "  شناخته شده نبوده يا منفصل ميباشد. آيا براي  بقيه ادامه مي دهيد ؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    FileClose(1)
                    Save_Data = False
                    Exit Function
                Else
                    GoTo Nxt
                End If
            End If
            ' SalaryType comes from the first salary-order row and is 0 when there is none.
            YourRs = SQLLib.UseX("P_SalaryOrder", " Pcode = " & r.Item("Pcode"), OwnTrans, "", 0, , False, 3600)
            If YourRs.Rows.Count = 0 Then
                SalaryType = 0
            Else
                SalaryType = YourRs.Rows(0).Item("SalaryType")
            End If

            Sql = " INSERT INTO P_Action (Pcode,Moonth,Yeeaar,[Work],[Over],overHoliday,night,defwork,vacwiths,vacnons,Disease,Friday,Seek,absence,trafic,lunch,deflunch,defWash,mision,Shift,prepay,IsCalc,ShiftTime) VALUES ("
            Sql = Sql & r.Item("Pcode")

            Sql = Sql & "," & NewMonth
            Sql = Sql & "," & NewYear
            ' For SalaryType 0, Work is MaxWork minus the rounded absence-type durations. In month
            ' 3 with DefWork 120 minutes and the rest 0, that is 227.334 − 2 = 225.334. Other
            ' types use the staged Work divided by HourOrMin.
            Sql = Sql & "," & IIf(SalaryType = 0, MaxWork - Math.Round(r.Item("DefWork") / HourOrMin, 2) - Math.Round(r.Item("VacWiths") / HourOrMin, 2) - Math.Round(r.Item("VacNonS") / HourOrMin, 2) - Math.Round(r.Item("Absence") / HourOrMin, 2) - Math.Round(r.Item("Disease") / HourOrMin, 2) - Math.Round(r.Item("Mision") / HourOrMin, 2) - Math.Round(r.Item("Seek") / HourOrMin, 2), Math.Round(r.Item("Work") / HourOrMin, 2))
            Sql = Sql & "," & Math.Round(r.Item("Over_") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("OverHoliday") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("Night") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("DefWork") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("VacWiths") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("VacNonS") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("Disease") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("Friday") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("Seek") / HourOrMin, 2)
            Sql = Sql & "," & Math.Round(r.Item("Absence") / HourOrMin, 2)
            Sql = Sql & "," & r.Item("Trafic")
            Sql = Sql & "," & r.Item("Lunch")
            Sql = Sql & "," & r.Item("DefLunch")
            Sql = Sql & "," & r.Item("DefWash")
            Sql = Sql & "," & Math.Round(r.Item("Mision") / HourOrMin, 2)
            Sql = Sql & "," & r.Item("Shift")
            Sql = Sql & "," & IIf(IsDBNull(r.Item("PrePay")), 0, r.Item("PrePay"))
            Sql = Sql & ",0"
            Sql = Sql & "," & Math.Round(r.Item("ShiftTime") / HourOrMin, 2) & ")"

            ' From here on, run-time errors in this function no longer raise; execution continues
            ' and Rec's value picks the branch, so the caller's Catch does not see these failures.
            On Error Resume Next
            Rec = SQLLib.ExecuteX(CStr(Sql), False, 200, False, True, 0, OwnTrans)
            If Rec > 0 Then
                InsRecNo = InsRecNo + 1
            Else
                ' These two result codes lead to the prompts for an unknown personnel code and for
                ' an already recorded entry; in both cases the user chooses between skipping this
                ' code and abandoning the whole save.
                If Rec = -2147217873 Then


                    If Message.Msg(" پرسنل با كد  " & r.Item("Pcode") & "  شناخته شده نمي باشد. آيا براي  بقيه ادامه مي دهيد ؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                        FileClose(1)
                        Save_Data = False
                        Exit Function
                    Else
                        GoTo Nxt
                    End If
                ElseIf Rec = -2147217900 Then


                    If Message.Msg(" اطلاعات كاركرد پرسنل با كد  " & r.Item("Pcode") & "  قبلا ثبت شده است. آيا براي  بقيه ادامه مي دهيد ؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                        FileClose(1)
                        Save_Data = False
                        Exit Function
                    Else
                        GoTo Nxt
                    End If
                Else
                    ' Any other failure ends the save and shows the SQL text along with the error
                    ' details.
                    Message.Msg("خطا در ثبت اطلاعات" & Err.Number & " پرسنل " & CStr(r.Item("Pcode")) & " خطا " & SQLLib.SqlErrorDesc & " " & Sql)
                    FileClose(1)
                    Save_Data = False
                    Exit Function
                End If
            End If
Nxt:
        Next
        Save_Data = True
        Exit Function
    End Function

    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        Dim MyTran As SqlClient.SqlTransaction

        ' Errors in this handler do not raise; if ReadData fails it returns False, which leads to
        ' the rollback below.
        On Error Resume Next

        ExpDlg.Filter = "text files (*.txt)|*.txt"
        ExpDlg.Title = "خواندن فایل کارکردها"
        ExpDlg.DefaultExt = "txt"
        ExpDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ExpDlg.RestoreDirectory = True
        If ExpDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The staging load gets its own transaction, committed only when every line was
            ' inserted.
            MyTran = Pub1.MyCn.BeginTransaction
            Dim Loaded As Boolean = False
            Loaded = ReadData(MyTran)
            If Loaded Then
                MyTran.Commit()
                InfLabel.Text = "فایل اطلاعات كاركرد براي    " & InsRecNo & "  نفر" & " بارگذاری گردید"
                CmdRet.Enabled = False
            Else
                InfLabel.Text = "خطا !!!" & "بارگذاری فایل اطلاعات انجام نشد"
                MyTran.Rollback()
                FileClose(1)
            End If
        End If


    End Sub
End Class
