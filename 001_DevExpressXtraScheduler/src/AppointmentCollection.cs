using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace DevExpress.XtraScheduler {
    public class AppointmentBaseCollection : Collection<Appointment> {
    }

    public abstract class PersistentObjectCollection {
        readonly List<PersistentObject> items = new List<PersistentObject>();

        public int Count { get { return this.items.Count; } }
        public PersistentObject this[int index] { get { return this.items[index]; } }
        public int Add(PersistentObject obj) {
            this.items.Add(obj);
            return this.items.Count - 1;
        }
        public void AddRange(PersistentObject[] objs) { this.items.AddRange(objs); }
        public void Remove(PersistentObject obj) { this.items.Remove(obj); }
        public bool Contains(PersistentObject obj) { return this.items.Contains(obj); }
    }

    /// <summary>
    /// Normal appointments and patterns. Occurrences are built from their pattern when asked for;
    /// exceptions are kept here, one for each replaced occurrence.
    /// </summary>
    public class AppointmentCollection : PersistentObjectCollection {
        readonly List<Appointment> exceptions = new List<Appointment>();

        // No data source is bound in this library, so the owning storage is not kept.
        public AppointmentCollection(SchedulerStorage storage) {
        }

        /// <summary>True unless the appointment, or the pattern of an occurrence, is in the collection.</summary>
        public bool IsNewAppointment(Appointment apt) { return !Contains(apt.RecurrencePattern ?? apt); }

        /// <summary>
        /// The appointments that touch [start, end], in the collection's order. A pattern gives its
        /// occurrences in the range, then its changed occurrences in the range, each in place of the
        /// occurrence it replaces; a deleted occurrence is left out.
        /// </summary>
        public AppointmentBaseCollection GetAppointments(DateTime start, DateTime end) {
            AppointmentBaseCollection result = new AppointmentBaseCollection();
            for (int i = 0; i < Count; i++) {
                Appointment apt = (Appointment)this[i];
                if (apt.Type != AppointmentType.Pattern) {
                    AddInRange(result, apt, start, end);
                    continue;
                }
                Appointment occurrence;
                for (int index = 0; (occurrence = GetOccurrence(apt, index)) != null && occurrence.Start <= end; index++)
                    if (!this.exceptions.Exists(e => IsSameOccurrence(e, occurrence)))
                        AddInRange(result, occurrence, start, end);
                foreach (Appointment exception in GetExceptions(apt))
                    if (exception.Type == AppointmentType.ChangedOccurrence)
                        AddInRange(result, exception, start, end);
            }
            return result;
        }

        public AppointmentBaseCollection GetExceptions(Appointment pattern) {
            AppointmentBaseCollection result = new AppointmentBaseCollection();
            foreach (Appointment exception in this.exceptions)
                if (exception.RecurrencePattern == pattern)
                    result.Add(exception);
            return result;
        }

        /// <summary>Occurrence recurrenceIndex of the pattern, or null where the rule has none.</summary>
        public Appointment GetOccurrence(Appointment pattern, int recurrenceIndex) {
            int count = pattern.RecurrenceInfo.OccurrenceCount;
            if (recurrenceIndex < 0 || (count > 0 && recurrenceIndex >= count))
                return null;
            return new Appointment(AppointmentType.Occurrence, pattern, recurrenceIndex);
        }

        /// <summary>
        /// Replaces an occurrence with a changed or deleted one, which the caller may then edit;
        /// null where the rule has no such occurrence.
        /// </summary>
        public Appointment CreateException(Appointment pattern, AppointmentType type, int recurrenceIndex) {
            if (GetOccurrence(pattern, recurrenceIndex) == null)
                return null;
            Appointment exception = new Appointment(type, pattern, recurrenceIndex);
            RestoreOccurrence(exception);
            this.exceptions.Add(exception);
            return exception;
        }

        /// <summary>Drops the exception of the given occurrence, so the plain occurrence comes back.</summary>
        public void RestoreOccurrence(Appointment apt) {
            this.exceptions.RemoveAll(e => IsSameOccurrence(e, apt));
        }

        /// <summary>
        /// The appointments that share time with the interval, other than the one given, the same
        /// occurrence of its pattern, or the occurrences and exceptions of a pattern given.
        /// </summary>
        public AppointmentBaseCollection GetConflicts(Appointment appointment, TimeInterval interval) {
            AppointmentBaseCollection result = new AppointmentBaseCollection();
            foreach (Appointment apt in GetAppointments(interval.Start, interval.End))
                if (apt != appointment && apt.RecurrencePattern != appointment && !IsSameOccurrence(apt, appointment) && apt.Start < interval.End && apt.End > interval.Start)
                    result.Add(apt);
            return result;
        }

        static void AddInRange(AppointmentBaseCollection result, Appointment apt, DateTime start, DateTime end) {
            if (apt.Start <= end && apt.End >= start)
                result.Add(apt);
        }

        static bool IsSameOccurrence(Appointment a, Appointment b) {
            return a.RecurrencePattern != null && a.RecurrencePattern == b.RecurrencePattern && a.RecurrenceIndex == b.RecurrenceIndex;
        }
    }
}
