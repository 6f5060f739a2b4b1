/*
 * A Persian-calendar date-entry control: three text boxes hold year, month and day, and every read
 * or write of the date goes through those boxes' text. Setting CurrentDateTime converts a
 * Gregorian DateTime with PersianCalendar and fills the boxes, the weekday label and the tool
 * tips. The up and down buttons, the arrow keys and typed digits change whichever box was last
 * clicked, then SetDateTime rebuilds currentDateTime from the boxes. The popup forms feed a picked
 * date back through frm_DateChanged, and each text change in any box raises DateChanged.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ZenriRia
{
    public partial class JALNETIXCalendar : UserControl
    {
        #region JALNETIXCalendar
        /// <summary>
        /// Public field that UpDownVisible both stores and applies to the two step buttons.
        /// </summary>
        public bool upDownVisible = true;
        public bool pickerStyle = true;
        /// <summary>
        /// Only read or written through GregorianDate; nothing else in this class touches it.
        /// </summary>
        private DateTime gregorianDate;
        /// <summary>
        /// Picks which popup btnShowDetail_Click opens and which form type frm_DateChanged casts
        /// the sender to.
        /// </summary>
        CalendarType calendarType = CalendarType.Grid;
        /// <summary>
        /// The box last clicked; DoingUP and DoingDown step this box, matched by its Name, and stay
        /// idle while it is null.
        /// </summary>
        private TextBox temptxt;
        /// <summary>
        /// The clicked box's colors from before it was highlighted; label1_MouseDown and
        /// txtDay_Leave restore them.
        /// </summary>
        private Color tempBackColor;
        private Color tempForeColor;
        /// <summary>
        /// Supplies the spelled-out number and month text that SetToolTip puts on each box.
        /// </summary>
        ClasslongToChars clt = new ClasslongToChars();
        System.Globalization.PersianCalendar pc = new System.Globalization.PersianCalendar();

        public JALNETIXCalendar()
        {
            InitializeComponent();
            // Overwrites the designer's placeholder text in the boxes with today's Persian date
            // and fills the tool tips.
            CurrentDateTime = DateTime.Now;
        }

        [DefaultValue(false)]
        public string TextDate
        {
            // Pads one-digit month and day with a leading zero, so year 1388, month 8, day 2 gives
            // "1388/08/02".
            get
            {
                string mounrh = txtMonth.Text;
                if (txtMonth.Text.Length == 1) mounrh = "0" + txtMonth.Text;
                string date = txtDay.Text;
                if (txtDay.Text.Length == 1) date = "0" + txtDay.Text;
                return txtYear.Text + "/" + mounrh + "/" + date;
            }
            set
            {
                // A value without exactly two slashes is ignored and the boxes keep their text;
                // the parts are not checked, and the tool tips and currentDateTime are not
                // refreshed.
                string[] strdate = value.Split('/');
                if (strdate.Length == 3)
                {
                    txtYear.Text = strdate[0];
                    txtMonth.Text = strdate[1];
                    txtDay.Text = strdate[2];
                }
            }
        }

        public DateTime GregorianDate
        {
            get
            {
                return gregorianDate;
            }
            set
            {
                gregorianDate = value;
            }
        }

        public int IntDate
        {
            // Same padding as TextDate without slashes, so 1388/8/2 becomes 13880802; int.Parse
            // throws if any box holds non-digits.
            get
            {
                string mounrh = txtMonth.Text;
                if (txtMonth.Text.Length == 1) mounrh = "0" + txtMonth.Text;
                string date = txtDay.Text;
                if (txtDay.Text.Length == 1) date = "0" + txtDay.Text;
                return int.Parse(txtYear.Text + mounrh + date);
            }
            set
            {
                // Expects a yyyymmdd number of at least eight digits: 13880802 gives year "1388",
                // then int.Parse drops the leading zeros, giving month "8" and day "2".
                txtYear.Text = value.ToString().Substring(0, 4);
                txtMonth.Text = int.Parse(value.ToString().Substring(4, 2)).ToString();
                txtDay.Text = int.Parse(value.ToString().Substring(6, 2)).ToString();
            }
        }

        public bool UpDownVisible
        {
            get
            {
                return this.upDownVisible;
            }
            set
            {
                // Hiding both buttons leaves the Up and Down arrow keys in txtYear_KeyDown as the
                // only way to step a value.
                this.upDownVisible = value;
                this.btnDown.Visible = upDownVisible;
                this.btnUp.Visible = upDownVisible;
            }
        }

        public bool PickerStyle
        {
            get
            {
                return btnShowDetail.Visible;
            }
            set
            {
                pickerStyle = value;
            }
        }

        [DefaultValue(false)]
        public int PersianDay
        {
            get
            {
                return int.Parse(txtDay.Text);
            }
            set
            {
                txtDay.Text = value.ToString();
            }
        }

        [DefaultValue(false)]
        public int PersianMonth
        {
            get
            {
                return int.Parse(txtMonth.Text);
            }
            set
            {
                txtMonth.Text = value.ToString();
            }
        }

        [DefaultValue(false)]
        public int Persianyear
        {
            get
            {
                return int.Parse(txtYear.Text);
            }
            set
            {
                txtYear.Text = value.ToString();
            }
        }

        /// <summary>
        /// Wired to MouseDown on all three boxes: it restores the previous box's saved colors, then
        /// selects the clicked box's text and highlights it navy on white so the user sees which
        /// box the buttons will step.
        /// </summary>
        private void label1_MouseDown(object sender, MouseEventArgs e)
        {
            if (temptxt != null)
            {
                temptxt.BackColor = tempBackColor;
                temptxt.ForeColor = tempForeColor;
            }

            temptxt = (TextBox)sender;
            temptxt.Select(0, temptxt.Text.Length);
            // The colors are saved before the highlight is applied, so txtDay_Leave puts back the
            // plain colors and not navy.
            tempBackColor = temptxt.BackColor;
            tempForeColor = temptxt.ForeColor;
            temptxt.BackColor = Color.Navy;
            temptxt.ForeColor = Color.White;
        }

        public DateTime CurrentDateTime
        {
            get
            {
                return currentDateTime;
            }
            set
            {
                // SetPersianDate reads the backing field, so it must be assigned before that call.
                currentDateTime = value;
                SetPersianDate();
            }
        }
        private void SetPersianDate()
        {
            // maxDay is the upper bound DoingUP uses for the day box, so it must match the month
            // shown; for Persian month 7 it is 30.
            maxDay = pc.GetDaysInMonth(pc.GetYear(currentDateTime), pc.GetMonth(currentDateTime));
            lblDayText.Text = SetDayText(pc.GetDayOfWeek(currentDateTime));

            // Writing the boxes raises txt_TextChanged on each, which raises DateChanged even
            // though isKeyDown is false.
            this.txtDay.Text = pc.GetDayOfMonth(currentDateTime).ToString();
            this.txtMonth.Text = pc.GetMonth(currentDateTime).ToString();
            this.txtYear.Text = pc.GetYear(currentDateTime).ToString();
            SetToolTip();
        }

        /// <summary>
        /// Builds tool tips from the current box text: the day box gets the spelled-out day with
        /// its ending changed (one of two specific endings replaced, else a suffix added), the
        /// month box the month text and the year box the spelled-out year; the weekday label and
        /// all three buttons share one combined string.
        /// </summary>
        private void SetToolTip()
        {
            string day = clt.GetStringNumber(long.Parse(txtDay.Text));
            if (day.Substring(day.Length - 2, 2) == "سه") day = day.Replace("سه", "سوم");
            else if (day.Substring(day.Length - 2, 2) == "نه") day = day.Replace("نه", "نهم");
            else day += "م";

            this.toolTip1.SetToolTip(this.txtDay, day);
            string month = clt.GetMonthText(int.Parse(txtMonth.Text));
            this.toolTip1.SetToolTip(this.txtMonth, month);
            string year = clt.GetStringNumber(long.Parse(txtYear.Text));
            this.toolTip1.SetToolTip(this.txtYear, year);

            this.toolTip1.SetToolTip(this.lblDayText, this.lblDayText.Text + " : " + day + " " + month + " " + year);
            toolTip1.SetToolTip(this.btnUp, this.lblDayText.Text + " : " + day + " " + month + " " + year);
            toolTip1.SetToolTip(this.btnDown, this.lblDayText.Text + " : " + day + " " + month + " " + year);
            toolTip1.SetToolTip(this.btnShowDetail, this.lblDayText.Text + " : " + day + " " + month + " " + year);
        }

        public CalendarType CalendarType
        {
            get
            {
                return this.calendarType;
            }
            set
            {
                calendarType = value;
            }
        }

        public bool ShowDayText
        {
            get
            {
                return this.lblDayText.Visible;
            }
            set
            {
                lblDayText.Visible = value;
            }
        }

        private void btnDown_Click(object sender, EventArgs e)
        {
            DoingDown();
        }

        /// <summary>
        /// Decrements the selected box by one, stopping at day 1, month 1 or year 1301, and does
        /// nothing if no box is selected or its text is not a number.
        /// </summary>
        private void DoingDown()
        {
            int parsed;
            if (temptxt != null && int.TryParse(temptxt.Text, out parsed))
            {
                switch (temptxt.Name)
                {
                    case "txtDay":
                        if (int.Parse(temptxt.Text) > 1)
                        {
                            int day = int.Parse(temptxt.Text);
                            day = day - 1;
                            temptxt.Text = day.ToString();
                        }
                        break;
                    case "txtMonth":
                        if (int.Parse(temptxt.Text) > 1)
                        {
                            int month = int.Parse(temptxt.Text);
                            month = month - 1;
                            // The new month's length is taken before the day is checked, because
                            // SetDateTime would fail on a day past the month's end; for example,
                            // day 30 in month 12 of a common year is clamped to 29.
                            maxDay = pc.GetDaysInMonth(Persianyear, month);
                            temptxt.Text = month.ToString();
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                        }
                        break;
                    case "txtYear":
                        if (int.Parse(temptxt.Text) > 1301)
                        {
                            int year = int.Parse(temptxt.Text);
                            year = year - 1;
                            // A year change can shorten month 12 (leap to common year), so the day
                            // is clamped against the new year's length.
                            maxDay = pc.GetDaysInMonth(year, PersianMonth);
                            temptxt.Text = year.ToString();
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                        }
                        break;
                    default:
                        break;
                }
                // Runs only when a box was selected and parsed, rebuilding currentDateTime from
                // all three boxes.
                SetDateTime();
            }
            
        }

        DateTime currentDateTime = DateTime.Now;

        /// <summary>
        /// Turns the three boxes into a Gregorian DateTime at midnight via PersianCalendar and
        /// refreshes maxDay, the weekday label and tool tips; PersianCalendar.ToDateTime throws if
        /// the day exceeds the month's length, so callers clamp txtDay first.
        /// </summary>
        private void SetDateTime()
        {
            currentDateTime = pc.ToDateTime(Persianyear, PersianMonth, PersianDay, 0, 0, 0, 0);
            // These three Gregorian parts are assigned here and read nowhere else in this class.
            curentDay = currentDateTime.Day;
            curentMonth = currentDateTime.Month;
            curentYear = currentDateTime.Year;
            maxDay = pc.GetDaysInMonth(Persianyear, PersianMonth);
            lblDayText.Text = SetDayText(pc.GetDayOfWeek(currentDateTime));
            SetToolTip();
        }

        /// <summary>
        /// Outside design mode the date is reset to now and base.OnLoad raises Load, which runs
        /// AceCalendar_Load; in the designer neither step happens.
        /// </summary>
        protected override void OnLoad(EventArgs e)
        {
            if (!this.DesignMode)
            {
                CurrentDateTime = DateTime.Now;
                base.OnLoad(e);
            }
        }

        /// <summary>
        /// Maps each DayOfWeek to a fixed Persian weekday name; every enum member has a case, so
        /// the empty default is only returned for an out-of-range value.
        /// </summary>
        private string SetDayText(DayOfWeek DayOfWeek)
        {
            string day = string.Empty;
            switch (DayOfWeek)
            {
                case DayOfWeek.Friday:
                    day = "جمعه";
                    break;
                case DayOfWeek.Monday:
                    day = "دوشنبه";
                    break;
                case DayOfWeek.Saturday:
                    day = "شنبه";
                    break;
                case DayOfWeek.Sunday:
                    day = "یکشنبه";
                    break;
                case DayOfWeek.Thursday:
                    day = "پنج شنبه";
                    break;
                case DayOfWeek.Tuesday:
                    day = "سه شنبه";
                    break;
                case DayOfWeek.Wednesday:
                    day = "چهارشنبه";
                    break;
            }
            return day;
        }

        private void btnUp_Click(object sender, EventArgs e)
        {
            DoingUP();
        }

        /// <summary>
        /// Days in the displayed Persian month; DoingUP stops the day box here, and every path that
        /// changes month or year recomputes it.
        /// </summary>
        int maxDay;

        int curentDay;
        int curentMonth;
        int curentYear;
        /// <summary>
        /// Increments the selected box by one, stopping at maxDay, month 12 or year 1500; returns
        /// early if the selected box holds no number.
        /// </summary>
        private void DoingUP()
        {
            int parsed;
            if (temptxt != null && !int.TryParse(temptxt.Text, out parsed)) return;
            if (temptxt != null)
            {
                switch (temptxt.Name)
                {
                    case "txtDay":
                        // maxDay reflects the last SetPersianDate, SetDateTime or step, so for
                        // month 6 the day stops at 31.
                        if (int.Parse(temptxt.Text) < maxDay)
                        {
                            int day = int.Parse(temptxt.Text);
                            day = day + 1;

                            temptxt.Text = day.ToString();
                        }
                        break;
                    case "txtMonth":
                        if (int.Parse(temptxt.Text) < 12)
                        {
                            int month = int.Parse(temptxt.Text);
                            month = month + 1;
                            maxDay = pc.GetDaysInMonth(Persianyear, month);
                            // Stepping from month 6, day 31 to month 7 sets maxDay to 30, so the
                            // day box is clamped to 30 before SetDateTime.
                            temptxt.Text = month.ToString();
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                        }
                        break;
                    case "txtYear":
                        if (int.Parse(temptxt.Text) < 1500)
                        {
                            int year = int.Parse(temptxt.Text);
                            year = year + 1;
                            maxDay = pc.GetDaysInMonth(year, PersianMonth);
                            temptxt.Text = year.ToString();
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                        }
                        break;
                    default:
                        break;
                }
            }
            // Unlike DoingDown, this runs even when no box is selected, re-reading the boxes and
            // refreshing the label and tool tips.
            SetDateTime();
        }

        /// <summary>
        /// Shared Leave handler for all three boxes; it restores the colors saved from the last
        /// clicked box, not from the box being left.
        /// </summary>
        private void txtDay_Leave(object sender, EventArgs e)
        {
            ((TextBox)sender).BackColor = tempBackColor;
            ((TextBox)sender).ForeColor = tempForeColor;
        }

        private void btnShowDetail_Click(object sender, EventArgs e)
        {
            // Combo opens frmCalendar1 sized to this control's width; Grid opens frmCalendar2.
            // Both report back through frm_DateChanged.
            if (calendarType == CalendarType.Combo)
            {
                frmCalendar1 frm = new frmCalendar1(CurrentDateTime, this.Width, this.BackColor);
                frm.DateChanged += new EventHandler(frm_DateChanged);
                frm.StartPosition = FormStartPosition.Manual;
                // PointToScreen(Location) minus Location gives the screen position of this
                // control's client origin; adding Height puts the popup just under the control.
                frm.Location = new Point(this.PointToScreen(this.Location).X - this.Location.X, this.PointToScreen(this.Location).Y - this.Location.Y + this.Height);
                frm.Font = this.Font;
                frm.Show();
            }
            else if (calendarType == CalendarType.Grid)
            {
                frmCalendar2 frm = new frmCalendar2(CurrentDateTime, this.BackColor);
                frm.DateChanged += new EventHandler(frm_DateChanged);
                frm.StartPosition = FormStartPosition.Manual;

                Screen myScreen = Screen.PrimaryScreen;
                int screenWidth =  myScreen.Bounds.Width;
                int screenHeight = myScreen.Bounds.Height;


                int pos_x = this.PointToScreen(this.Location).X - this.Location.X;
                int pos_y = this.PointToScreen(this.Location).Y - this.Location.Y + this.Height;

                // If the popup plus a 50-pixel margin would pass the primary screen's bottom, it
                // opens above the control; e.g. top at 700, popup 200, height 20, screen 768:
                // 700+200+20+50 = 970 > 768, so pos_y = 700 - 200 = 500.
                if ((this.PointToScreen(this.Location).Y - this.Location.Y + frm.Bounds.Height + this.Height + 50) > screenHeight)
                    pos_y = (this.PointToScreen(this.Location).Y - this.Location.Y - frm.Bounds.Height);
                frm.Location = new Point(pos_x,pos_y);

                frm.Font = this.Font;
                frm.Show();
            }
        }


        public DateTime SelectedDateTime
        {
            get
            {
                // Rebuilt from the boxes on every read rather than taken from currentDateTime, so
                // it reflects typed text even before SetDateTime has run.
                selectedDateTime = pc.ToDateTime(Persianyear, PersianMonth, PersianDay, 0, 0, 0, 0);
                return selectedDateTime;
            }
        }

        DateTime selectedDateTime = DateTime.Now;

        public event EventHandler DateChanged;
        /// <summary>
        /// Raised from txt_TextChanged after any text change in any box, typed or set in code.
        /// </summary>
        protected virtual void OnDateChanged(EventArgs e)
        {
            if (DateChanged != null)
            {
                this.DateChanged(this, e);
            }
        }


        /// <summary>
        /// Assigning CurrentDateTime refills the boxes, label and tool tips from the popup's
        /// SelectedDate; the cast matches the form type btnShowDetail_Click created for the current
        /// calendarType.
        /// </summary>
        private void frm_DateChanged(object sender, EventArgs e)
        {
            switch (calendarType)
            {
                case CalendarType.Grid:
                    CurrentDateTime = ((frmCalendar2)sender).SelectedDate;
                    break;
                case CalendarType.Combo:
                    CurrentDateTime = ((frmCalendar1)sender).SelectedDate;
                    break;
            }
        }

        /// <summary>
        /// Set by a digit or Backspace key press so that txt_TextChanged validates and advances
        /// focus only after user typing, not after text set in code.
        /// </summary>
        bool isKeyDown = false;
        private void txtYear_KeyDown(object sender, KeyEventArgs e)
        {
            // Up and Down arrows step the box last clicked, which may differ from the box
            // receiving the key.
            if (e.KeyData == Keys.Down) DoingDown();
            else if (e.KeyData == Keys.Up) DoingUP();
            // Key codes 96 to 105 are the numeric keypad digits, 48 to 57 the top-row digits and 8
            // is Backspace.
            if (((95 < e.KeyValue) && (e.KeyValue < 106)) || ((47 < e.KeyValue) && (e.KeyValue < 58)) || (e.KeyValue == 8))
            {
                isKeyDown = true;
            }
        }

        /// <summary>
        /// Resets only txtDay's colors to the control's own colors when focus leaves the whole
        /// control.
        /// </summary>
        private void AceCalendar_Leave(object sender, EventArgs e)
        {
            txtDay.ForeColor = this.ForeColor;
            txtDay.BackColor = this.BackColor;
        }

        /// <summary>
        /// Acts on user typing, one box at a time: when a box reaches its full length (4 for year,
        /// 2 for month and day) it checks the range, shows an error and reselects the text if
        /// invalid, otherwise clamps the day, moves focus year to month to day to the control, and
        /// calls SetDateTime.
        /// </summary>
        private void txt_TextChanged(object sender, EventArgs e)
        {
            if (isKeyDown)
            {
                if (txtYear.Focused)
                {
                    if (txtYear.Text.Length == 4)
                    {
                        // Typed years are limited to 1300 to 1500, slightly wider than the 1301
                        // floor of DoingDown.
                        if ((int.Parse(txtYear.Text) > 1500) || (int.Parse(txtYear.Text) < 1300))
                        {
                            System.Windows.Forms.MessageBox.Show("سال وارد شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtYear.Select(0, txtYear.Text.Length);
                        }
                        else
                        {
                            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                            // Moving focus raises Leave on txtYear before SetDateTime runs,
                            // restoring saved colors.
                            txtMonth.Focus();
                            SetDateTime();
                        }
                    }
                }
                else if (txtMonth.Focused)
                {
                    // A single-digit month such as "8" never reaches length 2, so it is not
                    // checked or advanced until a second digit is typed.
                    if (txtMonth.Text.Length == 2)
                    {
                        if ((int.Parse(txtMonth.Text) > 12) || (int.Parse(txtMonth.Text) < 1))
                        {
                            System.Windows.Forms.MessageBox.Show("ماه وارد شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtMonth.Select(0, txtMonth.Text.Length);
                        }
                        else
                        {
                            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                            txtDay.Focus();
                            SetDateTime();
                        }
                    }
                }
                else if (txtDay.Focused)
                {
                    if (txtDay.Text.Length == 2)
                    {
                        // The check uses maxDay for the month now in the month field.
                        maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
                        if ((int.Parse(txtDay.Text) > maxDay) || (int.Parse(txtDay.Text) < 1))
                        {
                            System.Windows.Forms.MessageBox.Show("روز وارد شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtDay.Select(0, txtDay.Text.Length);
                        }
                        else
                        {
                            // Focus moves off the day box to the control itself, ending the year,
                            // month, day typing sequence.
                            this.Focus();
                            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
                            SetDateTime();
                        }
                    }
                }
                // Cleared whether or not the box was full, so each key press allows one check.
                isKeyDown = false;
            }
            // Called on every text change, including those raised while the boxes are refilled.
            OnDateChanged(new EventArgs());
        }

        private void AceCalendar_Load(object sender, EventArgs e)
        {
            // Runs from Load, so typing starts in the day box although TextDate and IntDate put
            // the year first.
            txtDay.Focus();
        }
        #endregion



    }

}
