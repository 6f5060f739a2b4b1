/*
 * Turns a signed 64-bit integer into its Persian words by splitting its decimal digits into
 * fixed-size groups. GetStringNumber picks a handler from the digit count. The thousand, million,
 * milliard, trillion and trilliard handlers cut off the lowest 3, 6, 9, 12 or 15 digits. They call
 * GetStringNumber again on the high part and, when it is nonzero, on the low part, joining the two
 * with the scale word and the Persian conjunction. Below a thousand, GetThree, GetTow and four
 * lookup tables produce the words for hundreds, tens, teens and units. The class keeps no state,
 * so one instance can serve any number of calls in any order.
 */
namespace ZenriRia
{
    //کلاس مبدی تبدیل عدد به حروف
    public class ClassIntToHorof
    {
        #region متد واسط
        /// <summary>
        /// Every private scale method calls back into this method with a shorter number, so the
        /// recursion always ends in the one-, two- or three-digit branches. A negative value is
        /// converted as its absolute value with the negative word in front, e.g. -25 becomes the
        /// negative word followed by the words for 25.
        /// </summary>
        public string GetStringNumber(long Number)
        {
            string res = string.Empty;
            string sign = string.Empty;
            if (Number < 0)
            {
                sign = "منفی ";
                Number = Number * -1;
            }
            // The case is chosen by the count of decimal digits, and each scale covers three
            // lengths (4 to 6 thousand, 7 to 9 million, and so on). Only lengths 1 to 18 have a
            // case; a 19-digit value leaves res empty, so only the sign, if any, is returned.
            switch (Number.ToString().Length)
            {
                case 1: { res = GetYekan(Number); } break;
                case 2: { res = GetTow(Number); } break;
                case 3: { res = GetThree(Number); } break;
                case 4: { res = GetHezar(Number); } break;
                case 5: { res = GetHezar(Number); } break;
                case 6: { res = GetHezar(Number); } break;
                case 7: { res = GetMilyon(Number); } break;
                case 8: { res = GetMilyon(Number); } break;
                case 9: { res = GetMilyon(Number); } break;
                case 10: { res = GetMilyard(Number); } break;
                case 11: { res = GetMilyard(Number); } break;
                case 12: { res = GetMilyard(Number); } break;
                case 13: { res = GetTrilyon(Number); } break;
                case 14: { res = GetTrilyon(Number); } break;
                case 15: { res = GetTrilyon(Number); } break;
                case 16: { res = GetTrilyard(Number); } break;
                case 17: { res = GetTrilyard(Number); } break;
                case 18: { res = GetTrilyard(Number); } break;
            }
            return sign + res;
        }
        #endregion

        #region متد های پرایوت

