// Stand-in for the third-party control library: its tab control and its date navigator,
// a Windows Forms TabControl and MonthCalendar with what 002_PCShutdown uses.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    /// <summary>
    /// These arguments carry no pages in this stub, while DevExpress's give the new and the
    /// previous page.
    /// </summary>
    public class TabPageChangedEventArgs : EventArgs { }

    public class PageAppearances
    {
        internal PageAppearances(Control target) { Header = new AppearanceObject(target); PageClient = new AppearanceObject(target); }
        public AppearanceObject Header { get; }
        public AppearanceObject PageClient { get; }
    }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        bool initializing;

        public XtraTabControl() { Appearance = new AppearanceObject(this); AppearancePage = new PageAppearances(this); }

        public new AppearanceObject Appearance { get; }
        public PageAppearances AppearancePage { get; }
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public XtraTabPage SelectedTabPage { get { return SelectedTab as XtraTabPage; } set { SelectedTab = value; } }

        public event EventHandler<TabPageChangedEventArgs> SelectedPageChanged;

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            // The designer code's pages, added between BeginInit and EndInit, change no page.
            if (!initializing) SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs());
        }

        void ISupportInitialize.BeginInit() { initializing = true; }
        void ISupportInitialize.EndInit() { initializing = false; }
    }

    public class XtraTabPage : TabPage
    {
        bool pageVisible = true;
        TabControl owner;

        public XtraTabPage() { Appearance = new PageAppearances(this); }

        public PageAppearances Appearance { get; }
        // A hidden page leaves its tab control and comes back at the end.
        public bool PageVisible
        {
            get { return pageVisible; }
            set
            {
                // In DevExpress a hidden page stays in its control's TabPages and keeps its place.
                if (value == pageVisible) return;
                pageVisible = value;
                if (!value) { owner = Parent as TabControl; owner?.TabPages.Remove(this); }
                else owner?.TabPages.Add(this);
            }
        }
    }
}

namespace DevExpress.XtraScheduler
{
    public class DateNavigator : MonthCalendar, ISupportInitialize
    {
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public DateTime DateTime { get { return SelectionStart; } set { SetDate(value); } }
        public bool Multiselect { get { return MaxSelectionCount > 1; } set { MaxSelectionCount = value ? 7 : 1; } }

        public event EventHandler EditDateModified;

        protected override void OnDateChanged(DateRangeEventArgs e)
        {
            base.OnDateChanged(e);
            EditDateModified?.Invoke(this, EventArgs.Empty);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }
}
