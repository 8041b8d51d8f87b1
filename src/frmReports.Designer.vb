<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Me.lblDateRange = New System.Windows.Forms.Label
        Me.DtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.dtpFromTime = New System.Windows.Forms.DateTimePicker
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.BtnReport = New System.Windows.Forms.Button
        Me.DtpToTime = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblHead = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnNextDay = New System.Windows.Forms.Button
        Me.btnToday = New System.Windows.Forms.Button
        Me.btnPreDay = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDateRange
        '
        Me.lblDateRange.AutoSize = True
        Me.lblDateRange.Location = New System.Drawing.Point(12, 38)
        Me.lblDateRange.Name = "lblDateRange"
        Me.lblDateRange.Size = New System.Drawing.Size(71, 13)
        Me.lblDateRange.TabIndex = 2
        Me.lblDateRange.Text = "Date Range :"
        '
        'DtpFromDate
        '
        Me.DtpFromDate.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.DtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFromDate.Location = New System.Drawing.Point(134, 34)
        Me.DtpFromDate.Name = "DtpFromDate"
        Me.DtpFromDate.Size = New System.Drawing.Size(97, 20)
        Me.DtpFromDate.TabIndex = 3
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(97, 38)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(33, 13)
        Me.lblFromDate.TabIndex = 5
        Me.lblFromDate.Text = " From"
        '
        'dtpFromTime
        '
        Me.dtpFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpFromTime.Location = New System.Drawing.Point(3, 11)
        Me.dtpFromTime.Name = "dtpFromTime"
        Me.dtpFromTime.ShowUpDown = True
        Me.dtpFromTime.Size = New System.Drawing.Size(98, 20)
        Me.dtpFromTime.TabIndex = 6
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 131)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(468, 361)
        Me.WebBrowser1.TabIndex = 7
        '
        'BtnReport
        '
        Me.BtnReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReport.Location = New System.Drawing.Point(3, 11)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(104, 20)
        Me.BtnReport.TabIndex = 8
        Me.BtnReport.Text = "Show Report"
        Me.BtnReport.UseVisualStyleBackColor = True
        '
        'DtpToTime
        '
        Me.DtpToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DtpToTime.Location = New System.Drawing.Point(3, 37)
        Me.DtpToTime.Name = "DtpToTime"
        Me.DtpToTime.ShowUpDown = True
        Me.DtpToTime.Size = New System.Drawing.Size(98, 20)
        Me.DtpToTime.TabIndex = 12
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(100, 64)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(20, 13)
        Me.lblToDate.TabIndex = 11
        Me.lblToDate.Text = "To"
        '
        'DtpToDate
        '
        Me.DtpToDate.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpToDate.Location = New System.Drawing.Point(134, 60)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(97, 20)
        Me.DtpToDate.TabIndex = 9
        '
        'lblHead
        '
        Me.lblHead.AutoSize = True
        Me.lblHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.Location = New System.Drawing.Point(9, 9)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(46, 17)
        Me.lblHead.TabIndex = 13
        Me.lblHead.Text = "Head"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtpFromTime)
        Me.Panel1.Controls.Add(Me.DtpToTime)
        Me.Panel1.Location = New System.Drawing.Point(237, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(107, 65)
        Me.Panel1.TabIndex = 14
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(3, 37)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(104, 20)
        Me.btnPrint.TabIndex = 15
        Me.btnPrint.Text = "Print Report"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnPrint)
        Me.Panel2.Controls.Add(Me.BtnReport)
        Me.Panel2.Location = New System.Drawing.Point(350, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(120, 65)
        Me.Panel2.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnNextDay)
        Me.Panel3.Controls.Add(Me.btnToday)
        Me.Panel3.Controls.Add(Me.btnPreDay)
        Me.Panel3.Location = New System.Drawing.Point(12, 93)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(458, 32)
        Me.Panel3.TabIndex = 17
        '
        'BtnNextDay
        '
        Me.BtnNextDay.Location = New System.Drawing.Point(341, 6)
        Me.BtnNextDay.Name = "BtnNextDay"
        Me.BtnNextDay.Size = New System.Drawing.Size(100, 23)
        Me.BtnNextDay.TabIndex = 2
        Me.BtnNextDay.Text = "Next Day >>"
        Me.BtnNextDay.UseVisualStyleBackColor = True
        '
        'btnToday
        '
        Me.btnToday.Location = New System.Drawing.Point(216, 6)
        Me.btnToday.Name = "btnToday"
        Me.btnToday.Size = New System.Drawing.Size(100, 23)
        Me.btnToday.TabIndex = 1
        Me.btnToday.Text = "Today"
        Me.btnToday.UseVisualStyleBackColor = True
        '
        'btnPreDay
        '
        Me.btnPreDay.Location = New System.Drawing.Point(91, 6)
        Me.btnPreDay.Name = "btnPreDay"
        Me.btnPreDay.Size = New System.Drawing.Size(100, 23)
        Me.btnPreDay.TabIndex = 0
        Me.btnPreDay.Text = "<< Previous Day"
        Me.btnPreDay.UseVisualStyleBackColor = True
        '
        'frmReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 504)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.DtpToDate)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.lblFromDate)
        Me.Controls.Add(Me.DtpFromDate)
        Me.Controls.Add(Me.lblDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Landaren SnapLogger Reports"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDateRange As System.Windows.Forms.Label
    Friend WithEvents DtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents DtpToTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnPreDay As System.Windows.Forms.Button
    Friend WithEvents BtnNextDay As System.Windows.Forms.Button
    Friend WithEvents btnToday As System.Windows.Forms.Button
End Class
