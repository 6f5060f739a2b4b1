' Spells the integer part of a number as words, for values up to fifteen digits. NTOA refills the
' word tables on every call, then walks the number in three-digit groups from the largest scale
' down. Each group goes through f, which sends values below 100 to f1to100 and larger ones to
' f1to1000. The group words, the scale word and a joining word are appended in turn, and one extra
' word at the end marks negatives. Mod_ gives the floor-based remainder that all of these use.
Option Strict Off
Option Explicit On

Module NtoS
	
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'                                            '
	' Convert Number character   '
	'                                            '
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	
	Dim str_array(19) As String
	Dim ten_array(8) As String
	Dim unit_array(4) As String ' 4*3 array
	Dim hundred_array(8) As String
	
	''' <summary>
	''' Remainder is x minus Int(x/y) times y, kept in Double throughout; for example, 1250 and 1000
	''' give 250.
	''' </summary>
	Private Function Mod_(ByRef x As Double, ByRef y As Double) As Double
		Dim wc As Double
		wc = Int(x / y)
		Mod_ = x - (wc * y)
	End Function
	
	Public Function NTOA(ByVal n As Double) As String
		' Declare variables.
		Dim Counter As Short
		' Get the string.
		n = Int(n)
		Dim strS As String
		Dim x As Short
		If n < 0 Then
			x = -1
			n = -n
		Else
			x = 1
		End If
		' Above fifteen digits the result is a single space, not words. Zero returns its own word
		' because the loop below emits nothing for it.
		If n > 999999999999999.0# Then NTOA = " " : Exit Function
		If n = 0 Then NTOA = "صفر" : Exit Function
		str_array(0) = "يك"
		str_array(1) = "دو"
		str_array(2) = "سه"
		' ChrW(8204) is the Unicode zero-width non-joiner and ChrW(8207) is the right-to-left
		' mark; they are appended to some words for display.
		str_array(3) = "چهار" & ChrW(8204)
		str_array(4) = "پنج"
		str_array(5) = "شش"
		str_array(6) = "هفت"
		str_array(7) = "هشت"
		str_array(8) = "نه"
		str_array(9) = "ده"
		str_array(10) = "يازده" & ChrW(8207)
		str_array(11) = "دوازده"
		str_array(12) = "سيزده"
		str_array(13) = "چهارده" & ChrW(8204)
		str_array(14) = "پانزده"
		str_array(15) = "شانزده"
		str_array(16) = "هفده"
		str_array(17) = "هجده"
		str_array(18) = "نوزده"
		str_array(19) = "بيست"

		ten_array(0) = " ده"
		ten_array(1) = " بيست"
		ten_array(2) = " سي"
		ten_array(3) = " چهل" & ChrW(8204)
		ten_array(4) = " پنجاه"
		ten_array(5) = " شصت"
		ten_array(6) = " هفتاد"
		ten_array(7) = " هشتاد"
		ten_array(8) = " نود"

		unit_array(4) = " تريليون"
		unit_array(3) = " ميليارد"
		unit_array(2) = " ميليون"
		unit_array(1) = " هزار"
		unit_array(0) = ""

		hundred_array(0) = "يكصد" & ChrW(8207)
		hundred_array(1) = "دويست"
		hundred_array(2) = "سيصد"
		hundred_array(3) = "چهارصد" & ChrW(8204)
		hundred_array(4) = "پانصد"
		hundred_array(5) = "ششصد"
		hundred_array(6) = "هفتصد"
		hundred_array(7) = "هشتصد"
		hundred_array(8) = "نهصد"


		Dim c As Short
		Dim Itemp As String

		Itemp = " "
		' c picks the scale, and the group value is Int(n / 10^(3c)). Trace for 1250: at c=1 group
		' 1 gets the thousands word, the remainder 250 is nonzero so the joiner follows, and n
		' becomes 250. At c=0 the divisor is 1, f(250) is appended, and the remainder 0 makes it
		' prefix a space.
		For c = 4 To 0 Step -1
			If n <> Mod_(n, 10 ^ (c * 3)) Then 'level 1 is yes
				Itemp = Itemp & f(Int(n / 10 ^ (c * 3)))
				Itemp = Itemp & unit_array(c)
				If Mod_(n, 10 ^ (c * 3)) = 0 Then
					Itemp = " " & Itemp
				Else
					Itemp = Itemp & " و "
				End If
				n = Mod_(n, 10 ^ (c * 3))
			End If
		Next c
		' The sign was stripped earlier, so a negative number only adds a trailing word here.
		If x > 0 Then NTOA = Itemp Else NTOA = Itemp & " منفي"
	End Function
	
	Private Function f(ByRef n_ As Double) As String
		If n_ < 100 Then
			f = f1to100(n_)
		Else
			f = f1to1000(n_)
		End If
	End Function
	
	Private Function f1to100(ByRef n5_ As Double) As String
		' generate text for number from 1 to 99
		Dim My_C, my_d As String
		Dim Fk As Integer
		' Only 1 to 99 is valid, because n5_ <= 20 indexes str_array at n5_ - 1. Callers never
		' pass 0. Example 47: remainder 7 and tens 4 give ten_array(3) & joiner & str_array(6).
		If n5_ <= 20 Then
			f1to100 = str_array(n5_ - 1)
		ElseIf Mod_(n5_, 10) = 0 Then
			f1to100 = ten_array(CInt(Int(n5_ / 10)) - 1)
		Else
			My_C = str_array(CInt(Mod_(n5_, 10)) - 1)
			my_d = ten_array(CInt(Int(n5_ / 10)) - 1)
			f1to100 = my_d & " و " & My_C
		End If
	End Function
	Private Function f1to1000(ByVal n As Double) As String
		' generate text for number from 1 to 1000 (1 < n < 1000)
		Dim my_A As Double
		Dim My_b, my_c As Double
		Dim St As String
		
		' Splits off the hundreds digit and the last two digits. For 305 that is 3 and 5, giving
		' hundred_array(2) & joiner & str_array(4). For 300 only a space follows the hundreds
		' word.
		My_b = Mod_(n, 100)
		my_c = Int(n / 100)
		'default to last 0
		If My_b = 0 Then
			St = " "
		Else
			St = " و " & f1to100(My_b)
		End If
		If My_b = n Then
			f1to1000 = f1to100(n)
		Else
			f1to1000 = hundred_array(CInt(my_c) - 1) & St
		End If
	End Function
End Module
