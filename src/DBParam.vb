''' <summary>
''' The grid settings: 20 column slots (slot 0 is ID, slots 1 to 19 the Book fields), the grid's
''' font and its alternating row colour. Read from PhoneBook.ini in the program's folder when made,
''' one Key=Value a line, and written there by PrintINI; without the file, the defaults.
''' </summary>
Public Class DBParam

    Private sIniPath As String = Application.StartupPath & "\PhoneBook.ini"
    Private sColumns() As String = {"ID", "Cellular", "City", "Country", "Description", "Email", _
                                    "FirstName", "HomeFax", "HomePage", "HomePhone1", "HomePhone2", _
                                    "HomePhone3", "State_Province", "LastName", "PostCode", _
                                    "StreetAddress", "WorkFax", "WorkPhone1", "WorkPhone2", "WorkPhone3"}
    Private sColumnNicks(19) As String
    Private iCheckedColumns(19) As Integer
    Private iColumnsWidth(19) As Integer
    Private sFontName As String = "Times New Roman"
    Private sngFontSize As Single = 12
    Private iFontStyle As FontStyle = FontStyle.Regular
    Private clrAlternate As Color = Color.FromArgb(240, 240, 255)

    Public Sub New()
        Dim ini As New Dictionary(Of String, String)
        If IO.File.Exists(sIniPath) Then
            For Each sLine As String In IO.File.ReadAllLines(sIniPath)
                Dim iEq As Integer = sLine.IndexOf("=")
                If iEq > 0 Then ini(sLine.Substring(0, iEq)) = sLine.Substring(iEq + 1)
            Next
        End If
        For i As Integer = 0 To 19
            If ini.ContainsKey("Column" & i) Then sColumns(i) = ini("Column" & i)
            sColumnNicks(i) = If(ini.ContainsKey("Nick" & i), ini("Nick" & i), sColumns(i))
            iCheckedColumns(i) = If(ini.ContainsKey("Checked" & i), CInt(ini("Checked" & i)), 1)
            iColumnsWidth(i) = If(ini.ContainsKey("Width" & i), CInt(ini("Width" & i)), 100)
        Next
        ' ID stays checked: Delete, Edit and the report take column 0 as the ID.
        iCheckedColumns(0) = 1
        If ini.ContainsKey("FontName") Then sFontName = ini("FontName")
        If ini.ContainsKey("FontSize") Then sngFontSize = CSng(ini("FontSize"))
        If ini.ContainsKey("FontStyle") Then iFontStyle = CType(CInt(ini("FontStyle")), FontStyle)
        If ini.ContainsKey("AlternateColor") Then clrAlternate = Color.FromArgb(CInt(ini("AlternateColor")))
    End Sub

    Public Sub PrintINI()
        Dim sw As New IO.StreamWriter(sIniPath)
        For i As Integer = 0 To 19
            sw.WriteLine("Column" & i & "=" & sColumns(i))
            sw.WriteLine("Nick" & i & "=" & sColumnNicks(i))
            sw.WriteLine("Checked" & i & "=" & iCheckedColumns(i))
            sw.WriteLine("Width" & i & "=" & iColumnsWidth(i))
        Next
        sw.WriteLine("FontName=" & sFontName)
        sw.WriteLine("FontSize=" & sngFontSize)
        sw.WriteLine("FontStyle=" & CInt(iFontStyle))
        sw.WriteLine("AlternateColor=" & clrAlternate.ToArgb())
        sw.Close()
    End Sub

    Public Function GetColumns() As String()
        Return sColumns
    End Function

    Public Function GetColumnNicks() As String()
        Return sColumnNicks
    End Function

    Public Function GetCheckedColumns() As Integer()
        Return iCheckedColumns
    End Function

    ''' <summary>
    ''' A copy, so frmOptions edits its own widths until they are saved.
    ''' </summary>
    Public Function GetColumnsWidth() As Integer()
        Return CType(iColumnsWidth.Clone(), Integer())
    End Function

    ''' <summary>
    ''' The setters of columns, aliases and checks take frmOptions' 19 items, 0 to 18, for slots
    ''' 1 to 19.
    ''' </summary>
    Public Sub SetColumns(ByVal sNew() As String)
        Array.Copy(sNew, 0, sColumns, 1, 19)
    End Sub

    Public Sub SetColumnNicks(ByVal sNew() As String)
        Array.Copy(sNew, 0, sColumnNicks, 1, 19)
    End Sub

    Public Sub SetCheckedColumns(ByVal iNew() As Integer)
        Array.Copy(iNew, 0, iCheckedColumns, 1, 19)
    End Sub

    Public Sub SetColumnsWidth(ByVal iNew() As Integer)
        Array.Copy(iNew, iColumnsWidth, 20)
    End Sub

    ''' <summary>
    ''' The slot whose alias (bByColumn False) or column name (True) is sName; -1 where none.
    ''' </summary>
    Public Function GetIndexByName(ByVal sName As String, ByVal bByColumn As Boolean) As Integer
        Return Array.IndexOf(If(bByColumn, sColumns, sColumnNicks), sName)
    End Function

    Public Function GetFontName() As String
        Return sFontName
    End Function

    Public Sub SetFontName(ByVal sName As String)
        sFontName = sName
    End Sub

    Public Function GetFontSize() As Single
        Return sngFontSize
    End Function

    Public Sub SetFontSize(ByVal sngSize As Single)
        sngFontSize = sngSize
    End Sub

    Public Function GetFontStyle() As FontStyle
        Return iFontStyle
    End Function

    Public Sub SetFontStyle(ByVal iStyle As FontStyle)
        iFontStyle = iStyle
    End Sub

    Public Function GetFont() As Font
        Return New Font(sFontName, sngFontSize, iFontStyle)
    End Function

    Public Function GetAlternateColor() As Color
        Return clrAlternate
    End Function

    Public Sub SetAlternateColor(ByVal clrNew As Color)
        clrAlternate = clrNew
    End Sub

End Class
