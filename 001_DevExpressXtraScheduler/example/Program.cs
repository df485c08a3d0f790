/*
 * Stores a one-hour review and a 15-minute standup that repeats daily five times, then prints each
 * appointment the storage returns for the first two days.
 */
using System;
using DevExpress.XtraScheduler;

var storage = new SchedulerStorage();
var monday = new DateTime(2024, 1, 1);
storage.Appointments.Add(new Appointment(monday.AddHours(14), monday.AddHours(15), "Review"));
storage.Appointments.Add(new Appointment(monday.AddHours(9), monday.AddHours(9.25), "Standup",
    new RecurrenceInfo(TimeSpan.FromDays(1), 5)));
foreach (Appointment apt in storage.GetAppointments(monday, monday.AddDays(2)))
    Console.WriteLine($"{apt.Start:yyyy-MM-dd HH:mm}-{apt.End:HH:mm} {apt.Subject}");
