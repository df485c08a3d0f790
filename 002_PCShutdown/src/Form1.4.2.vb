' Loads a weekly shutdown schedule from the Visual Basic per-user settings store, under the
' application name Shutdown_Manager, into the form's controls, and works out today's next
' scheduled entry. The store has one section per weekday (mon through sun) plus a Week section,
' and each section holds the keys scheduled, scheduledtime and scheduledAction. LoadDaysData
' copies those values into the check boxes, time editors and action combo boxes, then styles the
' controls to match. IniSchedule reads the same keys straight from the store rather than from the
' controls, so an edit made on the form reaches it only after it is written back to the store.
Imports System.DirectoryServices

Imports Microsoft.Win32

Imports System.Net.Sockets
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Refreshes the schedule panel from the stored settings. The controls pair up by index:
    ''' CheckEdit1 to 7 and TimeEdit1 to 7 cover Monday to Sunday, CheckEdit8 and TimeEdit8 cover
    ''' the Week section, ComboBoxEdit3 to 9 cover Monday to Sunday, and ComboBoxEdit10 covers Week.
    ''' </summary>
    Public Sub LoadDaysData()
        ' GetSetting returns a string, so a default of True is read back as "True" and then
        ' converted implicitly to the Boolean that Checked needs. A stored value that is not a
        ' Boolean string would make this conversion throw.
        Me.CheckEdit8.Checked = GetSetting("Shutdown_Manager", "Week", "scheduled", True)

        ' The Week flag defaults to on, while each single day defaults to off. On a first run,
        ' with nothing stored, the Week schedule is therefore the one in force.
        Me.CheckEdit1.Checked = GetSetting("Shutdown_Manager", "mon", "scheduled", False)
        Me.CheckEdit2.Checked = GetSetting("Shutdown_Manager", "tue", "scheduled", False)
        Me.CheckEdit3.Checked = GetSetting("Shutdown_Manager", "wed", "scheduled", False)
        Me.CheckEdit4.Checked = GetSetting("Shutdown_Manager", "thu", "scheduled", False)
        Me.CheckEdit5.Checked = GetSetting("Shutdown_Manager", "fri", "scheduled", False)
        Me.CheckEdit6.Checked = GetSetting("Shutdown_Manager", "sat", "scheduled", False)
        Me.CheckEdit7.Checked = GetSetting("Shutdown_Manager", "sun", "scheduled", False)

        ' Checked days are drawn in black. The loop below draws unchecked days in DimGray, so each
        ' day box ends up with exactly one of the two colours.
        If Me.CheckEdit1.Checked Then
            Me.CheckEdit1.ForeColor = Color.Black
        End If
        If Me.CheckEdit2.Checked Then
            Me.CheckEdit2.ForeColor = Color.Black
        End If
        If Me.CheckEdit3.Checked Then
            Me.CheckEdit3.ForeColor = Color.Black
        End If
        If Me.CheckEdit4.Checked Then
            Me.CheckEdit4.ForeColor = Color.Black
        End If
        If Me.CheckEdit5.Checked Then
            Me.CheckEdit5.ForeColor = Color.Black
        End If
        If Me.CheckEdit6.Checked Then
            Me.CheckEdit6.ForeColor = Color.Black
        End If
        If Me.CheckEdit7.Checked Then
            Me.CheckEdit7.ForeColor = Color.Black
        End If
        ' These checks cover the opposite case of the block above, so a day that was unticked
        ' since the last load gets its grey colour back.
        If Not Me.CheckEdit1.Checked Then
            Me.CheckEdit1.ForeColor = Color.DimGray
        End If
        If Not Me.CheckEdit2.Checked Then
            Me.CheckEdit2.ForeColor = Color.DimGray
        End If
        If Not Me.CheckEdit3.Checked Then
            Me.CheckEdit3.ForeColor = Color.DimGray
        End If
        If Not Me.CheckEdit4.Checked Then
            Me.CheckEdit4.ForeColor = Color.DimGray
        End If
        If Not Me.CheckEdit5.Checked Then
            Me.CheckEdit5.ForeColor = Color.DimGray
        End If
        If Not Me.CheckEdit6.Checked Then
            Me.CheckEdit6.ForeColor = Color.DimGray
        End If
        If Not Me.CheckEdit7.Checked Then
            Me.CheckEdit7.ForeColor = Color.DimGray
        End If

        ' The stored time is a string such as "23:00" and is converted implicitly to a Date for
        ' the Time property. A missing key falls back to 23:00.
        Me.TimeEdit8.Time = GetSetting("Shutdown_Manager", "Week", "scheduledtime", "23:00")
        Me.TimeEdit1.Time = GetSetting("Shutdown_Manager", "mon", "scheduledtime", "23:00")
        Me.TimeEdit2.Time = GetSetting("Shutdown_Manager", "tue", "scheduledtime", "23:00")
        Me.TimeEdit3.Time = GetSetting("Shutdown_Manager", "wed", "scheduledtime", "23:00")
        Me.TimeEdit4.Time = GetSetting("Shutdown_Manager", "thu", "scheduledtime", "23:00")
        Me.TimeEdit5.Time = GetSetting("Shutdown_Manager", "fri", "scheduledtime", "23:00")
        Me.TimeEdit6.Time = GetSetting("Shutdown_Manager", "sat", "scheduledtime", "23:00")
        Me.TimeEdit7.Time = GetSetting("Shutdown_Manager", "sun", "scheduledtime", "23:00")


        ' A day's time editor can be changed only while that day is ticked. TimeEdit8 and the Week
        ' combo are not switched here.
        TimeEdit1.Enabled = CheckEdit1.Checked
        TimeEdit2.Enabled = CheckEdit2.Checked
        TimeEdit3.Enabled = CheckEdit3.Checked
        TimeEdit4.Enabled = CheckEdit4.Checked
        TimeEdit5.Enabled = CheckEdit5.Checked
        TimeEdit6.Enabled = CheckEdit6.Checked
        TimeEdit7.Enabled = CheckEdit7.Checked


        ' The stored action code, defaulting to "S", is selected by value. It only shows when it
        ' matches an item already in the combo's list.
        Me.ComboBoxEdit10.SelectedItem = GetSetting("Shutdown_Manager", "Week", "scheduledAction", "S")
        Me.ComboBoxEdit3.SelectedItem = GetSetting("Shutdown_Manager", "mon", "scheduledAction", "S")
        Me.ComboBoxEdit4.SelectedItem = GetSetting("Shutdown_Manager", "tue", "scheduledAction", "S")
        Me.ComboBoxEdit5.SelectedItem = GetSetting("Shutdown_Manager", "wed", "scheduledAction", "S")
        Me.ComboBoxEdit6.SelectedItem = GetSetting("Shutdown_Manager", "thu", "scheduledAction", "S")
        Me.ComboBoxEdit7.SelectedItem = GetSetting("Shutdown_Manager", "fri", "scheduledAction", "S")
        Me.ComboBoxEdit8.SelectedItem = GetSetting("Shutdown_Manager", "sat", "scheduledAction", "S")
        Me.ComboBoxEdit9.SelectedItem = GetSetting("Shutdown_Manager", "sun", "scheduledAction", "S")
        ' Same rule as the time editors: each day's action combo follows its day check box.
        ComboBoxEdit3.Enabled = CheckEdit1.Checked
        ComboBoxEdit4.Enabled = CheckEdit2.Checked
        ComboBoxEdit5.Enabled = CheckEdit3.Checked
        ComboBoxEdit6.Enabled = CheckEdit4.Checked
        ComboBoxEdit7.Enabled = CheckEdit5.Checked
        ComboBoxEdit8.Enabled = CheckEdit6.Checked
        ComboBoxEdit9.Enabled = CheckEdit7.Checked


        ' Today's day box is drawn bold and every other day is reset to regular. This keeps the
        ' highlight correct when the method runs again on a later day.
        If Now.DayOfWeek = System.DayOfWeek.Monday Then
            Me.CheckEdit1.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Monday Then
            Me.CheckEdit1.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If

        If Now.DayOfWeek = System.DayOfWeek.Tuesday Then
            Me.CheckEdit2.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Tuesday Then
            Me.CheckEdit2.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If

        If Now.DayOfWeek = System.DayOfWeek.Wednesday Then
            Me.CheckEdit3.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Wednesday Then
            Me.CheckEdit3.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If
        If Now.DayOfWeek = System.DayOfWeek.Thursday Then
            Me.CheckEdit4.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Thursday Then
            Me.CheckEdit4.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If
        If Now.DayOfWeek = System.DayOfWeek.Friday Then
            Me.CheckEdit5.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Friday Then
            Me.CheckEdit5.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If
        If Now.DayOfWeek = System.DayOfWeek.Saturday Then
            Me.CheckEdit6.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Saturday Then
            Me.CheckEdit6.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If
        If Now.DayOfWeek = System.DayOfWeek.Sunday Then
            Me.CheckEdit7.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold)
        End If
        If Now.DayOfWeek <> System.DayOfWeek.Sunday Then
            Me.CheckEdit7.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular)
        End If

    End Sub
    ''' <summary>
    ''' Decides what to schedule for today and passes the result to WriteNextScheduleToReg. The
    ''' first argument is always False and the second always 0. The fourth argument is True only
    ''' when a scheduled time still lies ahead today, and in that case the third argument carries
    ''' that stored time.
    ''' </summary>
    Public Sub IniSchedule()

        ' When the Week flag is on, the Week time and action apply to every day, and the per-day
        ' sections are never consulted.
        If GetSetting("Shutdown_Manager", "Week", "scheduled", True) Then
            ' The comparison is between strings, not times. Format with HH gives a zero-padded
            ' 24-hour clock, and the stored HH:mm value gets ":00" appended so both sides share
            ' the HH:mm:ss shape. For example, at 22:15:30 the test "22:15:30" < "23:00:00" is
            ' true, so 23:00 is still ahead. At 23:05:00 the test is false.
            If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "Week", "scheduledtime", "23:00") & ":00" Then
                ' The stored time string itself is passed on, not a computed date.
                WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "Week", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "Week", "scheduledAction", "S"))
            Else
                ' Today's time has already passed. Now() and False are passed instead, together
                ' with the Week action.
                WriteNextScheduleToReg(False, 0, Now(), False, GetSetting("Shutdown_Manager", "Week", "scheduledAction", "S"))
            End If
            ' Leaving here stops the per-day Select below from also writing an entry.
            Exit Sub
        End If

        ' Only today's section is read. A day that is unticked, or whose time has passed, still
        ' produces a call, but with Now(), False and the fixed action "S".
        Select Case Now.DayOfWeek
            Case DayOfWeek.Monday
                If GetSetting("Shutdown_Manager", "mon", "scheduled", False) Then
                    ' Uses the same string comparison as the Week branch. For example, with
                    ' mon/scheduledtime set to "07:30", a call at 06:59:59 compares "06:59:59" <
                    ' "07:30:00" and passes "07:30" on with True.
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "mon", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "mon", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "mon", "scheduledAction", "S"))
                    Else
                        ' The Monday time has passed. Unlike the Week branch, the action sent here
                        ' is the literal "S" and not the stored Monday action.
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    ' Monday is not ticked, so the call made is the same as the one for a time
                    ' that has passed.
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If

            Case DayOfWeek.Tuesday
                If GetSetting("Shutdown_Manager", "tue", "scheduled", False) Then
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "tue", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "tue", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "tue", "scheduledAction", "S"))
                    Else
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If

            Case DayOfWeek.Wednesday
                If GetSetting("Shutdown_Manager", "wed", "scheduled", False) Then
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "wed", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "wed", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "wed", "scheduledAction", "S"))
                    Else
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If
            Case DayOfWeek.Thursday
                If GetSetting("Shutdown_Manager", "thu", "scheduled", False) Then
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "thu", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "thu", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "thu", "scheduledAction", "S"))
                    Else
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If
            Case DayOfWeek.Friday
                If GetSetting("Shutdown_Manager", "fri", "scheduled", False) Then
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "fri", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "fri", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "fri", "scheduledAction", "S"))
                    Else
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If
            Case DayOfWeek.Saturday
                If GetSetting("Shutdown_Manager", "sat", "scheduled", False) Then
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "sat", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "sat", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "sat", "scheduledAction", "S"))
                    Else
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If

            ' Sunday follows the same pattern as the other days, using the "sun" section.
            Case DayOfWeek.Sunday
                If GetSetting("Shutdown_Manager", "sun", "scheduled", False) Then
                    If Format(Now(), "HH:mm:ss") < GetSetting("Shutdown_Manager", "sun", "scheduledtime", "23:00") & ":00" Then
                        WriteNextScheduleToReg(False, 0, GetSetting("Shutdown_Manager", "sun", "scheduledtime", "23:00"), True, GetSetting("Shutdown_Manager", "sun", "scheduledAction", "S"))
                    Else
                        WriteNextScheduleToReg(False, 0, Now(), False, "S")
                    End If
                Else
                    ' Every path through the Select makes exactly one WriteNextScheduleToReg call,
                    ' so each run of IniSchedule writes one entry for today.
                    WriteNextScheduleToReg(False, 0, Now(), False, "S")
                End If
        End Select
    End Sub

End Class
