// Stand-in for DevExpress.XtraEditors.Controls.CalendarControl: a Windows Forms MonthCalendar; DateTime/EditValue is the chosen day.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors.Repository
{
    public partial class CalendarAppearances
    {
        public AppearanceObject Button { get; } = new AppearanceObject();
        public AppearanceObject ButtonHighlighted { get; } = new AppearanceObject();
        public AppearanceObject ButtonPressed { get; } = new AppearanceObject();
        public AppearanceObject CalendarHeader { get; } = new AppearanceObject();
        public AppearanceObject DayCell { get; } = new AppearanceObject();
        public AppearanceObject DayCellDisabled { get; } = new AppearanceObject();
        public AppearanceObject DayCellHighlighted { get; } = new AppearanceObject();
        public AppearanceObject DayCellHoliday { get; } = new AppearanceObject();
        public AppearanceObject DayCellInactive { get; } = new AppearanceObject();
        public AppearanceObject DayCellPressed { get; } = new AppearanceObject();
        public AppearanceObject DayCellSelected { get; } = new AppearanceObject();
        public AppearanceObject DayCellSpecial { get; } = new AppearanceObject();
        public AppearanceObject DayCellSpecialHighlighted { get; } = new AppearanceObject();
        public AppearanceObject DayCellSpecialPressed { get; } = new AppearanceObject();
        public AppearanceObject DayCellSpecialSelected { get; } = new AppearanceObject();
        public AppearanceObject DayCellToday { get; } = new AppearanceObject();
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject HeaderHighlighted { get; } = new AppearanceObject();
        public AppearanceObject HeaderPressed { get; } = new AppearanceObject();
        public AppearanceObject WeekDay { get; } = new AppearanceObject();
        public AppearanceObject WeekNumber { get; } = new AppearanceObject();
    }

}

namespace DevExpress.XtraEditors.Controls
{
    public partial class CalendarControl : MonthCalendar
    {
        bool setting;
        public CalendarControl()
        {
            MaxSelectionCount = 1;
            Appearance.Bind(this);
            DateChanged += (s, e) => { if (!setting) DateTimeChanged?.Invoke(this, EventArgs.Empty); };
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// These appearances are kept but never applied in this stub, unlike DevExpress, which
        /// paints the calendar's cells with them.
        /// </summary>
        public CalendarAppearances CalendarAppearance { get; } = new CalendarAppearances();
        public RepositoryItemButtonEdit CalendarTimeProperties { get; } = new RepositoryItemButtonEdit();
        /// <summary>
        /// CalendarView and ShowMonthNavigationButtons are only stored in this stub and change
        /// nothing on screen, unlike DevExpress, where they pick the calendar's look and show or
        /// hide its month arrows.
        /// </summary>
        public CalendarView CalendarView { get; set; }
        public DefaultBoolean ShowMonthNavigationButtons { get; set; }
        public event EventHandler DateTimeChanged;
        public DateTime DateTime
        {
            get => SelectionStart;
            set
            {
                var d = value < MinDate ? MinDate : value > MaxDate ? MaxDate : value;
                if (SelectionStart == d.Date) return;
                setting = true; try { SetDate(d); } finally { setting = false; }
                DateTimeChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public object EditValue { get => DateTime; set { if (value is DateTime d) DateTime = d; } }
    }
}
