using System.Collections.Generic;

namespace DevExpress.XtraScheduler.Data {
    /// <summary>Holds how a storage's objects map to data fields.</summary>
    public abstract class DataManager {
        protected DataManager(object mappings, object customFieldMappings) {
            Mappings = mappings;
            CustomFieldMappings = customFieldMappings;
        }
        public object Mappings { get; }
        public object CustomFieldMappings { get; }
    }

    public class AppointmentDataManager : DataManager {
        // No data source is bound in this library, so the storage and items are not kept.
        public AppointmentDataManager(SchedulerStorage storage, AppointmentCollection items)
            : base(new AppointmentMappingInfo(), new AppointmentCustomFieldMappingCollection()) {
        }
        public new AppointmentMappingInfo Mappings { get { return (AppointmentMappingInfo)base.Mappings; } }
        public DateSavingType DateSaving { get; set; }
    }
}

namespace DevExpress.XtraScheduler {
    public enum DateSavingType { LocalTime, Utc }

    /// <summary>Maps appointment properties, by name ("Type", "RecurrenceInfo", ...), to data fields.</summary>
    public class AppointmentMappingInfo {
        readonly Dictionary<string, string> members = new Dictionary<string, string>();

        /// <summary>The data field of a property, or null where the property is not mapped.</summary>
        public string this[string property] {
            get { string member; this.members.TryGetValue(property, out member); return member; }
            set { this.members[property] = value; }
        }
    }

    /// <summary>Custom field name to data field.</summary>
    public class AppointmentCustomFieldMappingCollection : Dictionary<string, string> {
    }
}
