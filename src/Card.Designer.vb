Partial Class Card
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents LastName As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents FirstName As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.Label
    Friend WithEvents HomeFax As System.Windows.Forms.Label
    Public WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Cellular As System.Windows.Forms.Label
    Friend WithEvents HomePhone3 As System.Windows.Forms.Label
    Friend WithEvents HomePhone2 As System.Windows.Forms.Label
    Friend WithEvents HomePhone1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PostCode As System.Windows.Forms.Label
    Friend WithEvents City As System.Windows.Forms.Label
    Friend WithEvents State_Province As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents StreetAddress As System.Windows.Forms.Label
    Friend WithEvents Country As System.Windows.Forms.Label
    Friend WithEvents WorkPhone3 As System.Windows.Forms.Label
    Friend WithEvents txtWorkPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents WorkFax As System.Windows.Forms.Label
    Friend WithEvents WorkPhone2 As System.Windows.Forms.Label
    Friend WithEvents WorkPhone1 As System.Windows.Forms.Label
    Friend WithEvents HomePage As System.Windows.Forms.Label
    Friend WithEvents txtWorkPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents Description As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkFax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeletePct As System.Windows.Forms.Button
    Friend WithEvents btnLoadPct As System.Windows.Forms.Button
    Friend WithEvents txtWorkPhone3 As System.Windows.Forms.TextBox
    Friend WithEvents pctBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPrintPct As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Private WithEvents prt As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone1 As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone2 As System.Windows.Forms.TextBox
    Friend WithEvents ID As System.Windows.Forms.Label
    Friend WithEvents txtHomePhone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCellular As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtHomeFax As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePage As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.LastName = New System.Windows.Forms.Label
        Me.FirstName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.HomePage = New System.Windows.Forms.Label
        Me.txtHomePage = New System.Windows.Forms.TextBox
        Me.Email = New System.Windows.Forms.Label
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.HomeFax = New System.Windows.Forms.Label
        Me.txtHomeFax = New System.Windows.Forms.TextBox
        Me.Cellular = New System.Windows.Forms.Label
        Me.txtCellular = New System.Windows.Forms.TextBox
        Me.HomePhone3 = New System.Windows.Forms.Label
        Me.txtHomePhone3 = New System.Windows.Forms.TextBox
        Me.HomePhone2 = New System.Windows.Forms.Label
        Me.txtHomePhone2 = New System.Windows.Forms.TextBox
        Me.HomePhone1 = New System.Windows.Forms.Label
        Me.txtHomePhone1 = New System.Windows.Forms.TextBox
        Me.PostCode = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.City = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.State_Province = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.StreetAddress = New System.Windows.Forms.Label
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.Country = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Description = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.WorkPhone3 = New System.Windows.Forms.Label
        Me.txtWorkPhone3 = New System.Windows.Forms.TextBox
        Me.WorkFax = New System.Windows.Forms.Label
        Me.txtWorkFax = New System.Windows.Forms.TextBox
        Me.WorkPhone2 = New System.Windows.Forms.Label
        Me.txtWorkPhone2 = New System.Windows.Forms.TextBox
        Me.WorkPhone1 = New System.Windows.Forms.Label
        Me.txtWorkPhone1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.ID = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtID = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDeletePct = New System.Windows.Forms.Button
        Me.btnPrintPct = New System.Windows.Forms.Button
        Me.btnLoadPct = New System.Windows.Forms.Button
        Me.pctBox1 = New System.Windows.Forms.PictureBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(112, 16)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.TabIndex = 0
        Me.txtLastName.Text = ""
        '
        'LastName
        '
        Me.LastName.Location = New System.Drawing.Point(16, 16)
        Me.LastName.Name = "LastName"
        Me.LastName.Size = New System.Drawing.Size(88, 23)
        Me.LastName.TabIndex = 1
        Me.LastName.Text = "Last Name"
        '
        'FirstName
        '
        Me.FirstName.Location = New System.Drawing.Point(248, 16)
        Me.FirstName.Name = "FirstName"
        Me.FirstName.Size = New System.Drawing.Size(88, 23)
        Me.FirstName.TabIndex = 13
        Me.FirstName.Text = "First Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(336, 16)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.HomePage, Me.txtHomePage, Me.Email, Me.txtPostCode, Me.HomeFax, Me.txtHomeFax, Me.Cellular, Me.txtCellular, Me.HomePhone3, Me.txtHomePhone3, Me.HomePhone2, Me.txtHomePhone2, Me.HomePhone1, Me.txtHomePhone1, Me.PostCode, Me.txtEmail, Me.City, Me.txtCity, Me.State_Province, Me.txtState, Me.StreetAddress, Me.txtStreet, Me.Country, Me.txtCountry})
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 216)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Home"
        '
        'HomePage
        '
        Me.HomePage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePage.Location = New System.Drawing.Point(8, 184)
        Me.HomePage.Name = "HomePage"
        Me.HomePage.Size = New System.Drawing.Size(80, 23)
        Me.HomePage.TabIndex = 65
        Me.HomePage.Text = "Home Page"
        '
        'txtHomePage
        '
        Me.txtHomePage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomePage.Location = New System.Drawing.Point(104, 184)
        Me.txtHomePage.Name = "txtHomePage"
        Me.txtHomePage.Size = New System.Drawing.Size(216, 20)
        Me.txtHomePage.TabIndex = 8
        Me.txtHomePage.Text = ""
        '
        'Email
        '
        Me.Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.Location = New System.Drawing.Point(8, 152)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(96, 23)
        Me.Email.TabIndex = 63
        Me.Email.Text = "Email "
        '
        'txtPostCode
        '
        Me.txtPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCode.Location = New System.Drawing.Point(432, 184)
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(88, 20)
        Me.txtPostCode.TabIndex = 14
        Me.txtPostCode.Text = ""
        '
        'HomeFax
        '
        Me.HomeFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeFax.Location = New System.Drawing.Point(336, 152)
        Me.HomeFax.Name = "HomeFax"
        Me.HomeFax.Size = New System.Drawing.Size(72, 23)
        Me.HomeFax.TabIndex = 57
        Me.HomeFax.Text = "Fax"
        '
        'txtHomeFax
        '
        Me.txtHomeFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeFax.Location = New System.Drawing.Point(432, 152)
        Me.txtHomeFax.Name = "txtHomeFax"
        Me.txtHomeFax.TabIndex = 13
        Me.txtHomeFax.Text = ""
        '
        'Cellular
        '
        Me.Cellular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cellular.Location = New System.Drawing.Point(336, 120)
        Me.Cellular.Name = "Cellular"
        Me.Cellular.Size = New System.Drawing.Size(80, 23)
        Me.Cellular.TabIndex = 55
        Me.Cellular.Text = "Cellular"
        '
        'txtCellular
        '
        Me.txtCellular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellular.Location = New System.Drawing.Point(432, 120)
        Me.txtCellular.Name = "txtCellular"
        Me.txtCellular.TabIndex = 12
        Me.txtCellular.Text = ""
        '
        'HomePhone3
        '
        Me.HomePhone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePhone3.Location = New System.Drawing.Point(336, 88)
        Me.HomePhone3.Name = "HomePhone3"
        Me.HomePhone3.Size = New System.Drawing.Size(80, 23)
        Me.HomePhone3.TabIndex = 53
        Me.HomePhone3.Text = "Phone 3"
        '
        'txtHomePhone3
        '
        Me.txtHomePhone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomePhone3.Location = New System.Drawing.Point(432, 88)
        Me.txtHomePhone3.Name = "txtHomePhone3"
        Me.txtHomePhone3.TabIndex = 11
        Me.txtHomePhone3.Text = ""
        '
        'HomePhone2
        '
        Me.HomePhone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePhone2.Location = New System.Drawing.Point(336, 56)
        Me.HomePhone2.Name = "HomePhone2"
        Me.HomePhone2.Size = New System.Drawing.Size(80, 23)
        Me.HomePhone2.TabIndex = 51
        Me.HomePhone2.Text = "Phone 2"
        '
        'txtHomePhone2
        '
        Me.txtHomePhone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomePhone2.Location = New System.Drawing.Point(432, 56)
        Me.txtHomePhone2.Name = "txtHomePhone2"
        Me.txtHomePhone2.TabIndex = 10
        Me.txtHomePhone2.Text = ""
        '
        'HomePhone1
        '
        Me.HomePhone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePhone1.Location = New System.Drawing.Point(336, 24)
        Me.HomePhone1.Name = "HomePhone1"
        Me.HomePhone1.Size = New System.Drawing.Size(80, 23)
        Me.HomePhone1.TabIndex = 49
        Me.HomePhone1.Text = "Phone 1"
        '
        'txtHomePhone1
        '
        Me.txtHomePhone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomePhone1.Location = New System.Drawing.Point(432, 24)
        Me.txtHomePhone1.Name = "txtHomePhone1"
        Me.txtHomePhone1.TabIndex = 9
        Me.txtHomePhone1.Text = ""
        '
        'PostCode
        '
        Me.PostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostCode.Location = New System.Drawing.Point(336, 184)
        Me.PostCode.Name = "PostCode"
        Me.PostCode.Size = New System.Drawing.Size(88, 23)
        Me.PostCode.TabIndex = 47
        Me.PostCode.Text = "Post Code"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(104, 152)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(216, 20)
        Me.txtEmail.TabIndex = 7
        Me.txtEmail.Text = ""
        '
        'City
        '
        Me.City.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.City.Location = New System.Drawing.Point(8, 56)
        Me.City.Name = "City"
        Me.City.Size = New System.Drawing.Size(96, 23)
        Me.City.TabIndex = 45
        Me.City.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(104, 56)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(136, 20)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Text = ""
        '
        'State_Province
        '
        Me.State_Province.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.State_Province.Location = New System.Drawing.Point(8, 88)
        Me.State_Province.Name = "State_Province"
        Me.State_Province.Size = New System.Drawing.Size(96, 23)
        Me.State_Province.TabIndex = 43
        Me.State_Province.Text = "State/Province"
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(104, 88)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(136, 20)
        Me.txtState.TabIndex = 5
        Me.txtState.Text = ""
        '
        'StreetAddress
        '
        Me.StreetAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StreetAddress.Location = New System.Drawing.Point(8, 24)
        Me.StreetAddress.Name = "StreetAddress"
        Me.StreetAddress.Size = New System.Drawing.Size(96, 23)
        Me.StreetAddress.TabIndex = 41
        Me.StreetAddress.Text = "Street Address"
        '
        'txtStreet
        '
        Me.txtStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.Location = New System.Drawing.Point(104, 24)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(216, 20)
        Me.txtStreet.TabIndex = 3
        Me.txtStreet.Text = ""
        '
        'Country
        '
        Me.Country.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Country.Location = New System.Drawing.Point(8, 120)
        Me.Country.Name = "Country"
        Me.Country.Size = New System.Drawing.Size(88, 23)
        Me.Country.TabIndex = 39
        Me.Country.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(104, 120)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(136, 20)
        Me.txtCountry.TabIndex = 6
        Me.txtCountry.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Description, Me.txtDescription, Me.WorkPhone3, Me.txtWorkPhone3, Me.WorkFax, Me.txtWorkFax, Me.WorkPhone2, Me.txtWorkPhone2, Me.WorkPhone1, Me.txtWorkPhone1})
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 152)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Work"
        '
        'Description
        '
        Me.Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Description.Location = New System.Drawing.Point(8, 88)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(120, 16)
        Me.Description.TabIndex = 69
        Me.Description.Text = "Descriptions"
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(8, 104)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(344, 40)
        Me.txtDescription.TabIndex = 19
        Me.txtDescription.Text = ""
        '
        'WorkPhone3
        '
        Me.WorkPhone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WorkPhone3.Location = New System.Drawing.Point(8, 56)
        Me.WorkPhone3.Name = "WorkPhone3"
        Me.WorkPhone3.Size = New System.Drawing.Size(64, 23)
        Me.WorkPhone3.TabIndex = 45
        Me.WorkPhone3.Text = "Phone 3"
        '
        'txtWorkPhone3
        '
        Me.txtWorkPhone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkPhone3.Location = New System.Drawing.Point(72, 56)
        Me.txtWorkPhone3.Name = "txtWorkPhone3"
        Me.txtWorkPhone3.TabIndex = 18
        Me.txtWorkPhone3.Text = ""
        '
        'WorkFax
        '
        Me.WorkFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WorkFax.Location = New System.Drawing.Point(184, 56)
        Me.WorkFax.Name = "WorkFax"
        Me.WorkFax.Size = New System.Drawing.Size(64, 23)
        Me.WorkFax.TabIndex = 43
        Me.WorkFax.Text = "Fax"
        '
        'txtWorkFax
        '
        Me.txtWorkFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkFax.Location = New System.Drawing.Point(248, 56)
        Me.txtWorkFax.Name = "txtWorkFax"
        Me.txtWorkFax.TabIndex = 17
        Me.txtWorkFax.Text = ""
        '
        'WorkPhone2
        '
        Me.WorkPhone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WorkPhone2.Location = New System.Drawing.Point(184, 24)
        Me.WorkPhone2.Name = "WorkPhone2"
        Me.WorkPhone2.Size = New System.Drawing.Size(64, 23)
        Me.WorkPhone2.TabIndex = 39
        Me.WorkPhone2.Text = "Phone 2"
        '
        'txtWorkPhone2
        '
        Me.txtWorkPhone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkPhone2.Location = New System.Drawing.Point(248, 24)
        Me.txtWorkPhone2.Name = "txtWorkPhone2"
        Me.txtWorkPhone2.TabIndex = 16
        Me.txtWorkPhone2.Text = ""
        '
        'WorkPhone1
        '
        Me.WorkPhone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WorkPhone1.Location = New System.Drawing.Point(8, 24)
        Me.WorkPhone1.Name = "WorkPhone1"
        Me.WorkPhone1.Size = New System.Drawing.Size(64, 23)
        Me.WorkPhone1.TabIndex = 37
        Me.WorkPhone1.Text = "Phone 1"
        '
        'txtWorkPhone1
        '
        Me.txtWorkPhone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkPhone1.Location = New System.Drawing.Point(72, 24)
        Me.txtWorkPhone1.Name = "txtWorkPhone1"
        Me.txtWorkPhone1.TabIndex = 15
        Me.txtWorkPhone1.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnOK})
        Me.Panel1.Location = New System.Drawing.Point(8, 416)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(552, 48)
        Me.Panel1.TabIndex = 60
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(336, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 32)
        Me.btnCancel.TabIndex = 78
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnOK.Location = New System.Drawing.Point(112, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 32)
        Me.btnOK.TabIndex = 79
        Me.btnOK.Text = "OK"
        '
        'ID
        '
        Me.ID.Location = New System.Drawing.Point(480, 16)
        Me.ID.Name = "ID"
        Me.ID.Size = New System.Drawing.Size(32, 24)
        Me.ID.TabIndex = 54
        Me.ID.Text = "ID"
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtID.Location = New System.Drawing.Point(512, 16)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(48, 22)
        Me.txtID.TabIndex = 80
        Me.txtID.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnDeletePct, Me.btnPrintPct, Me.btnLoadPct, Me.pctBox1})
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(368, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(192, 152)
        Me.GroupBox3.TabIndex = 66
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Picture"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(128, 112)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 32)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "Save to disk"
        '
        'btnDeletePct
        '
        Me.btnDeletePct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeletePct.Location = New System.Drawing.Point(128, 80)
        Me.btnDeletePct.Name = "btnDeletePct"
        Me.btnDeletePct.Size = New System.Drawing.Size(56, 32)
        Me.btnDeletePct.TabIndex = 22
        Me.btnDeletePct.Text = "Delete"
        '
        'btnPrintPct
        '
        Me.btnPrintPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPct.Location = New System.Drawing.Point(128, 48)
        Me.btnPrintPct.Name = "btnPrintPct"
        Me.btnPrintPct.Size = New System.Drawing.Size(56, 32)
        Me.btnPrintPct.TabIndex = 21
        Me.btnPrintPct.Text = "Print"
        '
        'btnLoadPct
        '
        Me.btnLoadPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadPct.Location = New System.Drawing.Point(128, 16)
        Me.btnLoadPct.Name = "btnLoadPct"
        Me.btnLoadPct.Size = New System.Drawing.Size(56, 32)
        Me.btnLoadPct.TabIndex = 20
        Me.btnLoadPct.Text = "Load"
        '
        'pctBox1
        '
        Me.pctBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctBox1.Location = New System.Drawing.Point(4, 16)
        Me.pctBox1.Name = "pctBox1"
        Me.pctBox1.Size = New System.Drawing.Size(120, 128)
        Me.pctBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBox1.TabIndex = 58
        Me.pctBox1.TabStop = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'Card
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(568, 470)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox3, Me.txtID, Me.ID, Me.Panel1, Me.GroupBox2, Me.GroupBox1, Me.FirstName, Me.txtFirstName, Me.LastName, Me.txtLastName})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Card"
        Me.Text = "  Personal Card"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
