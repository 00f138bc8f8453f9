Imports System.IO

''' <summary>
''' The main window's jobs, through its own buttons.
''' </summary>
<TestFixture()> Public Class BookTests
    Inherits FormTest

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
        f.cmbFind.Text = "FirstName"
        f.txtFind.Text = "Bo"
        f.btnFind.PerformClick()
        Assert.AreEqual({"Brown"}, Listed(f, "LastName"))
        f.txtFind.Text = "Be"
        Press(f.txtFind, Keys.Enter)
        Assert.AreEqual({"Baker"}, Listed(f, "LastName"))
    End Sub

    <Test()> Public Sub FindWithoutAColumnAsksForOne()
        AddContact("Adams", "Ann")
        Dim f As frmBook = OpenBook()
        f.txtFind.Text = "A"
        Assert.AreEqual("Select a Column from the Box, Please!", Modal(AddressOf f.btnFind.PerformClick))
        Assert.AreEqual({"Adams"}, Listed(f, "LastName"))
    End Sub

    <Test()> Public Sub SpecialListsItsTableAndALetterBringsTheBookBack()
        AddContact("Adams", "Ann")
        Query("insert into Special values ('Police', '112', 'Emergency')")
        Dim f As frmBook = OpenBook()
        f.btnSpecial.PerformClick()
        Assert.AreEqual("Special", f.DG1.CaptionText)
        Assert.AreEqual({"Police"}, Listed(f, "Name"))
        Assert.IsFalse(f.btnNew.Enabled)
        Assert.IsFalse(f.btnEdit.Enabled)
        f.b4.PerformClick()
        Assert.AreEqual("Book", f.DG1.CaptionText)
        Assert.AreEqual({"Adams"}, Listed(f, "LastName"))
        Assert.IsTrue(f.btnNew.Enabled)
    End Sub
End Class
