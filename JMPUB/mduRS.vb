' mduRS: key-filter modes, report id, form centering and small record helpers.
Public Module mduRS
    Public Enum SQLErrType
        No_Error = 0
        Invalid = -1
    End Enum
    ''' <summary>
    ''' ReportId_ is module-level, so one value is shared by every caller in the process.
    ''' </summary>
    Public ReportId_ As Long
    Public TaxTableStatus As Integer

    Public Enum enmLanguage
        Farsi = 0
        English = 1
    End Enum

    Public Enum DAO_Error
        Unspecified_Error = -2
    End Enum

    ' Modes of Tools.PrgKeyPress: 0 any key, 1 text, 2 digits, 3 date, 4 decimal number, 5 signed number, 6 none.
    Public Enum KeyMode
        ALL = 0
        KeyAll = 0
        GENERALKEY = 0
        kmNORMAL = 0
        KeyEnter = 0
        F0Form = 0
        F1Form = 0
        Descr = 1
        Character = 1
        Chars = 1
        Alpha = 1
        KeyAlpha = 1
        Farsi = 1
        SingleTextKey = 1
        T_number = 1
        adAlphaDashNumericKey = 1
        Numeric = 2
        Codec = 2
        DigitKey = 2
        Digits = 2
        GoodCode = 2
        IntegerOnly = 2
        KeyNum = 2
        KeyNumber = 2
        KeyTableInt = 2
        KmOnlyNumber = 2
        NUMERIC_ONLY = 2
        Num = 2
        NumOnly = 2
        Number = 2
        NumbersOly = 2
        NumericInteger = 2
        NumericKey = 2
        NumericOnly = 2
        Nums = 2
        OnlyNumeric = 2
        PrgInt = 2
        PrgNumber = 2
        SingleNumberKey = 2
        adNumericKey = 2
        kNumericOnly = 2
        kmNumber = 2
        kmNumeric = 2
        numeric_ = 2
        KeyNumericZeroAllow = 2
        CheckBetweenTwentyFour = 2
        PrgDate = 3
        [Date] = 3
        Date_Anl = 3
        tNumAndDot = 4
        AllowNumberSpacePoint = 4
        KeyNumericAllow = 4
        KeyTableNum = 4
        OnlyNumericWithDecPoint = 4
        F_number = 4
        NumSign = 5
        SelectOnly = 6
        KeyCptReadOnly = 6
    End Enum

    ' Centers Frm in the client area of MainForm, moved by (dX, dY).
    Public Sub SetFormToCenter(ByVal MainForm As Form, ByVal Frm As Form, Optional ByVal dX As Integer = 0, Optional ByVal dY As Integer = 0)
        ' With no MainForm, the form is centered on the primary screen's working area instead.
        Dim Area As Size = If(MainForm IsNot Nothing, MainForm.ClientSize, Screen.PrimaryScreen.WorkingArea.Size)
        Frm.StartPosition = FormStartPosition.Manual
        ' Math.Max stops a form larger than the area from starting off the left edge: an area 800
        ' wide and a form 1000 wide with dX 0 give -100, so Left becomes 0.
        Frm.Left = Math.Max(0, (Area.Width - Frm.Width) \ 2 + dX)
        Frm.Top = Math.Max(0, (Area.Height - Frm.Height) \ 2 + dY)
    End Sub

    Public Function IsNumber(ByVal KeyAscii As Integer) As Boolean
        ' The character goes through DateConvert.Digits before Char.IsDigit, so the result depends
        ' on that conversion as well as on the digit test.
        Return Char.IsDigit(DateConvert.Digits(ChrW(KeyAscii)))
    End Function

    ' Fills Rec with the rows of the SQL.
    Public Sub prcRecordset(ByRef Rec As DataView, ByVal SQLstr As String)
        ' Rec is passed ByRef, so the caller's variable is replaced by the DefaultView of the
        ' table returned by SelectX.
        Rec = SQLLib.SelectX(SQLstr).DefaultView
    End Sub
End Module
