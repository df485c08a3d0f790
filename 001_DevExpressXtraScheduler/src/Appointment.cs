using System;

namespace DevExpress.XtraScheduler {
    public abstract class PersistentObject {
    }

    public enum AppointmentType { Normal, Pattern, Occurrence, ChangedOccurrence, DeletedOccurrence }

    /// <summary>
    /// A scheduled time. A pattern carries a RecurrenceInfo; an occurrence or an exception (a changed
    /// or deleted occurrence) points back at its pattern and its recurrence index.
    /// </summary>
    public class Appointment : PersistentObject {
        public Appointment(DateTime start, DateTime end, string subject, RecurrenceInfo recurrenceInfo = null) {
            Start = start;
            End = end;
            Subject = subject;
            RecurrenceInfo = recurrenceInfo;
            Type = recurrenceInfo == null ? AppointmentType.Normal : AppointmentType.Pattern;
        }

        internal Appointment(AppointmentType type, Appointment pattern, int recurrenceIndex)
            : this(pattern.Start, pattern.End, pattern.Subject) {
            TimeSpan offset = TimeSpan.FromTicks(pattern.RecurrenceInfo.Interval.Ticks * recurrenceIndex);
            Start += offset;
            End += offset;
            Type = type;
            RecurrencePattern = pattern;
            RecurrenceIndex = recurrenceIndex;
        }

        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public string Subject { get; set; }
        public AppointmentType Type { get; }
        public RecurrenceInfo RecurrenceInfo { get; }
        public Appointment RecurrencePattern { get; }
        public int RecurrenceIndex { get; }
    }

    /// <summary>The rule of a pattern: the time between two occurrences and how many there are (0: no end).</summary>
    public class RecurrenceInfo {
        public RecurrenceInfo(TimeSpan interval, int occurrenceCount) {
            Interval = interval;
            OccurrenceCount = occurrenceCount;
        }
        public TimeSpan Interval { get; }
        public int OccurrenceCount { get; }
    }

    public class TimeInterval {
        public TimeInterval(DateTime start, DateTime end) {
            Start = start;
            End = end;
        }
        public DateTime Start { get; }
        public DateTime End { get; }
    }
}
