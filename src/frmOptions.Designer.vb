Partial Class frmOptions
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

    Friend WithEvents txtFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents DG1 As System.Windows.Forms.DataGrid
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbBookShowColumns As System.Windows.Forms.TabPage
    Friend WithEvents lstColumns As System.Windows.Forms.CheckedListBox
    Friend WithEvents tabOptions As System.Windows.Forms.TabControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbBookTableParam As System.Windows.Forms.TabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbRegular As System.Windows.Forms.RadioButton
    Friend WithEvents rbBold As System.Windows.Forms.RadioButton
    Friend WithEvents rbItalic As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clrDlg As System.Windows.Forms.ColorDialog
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents cmbFont As System.Windows.Forms.ComboBox
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents txtNick As System.Windows.Forms.TextBox
    Friend WithEvents btnSetNick As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tabOptions = New System.Windows.Forms.TabControl
        Me.tbBookTableParam = New System.Windows.Forms.TabPage
        Me.DG1 = New System.Windows.Forms.DataGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbRegular = New System.Windows.Forms.RadioButton
        Me.rbBold = New System.Windows.Forms.RadioButton
        Me.rbItalic = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbFont = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFontSize = New System.Windows.Forms.NumericUpDown
        Me.btnColor = New System.Windows.Forms.Button
        Me.tbBookShowColumns = New System.Windows.Forms.TabPage
        Me.lstColumns = New System.Windows.Forms.CheckedListBox
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtNick = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.NumericUpDown
        Me.btnSetNick = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.clrDlg = New System.Windows.Forms.ColorDialog
        Me.tabOptions.SuspendLayout()
        Me.tbBookTableParam.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbBookShowColumns.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tbBookTableParam)
        Me.tabOptions.Controls.Add(Me.tbBookShowColumns)
        Me.tabOptions.Location = New System.Drawing.Point(0, 0)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(432, 320)
        Me.tabOptions.TabIndex = 0
        '
        'tbBookTableParam
        '
        Me.tbBookTableParam.Controls.Add(Me.DG1)
        Me.tbBookTableParam.Controls.Add(Me.GroupBox1)
        Me.tbBookTableParam.Controls.Add(Me.Label1)
        Me.tbBookTableParam.Controls.Add(Me.cmbFont)
        Me.tbBookTableParam.Controls.Add(Me.Label2)
        Me.tbBookTableParam.Controls.Add(Me.txtFontSize)
        Me.tbBookTableParam.Controls.Add(Me.btnColor)
        Me.tbBookTableParam.Location = New System.Drawing.Point(4, 22)
        Me.tbBookTableParam.Name = "tbBookTableParam"
        Me.tbBookTableParam.Size = New System.Drawing.Size(424, 294)
        Me.tbBookTableParam.TabIndex = 0
        Me.tbBookTableParam.Text = "Table"
        '
        'DG1
        '
        Me.DG1.CaptionText = "Preview"
        Me.DG1.DataMember = ""
        Me.DG1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DG1.Location = New System.Drawing.Point(8, 8)
        Me.DG1.Name = "DG1"
        Me.DG1.ReadOnly = True
        Me.DG1.Size = New System.Drawing.Size(408, 160)
        Me.DG1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbRegular)
        Me.GroupBox1.Controls.Add(Me.rbBold)
        Me.GroupBox1.Controls.Add(Me.rbItalic)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 104)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Font Style"
        '
        'rbRegular
        '
        Me.rbRegular.Location = New System.Drawing.Point(16, 20)
        Me.rbRegular.Name = "rbRegular"
        Me.rbRegular.Size = New System.Drawing.Size(96, 24)
        Me.rbRegular.TabIndex = 0
        Me.rbRegular.Text = "Regular"
        '
        'rbBold
        '
        Me.rbBold.Location = New System.Drawing.Point(16, 46)
        Me.rbBold.Name = "rbBold"
        Me.rbBold.Size = New System.Drawing.Size(96, 24)
        Me.rbBold.TabIndex = 1
        Me.rbBold.Text = "Bold"
        '
        'rbItalic
        '
        Me.rbItalic.Location = New System.Drawing.Point(16, 72)
        Me.rbItalic.Name = "rbItalic"
        Me.rbItalic.Size = New System.Drawing.Size(96, 24)
        Me.rbItalic.TabIndex = 2
        Me.rbItalic.Text = "Italic"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(144, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Font"
        '
        'cmbFont
        '
        Me.cmbFont.Location = New System.Drawing.Point(208, 184)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(208, 21)
        Me.cmbFont.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(144, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Font Size"
        '
        'txtFontSize
        '
        Me.txtFontSize.Location = New System.Drawing.Point(208, 216)
        Me.txtFontSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFontSize.Name = "txtFontSize"
        Me.txtFontSize.Size = New System.Drawing.Size(64, 20)
        Me.txtFontSize.TabIndex = 5
        Me.txtFontSize.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'btnColor
        '
        Me.btnColor.Location = New System.Drawing.Point(144, 248)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(272, 24)
        Me.btnColor.TabIndex = 6
        Me.btnColor.Text = "Alternating Row Color..."
        '
        'tbBookShowColumns
        '
        Me.tbBookShowColumns.Controls.Add(Me.lstColumns)
        Me.tbBookShowColumns.Controls.Add(Me.btnUp)
        Me.tbBookShowColumns.Controls.Add(Me.btnDown)
        Me.tbBookShowColumns.Controls.Add(Me.GroupBox2)
        Me.tbBookShowColumns.Location = New System.Drawing.Point(4, 22)
        Me.tbBookShowColumns.Name = "tbBookShowColumns"
        Me.tbBookShowColumns.Size = New System.Drawing.Size(424, 294)
        Me.tbBookShowColumns.TabIndex = 1
        Me.tbBookShowColumns.Text = "Columns"
        '
        'lstColumns
        '
        Me.lstColumns.Location = New System.Drawing.Point(8, 8)
        Me.lstColumns.Name = "lstColumns"
        Me.lstColumns.Size = New System.Drawing.Size(240, 274)
        Me.lstColumns.TabIndex = 0
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(256, 8)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(80, 24)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "Up"
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(256, 40)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(80, 24)
        Me.btnDown.TabIndex = 2
        Me.btnDown.Text = "Down"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNick)
        Me.GroupBox2.Controls.Add(Me.txtWidth)
        Me.GroupBox2.Controls.Add(Me.btnSetNick)
        Me.GroupBox2.Location = New System.Drawing.Point(256, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 112)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Alias and Width"
        '
        'txtNick
        '
        Me.txtNick.Location = New System.Drawing.Point(8, 20)
        Me.txtNick.Name = "txtNick"
        Me.txtNick.Size = New System.Drawing.Size(144, 20)
        Me.txtNick.TabIndex = 0
        Me.txtNick.Text = ""
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(8, 48)
        Me.txtWidth.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtWidth.TabIndex = 1
        Me.txtWidth.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btnSetNick
        '
        Me.btnSetNick.Location = New System.Drawing.Point(8, 76)
        Me.btnSetNick.Name = "btnSetNick"
        Me.btnSetNick.Size = New System.Drawing.Size(144, 24)
        Me.btnSetNick.TabIndex = 2
        Me.btnSetNick.Text = "Set"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Location = New System.Drawing.Point(0, 320)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 40)
        Me.Panel1.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(80, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(176, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(272, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(88, 24)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Reset"
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(432, 360)
        Me.Controls.Add(Me.tabOptions)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmOptions"
        Me.Text = "Options"
        Me.tabOptions.ResumeLayout(False)
        Me.tbBookTableParam.ResumeLayout(False)
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbBookShowColumns.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
