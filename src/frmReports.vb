''' <summary>
''' Builds and shows an HTML report of logged activity in an embedded browser, in one of two modes
''' picked by ReportName: time per active application, or active time per calendar day.
''' generateReport reads each day's log.dat in the chosen date range and merges them into one table.
''' SelectDistinct then groups that table into rows of a key plus a row count. Each count times
''' Interval gives seconds, which are formatted as HH:MM rows, spliced into an HTML template,
''' written to temp.htm and opened. The load handler and the buttons set the date and time pickers
''' first, then call generateReport, which reads them.
''' </summary>
Public Class frmReports

    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        generateReport()
    End Sub

    Private Sub generateReport()
        WebBrowser1.DocumentText = ""
        Dim strTR As String = ""
        Dim d As Date

        Dim totalSeconds As Integer = 0
        Dim hours As Integer = 0
        Dim mins As Integer = 0
        Dim s As String

        d = DtpFromDate.Value
        Dim combDt As New DataTable
        While d <= DtpToDate.Value
            ' Day and month are not zero-padded, so day 5 of month 3 maps to the folder 5_3_
            ' followed by the year.
            Dim logFile As String = SaveLocation + "\" + CStr(d.Day) + "_" + CStr(d.Month) + "_" + CStr(d.Year) + "\log.dat"
            If System.IO.File.Exists(logFile) Then
                Dim dsTemp As New DataSet
                dsTemp.ReadXml(logFile)
                ' Merge appends each day's rows to one table. If no log file exists, combDt keeps
                ' no columns, so the grouping below is skipped and no data rows are produced.
                combDt.Merge(dsTemp.Tables(0))
            End If
            d = d.AddDays(1)
        End While

        If ReportName = "Application Usage Report" Then
            Dim reportTemplate As String = System.IO.File.ReadAllText(Application.StartupPath + "\AppUsageReport.htm")
            If combDt.Columns.Count > 0 Then
                combDt = SelectDistinct("Report", combDt, "ActiveAppName")
            End If

            For Each dr As DataRow In combDt.Rows
                ' Summed before the row loop because each row's percentage below needs the grand
                ' total.
                totalSeconds += dr("CountOfSnapID") * Interval
            Next

            Dim dur As Integer
            Dim durHour As Integer
            Dim durMin As Integer
            Dim durPer As Integer
            For Each dr As DataRow In combDt.Rows
                dur = dr("CountOfSnapID") * Interval
                ' Splits seconds into hours and minutes. For example, 5400 s gives CInt(90) = 90,
                ' so 90 \ 60 = 1 hour and 90 Mod 60 = 30 minutes, shown as 01:30.
                durHour = CInt(dur / 60) \ 60
                durMin = CInt(dur / 60) Mod 60
                ' Assigning the Double result to an Integer rounds it. For example, 1800 of 5400
                ' seconds gives 33.33, stored as 33.
                durPer = (dur / totalSeconds) * 100
                strTR += "<tr><td>" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dr("ActiveAppName"))) & "</td><td>" & GetTwoDigits(durHour) & ":" & GetTwoDigits(durMin) & "</td><td>" & durPer & "%</td></tr>"
            Next
            hours = CInt(totalSeconds / 60) \ 60
            mins = CInt(totalSeconds / 60) Mod 60
            ' This is true only when mins is 10 or more, so single-digit minutes get a leading
            ' zero, as GetTwoDigits does.
            If ((mins / 10) >= 1) Then
                s = CStr(mins)
            Else
                s = "0" & CStr(mins)
            End If


            strTR += "<tr><td class='brdr' colspan='3'>&nbsp;</td></tr>"
            strTR += "<tr><td colspan='3' class='thead1'>Total Hours Spent= " & hours & ":" & s & "</td></tr>"

            ' The rows replace the ||Content|| marker in the template. The page is then written to
            ' a fixed file that every run overwrites.
            reportTemplate = reportTemplate.Replace("||Content||", strTR)
            System.IO.File.WriteAllText(Application.StartupPath + "\temp.htm", reportTemplate)
            WebBrowser1.Navigate(Application.StartupPath + "\temp.htm")
        Else
            Dim ar As New ArrayList
            Dim reportTemplate As String = System.IO.File.ReadAllText(Application.StartupPath + "\ActiveHoursReport.htm")

            ' DateDiff counts whole days between the pickers. Looping from 0 through that count
            ' lists both end dates, so a range from today back seven days yields eight rows.
            For i As Integer = 0 To DateDiff(DateInterval.Day, DtpFromDate.Value, DtpToDate.Value)
                ar.Add(DtpFromDate.Value.AddDays(i).ToShortDateString)
            Next

            If combDt.Columns.Count > 0 Then
                combDt = SelectDistinct("Report", combDt, "DateTime")
            End If

            Dim dur As Integer
            Dim durHour As Integer
            Dim durMin As Integer
            Dim foundDt As Boolean
            For Each dt As String In ar
                foundDt = False
                For Each dr As DataRow In combDt.Rows
                    ' Both sides are ToShortDateString text, the grouped rows from SelectDistinct
                    ' and the list built above, so they match as strings. A date with no logged
                    ' rows falls through to the 00:00 row below.
                    If dr("snapdate") = dt Then
                        dur = dr("CountOfSnapID") * Interval
                        totalSeconds += dur
                        durHour = CInt(dur / 60) \ 60
                        durMin = CInt(dur / 60) Mod 60

                        strTR += "<tr><td>" & dr("snapdate") & "</td><td>" & GetTwoDigits(durHour) & ":" & GetTwoDigits(durMin) & "</td></tr>"
                        foundDt = True
                        Exit For
                    End If
                Next
                If Not foundDt Then
                    strTR += "<tr><td>" & dt & "</td><td>00:00</td></tr>"
                End If
            Next
            hours = CInt(totalSeconds / 60) \ 60
            mins = CInt(totalSeconds / 60) Mod 60
            If ((mins / 10) >= 1) Then
                s = CStr(mins)
            Else
                s = "0" & CStr(mins)
            End If


            strTR += "<tr><td class='brdr' colspan='3'>&nbsp;</td></tr>"
            strTR += "<tr><td colspan='3' class='thead1'>Total Hours Spent= " & hours & ":" & s & "</td></tr>"

            reportTemplate = reportTemplate.Replace("||Content||", strTR)
            System.IO.File.WriteAllText(Application.StartupPath + "\temp.htm", reportTemplate)
            WebBrowser1.Navigate(Application.StartupPath + "\temp.htm")
        End If
    End Sub

    ''' <summary>
    ''' Builds a two-column table of each distinct key and how many source rows fall under it within
    ''' the picker range. The columns differ by ReportName, matching what generateReport reads:
    ''' ActiveAppName or snapdate, each with CountOfSnapID.
    ''' </summary>
    Public Function SelectDistinct(ByVal TableName As String, ByVal SourceTable As DataTable, ByVal FieldName As String) As DataTable
        Dim dt As New DataTable(TableName)
        If ReportName = "Application Usage Report" Then
            dt.Columns.Add(FieldName, SourceTable.Columns(FieldName).DataType)
            dt.Columns.Add("CountOfSnapID")


            ' Application usage filters by both picker dates and the time-of-day pickers. The
            ' hour, minute and second parts are written without zero padding.
            Dim fromText As String = DtpFromDate.Value.ToString("yyyy-MM-dd") & " " & dtpFromTime.Value.Hour & ":" & dtpFromTime.Value.Minute & ":" & dtpFromTime.Value.Second
            Dim toText As String = DtpToDate.Value.ToString("yyyy-MM-dd") & " " & DtpToTime.Value.Hour & ":" & DtpToTime.Value.Minute & ":" & DtpToTime.Value.Second

            Dim LastValue As Object = Nothing
            ' Rows come sorted by FieldName, so equal values are adjacent. A row starts a new
            ' group only when its value differs from the previous one.
            For Each dr As DataRow In SourceTable.Select("DateTime >= '" + fromText + "'  And DateTime <= '" + toText + "'", FieldName)
                If LastValue Is Nothing OrElse Not (ColumnEqual(LastValue, dr(FieldName))) Then
                    LastValue = dr(FieldName)
                    ' Single quotes in the value are doubled so the value stays inside the quoted
                    ' filter literal. Each group's count comes from a second Select over the same
                    ' time window.
                    dt.Rows.Add(New Object() {LastValue, SourceTable.Select(FieldName + "='" & Replace(LastValue.ToString(), "'", "''") & "' And DateTime >= '" + fromText + "'  And DateTime <= '" + toText + "'").Length})
                End If
            Next
        Else
            dt.Columns.Add("snapdate")
            dt.Columns.Add("CountOfSnapID")
            ' The active-hours mode ignores the time pickers and always spans whole days.
            Dim fromText As String = DtpFromDate.Value.ToString("yyyy-MM-dd") & " 00:00:00"
            Dim toText As String = DtpToDate.Value.ToString("yyyy-MM-dd") & " 23:59:59"
            Dim LastValue As Object = Nothing
            For Each dr As DataRow In SourceTable.Select("DateTime>='" + fromText + "'  And DateTime<='" + toText + "'", "DateTime")
                ' Rows are sorted by DateTime, so rows on the same day are consecutive. Only the
                ' first row of each day adds a group.
                If LastValue IsNot Nothing AndAlso ColumnEqual(LastValue, CDate(dr("DateTime")).ToShortDateString) Then
                    Continue For
                End If
                LastValue = CDate(dr("DateTime")).ToShortDateString
                ' Counts every row from 00:00:00 to 23:59:59 of that date. The key is stored as
                ' short-date text for matching in generateReport.
                dt.Rows.Add(New Object() {LastValue, SourceTable.Select("Datetime >= '" & LastValue & " 00:00:00'" & " and Datetime <= '" & LastValue & " 23:59:59'").Length})

            Next
        End If
        Return dt
    End Function

    ''' <summary>
    ''' When either argument is Nothing, execution reaches End Function and the default False is
    ''' returned.
    ''' </summary>
    Private Function ColumnEqual(ByVal A As Object, ByVal B As Object) As Boolean
        ' Compares two values to see if they are equal.  Also compares DBNULL.Value.
        ' Note: If your DataTable contains object fields, then you must extend this
        ' function to handle them in a meaningful way if you intend to group on them.

        If Not A Is Nothing And Not B Is Nothing Then
            Return A.Equals(B) ' value type standard comparison
        End If
    End Function

    ''' <summary>
    ''' Sets the default range and layout for the selected report, then builds the report
    ''' immediately so the form opens with content. The active-hours mode hides two panels and moves
    ''' the others into their places.
    ''' </summary>
    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If ReportName = "Application Usage Report" Then
            Panel1.Visible = True
            Panel3.Visible = True
            DtpFromDate.Value = Date.Today
            dtpFromTime.Text = "12:00:00 AM"
            DtpToDate.Value = Date.Today
            Panel2.Location = New Point(350, 22)
            WebBrowser1.Location = New Point(12, 131)
            lblHead.Text = "Application Usage Report"
            Me.Text = "Landaren SnapLogger Application Usage Report"
            Me.Size = New Size(500, 538)
        Else
            DtpFromDate.Value = Date.Today.AddDays(-7)
            DtpToDate.Value = Date.Today
            Panel1.Visible = False
            Panel3.Visible = False
            Panel2.Location = Panel1.Location
            WebBrowser1.Location = Panel3.Location
            lblHead.Text = "Active Computer Hours Report"
            Me.Text = "Landaren SnapLogger Active Computer Hours Report"
            Me.Size = New Size(500, 500)
        End If
        generateReport()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        WebBrowser1.ShowPrintDialog()
    End Sub

    Private Sub btnPreDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreDay.Click
        ' Steps back one day from the current start date and narrows the range to that single full
        ' day.
        DtpFromDate.Value = DtpFromDate.Value.AddDays(-1)
        dtpFromTime.Text = "12:00:00 AM"
        DtpToDate.Value = DtpFromDate.Value
        DtpToTime.Text = "11:59:59 PM"
        generateReport()
    End Sub

    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        DtpFromDate.Value = Date.Today
        dtpFromTime.Text = "12:00:00 AM"
        DtpToDate.Value = Date.Today
        DtpToTime.Text = "11:59:59 PM"
        generateReport()
    End Sub

    Private Sub BtnNextDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNextDay.Click
        ' Steps forward from the current start date, not the end date, so a multi-day range
        ' collapses to the day after its start.
        DtpFromDate.Value = DtpFromDate.Value.AddDays(1)
        dtpFromTime.Text = "12:00:00 AM"
        DtpToDate.Value = DtpFromDate.Value
        DtpToTime.Text = "11:59:59 PM"
        generateReport()
    End Sub

    ''' <summary>
    ''' Pads one-digit values to two digits, so 7 becomes "07". Longer values are returned
    ''' unchanged.
    ''' </summary>
    Private Function GetTwoDigits(ByVal n As Integer) As String
        Dim s As String
        s = n.ToString
        If s.Length = 1 Then
            Return "0" + s
        End If
        Return s
    End Function
End Class
