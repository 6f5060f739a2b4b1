/*
 * Turns whole numbers into Persian words and also gives Persian month names and Persian-calendar
 * date strings. GetStringNumber is the entry point for numbers. It strips the sign, counts the
 * decimal digits and hands the value to a scale method. That method splits off the low digit
 * groups and calls GetStringNumber again on each part, so the recursion ends in the unit, teen,
 * tens and hundreds tables. Parts are joined with " و " only when the lower part is nonzero, and
 * no fields are kept, so calls share no state.
 */
using System;
namespace AcountExplorer
{
    class ClasslongToChars
    {
        /// <summary>
        /// Maps month numbers 1 to 12 to a Persian month name followed by the word for month; any
        /// other value matches no case and the empty string is returned.
        /// </summary>
        public string GetMonthText(int month)
        {
            string value = string.Empty;
            switch (month)
            {
                case 1:
                    value = "فروردین ماه";
                    break;
                case 2:
                    value = "اردیبهشت ماه";
                    break;
                case 3:
                    value = "خرداد ماه";
                    break;
                case 4:
                    value = "تیر ماه";
                    break;
                case 5:
                    value = "مرداد ماه";
                    break;
                case 6:
                    value = "شهریور ماه";
                    break;
                case 7:
                    value = "مهر ماه";
                    break;
                case 8:
                    value = "آبان ماه";
                    break;
                case 9:
                    value = "آذر ماه";
                    break;
                case 10:
                    value = "دی ماه";
                    break;
                case 11:
                    value = "بهمن ماه";
                    break;
                case 12:
                    value = "اسفند ماه";
                    break;
            }
            return value;
        }
        /// <summary>
        /// The scale helpers below call back into this method for each digit group, so a change
        /// here affects every level of the recursion.
        /// </summary>
        public string GetStringNumber(long Number)
        {
            string Chars = string.Empty;
            string Sign = string.Empty;
            // A negative value gets the Persian word for minus as a prefix and is made positive,
            // so every helper below only sees values of zero or more.
            if (Number < 0)
            {
                Sign = "منفی ";
                Number = (Number * -1);
            }
            // Picks the helper by digit count. One, two and three digits use the small tables, and
            // each further block of three digits moves up one scale: 4–6 digits use 10^3, 7–9 use
            // 10^6, 10–12 use 10^9, 13–15 use 10^12 and 16–18 use 10^15. A length outside 1 to 18
            // matches no branch, so Chars stays empty and only the sign is returned.
            if (Number.ToString().Length == 1)
                Chars = GetYekan(Number);
            else if (Number.ToString().Length == 2)
                Chars = GetTow(Number);
            else if (Number.ToString().Length == 3)
                Chars = GetThree(Number);
            else if (Number.ToString().Length == 4)
                Chars = GetHezar(Number);
            else if (Number.ToString().Length == 5)
                Chars = GetHezar(Number);
            else if (Number.ToString().Length == 6)
                Chars = GetHezar(Number);
            else if (Number.ToString().Length == 7)
                Chars = GetMilyon(Number);
            else if (Number.ToString().Length == 8)
                Chars = GetMilyon(Number);
            else if (Number.ToString().Length == 9)
                Chars = GetMilyon(Number);
            else if (Number.ToString().Length == 10)
                Chars = GetMilyard(Number);
            else if (Number.ToString().Length == 11)
                Chars = GetMilyard(Number);
            else if (Number.ToString().Length == 12)
                Chars = GetMilyard(Number);
            else if (Number.ToString().Length == 13)
                Chars = GetTrilyon(Number);
            else if (Number.ToString().Length == 14)
                Chars = GetTrilyon(Number);
            else if (Number.ToString().Length == 15)
                Chars = GetTrilyon(Number);
            else if (Number.ToString().Length == 16)
                Chars = GetTrilyard(Number);
            else if (Number.ToString().Length == 17)
                Chars = GetTrilyard(Number);
            else if (Number.ToString().Length == 18)
                Chars = GetTrilyard(Number);
            return Sign + Chars;
        }
        /// <summary>
        /// Handles 16 to 18 digits: the last 15 digits form the lower part, and the leading one to
        /// three digits give the count placed before the 10^15 scale word.
        /// </summary>
        private string GetTrilyard(long Number)
        {
            string Chars = string.Empty;
            // Chars holds the low digits as text only for the zero test and is overwritten with
            // the result below.
            Chars = Number.ToString().Substring(Number.ToString().Length - 15, 15);
            // A zero low part drops both the joiner and the lower words, so only the count and the
            // scale word remain.
            if (long.Parse(Chars) > 0)
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 15, 15)));
            else
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد";
            return Chars;
        }
        /// <summary>
        /// Same split as GetTrilyard but with 12 low digits, for 13 to 15 digit values and the
        /// 10^12 scale word.
        /// </summary>
        private string GetTrilyon(long Number)
        {
            string Chars = string.Empty;
            Chars = Number.ToString().Substring(Number.ToString().Length - 12, 12);
            if (long.Parse(Chars) > 0)
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 12))) + " تریلیون و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 12, 12)));
            else
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 12))) + " تریلیون";
            return Chars;
        }
        /// <summary>
        /// Same split with 9 low digits, for 10 to 12 digit values and the 10^9 scale word.
        /// </summary>
        private string GetMilyard(long Number)
        {
            string Chars = string.Empty;
            Chars = Number.ToString().Substring(Number.ToString().Length - 9, 9);
            if (long.Parse(Chars) > 0)
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 9))) + " میلیارد و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 9, 9)));
            else
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 9))) + " میلیارد";
            return Chars;
        }
        /// <summary>
        /// Same split with 6 low digits, for 7 to 9 digit values and the 10^6 scale word.
        /// </summary>
        private string GetMilyon(long Number)
        {
            string Chars = string.Empty;
            Chars = Number.ToString().Substring(Number.ToString().Length - 6, 6);
            if (long.Parse(Chars) > 0)
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 6))) + " میلیون و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 6, 6)));
            else
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 6))) + " میلیون";
            return Chars;
        }
        /// <summary>
        /// Splits off the last three digits of a 4 to 6 digit value. For 12005 the low part "005"
        /// parses to 5, so the result is the words for 12, the thousand word with " و ", then the
        /// words for 5. For 2000 the low part parses to 0, so the result is the words for 2
        /// followed by the thousand word alone.
        /// </summary>
        private string GetHezar(long Number)
        {
            string Chars = string.Empty;
            Chars = Number.ToString().Substring(Number.ToString().Length - 3, 3);
            if (long.Parse(Chars) > 0)
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 3))) + " هزار و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 3, 3)));
            else
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 3))) + " هزار";
            return Chars;
        }
        /// <summary>
        /// Gives the hundreds word for 1 to 9. GetThree passes the first digit of a three-digit
        /// number, which is never 0, so the empty default is not reached from there.
        /// </summary>
        private string GetِSadgan(long Number)
        {
            string Chars = string.Empty;
            switch (Number)
            {
                case 1:
                    Chars = "صد";
                    break;
                case 2:
                    Chars = "دویست";
                    break;
                case 3:
                    Chars = "سیصد";
                    break;
                case 4:
                    Chars = "چهارصد";
                    break;
                case 5:
                    Chars = "پانصد";
                    break;
                case 6:
                    Chars = "ششصد";
                    break;
                case 7:
                    Chars = "هفتصد";
                    break;
                case 8:
                    Chars = "هشتصد";
                    break;
                case 9:
                    Chars = "نهصد";
                    break;
            }
            return Chars;
        }
        /// <summary>
        /// Gives the tens word for 2 to 9. There is no 1 because GetTow sends 10 to 19 to GetِDahi,
        /// and 0 cannot be the first digit of a two-digit number.
        /// </summary>
        private string GetِDahgan(long Number)
        {
            string Chars = string.Empty;
            switch (Number)
            {
                case 2:
                    Chars = "بیست";
                    break;
                case 3:
                    Chars = "سی";
                    break;
                case 4:
                    Chars = "چهل";
                    break;
                case 5:
                    Chars = "پنجاه";
                    break;
                case 6:
                    Chars = "شصت";
                    break;
                case 7:
                    Chars = "هفتاد";
                    break;
                case 8:
                    Chars = "هشتاد";
                    break;
                case 9:
                    Chars = "نود";
                    break;
            }
            return Chars;
        }
        /// <summary>
        /// Expects exactly three digits. Parsing the last two digits drops a leading zero: for 305
        /// the text "05" becomes 5, so the result is the hundreds word for 3, then " و ", then
        /// GetStringNumber(5). For 300 the tail is 0 and only the hundreds word is returned.
        /// </summary>
        private string GetThree(long Number)
        {
            string Chars = string.Empty;
            if (long.Parse(Number.ToString().Substring(1, 2)) > 0)
                Chars = GetِSadgan(long.Parse(Number.ToString().Substring(0, 1))) + " و " + GetStringNumber(long.Parse(Number.ToString().Substring(1, 2)));
            else
                Chars = GetِSadgan(long.Parse(Number.ToString().Substring(0, 1)));
            return Chars;
        }
        /// <summary>
        /// Expects 10 to 99, with teens taken from their own table. Otherwise the result is the
        /// tens word, plus " و " and the unit word when the last digit is nonzero. For example, 47
        /// gives the tens word for 4, " و ", and the word for 7, while 40 gives the tens word
        /// alone.
        /// </summary>
        private string GetTow(long Number)
        {
            string Chars = string.Empty;
            if ((Number > 9) && (Number < 20))
                Chars = GetِDahi(Number);
            else if (long.Parse(Number.ToString().Substring(1, 1)) > 0)
                Chars = GetِDahgan(long.Parse(Number.ToString().Substring(0, 1))) + " و " + GetYekan(long.Parse(Number.ToString().Substring(1, 1)));
            else
                Chars = GetِDahgan(long.Parse(Number.ToString().Substring(0, 1)));
            return Chars;
        }
        /// <summary>
        /// Gives the units word for 0 to 9. The zero word appears only when GetStringNumber is
        /// called with 0 directly, because zero lower parts are skipped elsewhere.
        /// </summary>
        private string GetYekan(long Number)
        {
            string Chars = string.Empty;
            switch (Number)
            {
                case 0:
                    Chars = "صفر";
                    break;
                case 1:
                    Chars = "یک";
                    break;
                case 2:
                    Chars = "دو";
                    break;
                case 3:
                    Chars = "سه";
                    break;
                case 4:
                    Chars = "چهار";
                    break;
                case 5:
                    Chars = "پنج";
                    break;
                case 6:
                    Chars = "شش";
                    break;
                case 7:
                    Chars = "هفت";
                    break;
                case 8:
                    Chars = "هشت";
                    break;
                case 9:
                    Chars = "نه";
                    break;
            }
            return Chars;
        }
        /// <summary>
        /// Gives the single words for 10 to 19 and is reached only through GetTow.
        /// </summary>
        private string GetِDahi(long Number)
        {
            string Chars = string.Empty;
            switch (Number)
            {
                case 10:
                    Chars = "ده";
                    break;
                case 11:
                    Chars = "یازده";
                    break;
                case 12:
                    Chars = "دوازده";
                    break;
                case 13:
                    Chars = "سیزده";
                    break;
                case 14:
                    Chars = "چهارده";
                    break;
                case 15:
                    Chars = "پانزده";
                    break;
                case 16:
                    Chars = "شانزده";
                    break;
                case 17:
                    Chars = "هفده";
                    break;
                case 18:
                    Chars = "هجده";
                    break;
                case 19:
                    Chars = "نوزده";
                    break;
            }
            return Chars;
        }
        /// <summary>
        /// Writes year/month/day in the Persian calendar using
        /// System.Globalization.PersianCalendar; month and day are not zero-padded, so one-digit
        /// values stay one character wide.
        /// </summary>
        public string PersianDate(DateTime DateTime)
        {
            System.Globalization.PersianCalendar pc = new System.Globalization.PersianCalendar();
            return pc.GetYear(DateTime).ToString() + "/" + pc.GetMonth(DateTime).ToString() + "/" + pc.GetDayOfMonth(DateTime).ToString();
        }
    }
}
