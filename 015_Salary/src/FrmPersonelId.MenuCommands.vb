' Menu handlers for a personnel record form: loading the stored photo, deleting a person, closing
' the form and clearing the form for a new entry. Each handler reads the personnel code from the
' Pcode box as a Long and does nothing further with a non-numeric code. Deletion runs every delete
' inside one transaction on the shared Pub1.MyCn connection and then reloads the code list.
' Clearing resets every input to its empty or default value and calls SetState(1) before focusing
' Pcode.
Imports DevExpress.XtraEditors
Imports JMPUB

Partial Friend Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Form-level text and masked boxes declared WithEvents, so handlers elsewhere in the class can
    ''' attach to them with Handles clauses.
    ''' </summary>
    Public WithEvents Address As System.Windows.Forms.TextBox
    Public WithEvents OutCome As System.Windows.Forms.TextBox
    Public WithEvents InCome As System.Windows.Forms.TextBox
    Public WithEvents Tell As System.Windows.Forms.TextBox
    Public WithEvents rtbOver As System.Windows.Forms.TextBox
    Public WithEvents PayBeforeTaxDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EmployDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents CardNo As System.Windows.Forms.TextBox
    Public WithEvents Account As System.Windows.Forms.TextBox
    Public WithEvents InsurNo As System.Windows.Forms.TextBox
    Public WithEvents OverRate As System.Windows.Forms.TextBox
    Public WithEvents PayBeforeTax As System.Windows.Forms.TextBox
    Public WithEvents txtWorkBefore As System.Windows.Forms.TextBox
    Public WithEvents Bdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents MariageDateStr As System.Windows.Forms.MaskedTextBox

Private Sub ShowPicture()
        Dim dta As DataTable
        Dim PerPic() As Byte
        Dim fs As System.IO.FileStream
        Dim perphotoCom As New SqlClient.SqlCommand("dbo.SaveImage", Pub1.MyCn)
        Dim pcodeNum As Long
        On Error GoTo ErrHand

        ' A code such as "" or "12a" fails TryParse, so the picture box keeps whatever it already
        ' shows.
        If Not Long.TryParse(Pcode.Text, pcodeNum) Then Exit Sub
        dta = SQLLib.UseX("P_PerPhoto", "Pcode=" & pcodeNum, Nothing, "", 0, 200, False, 3600)
        If dta.Rows.Count = 0 Then Exit Sub

        ' Only the first matching row's Photo bytes are used.
        PerPic = dta.Rows(0)("Photo")

        'Write File
        fs = IO.File.Create(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "PerImageTemp", PerPic.Length, IO.FileOptions.DeleteOnClose)
        fs.Write(PerPic, 0, PerPic.Length)
        ' The stream must be rewound after writing, or Image.FromStream would start reading at the
        ' end and find no data.
        fs.Position = 0
        ' Copying into a new Bitmap gives an image that no longer depends on the stream, so
        ' closing and deleting the file next leaves the picture intact.
        PerImage.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
        Exit Sub
ErrHand:
        If fs IsNot Nothing Then fs.Close()
        MsgBox(Err.Description)

    End Sub

