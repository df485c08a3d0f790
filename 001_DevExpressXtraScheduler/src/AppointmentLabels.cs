/*
 * Keeps editable lists of appointment label and status names that start from fixed defaults.
 * LoadDefaults clears the list and refills it from those defaults. HasDefaultContent compares the
 * current list with them item by item, in order.
 */
using System.Collections.ObjectModel;
using System.Linq;

namespace DevExpress.XtraScheduler {
    /// <summary>A list of names that starts from, and can be reset to, a fixed set of defaults.</summary>
    public abstract class DefaultNameCollection : Collection<string> {
        readonly string[] defaults;

        protected DefaultNameCollection(params string[] defaults) {
            this.defaults = defaults;
            LoadDefaults();
        }
        public void LoadDefaults() {
            Clear();
            foreach (string name in this.defaults)
                Add(name);
        }
        /// <summary>
        /// Order and count both matter here: the same names in another order, or one name removed
        /// or renamed, is no longer default content.
        /// </summary>
        public bool HasDefaultContent() { return this.SequenceEqual(this.defaults); }
    }

    public class AppointmentLabelCollection : DefaultNameCollection {
        public AppointmentLabelCollection() : base("None", "Important", "Business", "Personal", "Vacation") { }
    }

    public class AppointmentStatusCollection : DefaultNameCollection {
        public AppointmentStatusCollection() : base("Free", "Tentative", "Busy", "Out of office") { }
    }
}
