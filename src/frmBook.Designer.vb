Partial Class frmBook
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents b14 As System.Windows.Forms.Button
    Friend WithEvents b15 As System.Windows.Forms.Button
    Friend WithEvents b13 As System.Windows.Forms.Button
    Friend WithEvents b12 As System.Windows.Forms.Button
    Friend WithEvents b11 As System.Windows.Forms.Button
    Friend WithEvents b10 As System.Windows.Forms.Button
    Friend WithEvents b16 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents b17 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b18 As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents cmbFind As System.Windows.Forms.ComboBox
    Friend WithEvents b19 As System.Windows.Forms.Button
    Friend WithEvents b20 As System.Windows.Forms.Button
    Friend WithEvents b21 As System.Windows.Forms.Button
    Friend WithEvents DG1 As System.Windows.Forms.DataGrid
    Friend WithEvents b22 As System.Windows.Forms.Button
    Friend WithEvents b23 As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents b24 As System.Windows.Forms.Button
    Friend WithEvents b25 As System.Windows.Forms.Button
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents b26 As System.Windows.Forms.Button
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PPDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Phone As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotifyMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents All As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSpecial As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBook))
        Me.b14 = New System.Windows.Forms.Button
        Me.b15 = New System.Windows.Forms.Button
        Me.b13 = New System.Windows.Forms.Button
        Me.b12 = New System.Windows.Forms.Button
        Me.b11 = New System.Windows.Forms.Button
        Me.b10 = New System.Windows.Forms.Button
        Me.b16 = New System.Windows.Forms.Button
        Me.b9 = New System.Windows.Forms.Button
        Me.b8 = New System.Windows.Forms.Button
        Me.b7 = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.b6 = New System.Windows.Forms.Button
        Me.b5 = New System.Windows.Forms.Button
        Me.b17 = New System.Windows.Forms.Button
        Me.b4 = New System.Windows.Forms.Button
        Me.b3 = New System.Windows.Forms.Button
        Me.b2 = New System.Windows.Forms.Button
        Me.b1 = New System.Windows.Forms.Button
        Me.b18 = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.cmbFind = New System.Windows.Forms.ComboBox
        Me.b19 = New System.Windows.Forms.Button
        Me.b20 = New System.Windows.Forms.Button
        Me.b21 = New System.Windows.Forms.Button
        Me.DG1 = New System.Windows.Forms.DataGrid
        Me.b22 = New System.Windows.Forms.Button
        Me.b23 = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.b24 = New System.Windows.Forms.Button
        Me.b25 = New System.Windows.Forms.Button
        Me.btnOptions = New System.Windows.Forms.Button
        Me.b26 = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PPDlg = New System.Windows.Forms.PrintPreviewDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Phone = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyMenu = New System.Windows.Forms.ContextMenu
        Me.All = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSpecial = New System.Windows.Forms.Button
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'b14
        '
        Me.b14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b14.Location = New System.Drawing.Point(124, 40)
        Me.b14.Name = "b14"
        Me.b14.Size = New System.Drawing.Size(20, 20)
        Me.b14.TabIndex = 30
        Me.b14.Tag = "14"
        Me.b14.Text = "M"
        '
        'b15
        '
        Me.b15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b15.Location = New System.Drawing.Point(144, 40)
        Me.b15.Name = "b15"
        Me.b15.Size = New System.Drawing.Size(20, 20)
        Me.b15.TabIndex = 1
        Me.b15.Tag = "15"
        Me.b15.Text = "N"
        '
        'b13
        '
        Me.b13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b13.Location = New System.Drawing.Point(104, 40)
        Me.b13.Name = "b13"
        Me.b13.Size = New System.Drawing.Size(20, 20)
        Me.b13.TabIndex = 28
        Me.b13.Tag = "13"
        Me.b13.Text = "L"
        '
        'b12
        '
        Me.b12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b12.Location = New System.Drawing.Point(84, 40)
        Me.b12.Name = "b12"
        Me.b12.Size = New System.Drawing.Size(20, 20)
        Me.b12.TabIndex = 27
        Me.b12.Tag = "12"
        Me.b12.Text = "K"
        '
        'b11
        '
        Me.b11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b11.Location = New System.Drawing.Point(64, 40)
        Me.b11.Name = "b11"
        Me.b11.Size = New System.Drawing.Size(20, 20)
        Me.b11.TabIndex = 26
        Me.b11.Tag = "11"
        Me.b11.Text = "J"
        '
        'b10
        '
        Me.b10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b10.Location = New System.Drawing.Point(44, 40)
        Me.b10.Name = "b10"
        Me.b10.Size = New System.Drawing.Size(20, 20)
        Me.b10.TabIndex = 25
        Me.b10.Tag = "10"
        Me.b10.Text = "I"
        '
        'b16
        '
        Me.b16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b16.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b16.Location = New System.Drawing.Point(164, 40)
        Me.b16.Name = "b16"
        Me.b16.Size = New System.Drawing.Size(20, 20)
        Me.b16.TabIndex = 29
        Me.b16.Tag = "16"
        Me.b16.Text = "O"
        '
        'b9
        '
        Me.b9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b9.Location = New System.Drawing.Point(24, 40)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(20, 20)
        Me.b9.TabIndex = 24
        Me.b9.Tag = "9"
        Me.b9.Text = "H"
        '
        'b8
        '
        Me.b8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b8.Location = New System.Drawing.Point(4, 40)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(20, 20)
        Me.b8.TabIndex = 23
        Me.b8.Tag = "8"
        Me.b8.Text = "G"
        '
        'b7
        '
        Me.b7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b7.Location = New System.Drawing.Point(4, 20)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(20, 20)
        Me.b7.TabIndex = 22
        Me.b7.Tag = "7"
        Me.b7.Text = "F"
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(390, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(40, 21)
        Me.btnPrint.TabIndex = 21
        Me.btnPrint.Text = "Print"
        '
        'b6
        '
        Me.b6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b6.Location = New System.Drawing.Point(224, 40)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(20, 20)
        Me.b6.TabIndex = 20
        Me.b6.Tag = "6"
        Me.b6.Text = "D"
        '
        'b5
        '
        Me.b5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b5.Location = New System.Drawing.Point(204, 40)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(20, 20)
        Me.b5.TabIndex = 19
        Me.b5.Tag = "5"
        Me.b5.Text = "C"
        '
        'b17
        '
        Me.b17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b17.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b17.Location = New System.Drawing.Point(184, 40)
        Me.b17.Name = "b17"
        Me.b17.Size = New System.Drawing.Size(20, 20)
        Me.b17.TabIndex = 18
        Me.b17.Tag = "17"
        Me.b17.Text = "B"
        '
        'b4
        '
        Me.b4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b4.Location = New System.Drawing.Point(144, 20)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(20, 20)
        Me.b4.TabIndex = 16
        Me.b4.Tag = "4"
        Me.b4.Text = "A"
        '
        'b3
        '
        Me.b3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b3.Location = New System.Drawing.Point(104, 20)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(20, 20)
        Me.b3.TabIndex = 14
        Me.b3.Tag = "3"
        Me.b3.Text = "Z"
        '
        'b2
        '
        Me.b2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b2.Location = New System.Drawing.Point(84, 20)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(20, 20)
        Me.b2.TabIndex = 12
        Me.b2.Tag = "2"
        Me.b2.Text = "Y"
        '
        'b1
        '
        Me.b1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b1.Location = New System.Drawing.Point(64, 20)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(20, 20)
        Me.b1.TabIndex = 11
        Me.b1.Tag = "1"
        Me.b1.Text = "X"
        '
        'b18
        '
        Me.b18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b18.Location = New System.Drawing.Point(44, 20)
        Me.b18.Name = "b18"
        Me.b18.Size = New System.Drawing.Size(20, 20)
        Me.b18.TabIndex = 10
        Me.b18.Tag = "18"
        Me.b18.Text = "W"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(336, 28)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(120, 20)
        Me.txtFind.TabIndex = 4
        Me.txtFind.Text = ""
        '
        'btnFind
        '
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFind.ForeColor = System.Drawing.Color.Blue
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(460, 28)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(45, 20)
        Me.btnFind.TabIndex = 3
        Me.btnFind.Text = "Find"
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.ForeColor = System.Drawing.Color.Blue
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(436, 4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(45, 21)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "Done"
        '
        'cmbFind
        '
        Me.cmbFind.Location = New System.Drawing.Point(336, 4)
        Me.cmbFind.Name = "cmbFind"
        Me.cmbFind.Size = New System.Drawing.Size(120, 21)
        Me.cmbFind.TabIndex = 3
        '
        'b19
        '
        Me.b19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b19.Location = New System.Drawing.Point(124, 20)
        Me.b19.Name = "b19"
        Me.b19.Size = New System.Drawing.Size(20, 20)
        Me.b19.TabIndex = 32
        Me.b19.Tag = "19"
        Me.b19.Text = "U"
        '
        'b20
        '
        Me.b20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b20.Location = New System.Drawing.Point(24, 20)
        Me.b20.Name = "b20"
        Me.b20.Size = New System.Drawing.Size(20, 20)
        Me.b20.TabIndex = 33
        Me.b20.Tag = "20"
        Me.b20.Text = "E"
        '
        'b21
        '
        Me.b21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b21.Location = New System.Drawing.Point(44, 0)
        Me.b21.Name = "b21"
        Me.b21.Size = New System.Drawing.Size(20, 20)
        Me.b21.TabIndex = 35
        Me.b21.Tag = "21"
        Me.b21.Text = "R"
        '
        'DG1
        '
        Me.DG1.AlternatingBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DG1.BackColor = System.Drawing.SystemColors.Window
        Me.DG1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DG1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DG1.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.DG1.CaptionFont = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DG1.CaptionForeColor = System.Drawing.Color.MediumBlue
        Me.DG1.CaptionText = "Book"
        Me.DG1.DataMember = ""
        Me.DG1.FlatMode = True
        Me.DG1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.DG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DG1.GridLineColor = System.Drawing.SystemColors.Control
        Me.DG1.HeaderBackColor = System.Drawing.SystemColors.Control
        Me.DG1.Location = New System.Drawing.Point(0, 108)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(524, 327)
        Me.DG1.TabIndex = 24
        '
        'b22
        '
        Me.b22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b22.Location = New System.Drawing.Point(64, 0)
        Me.b22.Name = "b22"
        Me.b22.Size = New System.Drawing.Size(20, 20)
        Me.b22.TabIndex = 36
        Me.b22.Tag = "22"
        Me.b22.Text = "T"
        '
        'b23
        '
        Me.b23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b23.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b23.Location = New System.Drawing.Point(84, 0)
        Me.b23.Name = "b23"
        Me.b23.Size = New System.Drawing.Size(20, 20)
        Me.b23.TabIndex = 37
        Me.b23.Tag = "23"
        Me.b23.Text = "S"
        '
        'btnAbout
        '
        Me.btnAbout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnAbout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbout.ForeColor = System.Drawing.Color.Orange
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(420, 16)
        Me.btnAbout.TabIndex = 39
        Me.btnAbout.Text = "PhoneBook v1.0 # Copyright (c) 2001, J. Doe"
        '
        'b24
        '
        Me.b24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b24.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b24.Location = New System.Drawing.Point(104, 0)
        Me.b24.Name = "b24"
        Me.b24.Size = New System.Drawing.Size(20, 20)
        Me.b24.TabIndex = 38
        Me.b24.Tag = "24"
        Me.b24.Text = "Q"
        '
        'b25
        '
        Me.b25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b25.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b25.Location = New System.Drawing.Point(124, 0)
        Me.b25.Name = "b25"
        Me.b25.Size = New System.Drawing.Size(20, 20)
        Me.b25.TabIndex = 40
        Me.b25.Tag = "25"
        Me.b25.Text = "P"
        '
        'btnOptions
        '
        Me.btnOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOptions.ForeColor = System.Drawing.Color.Blue
        Me.btnOptions.Image = CType(resources.GetObject("btnOptions.Image"), System.Drawing.Image)
        Me.btnOptions.Location = New System.Drawing.Point(388, 4)
        resources.ApplyResources(Me.btnOptions, "btnOptions")
        '
        'b26
        '
        Me.b26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b26.ForeColor = System.Drawing.SystemColors.Highlight
        Me.b26.Location = New System.Drawing.Point(144, 0)
        Me.b26.Name = "b26"
        Me.b26.Size = New System.Drawing.Size(20, 20)
        Me.b26.TabIndex = 41
        Me.b26.Tag = "26"
        Me.b26.Text = "V"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 436)
        Me.StatusBar1.Name = "StatusBar1"
        resources.ApplyResources(Me.StatusBar1, "StatusBar1")
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(525, 8)
        '
        'PPDlg
        '
        resources.ApplyResources(Me.PPDlg, "PPDlg")
        Me.PPDlg.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PPDlg.ShowIcon = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.b15)
        Me.GroupBox1.Controls.Add(Me.b14)
        Me.GroupBox1.Controls.Add(Me.b13)
        Me.GroupBox1.Controls.Add(Me.b12)
        Me.GroupBox1.Controls.Add(Me.b11)
        Me.GroupBox1.Controls.Add(Me.b10)
        Me.GroupBox1.Controls.Add(Me.b16)
        Me.GroupBox1.Controls.Add(Me.b9)
        Me.GroupBox1.Controls.Add(Me.b8)
        Me.GroupBox1.Controls.Add(Me.b7)
        Me.GroupBox1.Controls.Add(Me.b6)
        Me.GroupBox1.Controls.Add(Me.b5)
        Me.GroupBox1.Controls.Add(Me.b17)
        Me.GroupBox1.Controls.Add(Me.b4)
        Me.GroupBox1.Controls.Add(Me.b3)
        Me.GroupBox1.Controls.Add(Me.b2)
        Me.GroupBox1.Controls.Add(Me.b1)
        Me.GroupBox1.Controls.Add(Me.b18)
        Me.GroupBox1.Controls.Add(Me.b19)
        Me.GroupBox1.Controls.Add(Me.b20)
        Me.GroupBox1.Controls.Add(Me.b21)
        Me.GroupBox1.Controls.Add(Me.b22)
        Me.GroupBox1.Controls.Add(Me.b23)
        Me.GroupBox1.Controls.Add(Me.b24)
        Me.GroupBox1.Controls.Add(Me.b25)
        Me.GroupBox1.Controls.Add(Me.b26)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(0, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 63)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "First Letter"
        '
        'Phone
        '
        Me.Phone.ContextMenu = Me.NotifyMenu
        Me.Phone.Icon = CType(resources.GetObject("Phone.Icon"), System.Drawing.Icon)
        resources.ApplyResources(Me.Phone, "Phone")
        '
        'NotifyMenu
        '
        '
        'All
        '
        Me.All.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.All.ForeColor = System.Drawing.SystemColors.Highlight
        Me.All.Location = New System.Drawing.Point(256, 56)
        Me.All.Name = "All"
        Me.All.Size = New System.Drawing.Size(20, 20)
        Me.All.TabIndex = 10
        Me.All.Tag = "All"
        Me.All.Text = "All"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnAbout)
        Me.Panel2.Location = New System.Drawing.Point(0, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(528, 24)
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.ForeColor = System.Drawing.Color.Black
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(224, 28)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(45, 20)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "New"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(276, 28)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(45, 20)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "Edit"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 101)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(525, 3)
        Me.Splitter1.TabIndex = 44
        Me.Splitter1.TabStop = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.Chocolate
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(172, 28)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(45, 20)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Dele"
        '
        'btnSpecial
        '
        Me.btnSpecial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpecial.ForeColor = System.Drawing.Color.Blue
        Me.btnSpecial.Image = CType(resources.GetObject("btnSpecial.Image"), System.Drawing.Image)
        Me.btnSpecial.Location = New System.Drawing.Point(224, 4)
        Me.btnSpecial.Name = "btnSpecial"
        Me.btnSpecial.Size = New System.Drawing.Size(89, 21)
        Me.btnSpecial.TabIndex = 3
        Me.btnSpecial.Text = "Special"
        '
        'frmBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.btnSpecial)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.cmbFind)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.All)
        Me.Controls.Add(Me.DG1)
        Me.Controls.Add(Me.StatusBar1)
        Me.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.MaximizeBox = False
        Me.Name = "frmBook"
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
