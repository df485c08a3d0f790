/*
 * Holds the appointments of a scheduler storage by building on the generic persistent-object
 * storage. The collection, data manager, mappings and indexer are narrowed to appointment types by
 * casting the base members. The constructor passes the owning storage to the base and creates the
 * label and status collections, while the two factory overrides supply an AppointmentCollection
 * and an AppointmentDataManager. Most public operations forward to Items, and
 * GetFilteredAppointments lets the owning storage's filter event drop appointments from a date
 * range.
 */
#region using directives
using System;
using System.ComponentModel;
using DevExpress.XtraScheduler.Data;
#endregion

namespace DevExpress.XtraScheduler {
	#region AppointmentStorage
    public class AppointmentStorage : PersistentObjectStorage {

        #region Fields
        /// <summary>
        /// Both collections are created once in the constructor and never replaced, so the Reset
        /// methods reload defaults into the same instances.
        /// </summary>
        AppointmentLabelCollection labels;
        AppointmentStatusCollection statuses;
        #endregion

        public AppointmentStorage(SchedulerStorage storage) 
            : base(storage) {
            this.labels = new AppointmentLabelCollection();
            this.statuses = new AppointmentStatusCollection();
        }

		#region Statuses
        [Category("Appearance"),
		Description(
		"Gets the collection of appointment statuses."
		),
        DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public AppointmentStatusCollection Statuses { 
			get { return this.statuses; } 
		}
		/// <summary>
		/// By the component-model ShouldSerialize/Reset naming pattern, statuses are written out
		/// only when their content differs from the defaults.
		/// </summary>
		private bool ShouldSerializeStatuses() { return !this.statuses.HasDefaultContent(); }
		private void ResetStatuses() { this.statuses.LoadDefaults(); }
		#endregion

		#region Labels
		[
		Category("Appearance"),
		Description(
		"Gets the collection of appointment labels."
		),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Content)
        ]
        public AppointmentLabelCollection Labels { 
			get { return this.labels; } 
		}
		/// <summary>
		/// Labels follow the same rule as statuses: serialized only when changed, and reset in
		/// place.
		/// </summary>
		private bool ShouldSerializeLabels() { return !this.labels.HasDefaultContent(); }
		private void ResetLabels() { this.labels.LoadDefaults(); }
		#endregion

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AppointmentDataManager DataManager { get { return (AppointmentDataManager) base.DataManager; } }

        [Description("Provides indexed access to individual items in the collection which can be accessed via the storage's AppointmentStorage.Items property.")]
		public new Appointment this[int index] { get { return (Appointment)base[index]; } }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Category("Data")]
        public new AppointmentCollection Items { get { return (AppointmentCollection) base.Items; } }

        [Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), 
		Description("Gets an object that allows the persistent properties of the appointments maintained by the current storage to be bound to appropriate fields in the data source.")]
        public new AppointmentMappingInfo Mappings { get { return (AppointmentMappingInfo) base.Mappings; } }

		[Category("Data"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), 
		Description("Gets an object that allows the custom properties of the appointments maintained by the current storage to be bound to appropriate custom fields in the data source.")]
        public new AppointmentCustomFieldMappingCollection CustomFieldMappings { get { return (AppointmentCustomFieldMappingCollection) base.CustomFieldMappings; } }

        /// <summary>
        /// There is no backing field here; the value lives on the data manager, and LocalTime is
        /// declared as the designer default.
        /// </summary>
        [DefaultValue(DateSavingType.LocalTime)]
        [Description("Gets or sets a value indicating how the time of scheduled appointments should be saved.")]
        [Category("Behavior")]
		public DateSavingType DateSaving { 
			get { return DataManager.DateSaving; } 
			set { DataManager.DateSaving = value; } 
		}

        [Browsable(false)]
        public bool SupportsRecurrence { get { return DataManager.Mappings["Type"] != null && DataManager.Mappings["RecurrenceInfo"] != null; } }
        [Browsable(false)]
        public bool SupportsReminders { get { return DataManager.Mappings["ReminderInfo"] != null; } }

        protected override PersistentObjectCollection CreateCollection() {
            return new AppointmentCollection(Storage);
        }

        protected override DataManager CreateDataManager() {
            // The data manager is built over this.Items, so the Items cast runs while the data
            // manager is being created.
            return new AppointmentDataManager(Storage, this.Items);
        }
        /// <summary>
        /// With no filter handler assigned, the range result from Items is returned as is.
        /// Otherwise the event is raised once per appointment in collection order, and cancelled
        /// ones are left out of a new collection; for example, if three appointments fall in the
        /// range and the handler cancels the second, the result holds the first and third.
        /// </summary>
        protected internal AppointmentBaseCollection GetFilteredAppointments(DateTime start, DateTime end) {
            if (!Storage.OnFilterAppointmentAssigned)
                return Items.GetAppointments(start, end);
            AppointmentBaseCollection result = new AppointmentBaseCollection();
            AppointmentBaseCollection allAppointments = Items.GetAppointments(start, end);
            // The count is read once before the loop, so the loop bound does not change while
            // handlers run.
            int count = allAppointments.Count;
            for (int i = 0; i < count; i++) {
                Appointment apt = allAppointments[i];
                // Each appointment gets its own event args, so a Cancel set for one appointment
                // never carries over to the next.
                PersistentObjectCancelEventArgs ev = new PersistentObjectCancelEventArgs(apt);
                Storage.RaiseFilterAppointment(ev);
                if (!ev.Cancel)
                    result.Add(apt);
            }
            return result;
        }

		/// <summary>
		/// This and the members below add no logic of their own: each forwards to the typed Items
		/// collection and returns its result unchanged.
		/// </summary>
		public bool IsNewAppointment(Appointment apt) {
            return Items.IsNewAppointment(apt);
        }

        public void AddRange(Appointment[] items) {
            Items.AddRange(items);
        }

        public int Add(Appointment apt) {
            return Items.Add(apt);
        }
		public void Remove(Appointment apt) {
            Items.Remove(apt);
		}
		public bool Contains(Appointment apt) { return Items.Contains(apt);}
		public AppointmentBaseCollection GetExceptions(Appointment pattern) { return Items.GetExceptions(pattern);}
        public Appointment GetOccurrence(Appointment pattern, int recurrenceIndex) { return Items.GetOccurrence(pattern, recurrenceIndex); }
        public Appointment CreateException(Appointment pattern, AppointmentType type, int recurrenceIndex) { return Items.CreateException(pattern, type, recurrenceIndex); }
        public void RestoreOccurrence(Appointment apt) { Items.RestoreOccurrence(apt); }
        public AppointmentBaseCollection GetConflicts(Appointment appointment, TimeInterval interval) { return Items.GetConflicts(appointment, interval); }
    }
	#endregion
}
