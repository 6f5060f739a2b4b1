/*
 * Provides a Windows Forms date entry that shows a date in the Persian calendar as separate day,
 * month and year boxes plus a weekday label, converting to and from DateTime through
 * PersianCalendar. Setting CurrentDateTime fills the boxes. Clicks, arrow keys, typed digits and
 * the pop-up picker edit the boxes, and SetDateTime then rebuilds currentDateTime from them. The
 * box last clicked, held in temptxt, is the one the up and down buttons and arrow keys change. The
 * isKeyDown flag is armed by digit or Backspace keys and gates validation in the shared
 * TextChanged handler, and DateChanged is raised on every box text change.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace AcountExplorer
{
    public class IDMCalendar : UserControl
    {
        #region Private Fields
        DateTime gregorianDate;
        /// <summary>
        /// The box last clicked, which DoingUP and DoingDown act on; its own colors are kept in
        /// tempBackColor and tempForeColor so they can be put back. It is null until the first
        /// click, and until then the up and down actions change no box.
        /// </summary>
        TextBox temptxt = null;
        Color tempBackColor;
        Color tempForeColor;
        /// <summary>
        /// Length of the month shown, read by DoingUP as the upper stop for the day;
        /// SetPersianDate, SetDateTime and month steps recompute it.
        /// </summary>
        int maxDay = 0;
        /// <summary>
        /// Gregorian day, month and year of currentDateTime, written by SetDateTime.
        /// </summary>
        int curentDay;
        int curentMonth;
        int curentYear;
        ClasslongToChars clt = new ClasslongToChars();
        public bool upDownVisible = true;
        public bool pickerStyle = true;
        private Button btnShowDetail;
        private Button btnUp;
        private Button btnDown;
        private TextBox txtDay;
        private TextBox txtMonth;
        private TextBox txtYear;
        private Panel panel1;
        private Label label5;
        private Panel panel2;
        private Label label2;
        private Panel panel3;
        private Label lblDayText;
        private ToolTip toolTip1;
        /// <summary>
        /// Chooses which pop-up btnShowDetail_Click opens and which form type frm_DateChanged casts
        /// the sender to; it is set to Grid here and not reassigned in this class.
        /// </summary>
        ZenriRia.CalendarType calendarType = ZenriRia.CalendarType.Grid;
        System.Globalization.PersianCalendar pc = new System.Globalization.PersianCalendar();
        /// <summary>
        /// Can carry a time of day when assigned through CurrentDateTime, unlike SelectedDateTime,
        /// which is rebuilt at midnight from the boxes.
        /// </summary>
        DateTime currentDateTime = System.DateTime.Now;
        DateTime selectedDateTime = System.DateTime.Now;
        private IContainer components = null;
        #endregion

        public IDMCalendar()
        {
            // InitializeComponent must run first because the CurrentDateTime setter writes to the
            // text boxes, which are null until created.
            InitializeComponent();
            CurrentDateTime = System.DateTime.Now;
        }

        [System.ComponentModel.DefaultValue(false)]
        public string TextDate
        {
            // Pads a single-digit month and day with a zero, so boxes 1388, 8 and 2 give
            // 1388/08/02; the year box is used as typed.
            get
            {
                string month = txtMonth.Text;
                if (txtMonth.Text.Length == 1)
                    month = "0" + txtMonth.Text;
                string day = txtDay.Text;
                if (txtDay.Text.Length == 1)
                    day = "0" + txtDay.Text;
                return txtYear.Text + "/" + month + "/" + day;
            }
            set
            {
                // Input without exactly three slash-separated parts is ignored; the parts go into
                // the boxes unchecked, and currentDateTime is not rebuilt until SetDateTime runs.
                string[] valueparts = value.Split(new char[] { '/' });
                if (valueparts.Length == 3)
                {
                    txtYear.Text = valueparts[0];
                    txtMonth.Text = valueparts[1];
                    txtDay.Text = valueparts[2];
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
            get
            {
                string month = txtMonth.Text;
                if (txtMonth.Text.Length == 1)
                    month = "0" + txtMonth.Text;
                string day = txtDay.Text;
                if (txtDay.Text.Length == 1)
                    day = "0" + txtDay.Text;
                // Uses the same padding as TextDate and then parses, so 1388, 8 and 2 give
                // 13880802; a box holding non-digits makes int.Parse throw FormatException.
                string DateValue = txtYear.Text + month + day;
                return int.Parse(DateValue);
            }
            set
            {
                // Expects at least eight digits in year, month, day order: 13880802 fills 1388, 8
                // and 2, the int.Parse round trip dropping leading zeros; shorter values make
                // Substring throw ArgumentOutOfRangeException, and currentDateTime is not updated.
                txtYear.Text = value.ToString().Substring(0, 4);
                txtMonth.Text = (int.Parse(value.ToString().Substring(4, 2))).ToString();
                txtDay.Text = (int.Parse(value.ToString().Substring(6, 2))).ToString();
            }
        }

        public bool UpDownVisible
        {
            get
            {
                return upDownVisible;
            }
            set
            {
                upDownVisible = value;
                btnDown.Visible = upDownVisible;
                btnUp.Visible = upDownVisible;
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

        /// <summary>
        /// These three properties read the boxes directly, so they throw FormatException while a
        /// box is empty or holds non-digits.
        /// </summary>
        [System.ComponentModel.DefaultValue(false)]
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

        [System.ComponentModel.DefaultValue(false)]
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

        [System.ComponentModel.DefaultValue(false)]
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
        /// Shared MouseDown handler of the three boxes: it puts back the previous box's saved
        /// colors, then makes the clicked box the target of the up and down actions and highlights
        /// it. Restoring before saving matters when the same box is clicked twice, because
        /// otherwise the highlight would be saved as its own colors.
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
            tempBackColor = temptxt.BackColor;
            tempForeColor = temptxt.ForeColor;
            temptxt.BackColor = Color.Purple;
            temptxt.ForeColor = Color.White;

        }
        /// <summary>
        /// Copies currentDateTime into the boxes as Persian day, month and year. Each text
        /// assignment raises txt_TextChanged, but with isKeyDown false that only raises
        /// DateChanged. SetToolTip comes last because it parses the filled boxes.
        /// </summary>
        private void SetPersianDate()
        {
            maxDay = pc.GetDaysInMonth(pc.GetYear(currentDateTime), pc.GetMonth(currentDateTime));
            lblDayText.Text = SetDayText(pc.GetDayOfWeek(currentDateTime));
            txtDay.Text = pc.GetDayOfMonth(currentDateTime).ToString();
            txtMonth.Text = (pc.GetMonth(currentDateTime)).ToString();
            txtYear.Text = pc.GetYear(currentDateTime).ToString();
            SetToolTip();
        }
        /// <summary>
        /// Builds a spelled-out tooltip for each box from its value, then a combined weekday : day
        /// month year tooltip for the label and buttons. For the day text, two fixed two-character
        /// endings are replaced and any other ending gets one character appended; the text must be
        /// at least two characters long or Substring throws.
        /// </summary>
        private void SetToolTip()
        {
            string day = clt.GetStringNumber(long.Parse(txtDay.Text));
            if (day.Substring(day.Length - 2, 2) == "سه")
                day = day.Replace("سه", "سوم");
            else if (day.Substring(day.Length - 2, 2) == "نه")
                day = day.Replace("نه", "نهم");
            else
                day += "م";
            toolTip1.SetToolTip(txtDay, day);
            string month = clt.GetMonthText(int.Parse(txtMonth.Text));
            toolTip1.SetToolTip(txtMonth, month);
            string year = clt.GetStringNumber(long.Parse(txtYear.Text));
            toolTip1.SetToolTip(txtYear, year);
            toolTip1.SetToolTip(lblDayText, lblDayText.Text + " : " + day + " " + month + " " + year);
            toolTip1.SetToolTip(btnUp, lblDayText.Text + " : " + day + " " + month + " " + year);
            toolTip1.SetToolTip(btnDown, lblDayText.Text + " : " + day + " " + month + " " + year);
            toolTip1.SetToolTip(btnShowDetail, lblDayText.Text + " : " + day + " " + month + " " + year);
        }
        public bool ShowDayText
        {
            get
            {
                return lblDayText.Visible;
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
        /// Steps the selected box down by one, stopping at day 1, month 1 and year 1301, then
        /// rebuilds the date through SetDateTime. It returns unchanged when the box text is not an
        /// integer, so the int.Parse calls below never see it.
        /// </summary>
        private void DoingDown()
        {
            int typedValue;
            if (temptxt != null && !int.TryParse(temptxt.Text, out typedValue))
                return;
            if (temptxt != null)
            {
                // The cases match the Name values set in InitializeComponent; renaming a box stops
                // its case from ever matching.
                switch (temptxt.Name)
                {
                    case "txtDay":
                        if (int.Parse(temptxt.Text) > 1)
                        {
                            int tempNum = int.Parse(temptxt.Text);
                            tempNum--;
                            temptxt.Text = tempNum.ToString();
                        }
                        break;
                    case "txtMonth":
                        if (int.Parse(temptxt.Text) > 1)
                        {
                            int tempNum = int.Parse(temptxt.Text);
                            tempNum--;
                            // maxDay is taken for the new month before the day is compared, so the
                            // day can be clamped to it.
                            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), tempNum);
                            temptxt.Text = tempNum.ToString();
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                        }
                        break;
                    case "txtYear":
                        // Year steps do not clamp the day here; SetDateTime does, for example when
                        // a day of 30 in month 12 falls in a year whose month 12 is shorter.
                        if (int.Parse(temptxt.Text) > 1301)
                        {
                            int tempNum = int.Parse(temptxt.Text);
                            tempNum--;
                            temptxt.Text = tempNum.ToString();
                        }
                        break;
                }
                SetDateTime();
            }
        }
        /// <summary>
        /// Assigning refills the boxes, the weekday label and the tooltips through SetPersianDate;
        /// SetDateTime writes the field directly instead, so the boxes are not rewritten from
        /// themselves.
        /// </summary>
        public System.DateTime CurrentDateTime
        {
            get
            {
                return currentDateTime;
            }
            set
            {
                currentDateTime = value;
                SetPersianDate();
            }
        }
        /// <summary>
        /// Works the other way from SetPersianDate: it reads the boxes through the Persian
        /// properties, converts them to a Gregorian currentDateTime at midnight, then refreshes
        /// curentDay, curentMonth, curentYear, maxDay, the weekday label and the tooltips.
        /// Non-numeric boxes make those properties throw FormatException.
        /// </summary>
        private void SetDateTime()
        {
            // pc.ToDateTime throws ArgumentOutOfRangeException when the day exceeds the month's
            // length, so the day is clamped to the length of the month shown in the boxes.
            maxDay = pc.GetDaysInMonth(Persianyear, PersianMonth);
            if (PersianDay > maxDay)
            {
                // Clearing isKeyDown before writing the day keeps the nested txt_TextChanged
                // raised by that write from validating again when txt_TextChanged called
                // SetDateTime.
                isKeyDown = false;
                txtDay.Text = maxDay.ToString();
            }
            currentDateTime = pc.ToDateTime(Persianyear, PersianMonth, PersianDay, 0, 0, 0, 0);
            curentDay = currentDateTime.Day;
            curentMonth = currentDateTime.Month;
            curentYear = currentDateTime.Year;
            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
            lblDayText.Text = SetDayText(pc.GetDayOfWeek(currentDateTime));
            SetToolTip();
        }
        /// <summary>
        /// Maps each of the seven DayOfWeek values to a fixed weekday label; since all seven are
        /// listed, the empty default comes back only for values outside the enum.
        /// </summary>
        private string SetDayText(DayOfWeek DayOfWeek)
        {
            string DayText = string.Empty;
            switch (DayOfWeek)
            {
                case DayOfWeek.Friday:
                    DayText = "جمعه";
                    break;
                case DayOfWeek.Monday:
                    DayText = "دوشنبه";
                    break;
                case DayOfWeek.Saturday:
                    DayText = "شنبه";
                    break;
                case DayOfWeek.Sunday:
                    DayText = "یکشنبه";
                    break;
                case DayOfWeek.Thursday:
                    DayText = "پنج شنبه";
                    break;
                case DayOfWeek.Tuesday:
                    DayText = "سه شنبه";
                    break;
                case DayOfWeek.Wednesday:
                    DayText = "چهارشنبه";
                    break;
            }
            return DayText;
        }
        private void btnUp_Click(object sender, EventArgs e)
        {
            DoingUP();
        }
        /// <summary>
        /// Works like DoingDown with upper stops at maxDay, 12 and 1500. SetDateTime runs even when
        /// no box has been clicked, and then simply rebuilds the date from the unchanged boxes.
        /// </summary>
        private void DoingUP()
        {
            int typedValue;
            if (temptxt != null && !int.TryParse(temptxt.Text, out typedValue))
                return;
            if (temptxt != null)
                switch (temptxt.Name)
                {
                    case "txtDay":
                        if (int.Parse(temptxt.Text) < maxDay)
                        {
                            int tempNum = int.Parse(temptxt.Text);
                            tempNum++;
                            temptxt.Text = tempNum.ToString();
                        }
                        break;
                    case "txtMonth":
                        if (int.Parse(temptxt.Text) < 12)
                        {
                            int tempNum = int.Parse(temptxt.Text);
                            tempNum++;
                            // Example: in year 1388 with day 31, stepping month 6 to 7 gives
                            // maxDay 30, so the day box becomes 30.
                            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), tempNum);
                            temptxt.Text = tempNum.ToString();
                            if (int.Parse(txtDay.Text) > maxDay)
                            {
                                txtDay.Text = maxDay.ToString();
                            }
                        }
                        break;
                    case "txtYear":
                        if (int.Parse(temptxt.Text) < 1500)
                        {
                            int tempNum = int.Parse(temptxt.Text);
                            tempNum++;
                            temptxt.Text = tempNum.ToString();
                        }
                        break;
                }
            SetDateTime();
        }
        /// <summary>
        /// Shared Leave handler of the boxes: it puts back the colors saved by the last mouse-down,
        /// removing the highlight, while temptxt still points to the box so the buttons keep acting
        /// on it.
        /// </summary>
        private void txtDay_Leave(object sender, EventArgs e)
        {
            ((TextBox)sender).BackColor = tempBackColor;
            ((TextBox)sender).ForeColor = tempForeColor;
        }
        /// <summary>
        /// Opens a new non-modal picker form on each click, passing the current date and colors,
        /// and subscribes frm_DateChanged to its DateChanged.
        /// </summary>
        private void btnShowDetail_Click(object sender, EventArgs e)
        {
            #region CalendarViewCombo
            if (calendarType == ZenriRia.CalendarType.Combo)
            {
                frmCalendar1 frm = new frmCalendar1(this.CurrentDateTime, this.Width, this.BackColor);
                frm.DateChanged += new EventHandler(frm_DateChanged);
                frm.StartPosition = FormStartPosition.Manual;
                // PointToScreen(Location) minus Location gives the screen position of this
                // control's top-left corner, so the form opens just below the control.
                frm.Location = new Point((this.PointToScreen(this.Location).X - this.Location.X), (this.PointToScreen(this.Location).Y - this.Location.Y) + this.Height);
                frm.Font = this.Font;
                frm.Show();
            }
            #endregion
            #region CalendarViewGrid
            else if (calendarType == ZenriRia.CalendarType.Grid)
            {
                frmCalendar2 frm = new frmCalendar2(this.CurrentDateTime, this.BackColor);
                frm.DateChanged += new EventHandler(frm_DateChanged);
                frm.StartPosition = FormStartPosition.Manual;
                Screen localScreen = Screen.PrimaryScreen;
                int screenWidth = localScreen.Bounds.Width;
                int screenHeight = localScreen.Bounds.Height;
                int x = (this.PointToScreen(this.Location).X - this.Location.X);
                int y = (this.PointToScreen(this.Location).Y - this.Location.Y) + this.Height;
                // When the form's bottom plus a 50-pixel margin would pass the primary screen's
                // height, the form opens above the control instead: a control top at 900 and
                // height 20, with a form 200 high on a 1080-pixel screen, gives 1170, so y becomes
                // 700. The width is not checked.
                if ((this.PointToScreen(this.Location).Y - this.Location.Y) + frm.Bounds.Height + this.Height + 50 > screenHeight)
                    y = (this.PointToScreen(this.Location).Y - this.Location.Y) - frm.Bounds.Height;
                frm.Location = new Point(x, y);
                frm.Font = this.Font;
                frm.Show();
            }
            #endregion
        }

        /// <summary>
        /// Rebuilt from the boxes on every read as a Gregorian date at midnight; it throws when a
        /// box is not a number or the day is out of range for the month.
        /// </summary>
        public DateTime SelectedDateTime
        {
            get
            {
                selectedDateTime = pc.ToDateTime(int.Parse(txtYear.Text), int.Parse(txtMonth.Text), int.Parse(txtDay.Text), 0, 0, 0, 0);
                return selectedDateTime;
            }
        }
        /// <summary>
        /// Raised from txt_TextChanged on every text change of the three boxes, whether typed or
        /// set in code, so one date change can raise it up to three times, sometimes before
        /// currentDateTime is rebuilt.
        /// </summary>
        public event EventHandler DateChanged;
        protected virtual void OnDateChanged(EventArgs e)
        {
            if (DateChanged != null)
            {
                DateChanged(this, e);
            }
        }
        /// <summary>
        /// Takes the date chosen in the pop-up; casting by calendarType means the sender must be
        /// the form type opened for that setting.
        /// </summary>
        private void frm_DateChanged(object sender, EventArgs e)
        {
            switch (calendarType)
            {
                case ZenriRia.CalendarType.Grid:
                    CurrentDateTime = ((frmCalendar2)sender).SelectedDate;
                    break;
                case ZenriRia.CalendarType.Combo:
                    CurrentDateTime = ((frmCalendar1)sender).SelectedDate;
                    break;
            }

        }
        /// <summary>
        /// KeyDown handler of all three boxes; the arrow keys step the box last clicked, which can
        /// differ from the box with keyboard focus.
        /// </summary>
        private void txtYear_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyData == Keys.Down)
                DoingDown();
            else if (e.KeyData == Keys.Up)
                DoingUP();
            // Key codes 48 to 57, 96 to 105 and 8 are the Keys values of the digit row, the
            // number-pad digits and Backspace; only these arm validation for the next text change.
            if ((95 < e.KeyValue && e.KeyValue < 106) || (47 < e.KeyValue && e.KeyValue < 58) || e.KeyValue == 8)
            {
                isKeyDown = true;
            }
        }
        /// <summary>
        /// Set by a digit or Backspace key and cleared after one text change, so only typed edits
        /// are checked and text set by code is not.
        /// </summary>
        bool isKeyDown = false;
        private void AceCalendar_Leave(object sender, EventArgs e)
        {
            // Resets only the day box to the control's colors when focus leaves the whole control.
            txtDay.ForeColor = this.ForeColor;
            txtDay.BackColor = this.BackColor;
        }
        private void txt_TextChanged(object sender, EventArgs e)
        {
            // Validation runs only when armed and only for the focused box once it is full: four
            // year digits from 1300 to 1500, two month digits from 1 to 12, or two day digits up
            // to maxDay. A valid entry moves focus on from year to month to day to the control and
            // rebuilds the date; an invalid one shows an error and selects the text for retyping.
            if (isKeyDown == true)
            {
                if (txtYear.Focused)
                {
                    if (txtYear.Text.Length == 4)
                    {
                        if (int.Parse(txtYear.Text) > 1500 || int.Parse(txtYear.Text) < 1300)
                        {
                            MessageBox.Show("سال وارد شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtYear.Select(0, txtYear.Text.Length);
                        }
                        else
                        {
                            txtMonth.Focus();
                            SetDateTime();
                        }
                    }
                }
                else if (txtMonth.Focused)
                {
                    if (txtMonth.Text.Length == 2)
                    {
                        if (int.Parse(txtMonth.Text) > 12 || int.Parse(txtMonth.Text) < 1)
                        {
                            MessageBox.Show("ماه وارد شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtMonth.Select(0, txtMonth.Text.Length);
                        }
                        else
                        {
                            txtDay.Focus();
                            SetDateTime();
                        }
                    }
                }
                else if (txtDay.Focused)
                {
                    if (txtDay.Text.Length == 2)
                    {

                        // maxDay is refreshed from the year and month boxes before a day is
                        // checked here. A single-digit day is never validated by this branch.
                        maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
                        if (int.Parse(txtDay.Text) > maxDay || int.Parse(txtDay.Text) < 1)
                        {
                            MessageBox.Show("روز وارد شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            txtDay.Select(0, txtDay.Text.Length);
                        }
                        else
                        {
                            this.Focus();
                            maxDay = pc.GetDaysInMonth(int.Parse(txtYear.Text), int.Parse(txtMonth.Text));
                            SetDateTime();
                        }
                    }
                }
                isKeyDown = false;
            }
            OnDateChanged(new EventArgs());
        }
        private void AceCalendar_Load(object sender, EventArgs e)
        {
            txtDay.Focus();
        }
        protected override void OnLoad(EventArgs e)
        {
            // In design mode base.OnLoad is skipped, so the Load event and AceCalendar_Load, which
            // focuses the day box, run only at run time, after the date is reset to now.
            if (!this.DesignMode)
            {
                CurrentDateTime = System.DateTime.Now;
                base.OnLoad(e);
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Docked controls are laid out from the last one added to the first, so the row reads left
        /// to right as up, down, the weekday label filling the gap, year / month / day, then the
        /// picker button; changing the Add order reorders the row. All three boxes share the same
        /// four handlers, and the constructor replaces their initial texts.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(IDMCalendar));
            this.txtDay = new TextBox();
            this.txtMonth = new TextBox();
            this.txtYear = new TextBox();
            this.panel1 = new Panel();
            this.label5 = new Label();
            this.panel2 = new Panel();
            this.label2 = new Label();
            this.panel3 = new Panel();
            this.lblDayText = new Label();
            this.toolTip1 = new ToolTip(this.components);
            this.btnDown = new Button();
            this.btnUp = new Button();
            this.btnShowDetail = new Button();
            this.panel1.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel3.SuspendLayout();
            this.SuspendLayout();
            // 
            // txtDay
            // 
            this.txtDay.Anchor = AnchorStyles.Right;
            this.txtDay.BorderStyle = BorderStyle.None;
            this.txtDay.Location = new Point(0, 4);
            this.txtDay.MaxLength = 2;
            this.txtDay.Name = "txtDay";
            this.txtDay.Size = new Size(17, 13);
            this.txtDay.TabIndex = 0;
            this.txtDay.Text = "2";
            this.txtDay.TextAlign = HorizontalAlignment.Center;
            this.txtDay.TextChanged += new EventHandler(this.txt_TextChanged);
            this.txtDay.KeyDown += new KeyEventHandler(this.txtYear_KeyDown);
            this.txtDay.Leave += new EventHandler(this.txtDay_Leave);
            this.txtDay.MouseDown += new MouseEventHandler(this.label1_MouseDown);
            // 
            // txtMonth
            // 
            this.txtMonth.Anchor = AnchorStyles.Right;
            this.txtMonth.BorderStyle = BorderStyle.None;
            this.txtMonth.Location = new Point(0, 4);
            this.txtMonth.MaxLength = 2;
            this.txtMonth.Name = "txtMonth";
            this.txtMonth.Size = new Size(17, 13);
            this.txtMonth.TabIndex = 1;
            this.txtMonth.Text = "8";
            this.txtMonth.TextAlign = HorizontalAlignment.Center;
            this.txtMonth.TextChanged += new EventHandler(this.txt_TextChanged);
            this.txtMonth.KeyDown += new KeyEventHandler(this.txtYear_KeyDown);
            this.txtMonth.Leave += new EventHandler(this.txtDay_Leave);
            this.txtMonth.MouseDown += new MouseEventHandler(this.label1_MouseDown);
            // 
            // txtYear
            // 
            this.txtYear.Anchor = AnchorStyles.Right;
            this.txtYear.BorderStyle = BorderStyle.None;
            this.txtYear.Location = new Point(0, 4);
            this.txtYear.MaxLength = 4;
            this.txtYear.Name = "txtYear";
            this.txtYear.Size = new Size(30, 13);
            this.txtYear.TabIndex = 2;
            this.txtYear.Text = "1388";
            this.txtYear.TextAlign = HorizontalAlignment.Center;
            this.txtYear.TextChanged += new EventHandler(this.txt_TextChanged);
            this.txtYear.KeyDown += new KeyEventHandler(this.txtYear_KeyDown);
            this.txtYear.Leave += new EventHandler(this.txtDay_Leave);
            this.txtYear.MouseDown += new MouseEventHandler(this.label1_MouseDown);
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.txtDay);
            this.panel1.Dock = DockStyle.Right;
            this.panel1.Location = new Point(184, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new Size(17, 20);
            this.panel1.TabIndex = 44;
            // 
            // label5
            // 
            this.label5.BackColor = Color.White;
            this.label5.Dock = DockStyle.Right;
            this.label5.Location = new Point(176, 0);
            this.label5.Name = "label5";
            this.label5.Size = new Size(8, 20);
            this.label5.TabIndex = 46;
            this.label5.Text = "/";
            this.label5.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.txtMonth);
            this.panel2.Dock = DockStyle.Right;
            this.panel2.Location = new Point(159, 0);
            this.panel2.Name = "panel2";
            this.panel2.Size = new Size(17, 20);
            this.panel2.TabIndex = 47;
            // 
            // label2
            // 
            this.label2.BackColor = Color.White;
            this.label2.Dock = DockStyle.Right;
            this.label2.Location = new Point(151, 0);
            this.label2.Name = "label2";
            this.label2.Size = new Size(8, 20);
            this.label2.TabIndex = 48;
            this.label2.Text = "/";
            this.label2.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.txtYear);
            this.panel3.Dock = DockStyle.Right;
            this.panel3.Location = new Point(121, 0);
            this.panel3.Name = "panel3";
            this.panel3.Size = new Size(30, 20);
            this.panel3.TabIndex = 49;
            // 
            // lblDayText
            // 
            this.lblDayText.BackColor = Color.White;
            this.lblDayText.Dock = DockStyle.Fill;
            this.lblDayText.Location = new Point(40, 0);
            this.lblDayText.Name = "lblDayText";
            this.lblDayText.Size = new Size(81, 20);
            this.lblDayText.TabIndex = 50;
            this.lblDayText.TextAlign = ContentAlignment.MiddleRight;
            // 
            // toolTip1
            // 
            this.toolTip1.ShowAlways = true;
            // 
            // btnDown
            // 
            this.btnDown.BackgroundImageLayout = ImageLayout.Stretch;
            this.btnDown.Dock = DockStyle.Left;
            this.btnDown.Image = (Image)resources.GetObject("btnDown.Image");
            this.btnDown.Location = new Point(20, 0);
            this.btnDown.Name = "btnDown";
            this.btnDown.Size = new Size(20, 20);
            this.btnDown.TabIndex = 20;
            this.btnDown.TabStop = false;
            this.btnDown.Text = " ";
            this.btnDown.UseVisualStyleBackColor = true;
            this.btnDown.Click += new EventHandler(this.btnDown_Click);
            // 
            // btnUp
            // 
            this.btnUp.BackgroundImageLayout = ImageLayout.Stretch;
            this.btnUp.Dock = DockStyle.Left;
            this.btnUp.Image = (Image)resources.GetObject("btnUp.Image");
            this.btnUp.Location = new Point(0, 0);
            this.btnUp.Name = "btnUp";
            this.btnUp.Size = new Size(20, 20);
            this.btnUp.TabIndex = 19;
            this.btnUp.TabStop = false;
            this.btnUp.Text = " ";
            this.btnUp.UseVisualStyleBackColor = true;
            this.btnUp.Click += new EventHandler(this.btnUp_Click);
            // 
            // btnShowDetail
            // 
            this.btnShowDetail.BackgroundImageLayout = ImageLayout.Stretch;
            this.btnShowDetail.Dock = DockStyle.Right;
            this.btnShowDetail.Image = (Image)resources.GetObject("btnShowDetail.Image");
            this.btnShowDetail.Location = new Point(201, 0);
            this.btnShowDetail.Name = "btnShowDetail";
            this.btnShowDetail.Size = new Size(25, 20);
            this.btnShowDetail.TabIndex = 18;
            this.btnShowDetail.TabStop = false;
            this.btnShowDetail.UseVisualStyleBackColor = true;
            this.btnShowDetail.Click += new EventHandler(this.btnShowDetail_Click);
            // 
            // IDMCalendar
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.White;
            this.Controls.Add(this.lblDayText);
            this.Controls.Add(this.panel3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.btnDown);
            this.Controls.Add(this.btnUp);
            this.Controls.Add(this.btnShowDetail);
            this.Name = "IDMCalendar";
            this.Size = new Size(226, 20);
            this.Load += new EventHandler(this.AceCalendar_Load);
            this.Leave += new EventHandler(this.AceCalendar_Leave);
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
