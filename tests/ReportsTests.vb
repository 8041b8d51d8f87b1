''' <summary>
''' Drives frmReports end to end: each test writes snapshot logs into a fresh folder, works the
''' form's pickers or buttons, then reads the temp.htm page the form writes in the startup folder.
''' The constructor resets the shared module fields before every test, and with its Interval of 600
''' each counted snapshot adds ten minutes to the expected values.
''' </summary>
Public Class ReportsTests
    Private ReadOnly day As Date = Today.AddDays(-1)

    Public Sub New()
        ' A new random folder per test keeps one test's logs out of the others' reports.
        SaveLocation = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Interval = 600
        ReportName = "Application Usage Report"
    End Sub

    ' Writes the snapshots, given as pairs of time and application, to the log.dat of each one's day.
    Private Sub WriteLogs(ByVal ParamArray snaps() As Object)
        Dim days As New Dictionary(Of Date, DataSet)
        For i As Integer = 0 To snaps.Length - 1 Step 2
            ' Even indexes hold the times and odd ones the application names; snapshots are
            ' grouped by calendar day so each day gets its own file.
            Dim t As Date = snaps(i)
            If Not days.ContainsKey(t.Date) Then
                days(t.Date) = New DataSet
                days(t.Date).Tables.Add("Snaps").Columns.Add("DateTime", GetType(Date))
                days(t.Date).Tables(0).Columns.Add("ActiveAppName")
            End If
            days(t.Date).Tables(0).Rows.Add(t, snaps(i + 1))
        Next
        For Each d As Date In days.Keys
            Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(SaveLocation, d.Day & "_" & d.Month & "_" & d.Year)).FullName
            days(d).WriteXml(IO.Path.Combine(folder, "log.dat"), XmlWriteMode.WriteSchema)
        Next
    End Sub

    Private Shared Function TempHtm() As String
        Return IO.File.ReadAllText(Application.StartupPath & "/temp.htm")
    End Function

    ' Runs the report from one date and time to another, set in the four pickers, with Show Report.
    Private Shared Sub ShowReport(ByVal fromTime As Date, ByVal toTime As Date)
        Using f As New frmReports
            f.Show()
            f.DtpFromDate.Value = fromTime.Date
            f.dtpFromTime.Value = fromTime
            f.DtpToDate.Value = toTime.Date
            f.DtpToTime.Value = toTime
            f.BtnReport.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ApplicationUsageListsEachApplicationOfTheRangeWithItsTimeAndShare()
        ' The range runs from midnight two days ago to yesterday's last second, leaving out
        ' today's Calc: Notepad has three snapshots, 30 minutes, the editor one, giving 40 minutes
        ' at 75% and 25%.
        WriteLogs(day.AddDays(-1).AddHours(9), "Notepad", day.AddDays(-1).AddHours(9.5), "Notepad",
                  day.AddHours(8), "Bob's <Editor>", day.AddHours(8.2), "Notepad", Today.AddMinutes(1), "Calc")
        ShowReport(day.AddDays(-1), day.AddSeconds(86399))
        Assert.Contains("<tr><td>Bob&#39;s &lt;Editor&gt;</td><td>00:10</td><td>25%</td></tr>" &
                        "<tr><td>Notepad</td><td>00:30</td><td>75%</td></tr><tr><td class='brdr'", TempHtm())
        Assert.Contains("Total Hours Spent= 0:40<", TempHtm())
    End Sub

    <Fact>
    Public Sub ApplicationUsageCountsOnlyTheSnapshotsInsideTheTimeWindow()
        WriteLogs(day.AddHours(9), "Notepad", day.AddHours(10.5), "Notepad", day.AddHours(10.6), "Calc")
        ' Only the 10:30 Notepad and 10:36 Calc snapshots fall within 10:00 to 11:00, so each gets
        ' 10 minutes and half the total.
        ShowReport(day.AddHours(10), day.AddHours(11))
        Assert.Contains("<tr><td>Calc</td><td>00:10</td><td>50%</td></tr><tr><td>Notepad</td><td>00:10</td><td>50%</td></tr>", TempHtm())
        Assert.Contains("Total Hours Spent= 0:20<", TempHtm())
    End Sub

    <Fact>
    Public Sub ApplicationUsageWithoutALogFileShowsNoRows()
        Using f As New frmReports
            ' Showing the form alone writes the page; the empty folder yields no rows and a zero
            ' total.
            f.Show()
        End Using
        Assert.DoesNotContain("<tr><td>", TempHtm())
        Assert.Contains("Total Hours Spent= 0:00<", TempHtm())
    End Sub

    <Fact>
    Public Sub DayButtonsMoveTheRangeByWholeDays()
        ' 23.9 hours is 23:54 yesterday and Today is midnight today, so the two snapshots lie on
        ' either side of the day boundary.
        WriteLogs(day.AddHours(23.9), "Notepad", Today, "Calc")
        Using f As New frmReports
            f.Show()
            f.btnPreDay.PerformClick()
            Assert.Contains("<td>Notepad</td><td>00:10</td><td>100%</td>", TempHtm())
            Assert.DoesNotContain("Calc", TempHtm())
            f.BtnNextDay.PerformClick()
            Assert.Contains("<td>Calc</td>", TempHtm())
            Assert.DoesNotContain("Notepad", TempHtm())
            f.btnPreDay.PerformClick()
            f.btnToday.PerformClick()
            Assert.Contains("<td>Calc</td>", TempHtm())
            Assert.DoesNotContain("Notepad", TempHtm())
        End Using
    End Sub

    <Fact>
    Public Sub ActiveComputerHoursShowsEveryDayOfTheLastWeek()
        ReportName = "Active Computer Hours Report"
        WriteLogs(Today.AddDays(-3).AddHours(9), "Notepad", Today.AddDays(-3).AddHours(15), "Calc", Today, "Notepad")
        Using f As New frmReports
            f.Show()
            ' Two snapshots of one day make one row for that day.
            Dim snaps As New DataTable
            snaps.Columns.Add("DateTime", GetType(Date))
            snaps.Rows.Add(Today.AddHours(9))
            snaps.Rows.Add(Today.AddHours(10))
            Assert.Equal(1, f.SelectDistinct("Report", snaps, "DateTime").Rows.Count)
        End Using
        Dim report As String = TempHtm()
        For i As Integer = -7 To 0
            ' The eight days from a week ago to today all appear, zero hours included; the day
            ' three back has two snapshots and today one.
            Dim hours As String = If(i = -3, "00:20", If(i = 0, "00:10", "00:00"))
            Assert.Contains("<tr><td>" & Today.AddDays(i).ToShortDateString & "</td><td>" & hours & "</td></tr>", report)
        Next
        ' Splitting on the row opening gives one more piece than there are rows, so eight rows
        ' means no extra ones.
        Assert.Equal(8, report.Split({"<tr><td>"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Total Hours Spent= 0:30<", report)
    End Sub
End Class
