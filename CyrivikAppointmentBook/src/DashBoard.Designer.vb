Partial Class DashBoard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        Schedule2.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents lblDescribe1 As System.Windows.Forms.Label
    Public WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents Schedule2 As Janus.Windows.Schedule.Schedule
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblBusinessInfo As System.Windows.Forms.Label
    Friend WithEvents lblABN As System.Windows.Forms.Label
    Friend WithEvents txtStockReport As System.Windows.Forms.TextBox
    Friend WithEvents lblStockReport As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lstStockReport As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DashBoard))
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lstStockReport = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.lblStockReport = New System.Windows.Forms.Label()
        Me.txtStockReport = New System.Windows.Forms.TextBox()
        Me.lblABN = New System.Windows.Forms.Label()
        Me.lblBusinessInfo = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.Schedule2 = New Janus.Windows.Schedule.Schedule()
        Me.dsAppointmentBook = New AppointmentBook()
        Me.lblDescribe1 = New System.Windows.Forms.Label()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBar1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Schedule2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Controls.Add(Me.Panel1)
        Me.ExplorerBar1.Controls.Add(Me.lblLine2)
        Me.ExplorerBar1.Controls.Add(Me.lblLine1)
        Me.ExplorerBar1.Controls.Add(Me.lblStockReport)
        Me.ExplorerBar1.Controls.Add(Me.txtStockReport)
        Me.ExplorerBar1.Controls.Add(Me.lblABN)
        Me.ExplorerBar1.Controls.Add(Me.lblBusinessInfo)
        Me.ExplorerBar1.Controls.Add(Me.lblHeading)
        Me.ExplorerBar1.Controls.Add(Me.Schedule2)
        Me.ExplorerBar1.Controls.Add(Me.lblDescribe1)
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExplorerBar1.ItemsFormatStyle.Blend = 0.55!
        Me.ExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(686, 408)
        Me.ExplorerBar1.TabIndex = 0
        Me.ExplorerBar1.Text = "ExplorerBar1"
        Me.ExplorerBar1.ThemedAreas = Janus.Windows.ExplorerBar.ThemedArea.Borders
        Me.ExplorerBar1.WatermarkImage.Alpha = 65
        Me.ExplorerBar1.WatermarkImage.Image = CType(resources.GetObject("ExplorerBar1.WatermarkImage.Image"), System.Drawing.Image)
        Me.ExplorerBar1.WatermarkImage.Size = New System.Drawing.Size(180, 180)
        Me.ExplorerBar1.WatermarkImage.WashMode = Janus.Windows.ExplorerBar.WashMode.Light
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lstStockReport)
        Me.Panel1.Location = New System.Drawing.Point(0, 264)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 140)
        Me.Panel1.TabIndex = 14
        '
        'lstStockReport
        '
        Me.lstStockReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader5, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstStockReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStockReport.Location = New System.Drawing.Point(0, 0)
        Me.lstStockReport.Name = "lstStockReport"
        Me.lstStockReport.Size = New System.Drawing.Size(688, 140)
        Me.lstStockReport.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstStockReport.TabIndex = 14
        Me.lstStockReport.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Product"
        Me.ColumnHeader1.Width = 214
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Unit"
        Me.ColumnHeader5.Width = 140
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Current Stock"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Reorder Level"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "On Order"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 100
        '
        'lblLine2
        '
        Me.lblLine2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLine2.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblLine2.Location = New System.Drawing.Point(0, 240)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(688, 24)
        Me.lblLine2.TabIndex = 12
        Me.lblLine2.Text = "Products at reorder level:"
        Me.lblLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLine1
        '
        Me.lblLine1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLine1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblLine1.Location = New System.Drawing.Point(0, 168)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(688, 24)
        Me.lblLine1.TabIndex = 11
        Me.lblLine1.Text = "Appointments:"
        Me.lblLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStockReport
        '
        Me.lblStockReport.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStockReport.Location = New System.Drawing.Point(648, -40)
        Me.lblStockReport.Name = "lblStockReport"
        Me.lblStockReport.Size = New System.Drawing.Size(232, 16)
        Me.lblStockReport.TabIndex = 8
        Me.lblStockReport.Text = "Products at reorder level:"
        Me.lblStockReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStockReport
        '
        Me.txtStockReport.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStockReport.Location = New System.Drawing.Point(8, 288)
        Me.txtStockReport.Multiline = True
        Me.txtStockReport.Name = "txtStockReport"
        Me.txtStockReport.Size = New System.Drawing.Size(208, 88)
        Me.txtStockReport.TabIndex = 7
        Me.txtStockReport.Text = ""
        '
        'lblABN
        '
        Me.lblABN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABN.Location = New System.Drawing.Point(8, 128)
        Me.lblABN.Name = "lblABN"
        Me.lblABN.Size = New System.Drawing.Size(400, 24)
        Me.lblABN.TabIndex = 6
        '
        'lblBusinessInfo
        '
        Me.lblBusinessInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBusinessInfo.Location = New System.Drawing.Point(8, 40)
        Me.lblBusinessInfo.Name = "lblBusinessInfo"
        Me.lblBusinessInfo.Size = New System.Drawing.Size(400, 88)
        Me.lblBusinessInfo.TabIndex = 5
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(688, 32)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Schedule2
        '
        Me.Schedule2.DataMember = "Appointments"
        Me.Schedule2.DataSource = Me.dsAppointmentBook
        Me.Schedule2.Date = New Date(2003, 1, 14, 0, 0, 0, 0)
        Me.Schedule2.Dates.Add(New Date(2003, 1, 14, 0, 0, 0, 0))
        Me.Schedule2.EndTimeMember = "EndDate"
        Me.Schedule2.Location = New System.Drawing.Point(70, 320)
        Me.Schedule2.Name = "Schedule2"
        Me.Schedule2.OwnerMember = "OwnerID"
        Me.Schedule2.Size = New System.Drawing.Size(136, 56)
        Me.Schedule2.StartTimeMember = "StartDate"
        Me.Schedule2.TabIndex = 4
        Me.Schedule2.TextMember = "Description"
        Me.Schedule2.Visible = False
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "AppDataSet"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'lblDescribe1
        '
        Me.lblDescribe1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescribe1.Location = New System.Drawing.Point(8, 200)
        Me.lblDescribe1.Name = "lblDescribe1"
        Me.lblDescribe1.Size = New System.Drawing.Size(360, 32)
        Me.lblDescribe1.TabIndex = 2
        '
        'DashBoard
        '
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.ExplorerBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "DashBoard"
        Me.Size = New System.Drawing.Size(686, 408)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.Schedule2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