Private Sub m_del_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_del.Click
    Dim trbase As SqlClient.SqlTransaction
    Dim pcodeNum As Long
    ' Users without delete rights get the message and nothing is touched.
    If UserAcR.IsDel = False Then
        Message.eMsg(Message.enmMssg.nel, MsgBoxStyle.OkOnly)
        Exit Sub
    End If

    If Message.Msg(("آيا مي خواهيد مشخصات اين پرسنل حذف شود؟"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
    If Not Long.TryParse(Pcode.Text, pcodeNum) Then
        MsgBox(". كد پرسنل فوق تعريف نشده است ")
        Pcode.Focus()
        Exit Sub
    End If
    ' The lookup and every delete pass trbase, so they all commit or roll back together.
    trbase = Pub1.MyCn.BeginTransaction
    On Error GoTo ErrorH
    Pub1.cond = " Pcode = " & pcodeNum
    ' The lookup result is kept in the form's pid field.
    pid = SQLLib.UseX("P_Personel", Pub1.cond, trbase, "", 0, 200, False, 3600)

    If pid.Rows.Count = 0 Then
        MsgBox(". كد پرسنل فوق تعريف نشده است ")
        Pcode.Focus()
    Else
        SQLLib.ExecuteX("DELETE FROM P_Personel WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    End If

    ' These child-table deletes run whatever the lookup above found, all keyed on the same numeric
    ' code.
    SQLLib.ExecuteX("DELETE FROM P_PerAbility WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    SQLLib.ExecuteX("DELETE FROM P_PerAward   WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    SQLLib.ExecuteX("DELETE FROM P_PerDepend  WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    SQLLib.ExecuteX("DELETE FROM P_PerEdu     WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    SQLLib.ExecuteX("DELETE FROM P_PerLang    WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    SQLLib.ExecuteX("DELETE FROM P_PerTrain   WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)
    SQLLib.ExecuteX("DELETE FROM P_PerWork    WHERE Pcode= " & pcodeNum, False, 200, False, True, 0, trbase)

    trbase.Commit()
    SetState(4)
    Application.DoEvents()
    ' PcodeMove is held False only while the data source is replaced and is set back before
    ' MoveFirst.
    PcodeMove = False
    ' The reloaded list holds only rows whose idleavecause is null.
    adcPcodeSource.DataSource = SQLLib.UseX("P_personel", "idleavecause is null", Nothing, " pcode", 0, 200, False, 3600)
    PcodeMove = True
    adcPcodeSource.MoveFirst()
    Exit Sub
ErrorH:
    ' This is the only error number with its own message, and any error rolls back a transaction
    ' still open. Its message tells the user the personnel code is still used in other sections.
    If Err.Number = -2147217873 Then
        Message.Msg(".به علت استفاده از كد پرسنلي در ساير بخشها،امكان حذف ركورد وجود ندارد", MsgBoxStyle.OkOnly)
    Else
        MsgBox(Err.Description)
    End If
    ' After Commit the transaction's Connection becomes Nothing, so an error raised later, for
    ' example in SetState or the reload, skips Rollback instead of failing on a finished
    ' transaction.
    If trbase.Connection IsNot Nothing Then trbase.Rollback()
End Sub


    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub


''' <summary>
''' Resets the form for a fresh entry without touching the database.
''' </summary>
Private Sub m_new_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_new.Click

        PerImage.Image = Nothing
        Pcode.Text = ""
        DetailDesc.Text = " "
        Lname.Text = ""
        Fname.Text = ""
        Pname.Text = ""
        NationalID.Text = ""
        NationalZip.Text = ""
        IdNo.Text = ""
        ' Date boxes get their empty mask pattern rather than "", which is the blank state for the
        ' masked input.
        Bdate.Text = "____/__/__"
        Mariage(0).Checked = True
        Sex(0).Checked = True
        CardNo.Text = ""
        Account.Text = ""
        EmployDate.Text = "____/__/__"
        PayBeforeTaxDate.Text = "____/__/__"
        MariageDateStr.Text = "____/__/__"
        JobInit.SelectedIndex = -1
        InsurNo.Text = ""
        txtWorkBefore.Text = "0"
        ' List boxes without a bound value go back to their first item, while JobInit above is
        ' left with no selection.
        TaxType.SelectedIndex = 0
        EmpType.SelectedIndex = 0
        EmpKarmand.SelectedIndex = 0
        ShiftCode.SelectedIndex = 0
        ' Defaults in the column's own type (smallint type, int branches): Mono's ComboBox matches SelectedValue with Equals, without converting.
        InsurType.SelectedValue = CShort(0)
        InsurBranch.SelectedValue = 1
        TaxBranch.SelectedValue = 1
        BankCode.SelectedValue = "0"
        GradeCode.SelectedValue = "0"
        GradField.SelectedValue = "0"
        dbcGrad.SelectedValue = "0"
        dbcSold.SelectedValue = "0"
        WayCode.SelectedValue = "0"
        ShiftTemp.SelectedValue = "0"
        PayBeforeTax.Text = 0
        Lunch.Text = "0"
        DefLunch.Text = "0"
        Trafic.Text = "0"
        rtbOver.Text = ""
        rtbDate.Text = "____/__/__"
        OverRate.Text = 0
        IsAdvance(0).Checked = True
        Address.Text = ""
        DA1.Text = "____/__/__"
        DA2.Text = "____/__/__"
        DA3.Text = "____/__/__"
        DAC.Text = "____/__/__"
        DB1.Text = "____/__/__"
        DB2.Text = "____/__/__"
        DB3.Text = "____/__/__"
        DBC.Text = "____/__/__"
        DC1.Text = "____/__/__"
        DC2.Text = "____/__/__"
        DC3.Text = "____/__/__"
        DCC.Text = "____/__/__"
        DD1.Text = "____/__/__"
        DD2.Text = "____/__/__"
        DD3.Text = "____/__/__"
        DDC.Text = "____/__/__"
        DE1.Text = "____/__/__"
        DE2.Text = "____/__/__"
        DE3.Text = "____/__/__"
        DEC.Text = "____/__/__"
        DF1.Text = "____/__/__"
        DF2.Text = "____/__/__"
        DF3.Text = "____/__/__"
        DFC.Text = "____/__/__"
        Nation.Text = ""
        Religion.Text = ""
        IdPlace.Text = ""
        war.Text = ""
        Prison.Text = ""
        Body.Text = ""
        Shahid.Text = ""
        InCome.Text = ""
        OutCome.Text = ""
        Tell.Text = ""
        txtPhonenumber.Text = ""
        txtStateorg.Text = ""
        txtSubDepa.Text = "0"
        txtEmegencyphone.Text = ""
        SetState(1)
        ' Dropping the cached training data and its open flag stops rows of the previous person
        ' being reused.
        rsTrain_Open = False
        rsTrain = Nothing
        ' Setting Rows to 1 and then 2 removes every earlier row and leaves a single blank row
        ' under the first, here and for each grid below.
        Me.fgAbility.Rows = 1
        Me.fgAbility.Rows = 2
        Me.fgAward.Rows = 1
        Me.fgAward.Rows = 2
        Me.fgDepend.Rows = 1
        Me.fgDepend.Rows = 2
        Me.fgEdu.Rows = 1
        Me.fgEdu.Rows = 2
        Me.fgLang.Rows = 1
        Me.fgLang.Rows = 2
        Me.fgTrain.Rows = 1
        Me.fgTrain.Rows = 2
        Me.fgWork.Rows = 1
        Me.fgWork.Rows = 2
        ' The code has not been checked yet, so the flag is cleared before the user types a new
        ' one.
        PcodeValidFlag = False
        Pcode.Focus()
    End Sub

End Class
