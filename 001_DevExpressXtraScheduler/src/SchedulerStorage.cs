using System;
using System.ComponentModel;
using DevExpress.XtraScheduler.Data;

namespace DevExpress.XtraScheduler {
    /// <summary>
    /// The storage a program works with: it creates and owns its AppointmentStorage and lets a
    /// FilterAppointment handler drop appointments from range queries.
    /// </summary>
    public class SchedulerStorage {
        readonly AppointmentStorage appointments;

        public SchedulerStorage() {
            this.appointments = new AppointmentStorage(this);
        }

        public AppointmentStorage Appointments { get { return this.appointments; } }

        /// <summary>Raised for each appointment of a range query; setting Cancel drops it.</summary>
        public event EventHandler<PersistentObjectCancelEventArgs> FilterAppointment;

        protected internal bool OnFilterAppointmentAssigned { get { return FilterAppointment != null; } }

        protected internal void RaiseFilterAppointment(PersistentObjectCancelEventArgs e) {
            FilterAppointment?.Invoke(this, e);
        }

        /// <summary>The appointments in [start, end] that no FilterAppointment handler cancels.</summary>
        public AppointmentBaseCollection GetAppointments(DateTime start, DateTime end) {
            return this.appointments.GetFilteredAppointments(start, end);
        }
    }

    public class PersistentObjectCancelEventArgs : CancelEventArgs {
        public PersistentObjectCancelEventArgs(PersistentObject obj) { Object = obj; }
        public PersistentObject Object { get; }
    }

    /// <summary>
    /// Base of the storages: it builds its collection first and then the data manager over it.
    /// </summary>
    public abstract class PersistentObjectStorage {
        readonly SchedulerStorage storage;
        readonly PersistentObjectCollection items;
        readonly DataManager dataManager;

        protected PersistentObjectStorage(SchedulerStorage storage) {
            this.storage = storage;
            this.items = CreateCollection();
            this.dataManager = CreateDataManager();
        }

        public SchedulerStorage Storage { get { return this.storage; } }
        public DataManager DataManager { get { return this.dataManager; } }
        public PersistentObjectCollection Items { get { return this.items; } }
        public PersistentObject this[int index] { get { return this.items[index]; } }
        public object Mappings { get { return this.dataManager.Mappings; } }
        public object CustomFieldMappings { get { return this.dataManager.CustomFieldMappings; } }

        protected abstract PersistentObjectCollection CreateCollection();
        protected abstract DataManager CreateDataManager();
    }
}
