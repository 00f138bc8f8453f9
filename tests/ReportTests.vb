Imports System.Drawing.Printing

''' <summary>
''' The main window's Print: the preview's report, printed again here to read its pages.
''' </summary>
<TestFixture()> Public Class ReportTests
    Inherits FormTest

    ''' <summary>
    ''' Clicks Print and returns the report the preview showed, or Nothing when none opened.
    ''' </summary>
    Private Function PrintedReport(ByVal f As frmBook) As TabularReport
        ' Stays Nothing unless the dialog handler below runs, which is how an unopened preview is
        ' reported.
        Dim report As TabularReport = Nothing
        Modal(AddressOf f.btnPrint.PerformClick, Sub(d)
                                                     ' The dialog is cast to a PrintPreviewDialog whose
                                                     ' Document must be a TabularReport; closing it ends
                                                     ' the modal preview.
                                                     report = CType(CType(d, PrintPreviewDialog).Document, TabularReport)
                                                     d.Close()
                                                 End Sub)
        Return report
    End Function

    Private Function Fields(ByVal report As TabularReport) As List(Of String)
        ' The column list is private, so it is read by reflection; renaming m_Columns makes
        ' GetField return Nothing and this line throw.
        Dim columns As Object = report.GetType().GetField("m_Columns", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(report)
        Return CType(columns, List(Of ColumnInformation)).Select(Function(c) c.Field).ToList()
    End Function

    Private Function Pages(ByVal report As TabularReport) As Bitmap()
        ' PreviewPrintController renders each page to an image rather than to a printer, and Print
        ' runs the whole page loop before returning.
        Dim controller As New PreviewPrintController
        report.PrintController = controller
        report.Print()
        ' Each page image is copied into a Bitmap so GetPixel can read it.
        Return controller.GetPreviewPageInfo().Select(Function(p) New Bitmap(p.Image)).ToArray()
    End Function

    ''' <summary>
    ''' Whether a band of the page, in inches from its top, holds any ink.
    ''' </summary>
    Private Function Inked(ByVal page As Bitmap, ByVal sngTop As Single, ByVal sngBottom As Single) As Boolean
        ' k is pixels per inch, taking the page as 11 inches tall; for a 1100-pixel page k is 100,
        ' so the band 1.0 to 1.5 scans rows 100 to 149.
        Dim k As Single = page.Height / 11.0!
        For y As Integer = CInt(sngTop * k) To CInt(sngBottom * k) - 1
            ' Every second column is sampled, and any pixel darker than brightness 0.5 counts as
            ' ink.
            For x As Integer = 0 To page.Width - 1 Step 2
                If page.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

    <Test()> Public Sub BookRowsPrintUnderTheirCaptionsOnAsManyPagesAsTheyNeed()
        ' Sixty rows are more than one page holds, so the report must continue onto a second page.
        For i As Integer = 1 To 60
            AddContact("Allen" & i, "Al")
        Next
        Dim f As frmBook = OpenBook()
        Dim report As TabularReport = PrintedReport(f)
        Assert.AreEqual(60, report.DataView.Count)
        Dim captions As List(Of String) = Fields(report)
        Assert.AreEqual(19, captions.Count)
        Assert.AreEqual("Cellular", captions(0))
        Dim printed() As Bitmap = Pages(report)
        Assert.AreEqual(2, printed.Length)
        ' The column captions print between 1.0 and 1.5 inches, and page numbers between 9.7 and
        ' 10.0 inches.
        Assert.IsTrue(Inked(printed(0), 1.0!, 1.5!), "header band")
        Assert.IsTrue(Inked(printed(1), 9.7!, 10.0!), "page number")
        ' Printing the same report again must reset its row position, or the second print would
        ' start past the last row.
        Assert.AreEqual(2, Pages(report).Length, "a new print starts again at the first row")
    End Sub

    <Test()> Public Sub ShortListFitsOnePageWithALineARow()
        AddContact("Adams", "Ann")
        AddContact("Allen", "Al")
        Dim f As frmBook = OpenBook()
        Dim printed() As Bitmap = Pages(PrintedReport(f))
        Assert.AreEqual(1, printed.Length)
        ' Line height in inches: GetHeight at 100 dpi gives pixels, and dividing by 100 converts
        ' them; rows start at 1.5 inches.
        Dim sngLine As Single = New Font("Arial", 12).GetHeight(100) / 100
        Assert.IsTrue(Inked(printed(0), 1.5!, 1.5! + sngLine), "first row")
        Assert.IsTrue(Inked(printed(0), 1.5! + sngLine, 1.5! + 2 * sngLine), "second row")
        Assert.IsFalse(Inked(printed(0), 1.5! + 2 * sngLine, 9.7!), "nothing below the rows")
    End Sub

    <Test()> Public Sub SpecialPrintsAllItsColumnsAndNullAsNullMark()
        ' Description is left out so that it is stored as NULL.
        Query("insert into Special (Name, Phone) values ('Police', '112')")
        Dim f As frmBook = OpenBook()
        f.btnSpecial.PerformClick()
        Dim report As TabularReport = PrintedReport(f)
        Assert.AreEqual(1, report.DataView.Count)
        Assert.AreEqual({"Name", "Phone", "Description"}, Fields(report))
        Assert.AreEqual(1, Pages(report).Length)
        ' A fresh ColumnInformation formats the row's database null, which must come out as the
        ' "<NULL>" mark.
        Assert.AreEqual("<NULL>", New ColumnInformation("Description", 1.5!, StringAlignment.Near).GetString(report.DataView(0)("Description")))
    End Sub

    <Test()> Public Sub EmptyListOpensNoPreview()
        Dim f As frmBook = OpenBook()
        ' With no contacts, Print opens no preview, so the handler never sets the report.
        Assert.IsNull(PrintedReport(f))
    End Sub
End Class
