Partial Public Class TimeLineView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuNewEntry As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDayInterval As System.Windows.Forms.MenuItem
    Friend WithEvents mnu30min As System.Windows.Forms.MenuItem
    Friend WithEvents mnu15min As System.Windows.Forms.MenuItem
    Friend WithEvents mnu10min As System.Windows.Forms.MenuItem
    Friend WithEvents mnu5min As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMonthInterval As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeekInterval As System.Windows.Forms.MenuItem
    Friend WithEvents mnuYearInterval As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToday As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDate As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents dsApppointmentBook As AppointmentBook
    Private WithEvents TimeLine1 As Janus.Windows.TimeLine.TimeLine
    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents imgSmall As System.Windows.Forms.ImageList
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TimeLineLayout1 As Janus.Windows.TimeLine.TimeLineLayout = New Janus.Windows.TimeLine.TimeLineLayout
        Dim TimeLineLayout5 As Janus.Windows.TimeLine.TimeLineLayout = New Janus.Windows.TimeLine.TimeLineLayout
        Dim TimeLineLayout2 As Janus.Windows.TimeLine.TimeLineLayout = New Janus.Windows.TimeLine.TimeLineLayout
        Dim TimeLineLayout3 As Janus.Windows.TimeLine.TimeLineLayout = New Janus.Windows.TimeLine.TimeLineLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TimeLineView))
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem6 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem7 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem8 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem9 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem10 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.TimeLine1 = New Janus.Windows.TimeLine.TimeLine
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuNewEntry = New System.Windows.Forms.MenuItem
        Me.menuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuDayInterval = New System.Windows.Forms.MenuItem
        Me.mnu30min = New System.Windows.Forms.MenuItem
        Me.mnu15min = New System.Windows.Forms.MenuItem
        Me.mnu10min = New System.Windows.Forms.MenuItem
        Me.mnu5min = New System.Windows.Forms.MenuItem
        Me.mnuMonthInterval = New System.Windows.Forms.MenuItem
        Me.mnuWeekInterval = New System.Windows.Forms.MenuItem
        Me.mnuYearInterval = New System.Windows.Forms.MenuItem
        Me.menuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuToday = New System.Windows.Forms.MenuItem
        Me.mnuDate = New System.Windows.Forms.MenuItem
        Me.menuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.imgSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.Splitter1 = New System.Windows.Forms.Splitter
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'TimeLine1
        '
        Me.TimeLine1.ContextMenu = Me.contextMenu1
        Me.TimeLine1.DataMember = "Appointments"
        Me.TimeLine1.DataSource = Me.dsAppointmentBook
        Me.TimeLine1.DefaultItemsImageIndex = 8
        Me.TimeLine1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TimeLine1.DropDownCalendar.Location = New System.Drawing.Point(22, 45)
        Me.TimeLine1.DropDownCalendar.Name = ""
        Me.TimeLine1.DropDownCalendar.Size = New System.Drawing.Size(193, 195)
        Me.TimeLine1.DropDownCalendar.TabIndex = 0
        Me.TimeLine1.DropDownCalendar.Text = "Calendar"
        Me.TimeLine1.DropDownCalendar.Visible = True
        Me.TimeLine1.EndTimeMember = "EndDate"
        Me.TimeLine1.ExternalImageList = Me.imgSmall
        Me.TimeLine1.FirstDate = New Date(2002, 9, 18, 0, 0, 0, 0)
        Me.TimeLine1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        TimeLineLayout5.DataMember = "Appointments"
        TimeLineLayout5.DataSource = Me.dsAppointmentBook
        TimeLineLayout5.Key = "Timeline"
        TimeLineLayout5.LayoutString = "<TimeLineLayoutData Incremental=""true""><Fields Collection=""true""><Field0 ID=""Ap" & _
        "pointmentID""><TypeCode>Int32</TypeCode></Field0><Field1 ID=""Subject"" /><Field2 ID" & _
        "=""ServiceCategoryID""><TypeCode>Int32</TypeCode></Field2><Field3 ID=""OwnerID""><T" & _
        "ypeCode>Int32</TypeCode></Field3><Field4 ID=""Description"" /><Field5 ID=""StartDate" & _
        """><TypeCode>DateTime</TypeCode></Field5><Field6 ID=""EndDate""><TypeCode>DateTime" & _
        "</TypeCode></Field6><Field7 ID=""ReminderDate""><TypeCode>DateTime</TypeCode></Fie" & _
        "ld7><Field8 ID=""CustomerID"" /><Field9 ID=""OtherContact"" /></Fields></TimeLineLayoutData>"
        TimeLineLayout2.DataMember = "Appointments"
        TimeLineLayout2.DataSource = Me.dsAppointmentBook
        TimeLineLayout2.Key = "By Employee"
        TimeLineLayout2.LayoutString = "<TimeLineLayoutData Incremental=""true""><Fields Collection=""true""><Field0 ID=""Ap" & _
        "pointmentID""><TypeCode>Int32</TypeCode></Field0><Field1 ID=""Subject"" /><Field2 ID" & _
        "=""ServiceCategoryID""><TypeCode>Int32</TypeCode></Field2><Field3 ID=""OwnerID""><T" & _
        "ypeCode>Int32</TypeCode></Field3><Field4 ID=""Description"" /><Field5 ID=""StartDate" & _
        """><TypeCode>DateTime</TypeCode></Field5><Field6 ID=""EndDate""><TypeCode>DateTime" & _
        "</TypeCode></Field6><Field7 ID=""ReminderDate""><TypeCode>DateTime</TypeCode></Fie" & _
        "ld7><Field8 ID=""CustomerID"" /><Field9 ID=""OtherContact"" /></Fields><Groups Colle" & _
        "ction=""true""><Group0 ID=""Group0""><FieldIndex>3</FieldIndex><GroupFormatString " & _
        "/><GroupPrefix>Employee:</GroupPrefix></Group0></Groups></TimeLineLayoutData>"
        TimeLineLayout3.DataMember = "Appointments"
        TimeLineLayout3.DataSource = Me.dsAppointmentBook
        TimeLineLayout3.IsCurrentLayout = True
        TimeLineLayout3.Key = "By Category"
        TimeLineLayout3.LayoutString = "<TimeLineLayoutData Incremental=""true""><Fields Collection=""true""><Field0 ID=""Ap" & _
        "pointmentID""><TypeCode>Int32</TypeCode></Field0><Field1 ID=""Subject"" /><Field2 ID" & _
        "=""ServiceCategoryID""><TypeCode>Int32</TypeCode></Field2><Field3 ID=""OwnerID""><T" & _
        "ypeCode>Int32</TypeCode></Field3><Field4 ID=""Description"" /><Field5 ID=""StartDate" & _
        """><TypeCode>DateTime</TypeCode></Field5><Field6 ID=""EndDate""><TypeCode>DateTime" & _
        "</TypeCode></Field6><Field7 ID=""ReminderDate""><TypeCode>DateTime</TypeCode></Fie" & _
        "ld7><Field8 ID=""CustomerID"" /><Field9 ID=""OtherContact"" /></Fields><Groups Colle" & _
        "ction=""true""><Group0 ID=""Group0""><FieldIndex>2</FieldIndex><GroupFormatString " & _
        "/><GroupPrefix>Category:</GroupPrefix><GroupInterval>Text</GroupInterval></Group0" & _
        "></Groups></TimeLineLayoutData>"
        TimeLineLayout1.ChildLayouts.AddRange(New Janus.Windows.TimeLine.TimeLineLayout() {TimeLineLayout5, TimeLineLayout2, TimeLineLayout3})
        TimeLineLayout1.DataMember = "Appointments"
        TimeLineLayout1.Key = "Base"
        TimeLineLayout1.LayoutString = "<TimeLineLayoutData><Fields Collection=""true""><Field0 ID=""AppointmentID""><DataMe" & _
        "mber>AppointmentID</DataMember><Key>AppointmentID</Key></Field0><Field1 ID=""Subje" & _
        "ct""><DataMember>Subject</DataMember><Key>Subject</Key></Field1><Field2 ID=""Servic" & _
        "eCategoryID""><DataMember>ServiceCategoryID</DataMember><Key>ServiceCategoryID</Key" & _
        "></Field2><Field3 ID=""OwnerID""><DataMember>OwnerID</DataMember><Key>OwnerID</Key></" & _
        "Field3><Field4 ID=""Description""><DataMember>Description</DataMember><Key>Descript" & _
        "ion</Key></Field4><Field5 ID=""StartDate""><DataMember>StartDate</DataMember><Key>S" & _
        "tartDate</Key></Field5><Field6 ID=""EndDate""><DataMember>EndDate</DataMember><Key>E" & _
        "ndDate</Key></Field6><Field7 ID=""ReminderDate""><DataMember>ReminderDate</DataMemb" & _
        "er><Key>ReminderDate</Key></Field7><Field8 ID=""CustomerID""><DataMember>CustomerI" & _
        "D</DataMember><Key>CustomerID</Key></Field8><Field9 ID=""OtherContact""><DataMember" & _
        ">OtherContact</DataMember><Key>OtherContact</Key></Field9></Fields><DefaultItemsIm" & _
        "ageIndex>8</DefaultItemsImageIndex><LowerScaleFont>Tahoma, 8.25pt</LowerScaleFont>" & _
        "<UpperScaleFont>Tahoma, 14.25pt</UpperScaleFont><Font>Tahoma, 8.25pt</Font><MaxDat" & _
        "e>12/31/9998 23:59:59</MaxDate></TimeLineLayoutData>"
        TimeLineLayout1.Tag = "NOSHOW"
        Me.TimeLine1.Layouts.AddRange(New Janus.Windows.TimeLine.TimeLineLayout() {TimeLineLayout1})
        Me.TimeLine1.Location = New System.Drawing.Point(0, 0)
        Me.TimeLine1.LowerScaleFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TimeLine1.MaxDate = New Date(9998, 12, 31, 23, 59, 59, 0)
        Me.TimeLine1.Name = "TimeLine1"
        Me.TimeLine1.Size = New System.Drawing.Size(612, 456)
        Me.TimeLine1.StartTimeMember = "StartDate"
        Me.TimeLine1.TabIndex = 0
        Me.TimeLine1.Text = "TimeLine1"
        Me.TimeLine1.TextMember = "Description"
        Me.TimeLine1.UpperScaleFont = New System.Drawing.Font("Tahoma", 14.25!)
        '
        'contextMenu1
        '
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewEntry, Me.menuItem4, Me.mnuDayInterval, Me.mnuMonthInterval, Me.mnuWeekInterval, Me.mnuYearInterval, Me.menuItem1, Me.mnuToday, Me.mnuDate, Me.menuItem2, Me.mnuSettings})
        '
        'mnuNewEntry
        '
        Me.mnuNewEntry.Index = 0
        Me.mnuNewEntry.Text = "New Appointment"
        '
        'menuItem4
        '
        Me.menuItem4.Index = 1
        Me.menuItem4.Text = "-"
        '
        'mnuDayInterval
        '
        Me.mnuDayInterval.Index = 2
        Me.mnuDayInterval.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu30min, Me.mnu15min, Me.mnu10min, Me.mnu5min})
        Me.mnuDayInterval.Text = "Day Interval"
        '
        'mnu30min
        '
        Me.mnu30min.Index = 0
        Me.mnu30min.Text = "Thirty Minutes"
        '
        'mnu15min
        '
        Me.mnu15min.Index = 1
        Me.mnu15min.Text = "Fifteen Minutes"
        '
        'mnu10min
        '
        Me.mnu10min.Index = 2
        Me.mnu10min.Text = "Ten Minutes"
        '
        'mnu5min
        '
        Me.mnu5min.Index = 3
        Me.mnu5min.Text = "Five Minutes"
        '
        'mnuMonthInterval
        '
        Me.mnuMonthInterval.Index = 3
        Me.mnuMonthInterval.Text = "Month Interval"
        '
        'mnuWeekInterval
        '
        Me.mnuWeekInterval.Checked = True
        Me.mnuWeekInterval.Index = 4
        Me.mnuWeekInterval.Text = "Week Interval"
        '
        'mnuYearInterval
        '
        Me.mnuYearInterval.Index = 5
        Me.mnuYearInterval.Text = "Year Interval"
        '
        'menuItem1
        '
        Me.menuItem1.Index = 6
        Me.menuItem1.Text = "-"
        '
        'mnuToday
        '
        Me.mnuToday.Index = 7
        Me.mnuToday.Text = "Today"
        '
        'mnuDate
        '
        Me.mnuDate.Index = 8
        Me.mnuDate.Text = "Go to date..."
        '
        'menuItem2
        '
        Me.menuItem2.Index = 9
        Me.menuItem2.Text = "-"
        '
        'mnuSettings
        '
        Me.mnuSettings.Index = 10
        Me.mnuSettings.Text = "Other Settings..."
        '
        'imgSmall
        '
        Me.imgSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgSmall.ImageStream = CType(resources.GetObject("imgSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgSmall.TransparentColor = System.Drawing.Color.Transparent
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Right
        ExplorerBarItem1.ImageIndex = 0
        ExplorerBarItem1.Key = "NewAppointment"
        ExplorerBarItem1.Text = "Add new appointment..."
        ExplorerBarItem1.ToolTipText = Nothing
        ExplorerBarItem5.Enabled = False
        ExplorerBarItem5.ImageIndex = 1
        ExplorerBarItem5.Key = "OpenAppointment"
        ExplorerBarItem5.Text = "View selected appointment"
        ExplorerBarItem5.ToolTipText = Nothing
        ExplorerBarItem6.Enabled = False
        ExplorerBarItem6.ImageIndex = 2
        ExplorerBarItem6.Key = "DeleteAppointment"
        ExplorerBarItem6.Text = "Delete selected appointment"
        ExplorerBarItem6.ToolTipText = Nothing
        ExplorerBarGroup1.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem5, ExplorerBarItem6})
        ExplorerBarGroup1.Text = "Appointment Tasks"
        ExplorerBarGroup2.Icon = CType(resources.GetObject("ExplorerBarGroup2.Icon"), System.Drawing.Icon)
        ExplorerBarItem2.ImageIndex = 3
        ExplorerBarItem2.Key = "DayInterval"
        ExplorerBarItem2.Text = "Day Interval"
        ExplorerBarItem2.ToolTipText = Nothing
        ExplorerBarItem7.ImageIndex = 4
        ExplorerBarItem7.Key = "WeekInterval"
        ExplorerBarItem7.Text = "Week Interval"
        ExplorerBarItem7.ToolTipText = Nothing
        ExplorerBarItem8.ImageIndex = 5
        ExplorerBarItem8.Key = "MonthInterval"
        ExplorerBarItem8.Text = "Month Interval"
        ExplorerBarItem8.ToolTipText = Nothing
        ExplorerBarItem3.ImageIndex = 8
        ExplorerBarItem3.Key = "YearInterval"
        ExplorerBarItem3.Text = "Year Interval"
        ExplorerBarItem4.ImageIndex = 6
        ExplorerBarItem4.Key = "Today"
        ExplorerBarItem4.Text = "Today"
        ExplorerBarItem4.ToolTipText = Nothing
        ExplorerBarItem9.ImageIndex = 6
        ExplorerBarItem9.Key = "GotoDate"
        ExplorerBarItem9.Text = "Go to date..."
        ExplorerBarItem9.ToolTipText = Nothing
        ExplorerBarItem10.ImageIndex = 7
        ExplorerBarItem10.Key = "Options"
        ExplorerBarItem10.Text = "View Options"
        ExplorerBarItem10.ToolTipText = Nothing
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem2, ExplorerBarItem7, ExplorerBarItem8, ExplorerBarItem3, ExplorerBarItem4, ExplorerBarItem9, ExplorerBarItem10})
        ExplorerBarGroup2.Text = "TimeLine View"
        Me.ExplorerBar1.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2})
        Me.ExplorerBar1.GroupSeparation = 15
        Me.ExplorerBar1.ImageList = Me.imgSmall
        Me.ExplorerBar1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ExplorerBar1.ItemsFormatStyle.Blend = 0.55!
        Me.ExplorerBar1.Location = New System.Drawing.Point(616, 0)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(184, 456)
        Me.ExplorerBar1.TabIndex = 10
        Me.ExplorerBar1.Text = "ExplorerBar1"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(612, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 456)
        Me.Splitter1.TabIndex = 11
        Me.Splitter1.TabStop = False
        '
        'TimeLineView
        '
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.TimeLine1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.ExplorerBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "TimeLineView"
        Me.Size = New System.Drawing.Size(800, 456)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
