// Stand-in for the DevComponents DotNetBar date editors (which cannot be had here). MonthCalendarAdv
// is a small painted month calendar made of items, as its callers see it: a "monthLabel" and a
// "yearLabel" (English month name, year), a DayLabel per day cell, navigation arrows and a
// "sysTodayButton"; clicks raise ItemClick/ItemDoubleClick with the item as sender, a changed label
// raises ItemTextChanged, a new month MonthChanged and a picked day DateChanged. DateTimeInput is a
// DateTimePicker.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.Editors.DateTimeAdv
{
    /// <summary>A day cell of the calendar.</summary>
    public class DayLabel : BaseItem
    {
        /// <summary>
        /// The calendar's parts are plain items. Setting DisplayMonth builds 42 new DayLabels,
        /// starting on the Sunday on or before the 1st, and renames the month and year labels, so
        /// an image or tooltip set on a day is lost when the month changes. OnPaint and HitTest
        /// both lay the cells out through Arrange. A click passes through HitTest to the arrows or
        /// to Pick, which sets SelectedDate and then DisplayMonth. DateTimeInput is the stock
        /// picker and only tracks whether its drop-down is open.
        /// </summary>
        internal Rectangle Bounds;
        public DateTime Date { get; internal set; }
        public eLabelPartAlignment ImageAlign { get; set; }
        public eLabelPartAlignment TextAlign { get; set; }
    }

    public class MonthCalendarAdv : Control
    {
        const int HeaderHeight = 20, NamesHeight = 16, FooterHeight = 20;
        readonly BaseItem monthLabel = new BaseItem { Name = "monthLabel" };
        readonly BaseItem yearLabel = new BaseItem { Name = "yearLabel" };
        readonly BaseItem prevButton = new BaseItem { Name = "sysNavigationPrev", Text = "<" };
        readonly BaseItem nextButton = new BaseItem { Name = "sysNavigationNext", Text = ">" };
        readonly BaseItem todayButton = new BaseItem { Name = "sysTodayButton", Text = "Today" };
        readonly DayLabel[] days = new DayLabel[42];
        readonly ToolTip tip = new ToolTip();
        DateTime displayMonth, selectedDate = DateTime.MinValue;
        bool todayButtonVisible;
        string shownTip;

        public MonthCalendarAdv()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = SystemColors.Window;
            Size = new Size(170, 131);
            for (int i = 0; i < days.Length; i++) days[i] = new DayLabel();
            monthLabel.TextChanged += (s, e) => ItemTextChanged?.Invoke(s, e);
            yearLabel.TextChanged += (s, e) => ItemTextChanged?.Invoke(s, e);
            DisplayMonth = DateTime.Today;
        }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle NavigationBackgroundStyle { get; } = new ElementStyle();
        public ElementStyle CommandsBackgroundStyle { get; } = new ElementStyle();
        public bool ContainerControlProcessDialogKey { get; set; }
        public Size DaySize { get; set; }
        public bool ShowTodayMarker { get; set; } = true;
        public bool TwoLetterDayName { get; set; }
        public DateTime MinDate { get; set; } = DateTime.MinValue;
        public DateTime MaxDate { get; set; } = DateTime.MaxValue;
        public DateTime[] MarkedDates { get; set; } = new DateTime[0];
        public DateTime[] AnnuallyMarkedDates { get; set; } = new DateTime[0];
        public DateTime[] MonthlyMarkedDates { get; set; } = new DateTime[0];
        public DayOfWeek[] WeeklyMarkedDays { get; set; } = new DayOfWeek[0];
        public bool TodayButtonVisible { get { return todayButtonVisible; } set { todayButtonVisible = value; Invalidate(); } }

        public event EventHandler DateChanged;
        public event EventHandler MonthChanged;
        public event EventHandler ItemClick;
        public event MouseEventHandler ItemDoubleClick;
        public event EventHandler ItemTextChanged;

        public DateTime SelectedDate
        {
            get { return selectedDate; }
            set
            {
                if (selectedDate == value.Date) return;
                selectedDate = value.Date;
                Invalidate();
                DateChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        /// <summary>The first day of the month shown; a change refills the day labels.</summary>
        public DateTime DisplayMonth
        {
            get { return displayMonth; }
            set
            {
                var month = new DateTime(value.Year, value.Month, 1);
                if (month == displayMonth) return;
                displayMonth = month;
                var first = month.AddDays(-(int)month.DayOfWeek);
                for (int i = 0; i < days.Length; i++)
                {
                    var d = days[i] = new DayLabel { Date = first.AddDays(i) };
                    d.Text = d.Date.Day.ToString(CultureInfo.InvariantCulture);
                }
                monthLabel.Text = CultureInfo.InvariantCulture.DateTimeFormat.GetMonthName(month.Month);
                yearLabel.Text = month.Year.ToString(CultureInfo.InvariantCulture);
                Invalidate();
                MonthChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public BaseItem GetItem(string name)
        {
            foreach (var i in new[] { monthLabel, yearLabel, prevButton, nextButton, todayButton })
                if (i.Name == name) return i;
            foreach (var d in days) if (d.Name == name) return d;
            return null;
        }

        /// <summary>The label of a day of the month shown, or Nothing.</summary>
        public DayLabel GetDay(DateTime date)
        {
            foreach (var d in days) if (d.Date == date.Date && d.Date.Month == displayMonth.Month) return d;
            return null;
        }

        void Arrange(out Rectangle prev, out Rectangle next, out Rectangle today)
        {
            int footer = todayButtonVisible ? FooterHeight : 0;
            int cw = Math.Max(1, Width / 7), ch = Math.Max(1, (Height - HeaderHeight - NamesHeight - footer) / 6);
            prev = new Rectangle(0, 0, HeaderHeight, HeaderHeight);
            next = new Rectangle(Width - HeaderHeight, 0, HeaderHeight, HeaderHeight);
            today = new Rectangle(0, Height - footer, Width, footer);
            for (int i = 0; i < days.Length; i++)
                days[i].Bounds = new Rectangle(i % 7 * cw, HeaderHeight + NamesHeight + i / 7 * ch, cw, ch);
        }

        bool IsMarked(DateTime d)
        {
            foreach (var m in MarkedDates) if (m.Date == d) return true;
            foreach (var m in AnnuallyMarkedDates) if (m.Month == d.Month && m.Day == d.Day) return true;
            foreach (var m in MonthlyMarkedDates) if (m.Day == d.Day) return true;
            return Array.IndexOf(WeeklyMarkedDays, d.DayOfWeek) >= 0;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            Arrange(out var prev, out var next, out var today);
            var center = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center };
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, HeaderHeight);
            g.DrawString(prevButton.Text, Font, SystemBrushes.ControlText, prev, center);
            g.DrawString(nextButton.Text, Font, SystemBrushes.ControlText, next, center);
            g.DrawString(monthLabel.Text + " " + yearLabel.Text, Font, SystemBrushes.ControlText, new Rectangle(0, 0, Width, HeaderHeight), center);
            var names = CultureInfo.CurrentCulture.DateTimeFormat.ShortestDayNames;
            int cw = days[0].Bounds.Width;
            for (int i = 0; i < 7; i++)
                g.DrawString(names[i], Font, SystemBrushes.GrayText, new Rectangle(i * cw, HeaderHeight, cw, NamesHeight), center);
            using (var bold = new Font(Font, FontStyle.Bold))
                foreach (var d in days)
                {
                    if (d.Date == selectedDate) g.FillRectangle(SystemBrushes.Highlight, d.Bounds);
                    else if (ShowTodayMarker && d.Date == DateTime.Today) g.DrawRectangle(SystemPens.Highlight, d.Bounds.X, d.Bounds.Y, d.Bounds.Width - 1, d.Bounds.Height - 1);
                    var brush = d.Date == selectedDate ? SystemBrushes.HighlightText : d.Date.Month == displayMonth.Month ? SystemBrushes.ControlText : SystemBrushes.GrayText;
                    if (d.Image != null)
                    {
                        int size = Math.Min(d.Bounds.Height, d.Image.Height);
                        g.DrawImage(d.Image, d.Bounds.Right - size, d.Bounds.Y + (d.Bounds.Height - size) / 2, size, size);
                    }
                    g.DrawString(d.Text, IsMarked(d.Date) ? bold : Font, brush, d.Bounds, center);
                }
            if (todayButtonVisible) g.DrawString(todayButton.Text, Font, SystemBrushes.ControlText, today, center);
        }

        BaseItem HitTest(Point p)
        {
            Arrange(out var prev, out var next, out var today);
            if (prev.Contains(p)) return prevButton;
            if (next.Contains(p)) return nextButton;
            if (todayButtonVisible && today.Contains(p)) return todayButton;
            foreach (var d in days) if (d.Bounds.Contains(p)) return d;
            return null;
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            var item = HitTest(e.Location);
            if (item == prevButton) DisplayMonth = displayMonth.AddMonths(-1);
            else if (item == nextButton) DisplayMonth = displayMonth.AddMonths(1);
            else if (item == todayButton) Pick(DateTime.Today);
            else if (item is DayLabel d) Pick(d.Date);
            if (item != null) ItemClick?.Invoke(item, EventArgs.Empty);
        }

        /// <summary>A day picked by the user: it is selected and shown, and DateChanged is raised even when it was selected already.</summary>
        void Pick(DateTime date)
        {
            if (date < MinDate || date > MaxDate) return;
            bool changed = selectedDate != date.Date;
            SelectedDate = date;
            DisplayMonth = date;
            if (!changed) DateChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            if (HitTest(e.Location) is DayLabel d) ItemDoubleClick?.Invoke(d, e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            string text = (HitTest(e.Location) as DayLabel)?.Tooltip ?? "";
            if (text != (shownTip ?? "")) { shownTip = text; tip.SetToolTip(this, text); }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) tip.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>The drop-down calendar settings of a DateTimeInput.</summary>
    public class MonthCalendarItem
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle CommandsBackgroundStyle { get; } = new ElementStyle();
        public ElementStyle NavigationBackgroundStyle { get; } = new ElementStyle();
        public Size CalendarDimensions { get; set; }
        public bool ClearButtonVisible { get; set; }
        public DateTime DisplayMonth { get; set; }
        public bool TodayButtonVisible { get; set; }
    }

    public class DateTimeInput : DateTimePicker, ISupportInitialize
    {
        bool popupOpen;
        /// <summary>
        /// These calendar settings are only stored, and the stock picker's drop-down ignores them,
        /// whereas DotNetBar's DateTimeInput applies them to its popup calendar.
        /// </summary>
        public MonthCalendarItem MonthCalendar { get; } = new MonthCalendarItem();
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public eDotNetBarStyle Style { get; set; }
        public new eDateTimePickerFormat Format { get { return (eDateTimePickerFormat)base.Format; } set { base.Format = (DateTimePickerFormat)value; } }
        /// <summary>
        /// Setting this does nothing here, while on DotNetBar's DateTimeInput it opens or closes
        /// the popup. The getter follows OnDropDown and OnCloseUp.
        /// </summary>
        public bool IsPopupCalendarOpen { get { return popupOpen; } set { } }

        protected override void OnDropDown(EventArgs e) { popupOpen = true; base.OnDropDown(e); }
        protected override void OnCloseUp(EventArgs e) { popupOpen = false; base.OnCloseUp(e); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
