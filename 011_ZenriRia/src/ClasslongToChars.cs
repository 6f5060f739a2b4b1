/*
 * Produces Persian text for numbers and dates through three independent features: a
 * number-to-words converter, a month-number-to-name lookup and a Persian calendar date formatter.
 * GetStringNumber dispatches on the decimal digit count. The scale methods split the digit string
 * 3, 6, 9, 12 or 15 digits from the right and call GetStringNumber again on both halves. The
 * recursion ends in the hundreds, tens, teens and unit tables. The class has no fields, so its
 * methods need no call order and one instance can be shared.
 */
using System.Globalization;

namespace ZenriRia
{
    //کلاس مبدی تبدیل عدد به حروف
    class ClasslongToChars
    {
        #region متد واسط
        /// <summary>
        /// Maps a Persian solar month number 1 to 12 to its name followed by the word for month.
        /// Any other value, such as 0 or 13, returns an empty string. The numbering matches what
        /// PersianCalendar.GetMonth returns, so that result can be passed straight in.
        /// </summary>
        public string GetMonthText(int month)
        {
            string res = string.Empty;
            switch (month)
            {
                case 1:
                    {
                        res = "فروردین ماه";
                    }
                    break;
                case 2:
                    {
                        res = "اردیبهشت ماه";
                    }
                    break;
                case 3:
                    {
                        res = "خرداد ماه";
                    }
                    break;
                case 4:
                    {
                        res = "تیر ماه";
                    }
                    break;
                case 5:
                    {
                        res = "مرداد ماه";
                    }
                    break;
                case 6:
                    {
                        res = "شهریور ماه";
                    }
                    break;
                case 7:
                    {
                        res = "مهر ماه";
                    }
                    break;
                case 8:
                    {
                        res = "آبان ماه";
                    }
                    break;
                case 9:
                    {
                        res = "آذر ماه";
                    }
                    break;
                case 10:
                    {
                        res = "دی ماه";
                    }
                    break;
                case 11:
                    {
                        res = "بهمن ماه";
                    }
                    break;
                case 12:
                    {
                        res = "اسفند ماه";
                    }
                    break;
            }
            return res;
        }
        /// <summary>
        /// Public entry and recursion hub: each private scale method feeds a shorter number back
        /// here until a one-, two- or three-digit branch handles it. Negative input is written as
        /// the negative word followed by the words for its absolute value, e.g. -7 gives the
        /// negative word and the word for 7.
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
            // The digit count selects the scale: 4 to 6 digits go to thousands, 7 to 9 to
            // millions, 10 to 12 to milliards, 13 to 15 to trillions and 16 to 18 to trilliards. A
            // 19-digit value matches no case, so res stays empty and only the sign is returned.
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
        /// Handles 16 to 18 digits by taking everything before the last 15 digits as a 1- to
        /// 3-digit count of the scale. If the low 15 digits are nonzero, they are parsed back to a
        /// long, which strips leading zeros, and converted separately after the scale word and the
        /// conjunction. Otherwise the scale word ends the text.
        /// </summary>
        private string GetTrilyard(long Number)
        {
            string res = string.Empty;
            res = Number.ToString().Substring(Number.ToString().Length - 15, 15);
            if (long.Parse(res) > 0)
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 15, 15)));
            else
                res = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد";
            return res;
        }

        /// <summary>
        /// Handles 13 to 15 digits with a 12-digit tail. Example 3000000000000: the tail is all
        /// zeros, so the result is the words for 3 and the trillion word, with no conjunction after
        /// it.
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
        /// Handles 10 to 12 digits with a 9-digit tail. Example 1000000001: the tail "000000001"
        /// parses to 1, so the result is the words for 1, the milliard word with its conjunction,
        /// then the word for 1.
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
        /// Handles 7 to 9 digits with a 6-digit tail. Example 2050000: the tail "050000" parses to
        /// 50000, which returns through GetStringNumber to GetHezar, giving two million and fifty
        /// thousand.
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
        /// Handles 4 to 6 digits with a 3-digit tail. Example 100001: the high part 100 is written
        /// by GetThree and the tail "001" parses to 1, giving one hundred thousand and one.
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
        /// Hundreds word for a single digit 1 to 9; 0 and anything else give an empty string. It is
        /// only called with the leading digit of a three-digit number, which cannot be 0.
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
        /// Tens word for a digit 2 to 9. There is no entry for 0 or 1: values 10 to 19 are routed
        /// to GetِDahi, and a two-digit number never starts with 0.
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
        /// Works on exactly three digits. The last two digits are parsed as one number, so "07"
        /// becomes 7 and is converted by GetYekan through GetStringNumber. Example 250: the tail is
        /// 50, giving the word for 200, the conjunction, then the word for 50. Example 900: the
        /// tail is 0, giving just the hundreds word.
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
        /// Works on 10 to 99. Values 10 to 19 come whole from GetِDahi because their words are not
        /// built from tens and units. For other values the unit word is added after the conjunction
        /// only when the unit digit is nonzero, e.g. 83 gives the words for 80 and 3, while 20
        /// gives the tens word alone.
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
        /// Word for a digit 0 to 9. The zero word is reached only when the caller passes 0 directly
        /// to GetStringNumber. Every recursive path either passes a nonzero leading digit or checks
        /// for a value greater than zero first.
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
        /// Words for 10 to 19; values outside that range return an empty string. GetTow calls it
        /// only for values inside that range.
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

        /// <summary>
        /// Converts the DateTime to Persian calendar year, month and day and joins them with
        /// slashes, using plain ToString with no zero padding. A month 3 and day 5 therefore come
        /// out as 3/5, not 03/05. PersianCalendar throws ArgumentOutOfRangeException when the
        /// DateTime lies outside its supported range.
        /// </summary>
        public string PersianDate(System.DateTime DateTime)
        {
            PersianCalendar persianDate = new PersianCalendar();
            return persianDate.GetYear(DateTime).ToString() + "/" + persianDate.GetMonth(DateTime).ToString() + "/" + persianDate.GetDayOfMonth(DateTime).ToString();
        }
    }
}
