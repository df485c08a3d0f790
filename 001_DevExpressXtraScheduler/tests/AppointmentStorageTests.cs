/*
 * Exercises the appointment storage through SchedulerStorage with xUnit. The tests cover adding
 * and indexing, the label and status lists as a designer sees them, date saving and mappings on
 * the data manager, inclusive range queries with the FilterAppointment event, recurrence
 * exceptions, and conflicts. Each test builds its own storage, so no state is shared between
 * tests. Times are hour offsets from one fixed midnight, and Daily stores a 9:00–10:00 pattern
 * that repeats every day.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using DevExpress.XtraScheduler;
using Xunit;

public class AppointmentStorageTests {
    static readonly DateTime Day = new DateTime(2024, 1, 1);

    /// <summary>
    /// Fractional hours give minutes: At(9.5, 10.5, ...) runs from 9:30 to 10:30.
    /// </summary>
    static Appointment At(double fromHour, double toHour, string subject) {
        return new Appointment(Day.AddHours(fromHour), Day.AddHours(toHour), subject);
    }

    /// <summary>
    /// The pattern is stored before it is returned. A count of 0 makes the rule endless, because
    /// GetOccurrence only bounds the index when the count is above 0.
    /// </summary>
    static Appointment Daily(SchedulerStorage storage, int count) {
        Appointment pattern = new Appointment(Day.AddHours(9), Day.AddHours(10), "Standup", new RecurrenceInfo(TimeSpan.FromDays(1), count));
        storage.Appointments.Add(pattern);
        return pattern;
    }

    static string[] Subjects(AppointmentBaseCollection apts) { return apts.Select(a => a.Subject).ToArray(); }

    [Fact]
    public void L1_AddRemoveContainsAndIndex() {
        AppointmentStorage apts = new SchedulerStorage().Appointments;
        Appointment a = At(9, 10, "a"), b = At(10, 11, "b"), c = At(11, 12, "c");
        Assert.True(apts.IsNewAppointment(a));
        // Add returns the new item's index, which is 0 for the first item.
        Assert.Equal(0, apts.Add(a));
        apts.AddRange(new[] { b, c });
        Assert.False(apts.IsNewAppointment(a));
        Assert.Same(b, apts[1]);
        apts.Remove(b);
        Assert.False(apts.Contains(b));
        Assert.True(apts.Contains(c));
        // Removing b closes the gap, so c moves from index 2 to index 1.
        Assert.Equal(2, apts.Items.Count);
        Assert.Same(c, apts.Items[1]);
    }

    [Fact]
    public void L2_LabelsAndStatusesFollowTheDesignerRule() {
        AppointmentStorage apts = new SchedulerStorage().Appointments;
        foreach (string name in new[] { "Labels", "Statuses" }) {
            // The lists are read the way a designer reads them. ShouldSerializeValue is expected
            // false while a list holds its defaults, true once an item is removed, and false again
            // after ResetValue.
            PropertyDescriptor property = TypeDescriptor.GetProperties(apts)[name];
            Collection<string> items = (Collection<string>)property.GetValue(apts);
            Assert.NotEmpty(items);
            Assert.False(property.ShouldSerializeValue(apts));
            items.RemoveAt(0);
            Assert.True(property.ShouldSerializeValue(apts));
            property.ResetValue(apts);
            Assert.False(property.ShouldSerializeValue(apts));
            // The reset is expected to refill the same list object in place rather than replace
            // it.
            Assert.Same(items, property.GetValue(apts));
        }
        Assert.True(apts.Labels.HasDefaultContent());
        apts.Statuses[0] = "Away";
        // Replacing Free with Away keeps the count but breaks the item-by-item match with the
        // defaults.
        Assert.False(apts.Statuses.HasDefaultContent());
    }

    [Fact]
    public void L3_DateSavingLivesOnTheDataManager() {
        AppointmentStorage apts = new SchedulerStorage().Appointments;
        // LocalTime is the first DateSavingType member, so an unset DateSaving reads as LocalTime.
        Assert.Equal(DateSavingType.LocalTime, apts.DateSaving);
        apts.DateSaving = DateSavingType.Utc;
        Assert.Equal(DateSavingType.Utc, apts.DataManager.DateSaving);
    }

    [Fact]
    public void L4_SupportFollowsTheMappings() {
        AppointmentStorage apts = new SchedulerStorage().Appointments;
        // Nothing is mapped yet, and the mapping indexer gives null for any property that is not
        // mapped.
        Assert.False(apts.SupportsRecurrence);
        Assert.False(apts.SupportsReminders);
        apts.Mappings["Type"] = "Kind";
        // Mapping Type alone is not enough; recurrence support is expected only once
        // RecurrenceInfo is mapped as well.
        Assert.False(apts.SupportsRecurrence);
        apts.Mappings["RecurrenceInfo"] = "Rule";
        apts.Mappings["ReminderInfo"] = "Alarm";
        Assert.True(apts.SupportsRecurrence);
        Assert.True(apts.SupportsReminders);
        // The test checks only that adding a custom field mapping does not throw.
        apts.CustomFieldMappings.Add("Room", "RoomField");
    }

    [Fact]
    public void L5_RangeQueryDropsWhatTheFilterCancels() {
        SchedulerStorage storage = new SchedulerStorage();
        storage.Appointments.AddRange(new[] { At(9, 10, "a"), At(10, 11, "b"), At(11, 12, "c"), At(30, 31, "later") });
        // c (11:00–12:00) is kept because its start equals the range end. later, at hour 30, falls
        // on the next morning and is left out.
        Assert.Equal(new[] { "a", "b", "c" }, Subjects(storage.GetAppointments(Day, Day.AddHours(12))));
        // The handler cancels by subject, so only b is dropped on the next query.
        storage.FilterAppointment += (sender, e) => e.Cancel = ((Appointment)e.Object).Subject == "b";
        Assert.Equal(new[] { "a", "c" }, Subjects(storage.GetAppointments(Day, Day.AddHours(12))));
        // Nothing touches 13:00–14:00: c ends at 12:00 and later starts at hour 30.
        Assert.Empty(storage.GetAppointments(Day.AddHours(13), Day.AddHours(14)));
    }

    [Fact]
    public void L6_ExceptionReplacesOccurrenceUntilRestored() {
        SchedulerStorage storage = new SchedulerStorage();
        Appointment pattern = Daily(storage, 5);
        Appointment third = storage.Appointments.GetOccurrence(pattern, 2);
        // Index 2 is two intervals on: 9:00 plus 2 × 1 day, which is 9:00 on the third day.
        Assert.Equal(Day.AddDays(2).AddHours(9), third.Start);
        // The occurrence object itself was never added. It is not new because its pattern is
        // stored.
        Assert.False(storage.Appointments.IsNewAppointment(third));
        Appointment changed = storage.Appointments.CreateException(pattern, AppointmentType.ChangedOccurrence, 2);
        changed.Subject = "Moved";
        AppointmentBaseCollection week = storage.GetAppointments(Day, Day.AddDays(7));
        // All five daily occurrences fall in the seven-day range. The changed one takes the place
        // of index 2, so the count stays 5.
        Assert.Equal(5, week.Count);
        Assert.Contains(changed, week);
        Assert.DoesNotContain(week, a => a.Type == AppointmentType.Occurrence && a.RecurrenceIndex == 2);
        // Index 9 is past the 5 occurrences, so no exception is made and nothing is stored.
        Assert.Null(storage.Appointments.CreateException(pattern, AppointmentType.ChangedOccurrence, 9));
        Assert.Equal(new[] { changed }, storage.Appointments.GetExceptions(pattern));
        // Restoring matches by pattern and index, so passing the exception itself removes it.
        storage.Appointments.RestoreOccurrence(changed);
        Assert.Empty(storage.Appointments.GetExceptions(pattern));
        Assert.All(storage.GetAppointments(Day, Day.AddDays(7)), a => Assert.Equal(AppointmentType.Occurrence, a.Type));
    }

    [Fact]
    public void L7_ConflictsAreOtherAppointmentsSharingTime() {
        SchedulerStorage storage = new SchedulerStorage();
        Appointment a = At(9, 10, "a");
        storage.Appointments.AddRange(new[] { a, At(9.5, 10.5, "overlaps"), At(10, 11, "after"), At(8, 9, "before") });
        // before ends at 9:00 and after starts at 10:00, so each only touches a's edges. The range
        // query keeps both, but GetConflicts needs a strict overlap, so only overlaps (9:30–10:30)
        // remains, and a itself is excluded.
        Assert.Equal(new[] { "overlaps" }, Subjects(storage.Appointments.GetConflicts(a, new TimeInterval(a.Start, a.End))));
    }

    [Fact]
    public void RangeIncludesBothEdges() {
        SchedulerStorage storage = new SchedulerStorage();
        storage.Appointments.AddRange(new[] { At(8, 9, "ends at start"), At(12, 13, "starts at end") });
        // With a count of 0, the daily pattern has no end.
        Daily(storage, 0);
        // Both edges count, so appointments ending at 9:00 or starting at 12:00 are inside [9:00,
        // 12:00]. Normal appointments come first, in the order added. The endless pattern then
        // gives its 9:00–10:00 occurrence and stops at the next one, which starts after the range
        // ends.
        Assert.Equal(new[] { "ends at start", "starts at end", "Standup" }, Subjects(storage.GetAppointments(Day.AddHours(9), Day.AddHours(12))));
        // Moving each edge in by one tick leaves nothing, since the standup ends at 10:00, just
        // before the new start.
        Assert.Empty(storage.GetAppointments(Day.AddHours(10).AddTicks(1), Day.AddHours(12).AddTicks(-1)));
    }

    [Fact]
    public void ExceptionMovedIntoRangeShowsAndDeletedOneIsLeftOut() {
        SchedulerStorage storage = new SchedulerStorage();
        Appointment pattern = Daily(storage, 3);
        storage.Appointments.CreateException(pattern, AppointmentType.DeletedOccurrence, 0);
        Appointment moved = storage.Appointments.CreateException(pattern, AppointmentType.ChangedOccurrence, 2);
        moved.Start = Day.AddHours(15);
        moved.End = Day.AddHours(16);
        // Only moved is expected up to 23:00. Index 0 is deleted, and index 1 starts the next
        // morning and ends the occurrence loop. Index 2 now sits at 15:00–16:00 on the first day.
        Assert.Equal(new[] { moved }, storage.GetAppointments(Day, Day.AddHours(23)));
        // Over five days the result is index 1 as a plain occurrence plus moved: index 0 is
        // deleted and index 2's plain occurrence is replaced, giving 2.
        Assert.Equal(2, storage.GetAppointments(Day, Day.AddDays(5)).Count);
    }

    [Fact]
    public void FilterSeesOccurrencesAndEachGetsItsOwnCancel() {
        SchedulerStorage storage = new SchedulerStorage();
        Daily(storage, 3);
        // Only index 0 is cancelled. The expected 1 and 2 show that each occurrence is judged on
        // its own.
        storage.FilterAppointment += (sender, e) => e.Cancel = ((Appointment)e.Object).RecurrenceIndex == 0;
        AppointmentBaseCollection result = storage.GetAppointments(Day, Day.AddDays(5));
        Assert.Equal(new[] { 1, 2 }, result.Select(a => a.RecurrenceIndex));
    }

    [Fact]
    public void AnOccurrenceDoesNotConflictWithItself() {
        SchedulerStorage storage = new SchedulerStorage();
        Appointment pattern = Daily(storage, 3);
        Appointment second = storage.Appointments.GetOccurrence(pattern, 1);
        // The query builds a fresh object for index 1, so reference inequality does not exclude
        // it; IsSameOccurrence does, by pattern and index.
        Assert.Empty(storage.Appointments.GetConflicts(second, new TimeInterval(second.Start, second.End)));
        // When the pattern is given, its first occurrence shares its 9:00–10:00 but is excluded,
        // because that occurrence's RecurrencePattern is the pattern.
        Assert.Empty(storage.Appointments.GetConflicts(pattern, new TimeInterval(pattern.Start, pattern.End)));
    }
}
