''' <summary>
''' Turns the rows of a DataView into printed pages, one column per ColumnInformation.
''' FormatColumnEventArgs carries one value from ColumnInformation.GetString to FormatColumn
''' handlers, which may replace its text. TabularReport keeps the index of the next row and the page
''' count across OnPrintPage calls, and OnBeginPrint resets them. Columns are added with AddColumn,
''' and DataView, DetailFont and DetailBrush are set before printing starts.
''' </summary>
Public Class FormatColumnEventArgs
    Inherits EventArgs

    Private m_OriginalValue As Object
    Private m_StringValue As String

    Public Property OriginalValue() As Object
        Get
            OriginalValue = m_OriginalValue
        End Get
        Set(ByVal Value As Object)
            m_OriginalValue = Value
        End Set
    End Property

    Public Property StringValue() As String
        Get
            StringValue = m_StringValue
        End Get
        Set(ByVal Value As String)
            m_StringValue = Value
        End Set
    End Property
End Class

Public Class ColumnInformation
    ''' <summary>
    ''' Declared ByRef, so a handler can edit StringValue or swap in a new args object, and
    ''' GetString returns the StringValue of whatever e holds afterwards.
    ''' </summary>
    Public Event FormatColumn(ByVal sender As Object, ByRef e As FormatColumnEventArgs)

    ''' <summary>
    ''' Makes the default text first, then lets FormatColumn handlers override it. For example, a
    ''' DBNull value with no handler attached comes back as "&lt;NULL&gt;".
    ''' </summary>
    Public Function GetString(ByVal Value As Object) As Object
        Dim e As New FormatColumnEventArgs()
        e.OriginalValue = Value
        If Not IsDBNull(Value) Then
            e.StringValue = CStr(Value)
        Else
            e.StringValue = "<NULL>"
        End If
        RaiseEvent FormatColumn(Me, e)
        Return e.StringValue
    End Function

    ''' <summary>
    ''' OnPrintPage multiplies Width by 100, so it is taken as inches. HeaderFont, HeaderText and
    ''' DetailFont start as Nothing, and the report then falls back to DetailFont or Field.
    ''' </summary>
    Sub New(ByVal Field As String, ByVal Width As Single, ByVal Alignment As StringAlignment)
        m_Field = Field
        m_Width = Width
        m_Alignment = Alignment
    End Sub

    Private m_Field As String
    Public Property Field() As String
        Get
            Field = m_Field
        End Get
        Set(ByVal Value As String)
            m_Field = Value
        End Set
    End Property

    Private m_Width As Single
    Public Property Width() As Single
        Get
            Width = m_Width
        End Get
        Set(ByVal Value As Single)
            m_Width = Value
        End Set
    End Property

    Private m_Alignment As StringAlignment
    Public Property Alignment() As StringAlignment
        Get
            Alignment = m_Alignment
        End Get
        Set(ByVal Value As StringAlignment)
            m_Alignment = Value
        End Set
    End Property

    Private m_HeaderFont As Font
    Public Property HeaderFont() As Font
        Get
            HeaderFont = m_HeaderFont
        End Get
        Set(ByVal Value As Font)
            m_HeaderFont = Value
        End Set
    End Property

    Private m_HeaderText As String
    Public Property HeaderText() As String
        Get
            HeaderText = m_HeaderText
        End Get
        Set(ByVal Value As String)
            m_HeaderText = Value
        End Set
    End Property

    Private m_DetailFont As Font
    Public Property DetailFont() As Font
        Get
            DetailFont = m_DetailFont
        End Get
        Set(ByVal Value As Font)
            m_DetailFont = Value
        End Set
    End Property

End Class

''' <summary>
''' Prints DataView as a table: a header band with each column's caption, a line for each row and
''' a footer band with the page number, on as many pages as the rows need. Heights and column
''' widths are in inches, measured from the page's margins.
''' </summary>
Public Class TabularReport
    Inherits System.Drawing.Printing.PrintDocument

    Private m_Columns As New List(Of ColumnInformation)
    ''' <summary>
    ''' Index of the next DataView row to print. It carries over from one page to the next, so each
    ''' page resumes where the last one stopped.
    ''' </summary>
    Private m_Row As Integer
    Private m_Page As Integer

    Public Property DataView As DataView
    Public Property HeaderHeight As Single
    Public Property FooterHeight As Single
    Public Property DetailFont As Font
    Public Property DetailBrush As Brush

    Public Sub ClearColumns()
        m_Columns.Clear()
    End Sub

    Public Sub AddColumn(ByVal Column As ColumnInformation)
        m_Columns.Add(Column)
    End Sub

    Protected Overrides Sub OnBeginPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(e)
        ' Resetting here makes a second Print start again at row 0 and page 1.
        m_Row = 0
        m_Page = 0
    End Sub

    ''' <summary>
    ''' The page's graphics count in hundredths of an inch.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim fmt As New StringFormat
        Dim x As Single = e.MarginBounds.Left
        Dim y As Single = e.MarginBounds.Top
        ' For example, a margin bottom of 1000 and a FooterHeight of 0.5 give a footer top of 950.
        Dim yFooter As Single = e.MarginBounds.Bottom - FooterHeight * 100
        Dim sngLine As Single
        m_Page += 1

        ' The header is drawn on every page. A column without HeaderText shows its Field name.
        For Each col As ColumnInformation In m_Columns
            fmt.Alignment = col.Alignment
            e.Graphics.DrawString(If(col.HeaderText, col.Field), If(col.HeaderFont, DetailFont), DetailBrush, New RectangleF(x, y, col.Width * 100, HeaderHeight * 100), fmt)
            x += col.Width * 100
        Next
        y += HeaderHeight * 100

        Do While m_Row < DataView.Count
            sngLine = 0
            For Each col As ColumnInformation In m_Columns
                ' Every cell in a row gets the height of the tallest detail font, so the row's
                ' cells stay aligned.
                sngLine = Math.Max(sngLine, If(col.DetailFont, DetailFont).GetHeight(e.Graphics))
            Next
            ' The row that does not fit is left unprinted and m_Row is not advanced, so the next
            ' page starts with it.
            If y + sngLine > yFooter Then Exit Do
            x = e.MarginBounds.Left
            For Each col As ColumnInformation In m_Columns
                fmt.Alignment = col.Alignment
                ' The row's value is looked up by the column's Field name, then passed through
                ' GetString for formatting.
                e.Graphics.DrawString(CStr(col.GetString(DataView(m_Row)(col.Field))), If(col.DetailFont, DetailFont), DetailBrush, New RectangleF(x, y, col.Width * 100, sngLine), fmt)
                x += col.Width * 100
            Next
            y += sngLine
            m_Row += 1
        Loop

        fmt.Alignment = StringAlignment.Center
        e.Graphics.DrawString("Page " & m_Page, DetailFont, DetailBrush, New RectangleF(e.MarginBounds.Left, yFooter, e.MarginBounds.Width, FooterHeight * 100), fmt)
        ' Asks for another page while any row remains.
        e.HasMorePages = m_Row < DataView.Count
    End Sub

End Class
