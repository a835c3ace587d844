<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployees
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblEmployeeID As System.Windows.Forms.Label
    Friend WithEvents editTitleOfCourtesy As System.Windows.Forms.TextBox
    Friend WithEvents editFirstName As System.Windows.Forms.TextBox
    Friend WithEvents editLastName As System.Windows.Forms.TextBox
    Friend WithEvents editTitle As System.Windows.Forms.TextBox
    Friend WithEvents editBirthDate As System.Windows.Forms.TextBox
    Friend WithEvents editHireDate As System.Windows.Forms.TextBox
    Friend WithEvents cboReportsTo As System.Windows.Forms.ComboBox
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents editAddress As System.Windows.Forms.TextBox
    Friend WithEvents editCity As System.Windows.Forms.TextBox
    Friend WithEvents editState As System.Windows.Forms.TextBox
    Friend WithEvents editPostCode As System.Windows.Forms.TextBox
    Friend WithEvents editCountry As System.Windows.Forms.TextBox
    Friend WithEvents editHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents editExtension As System.Windows.Forms.TextBox
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents btnPhoto As System.Windows.Forms.Button
    Friend WithEvents editNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.dsAppointmentBook = New AppointmentBook
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblEmployeeID = New System.Windows.Forms.Label
        Me.editTitleOfCourtesy = New System.Windows.Forms.TextBox
        Me.editFirstName = New System.Windows.Forms.TextBox
        Me.editLastName = New System.Windows.Forms.TextBox
        Me.editTitle = New System.Windows.Forms.TextBox
        Me.editBirthDate = New System.Windows.Forms.TextBox
        Me.editHireDate = New System.Windows.Forms.TextBox
        Me.cboReportsTo = New System.Windows.Forms.ComboBox
        Me.chkInactive = New System.Windows.Forms.CheckBox
        Me.editAddress = New System.Windows.Forms.TextBox
        Me.editCity = New System.Windows.Forms.TextBox
        Me.editState = New System.Windows.Forms.TextBox
        Me.editPostCode = New System.Windows.Forms.TextBox
        Me.editCountry = New System.Windows.Forms.TextBox
        Me.editHomePhone = New System.Windows.Forms.TextBox
        Me.editExtension = New System.Windows.Forms.TextBox
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.btnPhoto = New System.Windows.Forms.Button
        Me.editNotes = New System.Windows.Forms.TextBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.ErrProvider.ContainerControl = Me

        ' Left column: label at 12, field at 110; right column: label at 290, field at 380.
        AddField("Employee ID:", Me.lblEmployeeID, 12, 0)
        AddField("Courtesy title:", Me.editTitleOfCourtesy, 12, 1, "TitleOfCourtesy")
        AddField("First name:", Me.editFirstName, 12, 2, "FirstName")
        AddField("Last name:", Me.editLastName, 12, 3, "LastName")
        AddField("Title:", Me.editTitle, 12, 4, "Title")
        AddField("Birth date:", Me.editBirthDate, 12, 5, "BirthDate")
        AddField("Hire date:", Me.editHireDate, 12, 6, "HireDate")
        AddField("Reports to:", Me.cboReportsTo, 12, 7)
        Me.cboReportsTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.Location = New System.Drawing.Point(110, 12 + 8 * 27)
        Me.Controls.Add(Me.chkInactive)
        AddField("Address:", Me.editAddress, 290, 0, "Address")
        AddField("City:", Me.editCity, 290, 1, "City")
        AddField("State:", Me.editState, 290, 2, "State")
        AddField("Post code:", Me.editPostCode, 290, 3, "PostCode")
        AddField("Country:", Me.editCountry, 290, 4, "Country")
        AddField("Home phone:", Me.editHomePhone, 290, 5, "HomePhone")
        AddField("Extension:", Me.editExtension, 290, 6, "Extension")
        AddField("Photo:", Me.picPhoto, 290, 7)
        Me.picPhoto.Size = New System.Drawing.Size(64, 64)
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnPhoto.Text = "Picture..."
        Me.btnPhoto.Location = New System.Drawing.Point(460, 12 + 7 * 27)
        Me.btnPhoto.Size = New System.Drawing.Size(80, 23)
        Me.Controls.Add(Me.btnPhoto)
        AddField("Notes:", Me.editNotes, 12, 10, "Notes")
        Me.editNotes.Multiline = True
        Me.editNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.editNotes.Size = New System.Drawing.Size(430, 70)

        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.Location = New System.Drawing.Point(12, 375)
        Me.btnUpdate.Text = "OK"
        Me.btnUpdate.Location = New System.Drawing.Point(384, 375)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Location = New System.Drawing.Point(465, 375)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDelete, Me.btnUpdate, Me.btnCancel})

        Me.AcceptButton = Me.btnUpdate
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(555, 410)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmEmployees"
        Me.Text = "Employees"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    ' column: the Employees column a text box shows, kept in its Tag.
    Private Sub AddField(ByVal caption As String, ByVal field As System.Windows.Forms.Control, ByVal x As Integer, ByVal line As Integer, Optional ByVal column As String = Nothing)
        Dim lbl As New System.Windows.Forms.Label
        lbl.Text = caption
        field.Tag = column
        lbl.Location = New System.Drawing.Point(x, 15 + line * 27)
        lbl.AutoSize = True
        field.Location = New System.Drawing.Point(x + If(x < 100, 98, 90), 12 + line * 27)
        field.Size = New System.Drawing.Size(160, 20)
        Me.Controls.Add(lbl)
        Me.Controls.Add(field)
    End Sub

End Class
