Imports System.IO

''' <summary>
''' The contact card's picture, on a card opened by the main window's Edit.
''' </summary>
<TestFixture()> Public Class CardTests
    Inherits FormTest

    Private Sub EditFirstRow(ByVal f As frmBook, ByVal handler As Action(Of Card))
        ' Row 0 is selected before Edit, which otherwise only warns. The card opened as a dialog
        ' is passed to handler while it is still open.
        f.DG1.Select(0)
        Modal(AddressOf f.btnEdit.PerformClick, Sub(dlg) handler(CType(dlg, Card)))
    End Sub

    <Test()> Public Sub PictureIsLoadedStoredPrintedSavedAndDeleted()
        ' Both files are in the temp folder. sOut is deleted first, so the later File.Exists
        ' proves that this run wrote it.
        Dim sBmp As String = Path.Combine(Path.GetTempPath(), "card-in.bmp")
        Dim sOut As String = Path.Combine(Path.GetTempPath(), "card-out.bmp")
        File.Delete(sOut)
        Using bmp As New Bitmap(8, 6)
            bmp.Save(sBmp, Imaging.ImageFormat.Bmp)
        End Using
        AddContact("Adams", "Ann")
        Dim f As frmBook = OpenBook()

        EditFirstRow(f, Sub(c)
                            ' The OpenFileDialog is answered with the 8 by 6 bitmap. OK then
                            ' stores the picture in the Book row.
                            Modal(AddressOf c.btnLoadPct.PerformClick, Sub(d) ChooseFile(c.OpenFileDialog1, sBmp))
                            c.btnOK.PerformClick()
                        End Sub)
        Assert.IsFalse(IsDBNull(Query("select Picture from Book").Rows(0)(0)))

        Dim sizeShown As Size
        Dim preview As Form = Nothing
        EditFirstRow(f, Sub(c)
                            sizeShown = c.pctBox1.Image.Size
                            ' The print button is expected to open a PrintPreviewDialog, which is
                            ' closed at once. Save then writes the picture to sOut.
                            Modal(AddressOf c.btnPrintPct.PerformClick, Sub(d)
                                                                            preview = d
                                                                            d.Close()
                                                                        End Sub)
                            Modal(AddressOf c.btnSave.PerformClick, Sub(d) ChooseFile(c.SaveFileDialog1, sOut))
                            ' The card is closed without OK, yet the Picture column must be empty
                            ' afterwards. So deleting the picture writes to the database by
                            ' itself.
                            c.btnDeletePct.PerformClick()
                            c.Close()
                        End Sub)
        Assert.AreEqual(New Size(8, 6), sizeShown)
        Assert.IsInstanceOf(Of PrintPreviewDialog)(preview)
        Assert.IsTrue(File.Exists(sOut))
        Assert.IsTrue(IsDBNull(Query("select Picture from Book").Rows(0)(0)))
    End Sub

    <Test()> Public Sub WorkFaxIsTheBoxBesideItsLabel()
        Dim c As New Card
        ' Each box must start where its label ends, on the label's top line.
        Assert.AreEqual(c.WorkFax.Top, c.txtWorkFax.Top)
        Assert.AreEqual(c.WorkFax.Right, c.txtWorkFax.Left)
        Assert.AreEqual(c.WorkPhone3.Right, c.txtWorkPhone3.Left)
    End Sub
End Class
