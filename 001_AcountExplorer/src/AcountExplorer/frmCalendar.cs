// The pop-ups of IDMCalendar (and 011's JALNETIXCalendar): frmCalendar1 picks day/month/year from lists, frmCalendar2 shows a month grid.
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace AcountExplorer
{
    /// <summary>
    /// A borderless one-row picker: day, month and year drop-down lists read and write dates
    /// through PersianCalendar, and committing a day sets SelectedDate, raises DateChanged and
    /// closes the form.
    /// </summary>
    public class frmCalendar1 : Form
    {
        readonly PersianCalendar pc = new PersianCalendar();
        readonly ComboBox cmbDay = new ComboBox(), cmbMonth = new ComboBox(), cmbYear = new ComboBox();
        public DateTime SelectedDate { get; private set; }
        public event EventHandler DateChanged;

        public frmCalendar1(DateTime date, int width, Color backColor)
        {
            SelectedDate = date;
            FormBorderStyle = FormBorderStyle.None; ShowInTaskbar = false; RightToLeft = RightToLeft.Yes; BackColor = backColor;
            // The width is raised to at least 150 and the height is fixed at 28.
            Size = new Size(Math.Max(width, 150), 28);
            ComboBox[] boxes = { cmbDay, cmbMonth, cmbYear };
            for (int i = 0; i < 3; i++)
            {
                boxes[i].DropDownStyle = ComboBoxStyle.DropDownList;
                // Boxes are placed from the right edge. For width 300, the day box is at x=200,
                // the month at 100 and the year at 0, each 98 wide; (i + 1) * Width is computed
                // before the division by 3.
                boxes[i].SetBounds(Width - (i + 1) * Width / 3, 2, Width / 3 - 2, 24);
                Controls.Add(boxes[i]);
            }
            ClasslongToChars clt = new ClasslongToChars();
            for (int m = 1; m <= 12; m++) cmbMonth.Items.Add(clt.GetMonthText(m));
            int y = pc.GetYear(date);
            // The list holds the 101 years from y - 50 to y + 50 as boxed ints, so assigning y to
            // SelectedItem matches by value.
            for (int i = y - 50; i <= y + 50; i++) cmbYear.Items.Add(i);
            cmbYear.SelectedItem = y;
            cmbMonth.SelectedIndex = pc.GetMonth(date) - 1;
            FillDays(pc.GetDayOfMonth(date));
            // These handlers are attached after the first selections, so setting the year and
            // month above does not call FillDays while the month is still unselected.
            cmbYear.SelectedIndexChanged += (s, e) => FillDays(cmbDay.SelectedIndex + 1);
            cmbMonth.SelectedIndexChanged += (s, e) => FillDays(cmbDay.SelectedIndex + 1);
            // SelectionChangeCommitted fires only on a user choice and not when FillDays sets
            // SelectedIndex, so refilling the days never picks a date or closes the form.
            cmbDay.SelectionChangeCommitted += (s, e) => Pick();
            // Clicking outside closes the form without changing SelectedDate or raising
            // DateChanged.
            Deactivate += (s, e) => Close();
        }

        void FillDays(int day)
        {
            int days = pc.GetDaysInMonth((int)cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1);
            cmbDay.Items.Clear();
            for (int d = 1; d <= days; d++) cmbDay.Items.Add(d);
            // The day is kept but clamped to 1..days. Day 31 in a 30-day month becomes index 29,
            // and a day of 0, from an unselected list, becomes index 0.
            cmbDay.SelectedIndex = Math.Min(Math.Max(day, 1), days) - 1;
        }

        void Pick()
        {
            SelectedDate = pc.ToDateTime((int)cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, cmbDay.SelectedIndex + 1, 0, 0, 0, 0);
            DateChanged?.Invoke(this, EventArgs.Empty);
            Close();
        }
    }

    /// <summary>
    /// A month-grid pop-up. The arrow buttons page through months, and clicking a day button sets
    /// SelectedDate, raises DateChanged and closes the form.
    /// </summary>
    public class frmCalendar2 : Form
    {
        readonly PersianCalendar pc = new PersianCalendar();
        readonly Label lblMonth = new Label { TextAlign = ContentAlignment.MiddleCenter };
        readonly TableLayoutPanel days = new TableLayoutPanel { ColumnCount = 7, RowCount = 7, RightToLeft = RightToLeft.Yes };
        /// <summary>
        /// The month on display, kept apart from SelectedDate so paging never changes the chosen
        /// date.
        /// </summary>
        int year, month;
        public DateTime SelectedDate { get; private set; }
        public event EventHandler DateChanged;

        public frmCalendar2(DateTime date, Color backColor)
        {
            SelectedDate = date; year = pc.GetYear(date); month = pc.GetMonth(date);
            FormBorderStyle = FormBorderStyle.FixedToolWindow; ShowInTaskbar = false; RightToLeft = RightToLeft.Yes; BackColor = backColor;
            // Seven columns of 32 px. The height is a 26 px header plus seven 26 px rows: one for
            // weekday names and six for weeks.
            ClientSize = new Size(7 * 32, 26 + 7 * 26);
            Button prev = new Button { Text = ">", Bounds = new Rectangle(ClientSize.Width - 30, 0, 30, 24) };
            Button next = new Button { Text = "<", Bounds = new Rectangle(0, 0, 30, 24) };
            prev.Click += (s, e) => Step(-1);
            next.Click += (s, e) => Step(1);
            lblMonth.Bounds = new Rectangle(30, 0, ClientSize.Width - 60, 24);
            days.Bounds = new Rectangle(0, 26, ClientSize.Width, 7 * 26);
            Controls.AddRange(new Control[] { prev, next, lblMonth, days });
            Deactivate += (s, e) => Close();
            Fill();
        }

        /// <summary>
        /// Wraps across years. Month 1 stepped by -1 becomes month 12 of the previous year, and
        /// month 12 stepped by +1 becomes month 1 of the next year.
        /// </summary>
        void Step(int step)
        {
            month += step;
            if (month < 1) { month = 12; year--; }
            if (month > 12) { month = 1; year++; }
            Fill();
        }

        void Fill()
        {
            lblMonth.Text = new ClasslongToChars().GetMonthText(month) + " " + year;
            days.Controls.Clear();
            foreach (string d in new[] { "ش", "ی", "د", "س", "چ", "پ", "ج" }) days.Controls.Add(new Label { Text = d, Size = new Size(30, 24), TextAlign = ContentAlignment.MiddleCenter });
            DateTime first = pc.ToDateTime(year, month, 1, 0, 0, 0, 0);
            // Shifts DayOfWeek so Saturday is column 0: Saturday (6) gives 0, Sunday (0) gives 1
            // and Friday (5) gives 6.
            int offset = ((int)first.DayOfWeek + 1) % 7;
            // The panel fills cells in order, so these empty labels push day 1 into its weekday
            // column.
            for (int i = 0; i < offset; i++) days.Controls.Add(new Label { Size = new Size(30, 24) });
            for (int d = 1; d <= pc.GetDaysInMonth(year, month); d++)
            {
                DateTime day = first.AddDays(d - 1);
                Button b = new Button { Text = d.ToString(), Size = new Size(30, 24), Margin = new Padding(1), FlatStyle = FlatStyle.Flat };
                // Only the date parts are compared, so a SelectedDate with a time of day still
                // highlights its day.
                if (day.Date == SelectedDate.Date) b.BackColor = SystemColors.Highlight;
                // day is a new local on each pass, so each button's lambda keeps its own date.
                b.Click += (s, e) => { SelectedDate = day; DateChanged?.Invoke(this, EventArgs.Empty); Close(); };
                days.Controls.Add(b);
            }
        }
    }
}
