Imports System.IO

''' <summary>
''' The main window's jobs, through its own buttons.
''' </summary>
<TestFixture()> Public Class BookTests
    Inherits FormTest

    ''' <summary>
    ''' Each FreshStart begins with an empty Book and no PhoneBook.ini, so the grid uses DBParam's
    ''' defaults. The opening list is expected to hold only the surname starting with A. The 20
    ''' column styles are the ID slot plus the 19 Book fields. Every slot has the default width of
    ''' 100. cmbFind leaves ID out, so LastName, which is slot 13, sits at item 12 (13 - 1).
    ''' </summary>
    <Test()> Public Sub StartListsSurnamesWithAUnderTheirAliases()
        AddContact("Adams", "Ann")
        AddContact("Brown", "Bob")
        Dim f As frmBook = OpenBook()
        Assert.AreEqual({"Adams"}, Listed(f, "LastName"))
        Dim style As DataGridTableStyle = f.DG1.TableStyles(0)
        Assert.AreEqual(20, style.GridColumnStyles.Count)
        Assert.AreEqual("ID", style.GridColumnStyles(0).HeaderText)
        Assert.AreEqual(100, style.GridColumnStyles(13).Width)
        Assert.AreEqual(19, f.cmbFind.Items.Count)
        Assert.IsFalse(f.cmbFind.Items.Contains("ID"))
        Assert.AreEqual("LastName", f.cmbFind.Items(12))
    End Sub

    <Test()> Public Sub LetterButtonsAndAllFilterBySurname()
        AddContact("Adams", "Ann")
        AddContact("Brown", "Bob")
        AddContact("Baker", "Bea")
        Dim f As frmBook = OpenBook()
        ' The assert expects this click to leave Brown and Baker, the surnames starting with B, in
        ' the order they were inserted. All then brings back all three rows.
        f.b17.PerformClick()
        Assert.AreEqual({"Brown", "Baker"}, Listed(f, "LastName"))
        f.All.PerformClick()
        Assert.AreEqual(3, Listed(f, "LastName").Count)
    End Sub

    <Test()> Public Sub FindListsRowsStartingWithTheText()
        AddContact("Adams", "Ann")
        AddContact("Brown", "Bob")
        AddContact("Baker", "Bea")
        Dim f As frmBook = OpenBook()
        ' The column is named by its text in cmbFind. Both the Find button and Enter in txtFind
        ' should list only the rows whose FirstName starts with the typed text.
        f.cmbFind.Text = "FirstName"
        f.txtFind.Text = "Bo"
        f.btnFind.PerformClick()
        Assert.AreEqual({"Brown"}, Listed(f, "LastName"))
        f.txtFind.Text = "Be"
        Raise(f.txtFind, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.AreEqual({"Baker"}, Listed(f, "LastName"))
    End Sub

    <Test()> Public Sub FindWithoutAColumnAsksForOne()
        AddContact("Adams", "Ann")
        Dim f As frmBook = OpenBook()
        f.txtFind.Text = "A"
        ' Modal returns the MessageBox text. The list afterwards still holds the opening rows, so
        ' a search without a column changes nothing.
        Assert.AreEqual("Select a Column from the Box, Please!", Modal(AddressOf f.btnFind.PerformClick))
        Assert.AreEqual({"Adams"}, Listed(f, "LastName"))
    End Sub

    <Test()> Public Sub SpecialListsItsTableAndALetterBringsTheBookBack()
        AddContact("Adams", "Ann")
        ' The values follow Special's column order: Name, Phone, Description.
        Query("insert into Special values ('Police', '112', 'Emergency')")
        Dim f As frmBook = OpenBook()
        f.btnSpecial.PerformClick()
        Assert.AreEqual("Special", f.DG1.CaptionText)
        Assert.AreEqual({"Police"}, Listed(f, "Name"))
        ' While Special is shown, New and Edit are disabled. A letter button switches back to the
        ' Book caption, the A filter and an enabled New.
        Assert.IsFalse(f.btnNew.Enabled)
        Assert.IsFalse(f.btnEdit.Enabled)
        f.b4.PerformClick()
        Assert.AreEqual("Book", f.DG1.CaptionText)
        Assert.AreEqual({"Adams"}, Listed(f, "LastName"))
        Assert.IsTrue(f.btnNew.Enabled)
    End Sub

    <Test()> Public Sub DeleteRemovesTheSelectedRow()
        AddContact("Adams", "Ann")
        AddContact("Allen", "Al")
        Dim f As frmBook = OpenBook()
        ' With nothing selected, Delete only warns and both rows stay in the file.
        Assert.AreEqual("Select a row, please!", Modal(AddressOf f.btnDelete.PerformClick))
        Assert.AreEqual(2, Query("select * from Book").Rows.Count)
        ' Row 1 is Allen, because rows are listed in insertion order.
        f.DG1.Select(1)
        f.btnDelete.PerformClick()
        Assert.AreEqual({"Adams"}, Listed(f, "LastName"))
        Assert.AreEqual({"Adams"}, Query("select LastName from Book").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
        ' After a delete, editing a remaining row and pressing Done must still reach the database,
        ' as the assert message notes.
        CType(f.DG1.DataSource, DataSet).Tables(0).Rows(0)("FirstName") = "Anna"
        f.btnUpdate.PerformClick()
        Assert.AreEqual("Anna", Query("select FirstName from Book").Rows(0)(0), "Done after a delete")
    End Sub

    <Test()> Public Sub DeleteRemovesSpecialRowsByTheirName()
        ' In Special, rows are found by their Name column. Deleting row 0 removes Police and keeps
        ' Doctor.
        Query("insert into Special values ('Police', '112', 'Emergency')")
        Query("insert into Special values ('Doctor', '03', 'Night')")
        Dim f As frmBook = OpenBook()
        f.btnSpecial.PerformClick()
        f.DG1.Select(0)
        f.btnDelete.PerformClick()
        Assert.AreEqual({"Doctor"}, Listed(f, "Name"))
        Assert.AreEqual(1, Query("select * from Special").Rows.Count)
    End Sub

    <Test()> Public Sub DoneSavesChangedAndAddedBookRows()
        AddContact("Adams", "Ann")
        Dim f As frmBook = OpenBook()
        Dim dt As DataTable = CType(f.DG1.DataSource, DataSet).Tables(0)
        ' One changed row and one added row go through a single Done press. Both must be in the
        ' file afterwards.
        dt.Rows(0)("FirstName") = "Anna"
        Dim row As DataRow = dt.NewRow()
        row("LastName") = "Avery"
        dt.Rows.Add(row)
        f.btnUpdate.PerformClick()
        Assert.AreEqual("Anna", Query("select FirstName from Book where LastName = 'Adams'").Rows(0)(0))
        Assert.AreEqual(1, Query("select * from Book where LastName = 'Avery'").Rows.Count)
    End Sub

    <Test()> Public Sub DoneWhoseUpdateFailsInsertsTheNewRowsOnceAndKeepsTheList()
        AddContact("Adams", "Ann")
        AddContact("Brown", "Bob")
        Dim f As frmBook = OpenBook()
        ' The opening list shows only A surnames, so All is needed for Brown to be row 1 of the
        ' bound table.
        f.All.PerformClick()
        ' Another copy of the program changes Brown first, so the grid's own update of that row fails.
        Query("update Book set FirstName = 'Ben' where LastName = 'Brown'")
        Dim dt As DataTable = CType(f.DG1.DataSource, DataSet).Tables(0)
        dt.Rows(1)("FirstName") = "Bobby"
        Dim row As DataRow = dt.NewRow()
        row("LastName") = "Clark"
        row("WorkPhone3") = "555-3"
        dt.Rows.Add(row)
        ' The Book row was changed behind the grid, so saving that edit conflicts. Even so, no
        ' dialog may appear. The grid stays on Book with the three rows, and Clark's WorkPhone3
        ' reaches the file.
        Assert.IsNull(Modal(AddressOf f.btnUpdate.PerformClick))
        Assert.AreEqual("Book", f.DG1.CaptionText)
        Assert.AreEqual({"Adams", "Brown", "Clark"}, Listed(f, "LastName"))
        Assert.AreEqual("555-3", Query("select WorkPhone3 from Book where LastName = 'Clark'").Rows(0)(0))
    End Sub

    <Test()> Public Sub DoneSavesChangedAndAddedSpecialRows()
        Query("insert into Special values ('Police', '112', 'Emergency')")
        Dim f As frmBook = OpenBook()
        f.btnSpecial.PerformClick()
        Dim dt As DataTable = CType(f.DG1.DataSource, DataSet).Tables(0)
        dt.Rows(0)("Phone") = "911"
        ' Positional values fill Name, Phone and Description.
        dt.Rows.Add("Doctor", "03", "Night")
        f.btnUpdate.PerformClick()
        Assert.AreEqual("911", Query("select Phone from Special where Name = 'Police'").Rows(0)(0))
        Assert.AreEqual("Night", Query("select Description from Special where Name = 'Doctor'").Rows(0)(0))
    End Sub

    <Test()> Public Sub NewCardInsertsFilledContactsOnly()
        Dim f As frmBook = OpenBook()
        f.btnNew.PerformClick()
        ' The card is found among the open forms right after the click, so it is shown without
        ' blocking. OK clears the boxes after an insert.
        Dim c As Card = Application.OpenForms.OfType(Of Card).Single()
        c.txtLastName.Text = "Avery"
        c.txtWorkFax.Text = "555-9"
        c.btnOK.PerformClick()
        Assert.AreEqual("", c.txtLastName.Text)
        ' A second OK on the now empty card adds nothing, so the table keeps one row.
        c.btnOK.PerformClick()
        Assert.AreEqual(1, Query("select * from Book").Rows.Count)
        Assert.AreEqual("555-9", Query("select WorkFax from Book where LastName = 'Avery'").Rows(0)(0))
        c.Close()
        ' Avery starts with A, so it appears in the filtered list once the card closes and its
        ' events have run.
        Application.DoEvents()
        Assert.AreEqual({"Avery"}, Listed(f, "LastName"))
    End Sub

    <Test()> Public Sub EditOpensTheSelectedContactAndSavesIt()
        AddContact("Adams", "Ann")
        AddContact("Allen", "Al")
        Dim f As frmBook = OpenBook()
        ' Edit with no row selected shows the same warning as Delete.
        Assert.AreEqual("Select a row, please!", Modal(AddressOf f.btnEdit.PerformClick))
        f.DG1.Select(1)
        Dim sFirst As String = Nothing
        ' Edit opens the card as a dialog, so it is handled inside Modal. The card must show row
        ' 1's FirstName, Al. Its OK must save City, and the card must be closed afterwards.
        Modal(AddressOf f.btnEdit.PerformClick, Sub(dlg)
                                                    Dim c As Card = CType(dlg, Card)
                                                    sFirst = c.txtFirstName.Text
                                                    c.txtCity.Text = "Oslo"
                                                    c.btnOK.PerformClick()
                                                End Sub)
        Assert.AreEqual("Al", sFirst)
        Assert.AreEqual("Oslo", Query("select City from Book where LastName = 'Allen'").Rows(0)(0))
        Assert.IsNull(Application.OpenForms.OfType(Of Card).FirstOrDefault())
    End Sub

    <Test()> Public Sub DoubleClickOnACellOpensThatContact()
        AddContact("Adams", "Ann")
        AddContact("Allen", "Al")
        Dim f As frmBook = OpenBook()
        ' Cell (1, 1) is row 1 (Allen) in the first column after ID. The mouse-down 2 pixels
        ' inside that cell starts editing there. The double-click then goes to that column's
        ' TextBox, not to the grid.
        Dim cell As Rectangle = f.DG1.GetCellBounds(1, 1)
        Dim box As TextBox = CType(f.DG1.TableStyles(0).GridColumnStyles(1), DataGridTextBoxColumn).TextBox
        Raise(f.DG1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0))
        Dim sLast As String = Nothing
        Modal(Sub() Raise(box, "OnDoubleClick", EventArgs.Empty), Sub(dlg)
                                                                       sLast = CType(dlg, Card).txtLastName.Text
                                                                       dlg.Close()
                                                                   End Sub)
        Assert.AreEqual("Allen", sLast)
    End Sub

    <Test()> Public Sub TrayHidesAndRestoresTheWindow()
        Dim f As New frmBook
        ' The form is shown already minimized and is expected to hide. Menu item 0 shows it again
        ' in the Normal state, and item 1 disposes it.
        f.WindowState = FormWindowState.Minimized
        f.Show()
        Application.DoEvents()
        Assert.IsFalse(f.Visible)
        f.NotifyMenu.MenuItems(0).PerformClick()
        Assert.IsTrue(f.Visible)
        Assert.AreEqual(FormWindowState.Normal, f.WindowState)
        f.NotifyMenu.MenuItems(1).PerformClick()
        Assert.IsTrue(f.IsDisposed)
    End Sub

    <Test()> Public Sub AboutOpensAndItsButtonClosesIt()
        Dim f As frmBook = OpenBook()
        ' The About window is shown without blocking, so it can be found in OpenForms. Its OK
        ' disposes it.
        f.btnAbout.PerformClick()
        Dim a As frmAbout = Application.OpenForms.OfType(Of frmAbout).Single()
        a.btnOK.PerformClick()
        Assert.IsTrue(a.IsDisposed)
    End Sub

    <Test()> Public Sub LetterButtonsLieApartInsideTheirBox()
        Dim f As New frmBook
        ' Every letter button must fit inside GroupBox1 and overlap no other button. All must lie
        ' outside the box, and Splitter1 must dock at the top.
        Dim letters As List(Of Control) = f.GroupBox1.Controls.Cast(Of Control).ToList()
        For Each b As Control In letters
            Assert.IsTrue(f.GroupBox1.ClientRectangle.Contains(b.Bounds), b.Text)
            Assert.IsFalse(letters.Any(Function(o) o IsNot b AndAlso o.Bounds.IntersectsWith(b.Bounds)), b.Text)
        Next
        Assert.IsFalse(f.All.Bounds.IntersectsWith(f.GroupBox1.Bounds))
        Assert.AreEqual(DockStyle.Top, f.Splitter1.Dock)
    End Sub
End Class