        /// <summary>
        /// Reached only for 16 to 18 digits, so the high part before the last 15 digits has 1 to 3
        /// digits and is written by GetThree, GetTow or GetYekan. The low 15 digits are parsed back
        /// to a long, which drops their leading zeros, so the recursive call sees the real smaller
        /// value and picks its own scale.
        /// </summary>
        private string GetTrilyard(long Number)
        {
            string res = string.Empty;
            res = Number.ToString().Substring(Number.ToString().Length - 15, 15);
            // When the low 15 digits are all zero, the conjunction and the low part are left out,
            // so a round value ends with the bare scale word.
            if (long.Parse(res) > 0)
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 15, 15)));
            else
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد";
            return res;
        }

        /// <summary>
        /// Same split with the low 12 digits, for 13- to 15-digit values. Example 2000000000005:
        /// the tail is "000000000005", which parses to 5 and is nonzero, so the result is the words
        /// for 2, the trillion word with its conjunction, then the words for 5.
        /// </summary>
        private string GetTrilyon(long Number)
        {
            string res = string.Empty;
            res = Number.ToString().Substring(Number.ToString().Length - 12, 12);
            if (long.Parse(res) > 0)
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 12))) + " تریلیون و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 12, 12)));
            else
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 12))) + " تریلیون";
            return res;
        }

        /// <summary>
        /// Same split with the low 9 digits, for 10- to 12-digit values. Example 1500000000: the
        /// tail "500000000" parses to 500000000 and goes back through GetStringNumber to GetMilyon,
        /// giving one milliard and five hundred million.
        /// </summary>
        private string GetMilyard(long Number)
        {
            string res = string.Empty;
            res = Number.ToString().Substring(Number.ToString().Length - 9, 9);
            if (long.Parse(res) > 0)
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 9))) + " میلیارد و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 9, 9)));
            else
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 9))) + " میلیارد";
            return res;
        }

        /// <summary>
        /// Same split with the low 6 digits, for 7- to 9-digit values. Example 7000000: the tail
        /// "000000" parses to 0, so only the words for 7 and the million word are returned, with no
        /// trailing conjunction.
        /// </summary>
        private string GetMilyon(long Number)
        {
            string res = string.Empty;
            res = Number.ToString().Substring(Number.ToString().Length - 6, 6);
            if (long.Parse(res) > 0)
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 6))) + " میلیون و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 6, 6)));
            else
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 6))) + " میلیون";
            return res;
        }

        /// <summary>
        /// Splits off the low 3 digits for 4- to 6-digit values. Example 12005: the tail "005"
        /// parses to 5, so the result is GetStringNumber(12), the thousand word with its
        /// conjunction, then GetStringNumber(5).
        /// </summary>
        private string GetHezar(long Number)
        {
            string res = string.Empty;
            res = Number.ToString().Substring(Number.ToString().Length - 3, 3);
            if (long.Parse(res) > 0)
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 3))) + " هزار و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 3, 3)));
            else
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 3))) + " هزار";
            return res;
        }

        /// <summary>
        /// Maps a single hundreds digit 1 to 9 to its hundreds word; any other value, 0 included,
        /// gives an empty string. GetThree passes only the leading digit of a three-digit number,
        /// which is never 0.
        /// </summary>
        private string GetِSadgan(long Number)
        {
            string text = string.Empty;
            switch (Number)
            {
                case 1:
                    {
                        text = "صد";
                    }
                    break;
                case 2:
                    {
                        text = "دویست";
                    }
                    break;
                case 3:
                    {
                        text = "سیصد";
                    }
                    break;
                case 4:
                    {
                        text = "چهارصد";
                    }
                    break;
                case 5:
                    {
                        text = "پانصد";
                    }
                    break;
                case 6:
                    {
                        text = "ششصد";
                    }
                    break;
                case 7:
                    {
                        text = "هفتصد";
                    }
                    break;
                case 8:
                    {
                        text = "هشتصد";
                    }
                    break;
                case 9:
                    {
                        text = "نهصد";
                    }
                    break;
            }
            return text;
        }

        /// <summary>
        /// Maps a tens digit 2 to 9 to its tens word. Digits 0 and 1 have no entry because GetTow
        /// sends 10 to 19 to GetِDahi and never passes a leading 0.
        /// </summary>
        private string GetِDahgan(long Number)
        {
            string text = string.Empty;
            switch (Number)
            {
                case 2:
                    {
                        text = "بیست";
                    }
                    break;
                case 3:
                    {
                        text = "سی";
                    }
                    break;
                case 4:
                    {
                        text = "چهل";
                    }
                    break;
                case 5:
                    {
                        text = "پنجاه";
                    }
                    break;
                case 6:
                    {
                        text = "شصت";
                    }
                    break;
                case 7:
                    {
                        text = "هفتاد";
                    }
                    break;
                case 8:
                    {
                        text = "هشتاد";
                    }
                    break;
                case 9:
                    {
                        text = "نود";
                    }
                    break;
            }
            return text;
        }

        /// <summary>
        /// Expects exactly three digits. Substring(1, 2) takes the tens and units; parsing drops a
        /// leading zero, so the call back to GetStringNumber lands in GetYekan or GetTow. Example
        /// 305: the tail "05" is 5, giving the word for 300, the conjunction, then the word for 5;
        /// for 300 the tail is 0 and only the hundreds word is returned.
        /// </summary>
        private string GetThree(long Number)
        {
            string res = string.Empty;
            if (long.Parse(Number.ToString().Substring(1, 2)) > 0)
                res = GetِSadgan(long.Parse(Number.ToString().Substring(0, 1))) + " و " + GetStringNumber(long.Parse(Number.ToString().Substring(1, 2)));
            else
                res = GetِSadgan(long.Parse(Number.ToString().Substring(0, 1)));
            return res;
        }

        /// <summary>
        /// Expects 10 to 99. Values 10 to 19 have single irregular words taken from GetِDahi.
        /// Otherwise the tens word is followed by the conjunction and the unit word when the unit
        /// digit is nonzero, e.g. 47 gives the words for 40 and 7, and 60 gives only the word for
        /// 60.
        /// </summary>
        private string GetTow(long Number)
        {
            string res = string.Empty;
            if (Number > 9 && Number < 20)
                res = GetِDahi(Number);
            else
            {
                if (long.Parse(Number.ToString().Substring(1, 1)) > 0)
                    res = GetِDahgan(long.Parse(Number.ToString().Substring(0, 1))) + " و " + GetYekan(long.Parse(Number.ToString().Substring(1, 1)));
                else
                    res = GetِDahgan(long.Parse(Number.ToString().Substring(0, 1)));
            }
            return res;
        }

        /// <summary>
        /// Maps a digit 0 to 9 to its word. The zero word appears only when GetStringNumber is
        /// called with 0 itself. Every inner call either passes a nonzero leading digit or sits
        /// behind a greater-than-zero check.
        /// </summary>
        private string GetYekan(long Number)
        {
            string text = string.Empty;
            switch (Number)
            {
                case 0:
                    {
                        text = "صفر";
                    }
                    break;
                case 1:
                    {
                        text = "یک";
                    }
                    break;
                case 2:
                    {
                        text = "دو";
                    }
                    break;
                case 3:
                    {
                        text = "سه";
                    }
                    break;
                case 4:
                    {
                        text = "چهار";
                    }
                    break;
                case 5:
                    {
                        text = "پنج";
                    }
                    break;
                case 6:
                    {
                        text = "شش";
                    }
                    break;
                case 7:
                    {
                        text = "هفت";
                    }
                    break;
                case 8:
                    {
                        text = "هشت";
                    }
                    break;
                case 9:
                    {
                        text = "نه";
                    }
                    break;
            }
            return text;
        }

        /// <summary>
        /// Maps 10 to 19 to their single words; any other value yields an empty string, which
        /// GetTow never triggers because it calls this only inside that range.
        /// </summary>
        private string GetِDahi(long Number)
        {
            string text = string.Empty;
            switch (Number)
            {
                case 10:
                    {
                        text = "ده";
                    }
                    break;
                case 11:
                    {
                        text = "یازده";
                    }
                    break;
                case 12:
                    {
                        text = "دوازده";
                    }
                    break;
                case 13:
                    {
                        text = "سیزده";
                    }
                    break;
                case 14:
                    {
                        text = "چهارده";
                    }
                    break;
                case 15:
                    {
                        text = "پانزده";
                    }
                    break;
                case 16:
                    {
                        text = "شانزده";
                    }
                    break;
                case 17:
                    {
                        text = "هفده";
                    }
                    break;
                case 18:
                    {
                        text = "هجده";
                    }
                    break;
                case 19:
                    {
                        text = "نوزده";
                    }
                    break;
            }
            return text;
        }
        #endregion
    }
}
