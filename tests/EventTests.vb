Imports VehManager.NET

' Appointments through frmEvent, as the front page and a vehicle window open it.
Public Class EventTests
    <Fact>
    Public Sub CreatesAFortnightlyAppointmentFromAVehicle()
        ' Each test starts from a fresh database, so the Event count starts at zero.
        TestDb.FreshDatabase()
        MaintenanceTests.NewVehicle("Red Car")
        ' Opening with a vehicle's name preselects that vehicle in cboVehicle, as the next
        ' assertion checks.
        Dim f As New frmEvent("Red Car")
        Assert.Equal("Red Car", Ctl(f, "cboVehicle").Text)
        Ctl(f, "txtEventName").Text = "Car wash"
        Ctl(f, "dtEventDate").Value = #5/1/2024 9:00:00 AM#
        Ctl(f, "rdoWeekly").Checked = True
        Ctl(f, "txtWeeks").Text = "2"
        ' Every two weeks from 1 May to 26 June inclusive gives 1 May, 15 May, 29 May, 12 June and
        ' 26 June, which are the five Event rows expected below.
        Ctl(f, "dtEndDate").Value = #6/26/2024#
        Answering(Sub() Run(f, "btnOk_Click", Nothing, EventArgs.Empty))
        Assert.Equal(5, MaintenanceTests.Count("Event"))
    End Sub

    <Fact>
    Public Sub CaptionsFollowTheDate()
        TestDb.FreshDatabase()
        Dim f As New frmEvent("")
        Ctl(f, "dtEventDate").Value = #5/22/2024#
        ' 22 May 2024 is a Wednesday, so the weekly label names that weekday and the monthly
        ' option shows the ordinal day.
        Assert.Equal("week(s) on Wednesday", Ctl(f, "lblWeeks").Text)
        Assert.Equal("Monthly on the (22nd)", Ctl(f, "rdoMonthly").Text)
    End Sub

    <Fact>
    Public Sub MissingNameAndVehicleAreFlaggedAndNothingCreated()
        TestDb.FreshDatabase()
        MaintenanceTests.NewVehicle("Red Car")
        Dim f As New frmEvent("")
        Answering(Sub() Run(f, "btnOk_Click", Nothing, EventArgs.Empty))
        ' Both messages appear in the first box seen, so every missing field is reported in one
        ' box.
        Assert.Contains("Appointment Name is required.", Seen(0))
        Assert.Contains("Vehicle is required.", Seen(0))
        Assert.Equal(0, MaintenanceTests.Count("Event"))
    End Sub

    <Fact>
    Public Sub ZeroWeeksAndAReminderPastAShortAreFlaggedAndNothingCreated()
        TestDb.FreshDatabase()
        MaintenanceTests.NewVehicle("Red Car")
        Dim f As New frmEvent("Red Car")
        Ctl(f, "txtEventName").Text = "Car wash"
        Ctl(f, "dtEventDate").Value = #5/1/2024 9:00:00 AM#
        Ctl(f, "rdoWeekly").Checked = True
        Ctl(f, "txtWeeks").Text = "0"
        Ctl(f, "dtEndDate").Value = #5/15/2024#
        Answering(Sub() Run(f, "btnOk_Click", Nothing, EventArgs.Empty))
        Assert.Contains("Number of weeks is required.", Seen(0))
        Ctl(f, "txtWeeks").Text = "1"
        Ctl(f, "txtRemindDays").Text = "23"
        ' Answering clears Seen before it runs, so Seen(0) is the first box of this second press
        ' and not the weeks message.
        Answering(Sub() Run(f, "btnOk_Click", Nothing, EventArgs.Empty))
        Assert.Contains("Reminder can be at most 22 days", Seen(0))
        ' Neither of the refused presses may leave an Event row.
        Assert.Equal(0, MaintenanceTests.Count("Event"))
    End Sub
End Class
