Imports System.IO

''' <summary>
''' The Options screen, opened from the main window, and its settings' way back to that window.
''' </summary>
<TestFixture()> Public Class OptionsTests
    Inherits FormTest

    Private Function OpenOptions(ByVal f As frmBook) As frmOptions
        ' frmOptions is shown without blocking. After pending events run, it is taken as the only
        ' such open form.
        f.btnOptions.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of frmOptions).Single()
    End Function

    Private Function Headers(ByVal f As frmBook) As List(Of String)
        Return f.DG1.TableStyles(0).GridColumnStyles.Cast(Of DataGridColumnStyle).Select(Function(c) c.HeaderText).ToList()
    End Function

    <Test()> Public Sub OpensWithTheSavedSettings()
        Dim db As New DBParam
        db.SetFontStyle(FontStyle.Bold)
        ' The aliases start as the 19 column names without ID. Item 0 is Cellular (slot 1) and
        ' item 1 is City (slot 2), which is unchecked here. PrintINI writes all this before the
        ' window opens.
        Dim nicks() As String = db.GetColumns().Skip(1).ToArray()
        nicks(0) = "Mobile"
        db.SetColumnNicks(nicks)
        Dim checks() As Integer = Enumerable.Repeat(1, 19).ToArray()
        checks(1) = 0
        db.SetCheckedColumns(checks)
        db.PrintINI()
        Dim opt As frmOptions = OpenOptions(OpenBook())
        ' The preview grid is expected to hold 3 sample rows. The bold font and the defaults (size
        ' 12 and the pale blue alternating colour) carry over from the ini.
        Assert.AreEqual(3, CType(opt.DG1.DataSource, DataTable).Rows.Count)
        Assert.AreEqual(FontStyle.Bold, opt.DG1.Font.Style)
        Assert.AreEqual(12, opt.DG1.Font.Size)
        Assert.AreEqual(Color.FromArgb(240, 240, 255).ToArgb(), opt.DG1.AlternatingBackColor.ToArgb())
        Assert.IsTrue(opt.rbBold.Checked)
        Assert.AreEqual(19, opt.lstColumns.Items.Count)
        ' An item shows its alias in brackets only when the alias differs from the column name;
        ' City keeps its own name.
        Assert.AreEqual("Cellular [Mobile]", opt.lstColumns.Items(0))
        Assert.AreEqual("City", opt.lstColumns.Items(1))
        Assert.IsTrue(opt.lstColumns.GetItemChecked(0))
        Assert.IsFalse(opt.lstColumns.GetItemChecked(1))
    End Sub

    <Test()> Public Sub FontAndColourShowInThePreviewAndAfterOkInTheList()
        Dim f As frmBook = OpenBook()
        Dim opt As frmOptions = OpenOptions(f)
        ' Size, style and colour changes show in the preview at once. Cancel in the colour dialog
        ' keeps the old colour, and OK with red applies it. The main grid takes all three only
        ' after btnOK.
        opt.txtFontSize.Value = 14
        Assert.AreEqual(14, opt.DG1.Font.Size)
        opt.rbItalic.Checked = True
        Assert.AreEqual(FontStyle.Italic, opt.DG1.Font.Style)
        Modal(AddressOf opt.btnColor.PerformClick, Sub(d) Answer(d, "Cancel"))
        Assert.AreEqual(Color.FromArgb(240, 240, 255).ToArgb(), opt.DG1.AlternatingBackColor.ToArgb(), "Cancel")
        Modal(AddressOf opt.btnColor.PerformClick, Sub(d)
                                                       opt.clrDlg.Color = Color.Red
                                                       Answer(d, "OK")
                                                   End Sub)
        Assert.AreEqual(Color.Red.ToArgb(), opt.DG1.AlternatingBackColor.ToArgb())
        opt.btnOK.PerformClick()
        Application.DoEvents()
        Assert.AreEqual(14, f.DG1.Font.Size)
        Assert.AreEqual(FontStyle.Italic, f.DG1.Font.Style)
        Assert.AreEqual(Color.Red.ToArgb(), f.DG1.AlternatingBackColor.ToArgb())
    End Sub

    <Test()> Public Sub ColumnsMoveUncheckAndTakeAliasesAndWidths()
        Dim f As frmBook = OpenBook()
        Dim opt As frmOptions = OpenOptions(f)
        opt.tabOptions.SelectedTab = opt.tbBookShowColumns
        ' With nothing selected, Up moves nothing. With item 0 selected it moves nothing either,
        ' so Cellular and WorkPhone3 keep their places.
        opt.btnUp.PerformClick()
        opt.lstColumns.SetSelected(0, True)
        opt.btnUp.PerformClick()
        Assert.AreEqual("Cellular", opt.lstColumns.Items(0))
        Assert.AreEqual("WorkPhone3", opt.lstColumns.Items(18))
        opt.lstColumns.SetItemChecked(1, False)
        opt.lstColumns.SetSelected(1, True)
        ' Down swaps City and Country, and the unchecked state moves with City to item 2.
        opt.btnDown.PerformClick()
        Assert.AreEqual("City", opt.lstColumns.Items(2))
        Assert.IsFalse(opt.lstColumns.GetItemChecked(2))
        Assert.IsTrue(opt.lstColumns.GetItemChecked(1))
        ' Item 12 is LastName (slot 13). Up swaps it with State_Province, so LastName lands at 11.
        opt.lstColumns.SetSelected(12, True)
        opt.btnUp.PerformClick()
        Assert.AreEqual("LastName", opt.lstColumns.Items(11))
        opt.txtNick.Text = "Surname"
        opt.txtWidth.Value = 150
        opt.btnSetNick.PerformClick()
        Assert.AreEqual("LastName [Surname]", opt.lstColumns.Items(11))
        opt.btnOK.PerformClick()
        Application.DoEvents()

        ' After OK the unchecked City is gone from the headers, leaving ID, Cellular, Country,
        ' Description. Surname comes directly before State_Province at width 150.
        Dim shown As List(Of String) = Headers(f)
        Assert.IsFalse(shown.Contains("City"))
        Assert.AreEqual({"ID", "Cellular", "Country", "Description"}, shown.Take(4).ToArray())
        Assert.AreEqual(shown.IndexOf("Surname") + 1, shown.IndexOf("State_Province"))
        Assert.AreEqual(150, f.DG1.TableStyles(0).GridColumnStyles(shown.IndexOf("Surname")).Width)
    End Sub

    <Test()> Public Sub TheCardLabelsShowTheAliases()
        Dim db As New DBParam
        Dim nicks() As String = db.GetColumns().Skip(1).ToArray()
        nicks(0) = "Mobile"
        ' Item 12 is LastName. The card labels take the aliases from the ini, while City keeps its
        ' column name.
        nicks(12) = "Surname"
        db.SetColumnNicks(nicks)
        db.PrintINI()
        Dim c As New Card
        c.Show()
        Assert.AreEqual("Mobile", c.Cellular.Text)
        Assert.AreEqual("Surname", c.LastName.Text)
        Assert.AreEqual("City", c.City.Text)
    End Sub

    <Test()> Public Sub CancelSavesNothing()
        Dim f As frmBook = OpenBook()
        Dim opt As frmOptions = OpenOptions(f)
        opt.txtFontSize.Value = 20
        opt.lstColumns.SetItemChecked(0, False)
        opt.btnCancel.PerformClick()
        Application.DoEvents()
        ' Cancel writes no ini. The main grid keeps size 12 and the still-shown Cellular column.
        Assert.IsFalse(File.Exists(IniFile))
        Assert.AreEqual(12, f.DG1.Font.Size)
        Assert.AreEqual("Cellular", Headers(f)(1))
    End Sub

    <Test()> Public Sub ResetAsksThenDeletesTheSettings()
        Dim f As frmBook = OpenBook()
        Dim opt As frmOptions = OpenOptions(f)
        opt.txtFontSize.Value = 16
        opt.lstColumns.SetItemChecked(0, False)
        opt.btnOK.PerformClick()
        Application.DoEvents()
        Assert.AreEqual(16, f.DG1.Font.Size)

        opt = OpenOptions(f)
        ' The reset prompt is answered Cancel first, so the ini and the window must stay. OK then
        ' deletes the ini, closes the window and returns the main grid to size 12 with Cellular
        ' shown.
        Assert.AreEqual("Are You want to reset all Table Grid setting?", Modal(AddressOf opt.btnRefresh.PerformClick, Sub(d) Answer(d, "Cancel")))
        Assert.IsTrue(File.Exists(IniFile))
        Assert.IsFalse(opt.IsDisposed)
        Modal(AddressOf opt.btnRefresh.PerformClick, Sub(d) Answer(d, "OK"))
        Application.DoEvents()
        Assert.IsFalse(File.Exists(IniFile))
        Assert.IsTrue(opt.IsDisposed)
        Assert.AreEqual(12, f.DG1.Font.Size)
        Assert.AreEqual("Cellular", Headers(f)(1))
    End Sub
End Class
