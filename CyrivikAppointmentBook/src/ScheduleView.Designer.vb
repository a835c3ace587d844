Partial Class ScheduleView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            Me.ReminderForm = Nothing
            SaveLayout()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents menuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents thirtyminutes As System.Windows.Forms.MenuItem
    Friend WithEvents ctmNewApp As System.Windows.Forms.MenuItem
    Friend WithEvents imgMain As System.Windows.Forms.ImageList
    Friend WithEvents splitterWidth As System.Windows.Forms.Splitter
    Friend WithEvents schedule1 As Janus.Windows.Schedule.Schedule
    Friend WithEvents imgAppointments As System.Windows.Forms.ImageList
    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents splitterHeight As System.Windows.Forms.Splitter
    Friend WithEvents calendar1 As Janus.Windows.Schedule.Calendar
    Friend WithEvents tenminutes As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents sixtyminutes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewApp As System.Windows.Forms.MenuItem
    Friend WithEvents fiveminutes As System.Windows.Forms.MenuItem
    Friend WithEvents ctmTimeNavigator As System.Windows.Forms.ContextMenu
    Friend WithEvents fifteenminutes As System.Windows.Forms.MenuItem
    Friend WithEvents sixminutes As System.Windows.Forms.MenuItem
    Friend WithEvents ctmToday As System.Windows.Forms.MenuItem
    Friend WithEvents ctmSchedule As System.Windows.Forms.ContextMenu
    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents ctmDate As System.Windows.Forms.MenuItem
    Friend WithEvents SchedulePrintDocument1 As Janus.Windows.Schedule.SchedulePrintDocument
    Friend WithEvents ctmViewApp As System.Windows.Forms.MenuItem
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents ctmRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents imgDBIcons As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem6 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem7 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem8 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem9 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem10 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem11 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem12 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem13 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem14 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem15 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem16 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem17 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ScheduleView))
        Dim ScheduleLayout1 As Janus.Windows.Schedule.ScheduleLayout = New Janus.Windows.Schedule.ScheduleLayout()
        Me.dsAppointmentBook = New AppointmentBook()
        Me.menuItem6 = New System.Windows.Forms.MenuItem()
        Me.thirtyminutes = New System.Windows.Forms.MenuItem()
        Me.ctmNewApp = New System.Windows.Forms.MenuItem()
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.splitterWidth = New System.Windows.Forms.Splitter()
        Me.schedule1 = New Janus.Windows.Schedule.Schedule()
        Me.imgDBIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.imgAppointments = New System.Windows.Forms.ImageList(Me.components)
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.splitterHeight = New System.Windows.Forms.Splitter()
        Me.calendar1 = New Janus.Windows.Schedule.Calendar()
        Me.tenminutes = New System.Windows.Forms.MenuItem()
        Me.menuItem4 = New System.Windows.Forms.MenuItem()
        Me.sixtyminutes = New System.Windows.Forms.MenuItem()
        Me.mnuNewApp = New System.Windows.Forms.MenuItem()
        Me.fiveminutes = New System.Windows.Forms.MenuItem()
        Me.ctmTimeNavigator = New System.Windows.Forms.ContextMenu()
        Me.fifteenminutes = New System.Windows.Forms.MenuItem()
        Me.sixminutes = New System.Windows.Forms.MenuItem()
        Me.ctmToday = New System.Windows.Forms.MenuItem()
        Me.ctmSchedule = New System.Windows.Forms.ContextMenu()
        Me.ctmViewApp = New System.Windows.Forms.MenuItem()
        Me.ctmDate = New System.Windows.Forms.MenuItem()
        Me.ctmRefresh = New System.Windows.Forms.MenuItem()
        Me.SchedulePrintDocument1 = New Janus.Windows.Schedule.SchedulePrintDocument()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedule1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2.SuspendLayout()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.calendar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'menuItem6
        '
        Me.menuItem6.Index = 1
        Me.menuItem6.Text = "-"
        '
        'thirtyminutes
        '
        Me.thirtyminutes.Index = 3
        Me.thirtyminutes.Text = "30 minutes"
        '
        'ctmNewApp
        '
        Me.ctmNewApp.Index = 0
        Me.ctmNewApp.Text = "&New Appointment"
        '
        'imgMain
        '
        Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMain.ImageStream = CType(resources.GetObject("imgMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMain.TransparentColor = System.Drawing.Color.Transparent
        '
        'splitterWidth
        '
        Me.splitterWidth.Dock = System.Windows.Forms.DockStyle.Right
        Me.splitterWidth.Location = New System.Drawing.Point(488, 0)
        Me.splitterWidth.Name = "splitterWidth"
        Me.splitterWidth.Size = New System.Drawing.Size(8, 562)
        Me.splitterWidth.TabIndex = 12
        Me.splitterWidth.TabStop = False
        '
        'schedule1
        '
        Me.schedule1.AllowAppointmentDrag = CType(((Janus.Windows.Schedule.AllowAppointmentDrag.Move Or Janus.Windows.Schedule.AllowAppointmentDrag.Copy) _
                    Or Janus.Windows.Schedule.AllowAppointmentDrag.Clear), Janus.Windows.Schedule.AllowAppointmentDrag)
        Me.schedule1.DataMember = "Appointments"
        Me.schedule1.DataSource = Me.dsAppointmentBook
        Me.schedule1.Date = New Date(2005, 2, 21, 0, 0, 0, 0)
        Me.schedule1.Dates.Add(New Date(2005, 2, 21, 0, 0, 0, 0))
        Me.schedule1.DayColumns = 3
        Me.schedule1.DayFont = New System.Drawing.Font("Tahoma", 8.25!)
        ScheduleLayout1.DataMember = "Appointments"
        ScheduleLayout1.DataSource = Me.dsAppointmentBook
        ScheduleLayout1.LayoutString = "<ScheduleLayoutData><Fields Collection=""true""><Field0 ID=""AppointmentID""><DataMember>AppointmentID</DataMember><Key>AppointmentID</Key><TypeCode>Int32</TypeCode></Field0><Field1 ID=""Subject""><DataMember>Subject</DataMember><Key>Subject</Key></Field1><Field2 ID=""ServiceCategoryID""><DataMember>ServiceCategoryID</DataMember><Key>ServiceCategoryID</Key><TypeCode>Int32</TypeCode></Field2><Field3 ID=""OwnerID""><DataMember>OwnerID</DataMember><Key>OwnerID</Key><TypeCode>Int32</TypeCode></Field3><Field4 ID=""Description""><DataMember>Description</DataMember><Key>Description</Key></Field4><Field5 ID=""StartDate""><DataMember>StartDate</DataMember><Key>StartDate</Key><TypeCode>DateTime</TypeCode></Field5><Field6 ID=""EndDate""><DataMember>EndDate</DataMember><Key>EndDate</Key><TypeCode>DateTime</TypeCode></Field6><Field7 ID=""ReminderDate""><DataMember>ReminderDate</DataMember><Key>ReminderDate</Key><TypeCode>DateTime</TypeCode></Field7><Field8 ID=""CustomerID""><DataMember>CustomerID</DataMember><Key>CustomerID</Key></Field8><Field9 ID=""ServiceID""><DataMember>ServiceID</DataMember><Key>ServiceID</Key><TypeCode>Int32</TypeCode></Field9></Fields><StartTimeMember>StartDate</StartTimeMember><EndTimeMember>EndDate</EndTimeMember><TextMember>Description</TextMember><OwnerMember>OwnerID</OwnerMember><MultiOwner>True</MultiOwner></ScheduleLayoutData>"
        Me.schedule1.DesignTimeLayout = ScheduleLayout1
        Me.schedule1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedule1.EndTimeMember = "EndDate"
        Me.schedule1.FirstDayOfWeek = Janus.Windows.Schedule.ScheduleDayOfWeek.Monday
        Me.schedule1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.schedule1.HourBackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.schedule1.HourBackgroundStyle.Blend = 0.5!
        Me.schedule1.ImageList = Me.imgDBIcons
        Me.schedule1.Interval = Janus.Windows.Schedule.Interval.Fifteen
        Me.schedule1.Location = New System.Drawing.Point(0, 0)
        Me.schedule1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.schedule1.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.schedule1.MonthDaysFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.schedule1.MonthFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.schedule1.MultiOwner = True
        Me.schedule1.Name = "schedule1"
        Me.schedule1.OwnerMember = "OwnerID"
        Me.schedule1.Size = New System.Drawing.Size(488, 562)
        Me.schedule1.StartTimeMember = "StartDate"
        Me.schedule1.TabIndex = 9
        Me.schedule1.TextMember = "Description"
        Me.schedule1.WeekDaysBackgroundStyle.BackColor = System.Drawing.SystemColors.Control
        Me.schedule1.WeekFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.schedule1.WorkingHourBackgroundStyle.Blend = 0.5!
        '
        'imgDBIcons
        '
        Me.imgDBIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgDBIcons.ImageStream = CType(resources.GetObject("imgDBIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgDBIcons.TransparentColor = System.Drawing.Color.Magenta
        '
        'imgAppointments
        '
        Me.imgAppointments.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgAppointments.ImageStream = CType(resources.GetObject("imgAppointments.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgAppointments.TransparentColor = System.Drawing.Color.Transparent
        '
        'panel2
        '
        Me.panel2.Controls.Add(Me.ExplorerBar1)
        Me.panel2.Controls.Add(Me.splitterHeight)
        Me.panel2.Controls.Add(Me.calendar1)
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.panel2.Location = New System.Drawing.Point(496, 0)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(208, 562)
        Me.panel2.TabIndex = 11
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Fill
        ExplorerBarItem1.ImageIndex = 0
        ExplorerBarItem1.Key = "NewAppointment"
        ExplorerBarItem1.Text = "Add new appointment..."
        ExplorerBarItem1.ToolTipText = Nothing
        ExplorerBarItem6.Enabled = False
        ExplorerBarItem6.ImageIndex = 7
        ExplorerBarItem6.Key = "OpenAppointment"
        ExplorerBarItem6.Text = "View selected appointment"
        ExplorerBarItem6.ToolTipText = Nothing
        ExplorerBarItem7.Enabled = False
        ExplorerBarItem7.ImageIndex = 5
        ExplorerBarItem7.Key = "DeleteAppointment"
        ExplorerBarItem7.Text = "Delete selected appointment"
        ExplorerBarItem7.ToolTipText = Nothing
        ExplorerBarItem8.Enabled = False
        ExplorerBarItem8.ImageIndex = 7
        ExplorerBarItem8.Key = "OpenCustomerCard"
        ExplorerBarItem8.Text = "View customer details"
        ExplorerBarItem9.Enabled = False
        ExplorerBarItem9.ImageIndex = 0
        ExplorerBarItem9.Key = "MakeSale"
        ExplorerBarItem9.Text = "Enter sale for this appointment"
        ExplorerBarItem10.Enabled = False
        ExplorerBarItem10.ImageIndex = 11
        ExplorerBarItem10.Key = "EditMemo"
        ExplorerBarItem10.Text = "Edit card for this appointment"
        ExplorerBarGroup1.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem6, ExplorerBarItem7, ExplorerBarItem8, ExplorerBarItem9, ExplorerBarItem10})
        ExplorerBarGroup1.Text = "Appointment Tasks"
        ExplorerBarItem11.ImageIndex = 1
        ExplorerBarItem11.Key = "DayView"
        ExplorerBarItem11.Text = "Day View"
        ExplorerBarItem11.ToolTipText = Nothing
        ExplorerBarItem12.ImageIndex = 2
        ExplorerBarItem12.Key = "WorkWeekView"
        ExplorerBarItem12.Text = "WorkWeek View"
        ExplorerBarItem12.ToolTipText = Nothing
        ExplorerBarItem13.ImageIndex = 3
        ExplorerBarItem13.Key = "WeekView"
        ExplorerBarItem13.Text = "Week View"
        ExplorerBarItem13.ToolTipText = Nothing
        ExplorerBarItem2.ImageIndex = 4
        ExplorerBarItem2.Key = "MonthView"
        ExplorerBarItem2.Text = "Month View"
        ExplorerBarItem2.ToolTipText = Nothing
        ExplorerBarItem3.ImageIndex = 6
        ExplorerBarItem3.Key = "Today"
        ExplorerBarItem3.Text = "Today"
        ExplorerBarItem3.ToolTipText = Nothing
        ExplorerBarItem4.ImageIndex = 6
        ExplorerBarItem4.Key = "GotoDate"
        ExplorerBarItem4.Text = "Go to date..."
        ExplorerBarItem4.ToolTipText = Nothing
        ExplorerBarItem5.ImageIndex = 12
        ExplorerBarItem5.Key = "Refresh"
        ExplorerBarItem5.Text = "Refresh"
        ExplorerBarItem14.ImageIndex = 11
        ExplorerBarItem14.Key = "Options"
        ExplorerBarItem14.Text = "View Options"
        ExplorerBarItem14.ToolTipText = Nothing
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem11, ExplorerBarItem12, ExplorerBarItem13, ExplorerBarItem2, ExplorerBarItem3, ExplorerBarItem4, ExplorerBarItem5, ExplorerBarItem14})
        ExplorerBarGroup2.Text = "Schedule View"
        ExplorerBarGroup3.Expanded = False
        ExplorerBarItem15.ImageIndex = 9
        ExplorerBarItem15.Key = "PrintPreview"
        ExplorerBarItem15.Text = "Print Preview"
        ExplorerBarItem15.ToolTipText = Nothing
        ExplorerBarItem16.ImageIndex = 8
        ExplorerBarItem16.Key = "Print"
        ExplorerBarItem16.Text = "Print"
        ExplorerBarItem16.ToolTipText = Nothing
        ExplorerBarItem17.ImageIndex = 10
        ExplorerBarItem17.Key = "PageSetup"
        ExplorerBarItem17.Text = "Page Setup"
        ExplorerBarItem17.ToolTipText = Nothing
        ExplorerBarGroup3.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem15, ExplorerBarItem16, ExplorerBarItem17})
        ExplorerBarGroup3.Text = "Print Settings"
        Me.ExplorerBar1.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3})
        Me.ExplorerBar1.ImageList = Me.imgMain
        Me.ExplorerBar1.ItemsFormatStyle.Blend = 0.55!
        Me.ExplorerBar1.Location = New System.Drawing.Point(0, 146)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(208, 416)
        Me.ExplorerBar1.TabIndex = 9
        Me.ExplorerBar1.Text = "ExplorerBar1"
        '
        'splitterHeight
        '
        Me.splitterHeight.Dock = System.Windows.Forms.DockStyle.Top
        Me.splitterHeight.Location = New System.Drawing.Point(0, 142)
        Me.splitterHeight.Name = "splitterHeight"
        Me.splitterHeight.Size = New System.Drawing.Size(208, 4)
        Me.splitterHeight.TabIndex = 7
        Me.splitterHeight.TabStop = False
        '
        'calendar1
        '
        Me.calendar1.AllowDrop = True
        Me.calendar1.CurrentDate = New Date(2005, 2, 21, 0, 0, 0, 0)
        Me.calendar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.calendar1.FirstMonth = New Date(2005, 2, 1, 0, 0, 0, 0)
        Me.calendar1.Location = New System.Drawing.Point(0, 0)
        Me.calendar1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.calendar1.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.calendar1.Name = "calendar1"
        Me.calendar1.Schedule = Me.schedule1
        Me.calendar1.SelectedDates = New Date() {New Date(2005, 2, 21, 0, 0, 0, 0)}
        Me.calendar1.SelectionStyle = Janus.Windows.Schedule.CalendarSelectionStyle.WeekNumber
        Me.calendar1.Size = New System.Drawing.Size(168, 142)
        Me.calendar1.TabIndex = 8
        '
        'tenminutes
        '
        Me.tenminutes.Index = 5
        Me.tenminutes.Text = "10 minutes"
        '
        'menuItem4
        '
        Me.menuItem4.Index = 2
        Me.menuItem4.Text = "-"
        '
        'sixtyminutes
        '
        Me.sixtyminutes.Index = 2
        Me.sixtyminutes.Text = "60 minutes"
        '
        'mnuNewApp
        '
        Me.mnuNewApp.Index = 0
        Me.mnuNewApp.Text = "New Appointment"
        '
        'fiveminutes
        '
        Me.fiveminutes.Index = 7
        Me.fiveminutes.Text = "5 minutes"
        '
        'ctmTimeNavigator
        '
        Me.ctmTimeNavigator.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewApp, Me.menuItem6, Me.sixtyminutes, Me.thirtyminutes, Me.fifteenminutes, Me.tenminutes, Me.sixminutes, Me.fiveminutes})
        '
        'fifteenminutes
        '
        Me.fifteenminutes.Checked = True
        Me.fifteenminutes.Index = 4
        Me.fifteenminutes.Text = "15 minutes"
        '
        'sixminutes
        '
        Me.sixminutes.Index = 6
        Me.sixminutes.Text = "6 minutes"
        '
        'ctmToday
        '
        Me.ctmToday.Index = 3
        Me.ctmToday.Text = "T&oday"
        '
        'ctmSchedule
        '
        Me.ctmSchedule.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmNewApp, Me.ctmViewApp, Me.menuItem4, Me.ctmToday, Me.ctmDate, Me.ctmRefresh})
        '
        'ctmViewApp
        '
        Me.ctmViewApp.Index = 1
        Me.ctmViewApp.Text = "&View Selected Appointment"
        '
        'ctmDate
        '
        Me.ctmDate.Index = 4
        Me.ctmDate.Text = "&Go to date..."
        '
        'ctmRefresh
        '
        Me.ctmRefresh.Index = 5
        Me.ctmRefresh.Text = "&Refresh"
        '
        'SchedulePrintDocument1
        '
        Me.SchedulePrintDocument1.DateHeadingsFont = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchedulePrintDocument1.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.WholeDay
        Me.SchedulePrintDocument1.DocumentName = "Schedule"
        Me.SchedulePrintDocument1.FooterFont = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchedulePrintDocument1.FooterLeft = "Page: [Page #]"
        Me.SchedulePrintDocument1.FooterRight = "[Date Printed] [Time Printed]"
        Me.SchedulePrintDocument1.HeaderFont = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchedulePrintDocument1.Schedule = Me.schedule1
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Enabled = True
        Me.tmrRefresh.Interval = 60000
        '
        'ScheduleView
        '
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.schedule1)
        Me.Controls.Add(Me.splitterWidth)
        Me.Controls.Add(Me.panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ScheduleView"
        Me.Size = New System.Drawing.Size(704, 562)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedule1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.calendar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
