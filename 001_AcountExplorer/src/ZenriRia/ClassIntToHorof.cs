/*
 * Spells a signed whole number in Persian words by splitting it recursively into digit groups.
 * GetStringNumber removes the sign and chooses a helper by digit count. Each scale helper spells
 * the high and low groups by calling GetStringNumber again, until the parts fall into the unit,
 * teen, tens and hundreds tables. A zero low group is dropped together with its " و " joiner.
 */
namespace ZenriRia
{
    public class ClassIntToHorof
    {
        /// <summary>
        /// This is the only public member; each recursive step re-enters here for every digit
        /// group.
        /// </summary>
        public string GetStringNumber(long Number)
        {
            string Chars = string.Empty;
            string Sign = string.Empty;
            // Negative input is recorded as a word prefix and negated once, so the recursive calls
            // below work only on non-negative values.
            if (Number < 0)
            {
                Sign = "منفی ";
                Number = (Number * -1);
            }
            // Lengths 4 to 18 go to the scale helpers in groups of three digits: 4–6 to GetHezar,
            // 7–9 to GetMilyon, 10–12 to GetMilyard, 13–15 to GetTrilyon and 16–18 to GetTrilyard.
            // Nineteen digits fit in a long but match no branch, so Chars stays empty.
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
        /// Handles 16 to 18 digits. For 3000000000000007 the low 15 digits parse to 7, so the
        /// result is the words for 3, the largest scale word with " و ", then the words for 7.
        /// </summary>
        private string GetTrilyard(long Number)
        {
            string Chars = string.Empty;
            Chars = Number.ToString().Substring(Number.ToString().Length - 15, 15);
            if (long.Parse(Chars) > 0)
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد و " + GetStringNumber(long.Parse(Number.ToString().Substring(Number.ToString().Length - 15, 15)));
            else
                Chars = GetStringNumber(long.Parse(Number.ToString().Substring(0, Number.ToString().Length - 15))) + " تریلیارد";
            return Chars;
        }
        /// <summary>
        /// Splits at 12 digits for 13 to 15 digit values; the prefix has at most three digits, so
        /// its recursive call ends in GetThree or below.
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
        /// Splits at 9 digits for 10 to 12 digit values; the low group may hold up to nine digits
        /// and is spelled by its own recursive pass.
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
        /// Splits at 6 digits for 7 to 9 digit values. For 1500000 the low part "500000" is
        /// nonzero, so the result is the words for 1, the million word with " و ", then
        /// GetStringNumber(500000), which goes on to GetHezar.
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
        /// Splits at 3 digits for 4 to 6 digit values. Parsing the low group drops its leading
        /// zeros: for 7020 the text "020" becomes 20, giving the words for 7, the thousand word
        /// with " و ", then the words for 20.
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
        /// Gives the hundreds word for 1 to 9 and is fed the first digit of a three-digit value.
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
        /// Gives the tens word for 2 to 9; teens never reach it because GetTow sends 10 to 19 to
        /// GetِDahi.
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
        /// Handles 100 to 999. The hundreds word comes from the first digit, and the parsed
        /// two-digit tail goes back through GetStringNumber, so a tail like "09" uses the units
        /// table and "15" the teens table.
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
        /// Handles 10 to 99, checking teens first. Otherwise it gives the tens word, adding " و "
        /// and the unit word only when the last digit is not 0; for example, 90 gives just the tens
        /// word.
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
        /// Gives the units word for 0 to 9; the zero word is reached only when GetStringNumber is
        /// called with 0 directly.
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
        /// Holds the teens table and is used only by GetTow.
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
    }
}
