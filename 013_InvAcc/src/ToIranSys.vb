' Converts a Unicode string of Persian and Arabic letters, Latin letters, digits and punctuation
' into a string of single-character codes read from the nIranSysCode column of a code table, and
' returns the result reversed. Each character is looked at with its previous and next neighbour,
' and JoinsPrevious and JoinsNext decide which joined form of a letter to look up. VerifyLA and LA
' together turn a lam followed by an alef into one fixed character. Runs of Latin letters and
' digits are written in reverse so that they keep their reading order after the final reversal.
' U2I loads the code table once and filters it in memory, while Win2Dos fetches one lookup per
' character and maps unknown characters to a space.
Imports JMPUB

Module ToIranSys

    ''' <summary>
    ''' Walks strC once from left to right, appends one code per character to strI (or rewrites the
    ''' last one for lam-alef), and reverses strI at the end. strC is read but not changed.
    ''' </summary>
    Public Function U2I(ByRef strC As String) As String
        Dim i, Code As Integer
        Dim str01, str02, str03 As String
        'copy unicode string to i string  
        Dim strI As String = ""
        Dim rows As DataRow()
        Dim WhereClause As String = "P_vwtblcode"
        Dim OrderClause As String = ""
        ' The whole code table is loaded once before the loop, even for empty input, and every
        ' later lookup filters it in memory with DataTable.Select on cCharacter and the
        ' JoinsPrevious and JoinsNext columns.
        Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
        Dim J, K, counter As Integer
        ' n is the 1-based position in strC. n_i is the length of the current run of Latin letters
        ' and digits, and is 0 outside such a run.
        Dim n, n_i As Short
        Dim DR As DataRow
        ' For an empty strC counter is 0, so the loop does not run and an empty string is
        ' returned.
        counter = Len(strC) 'reversing unicode string 
        n_i = 0
        ' At either end of the string the missing neighbour is "", and JoinsPrevious and JoinsNext
        ' both give False for it, so edge letters take their unjoined side.
        For n = 1 To counter 'get each character
            If n = 1 Then 'pre of first character
                str01 = ""
            Else
                str01 = Mid(strC, (n - 1), 1) 'pre character
            End If
            str02 = Mid(strC, n, 1) 'main character
            If n = counter Then 'post of last character
                str03 = ""
            Else
                str03 = Mid(strC, (n + 1), 1) 'post character
            End If

            Select Case str02 'convert to iransys
                Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0",
                    "a", "s", "d", "f", "g", "h", "j", "k", "l", "q", "w", "e", "r", "t", "y",
                    "u", "i", "o", "p", "z", "x", "c", "v", "b", "n", "m",
                    "A", "S", "D", "F", "G", "H", "J", "K", "L", "Q", "W", "E", "R", "T", "Y",
                    "U", "I", "O", "P", "Z", "X", "C", "V", "B", "N", "M"
                    ' A Latin letter or digit extends the current run. The first one in a run is
                    ' appended, and each later one is inserted just before the run's earlier
                    ' codes, so the run is stored backwards.
                    n_i += 1
                    rows = dt_code.Select("cCharacter='" & str02 & "'")
                    ' rows(0) raises an exception when the table has no row for the character.
                    DR = rows(0)
                    Code = CInt(DR("nIranSysCode"))
                    If n_i <= 1 Then
                        strI &= ChrW(Code) 'number should be inverted in u2i(),wrong my be in newer version of vb
                    Else
                        ' For "12", the code for 1 is appended. For 2, n_i is 2, so the code for 2
                        ' goes before the last one character, giving ...c2 c1. The final reversal
                        ' then yields c1 c2 ... in the original order.
                        strI = Left(strI, Len(strI) - n_i + 1) & ChrW(Code) & Right(strI, (n_i - 1))
                    End If

                Case " "
                    Code = 32
                    strI &= ChrW(Code)

                ' A zero-width non-joiner produces no output and also skips the run reset below.
                ' It still stays in strC as a neighbour, so the letters on both sides see it and
                ' take their non-joining forms.
                Case ChrW(8204) 'UC_ZWNJ
                    Continue For

                ' The ellipsis becomes three periods, which read the same after reversal.
                Case "…"
                    strI &= "..."

                ' Fixed codes for this letter: 249 when it has no following join, 250 when it
                ' joins both sides, and 251 when it joins only the next character.
                Case "ة"
                    If Not JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 249 'helveti 249
                    ElseIf JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 249
                    ElseIf JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 250 'helvetival 250
                    ElseIf Not JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 251 'helvetival 251
                    End If
                    strI &= ChrW(Code)
                ' These letters and punctuation marks have one code each, whatever their
                ' neighbours are, so the filter uses only the character.
                Case "و", "د", "ذ", "ر", "ز", "ط", "ظ", "ژ", ":", "؛", "،", "؟", "-", "ـ", "\", "/", ".", "?", ")", "("
                    rows = dt_code.Select("cCharacter='" & str02 & "'")
                    DR = rows(0)
                    Code = CInt(DR("nIranSysCode"))
                    strI &= ChrW(Code)


                Case "پ", "چ", "گ", "آ", "أ", "إ", "ئ", "ا", "ب", "ت", "ث", "ج", "ح", "خ", "س", "ش", "ص", "ض", "ع", "غ", "ف", "ق", "ك", "ل", "م", "ن", "ه", "ي"
                    ' When this letter is an alef form right after the letter VerifyLA checks
                    ' (lam), no code is appended. LA rewrites the character already
                    ' emitted for that letter into the combined glyph instead.
                    If VerifyLA(str02, str01) = True Then
                        strI = LA(strI, str02, str01, str03)
                    Else
                        ' The four branches cover every combination of the two flags, so Code is
                        ' always set. For example, ب at the start of "بن" has no previous
                        ' character and a joining next character, so it uses the row with
                        ' JoinsPrevious = 0 and JoinsNext = 1.
                        If Not JoinsPrevious(str01) And Not JoinsNext(str03) Then
                            rows = dt_code.Select("cCharacter='" & str02 & "' AND JoinsPrevious = 0 AND JoinsNext= 0")
                            DR = rows(0)
                            Code = CInt(DR("nIranSysCode"))
                        ElseIf Not JoinsPrevious(str01) And JoinsNext(str03) Then
                            rows = dt_code.Select("cCharacter='" & str02 & "' AND JoinsPrevious = 0 AND JoinsNext= 1")
                            DR = rows(0)
                            Code = CInt(DR("nIranSysCode"))
                        ElseIf JoinsPrevious(str01) And JoinsNext(str03) Then
                            rows = dt_code.Select("cCharacter='" & str02 & "' AND JoinsPrevious = 1 AND JoinsNext= 1")
                            DR = rows(0)
                            Code = CInt(DR("nIranSysCode"))
                        ElseIf JoinsPrevious(str01) And Not JoinsNext(str03) Then
                            rows = dt_code.Select("cCharacter='" & str02 & "' AND JoinsPrevious = 1 AND JoinsNext= 0")
                            DR = rows(0)
                            Code = CInt(DR("nIranSysCode"))
                        End If
                        strI &= ChrW(Code)
                    End If

                ' Every neighbour combination gives 248, so this letter always maps to the same
                ' code.
                Case "ؤ"
                    If Not JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 248 '0-248
                    ElseIf JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 248
                    ElseIf JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 248
                    ElseIf Not JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 248
                    End If

                    strI &= ChrW(Code)
                Case Else
                    ' Any other character is matched by cCharacter alone. Single quotes are
                    ' doubled so an apostrophe does not end the filter's string literal.
                    rows = dt_code.Select("cCharacter='" & Replace(str02, "'", "''") & "'")
                    DR = rows(0)
                    Code = CInt(DR("nIranSysCode"))
                    strI &= ChrW(Code)


            End Select
            ' The run counter is kept only when the next character is another Latin letter or
            ' digit. Otherwise it resets to 0, so the next run starts by appending at the end.
            If str03 = "1" Or str03 = "2" Or str03 = "3" Or str03 = "4" Or
                str03 = "5" Or str03 = "6" Or str03 = "7" Or str03 = "8" Or str03 = "9" Or str03 = "0" Or
                str03 = "a" Or str03 = "s" Or str03 = "d" Or str03 = "f" Or str03 = "g" Or
                str03 = "h" Or str03 = "j" Or str03 = "k" Or str03 = "l" Or str03 = "q" Or
                str03 = "w" Or str03 = "e" Or str03 = "r" Or str03 = "t" Or str03 = "y" Or
                str03 = "u" Or str03 = "i" Or str03 = "o" Or str03 = "p" Or str03 = "z" Or str03 = "x" Or
                str03 = "c" Or str03 = "v" Or str03 = "b" Or str03 = "n" Or str03 = "m" Or
                str03 = "A" Or str03 = "S" Or str03 = "D" Or str03 = "F" Or str03 = "G" Or
                str03 = "H" Or str03 = "J" Or str03 = "K" Or str03 = "L" Or str03 = "Q" Or
                str03 = "W" Or str03 = "E" Or str03 = "R" Or str03 = "T" Or str03 = "Y" Or
                str03 = "U" Or str03 = "I" Or str03 = "O" Or str03 = "P" Or str03 = "Z" Or str03 = "X" Or
                str03 = "C" Or str03 = "V" Or str03 = "B" Or str03 = "N" Or str03 = "M" Then
            Else
                n_i = 0
            End If
        Next
        ' Reversing the whole string puts the characters into right-to-left order, and it also
        ' turns each backwards-stored Latin or digit run back into reading order.
        Return StrReverse(strI)
    End Function

    ''' <summary>
    ''' Follows the same per-character rules as U2I. The difference is that it fetches a separate
    ''' table lookup for each character, passing the filter as the second argument of sqllib.UseX,
    ''' and it reverses with MyReverse.
    ''' </summary>
    Public Function Win2Dos(ByRef strC As String) As String
        Dim i, Code As Integer
        Dim str01, str02, str03 As String
        'copy unicode string to i string  
        Dim strI As String = ""

        Dim J, K, counter As Integer
        Dim n, n_i As Short
        counter = Len(strC) 'reversing unicode string 
        n_i = 0
        For n = 1 To counter 'get each character
            If n = 1 Then 'pre of first character
                str01 = ""
            Else
                str01 = Mid(strC, (n - 1), 1) 'pre character
            End If
            str02 = Mid(strC, n, 1) 'main character
            If n = counter Then 'post of last character
                str03 = ""
            Else
                str03 = Mid(strC, (n + 1), 1) 'post character
            End If


            Select Case str02 'convert to iransys
                Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0",
                    "a", "s", "d", "f", "g", "h", "j", "k", "l", "q", "w", "e", "r", "t", "y",
                    "u", "i", "o", "p", "z", "x", "c", "v", "b", "n", "m",
                    "A", "S", "D", "F", "G", "H", "J", "K", "L", "Q", "W", "E", "R", "T", "Y",
                    "U", "I", "O", "P", "Z", "X", "C", "V", "B", "N", "M"
                    n_i += 1
                    Dim WhereClause As String = "P_vwtblcode"
                    Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "'"
                    ' Only the matching rows come back, so Rows(0) is the code for this character.
                    ' It raises an exception when nothing matches.
                    Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                    Code = CInt(dt_code.Rows(0).Item("nIranSysCode"))
                    If n_i <= 1 Then
                        strI &= ChrW(Code) 'number should be inverted in u2i(),wrong my be in newer version of vb
                    Else
                        ' Same backwards insertion for runs as in U2I: the new code goes in front
                        ' of the n_i - 1 codes already written for this run.
                        strI = Left(strI, Len(strI) - n_i + 1) & ChrW(Code) & Right(strI, (n_i - 1))
                    End If

                Case " "
                    Code = 32
                    strI &= ChrW(Code)

                Case ChrW(8204) 'UC_ZWNJ
                    Continue For

                Case "…"
                    strI &= "..."

                Case "ة"
                    If Not JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 249 'helveti 249
                    ElseIf JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 249
                    ElseIf JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 250 'helvetival 250
                    ElseIf Not JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 251 'helvetival 251
                    End If
                    strI &= ChrW(Code)

                Case "و", "د", "ذ", "ر", "ز", "ط", "ظ", "ژ", ":", "؛", "،", "؟", "-", "ـ", "\", "/", ".", "?", ")", "("
                    Dim WhereClause As String = "P_vwtblcode"
                    Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "'"
                    Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                    Code = CInt(dt_code.Rows(0).Item("nIranSysCode"))
                    strI &= ChrW(Code)


                Case "پ", "چ", "گ", "آ", "أ", "إ", "ئ", "ا", "ب", "ت", "ث", "ج", "ح", "خ", "س", "ش", "ص", "ض", "ع", "غ", "ف", "ق", "ك", "ل", "م", "ن", "ه", "ي"
                    If VerifyLA(str02, str01) = True Then
                        ' The lam's code was appended on the previous step, so LA replaces that
                        ' last character with the combined lam-alef character.
                        strI = LA(strI, str02, str01, str03)
                    Else
                        ' The four flag combinations are the same as in U2I, so one of the four
                        ' lookups always runs before Code is appended.
                        If Not JoinsPrevious(str01) And Not JoinsNext(str03) Then
                            Dim WhereClause As String = "P_vwtblcode"
                            Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "' AND JoinsPrevious = 0 AND JoinsNext= 0"
                            Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                            Code = CInt(dt_code.Rows(0).Item("nIranSysCode"))
                        ElseIf Not JoinsPrevious(str01) And JoinsNext(str03) Then
                            Dim WhereClause As String = "P_vwtblcode"
                            Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "' AND JoinsPrevious = 0 AND JoinsNext= 1"
                            Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                            Code = CInt(dt_code.Rows(0).Item("nIranSysCode"))
                        ElseIf JoinsPrevious(str01) And JoinsNext(str03) Then
                            Dim WhereClause As String = "P_vwtblcode"
                            Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "' AND JoinsPrevious = 1 AND JoinsNext= 1"
                            Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                            Code = CInt(dt_code.Rows(0).Item("nIranSysCode"))
                        ElseIf JoinsPrevious(str01) And Not JoinsNext(str03) Then
                            Dim WhereClause As String = "P_vwtblcode"
                            Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "' AND JoinsPrevious = 1 AND JoinsNext= 0"
                            Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                            Code = CInt(dt_code.Rows(0).Item("nIranSysCode"))
                        End If
                        strI &= ChrW(Code)
                    End If

                Case "ؤ"
                    If Not JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 248 '0-248
                    ElseIf JoinsPrevious(str01) And Not JoinsNext(str03) Then
                        Code = 248
                    ElseIf JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 248
                    ElseIf Not JoinsPrevious(str01) And JoinsNext(str03) Then
                        Code = 248
                    End If

                    strI &= ChrW(Code)
                Case Else
                    Dim WhereClause As String = "P_vwtblcode"
                    Dim OrderClause As String = "ccharacter='" & Replace(str02, "'", "''") & "'"
                    Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
                    ' A null code maps to 32, a space. If no row matches, the character also maps
                    ' to 32.
                    If dt_code.Rows.Count > 0 Then
                        Code = CInt(IIf(IsDBNull(dt_code.Rows(0).Item("nIranSysCode")), 32, dt_code.Rows(0).Item("nIranSysCode")))
                    Else
                        Code = 32
                    End If
                    strI &= ChrW(Code)


            End Select
            If str03 = "1" Or str03 = "2" Or str03 = "3" Or str03 = "4" Or
                str03 = "5" Or str03 = "6" Or str03 = "7" Or str03 = "8" Or str03 = "9" Or str03 = "0" Or
                str03 = "a" Or str03 = "s" Or str03 = "d" Or str03 = "f" Or str03 = "g" Or
                str03 = "h" Or str03 = "j" Or str03 = "k" Or str03 = "l" Or str03 = "q" Or
                str03 = "w" Or str03 = "e" Or str03 = "r" Or str03 = "t" Or str03 = "y" Or
                str03 = "u" Or str03 = "i" Or str03 = "o" Or str03 = "p" Or str03 = "z" Or str03 = "x" Or
                str03 = "c" Or str03 = "v" Or str03 = "b" Or str03 = "n" Or str03 = "m" Or
                str03 = "A" Or str03 = "S" Or str03 = "D" Or str03 = "F" Or str03 = "G" Or
                str03 = "H" Or str03 = "J" Or str03 = "K" Or str03 = "L" Or str03 = "Q" Or
                str03 = "W" Or str03 = "E" Or str03 = "R" Or str03 = "T" Or str03 = "Y" Or
                str03 = "U" Or str03 = "I" Or str03 = "O" Or str03 = "P" Or str03 = "Z" Or str03 = "X" Or
                str03 = "C" Or str03 = "V" Or str03 = "B" Or str03 = "N" Or str03 = "M" Then
            Else
                n_i = 0
            End If
        Next
        ' MyReverse gives the same result as StrReverse for these one-char-per-code strings.
        Return MyReverse(strI)
    End Function

    ''' <summary>
    ''' Tells whether the previous character connects forward to the current one. Letters missing
    ''' from the list, such as ا, د, ر, ز and و, give False, as do punctuation, Latin text, spaces
    ''' and the zero-width non-joiner.
    ''' </summary>
    Public Function JoinsPrevious(ByRef str01 As String) As Boolean
        If str01 = "" Then
            JoinsPrevious = False
        ElseIf AscW(str01) = 230 Then
            Return False
        ElseIf str01 = "ئ" Then
            Return True
        ElseIf str01 = "ل" Then
            Return True
        ElseIf AscW(str01) = 193 Then
            Return False
        ElseIf (str01 = "ب" Or str01 = "پ" Or str01 = "ت" Or str01 = "ج" Or str01 = "چ" Or
                str01 = "ح" Or str01 = "خ" Or str01 = "س" Or str01 = "ش" Or str01 = "ص" Or
                str01 = "ض" Or str01 = "ط" Or str01 = "ظ" Or str01 = "ع" Or str01 = "غ" Or
                str01 = "ف" Or str01 = "ق" Or str01 = "ك" Or str01 = "گ" Or str01 = "م" Or
                str01 = "ن" Or str01 = "ه" Or str01 = "ة" Or str01 = "ي") Then
            JoinsPrevious = True
        ElseIf str01 = ChrW(8204) Then 'UC_ZWNJ
            JoinsPrevious = False
        Else
            JoinsPrevious = False
        End If
    End Function

    ''' <summary>
    ''' Tells whether the next character accepts a join from the current one. Unlike JoinsPrevious,
    ''' the list includes the letters that join only on one side, such as ا, د, ر, ز, ژ and و,
    ''' because they still connect to a preceding letter.
    ''' </summary>
    Public Function JoinsNext(ByRef str03 As String) As Boolean
        If str03 = "" Then
            JoinsNext = False
        Else
            Select Case str03
                Case "ا", "آ", "إ", "أ", "ب", "پ", "ت", "ج", "چ", "ح", "خ", "س", "ش", "ص", "ض", "ط",
                    "ظ", "ع", "غ", "ف", "ق", "ك", "گ", "ل", "م", "ن", "ه", "ة", "ي", "ئ", "د", "ذ", "ر", "ز", "ژ", "و", "ؤ"
                    JoinsNext = True
                Case ChrW(8204) 'UC_ZWNJ
                    JoinsNext = False
                Case Else
                    JoinsNext = False
            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns str_Renamed with its last character replaced by the fixed character "ò". CUstr, Pstr
    ''' and Nstr do not affect the result.
    ''' </summary>
    Public Function LA(ByRef str_Renamed As String, ByRef CUstr As String, ByRef Pstr As String, ByRef Nstr As String) As String

        Dim WhereClause As String = "P_vwtblcode"
        Dim OrderClause As String = ""
        Dim dt_code As DataTable = sqllib.UseX(WhereClause, OrderClause, Nothing, "", 0, 200, False, 3600)
        Dim i, l_str As Integer


        'Get the length of the string as an integer value
        l_str = Len(str_Renamed)
        ' LA is only called after a lam was appended, so str_Renamed has at least one character. A
        ' one-character string becomes just "ò".
        If l_str = 1 Then
            LA = "ò"
            Exit Function
        End If
        LA = Left(str_Renamed, l_str - 1) & "ò"
    End Function

    ''' <summary>
    ''' True only when s1 is an alef form (آ, أ, إ or ا) and s2 is lam (ل). An empty argument gives
    ''' False.
    ''' </summary>
    Public Function VerifyLA(ByRef s1 As String, ByRef s2 As String) As Boolean
        If s1 = "" Or s2 = "" Then
            VerifyLA = False
        ElseIf (s1 = "آ") And (s2 = "ل") Then
            VerifyLA = True
        ElseIf (s1 = "أ") And (s2 = "ل") Then
            VerifyLA = True
        ElseIf (s1 = "إ") And (s2 = "ل") Then
            VerifyLA = True
        ElseIf (s1 = "ا") And (s2 = "ل") Then
            VerifyLA = True
        Else
            VerifyLA = False
        End If
    End Function

    ''' <summary>
    ''' Runs U2I on a Persian sentence that contains the digit runs 102 and 103, and shows the
    ''' converted text in a message box.
    ''' </summary>
    Public Sub TestToI()
        Dim Str As String = "اين يك متن نمونه حاوي عددهاي 102 و 103 است."
        Dim MyStr As String = U2I(Str)
        MsgBox(MyStr)
    End Sub

    ''' <summary>
    ''' Builds the reversed string one character at a time, from the last index down to 0. An empty
    ''' input gives an empty result, because Counter is -1 and the loop never runs.
    ''' </summary>
    Private Function MyReverse(ByVal Str As String) As String
        Dim Counter As Integer = Str.Length - 1
        Dim S As String = String.Empty
        For I As Integer = Counter To 0 Step -1
            S &= Str.Chars(I)
        Next
        Return S
    End Function

End Module
