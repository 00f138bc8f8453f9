''' <summary>
''' Options dialog for the phone book grid: the user picks the grid font, the alternating row colour
''' and, for 19 columns, visibility, order, alias and width, and sees the result on a DataGrid
''' filled from PhoneBook.mdb. On load it fills the font list and the grid, then copies the stored
''' settings from the DBParam object into the controls. The font controls all rebuild the grid font
''' through SetFont. Columns live only as "Name [Alias]" text in a checked list; the up, down and
''' alias handlers edit that text, and btnOK parses it back into name, alias and check arrays and
''' saves them with the width array through DB and PrintINI.
''' </summary>
Public Class frmOptions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim cn As OleDb.OleDbConnection
    Dim da As OleDb.OleDbDataAdapter
    Dim ds As New DataSet
    Dim sStyle As String
    ''' <summary>
    ''' All settings are read from and written back to this object; nothing is stored until btnOK
    ''' calls its setters.
    ''' </summary>
    Dim DB As New DBParam
    ''' <summary>
    ''' Read once when the form is built and indexed 1 to 19, so list item k uses entry k+1;
    ''' btnSetNick edits it and btnOK saves the whole array.
    ''' </summary>
    Dim iColWidth() As Integer = DB.GetColumnsWidth()

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failing step is skipped, so the form still opens with whatever loaded.
        On Error Resume Next
        ' Setting Checked here raises rbRegular_CheckedChanged, which calls SetFont before any
        ' stored settings are loaded.
        If rbRegular.Checked = False And rbBold.Checked = False And rbItalic.Checked = False Then rbRegular.Checked = True
        Call FillFonts()
        Call FillGrid()
        Call LoadParams()
    End Sub

    Private Sub LoadParams()
        Dim i As Integer
        Dim newCol As String

        ' Setting the radio buttons below can raise their CheckedChanged handlers, which replace
        ' this font with one built from the controls.
        DG1.AlternatingBackColor = DB.GetAlternateColor
        DG1.Font = DB.GetFont
        If DB.GetFontStyle = FontStyle.Regular Then
            rbRegular.Checked = True
        ElseIf DB.GetFontStyle = FontStyle.Bold Then
            rbBold.Checked = True
        ElseIf DB.GetFontStyle = FontStyle.Italic Then
            rbItalic.Checked = True
        End If
        txtFontSize.Text = DB.GetFontSize
        cmbFont.Text = DB.GetFontName
        lstColumns.Items.Clear()
        ' The stored arrays are read at 1 to 19 while list items are 0 to 18.
        For i = 1 To 19
            newCol = DB.GetColumns()(i)
            ' Only an alias that is set and differs from the name is shown, as "Name [Alias]".
            If newCol <> DB.GetColumnNicks()(i) And DB.GetColumnNicks()(i) <> "" Then newCol = newCol & " [" & DB.GetColumnNicks()(i) & "]"
            ' Only the value 1 counts as checked, matching the Checked value btnOK stores.
            If DB.GetCheckedColumns()(i) = 1 Then
                lstColumns.Items.Add(newCol, True)
            Else
                lstColumns.Items.Add(newCol, False)
            End If
        Next
    End Sub

    Private Sub FillFonts()
        Dim i As Integer
        Dim ar() As Drawing.FontFamily
        ar = Drawing.FontFamily.Families
        ' Sized to the family count so every installed family name is added in one AddRange call.
        Dim n(ar.Length - 1) As String
        For i = 0 To ar.Length - 1
            n(i) = ar(i).Name
        Next
        cmbFont.Items.AddRange(n)
    End Sub

    Private Sub FillGrid()
        ' The grid shows every row of the Sample table so font and colour changes are seen on real
        ' data.
        cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
        cn.Open()
        da = New OleDb.OleDbDataAdapter("select * from Sample", cn)
        da.Fill(ds, "Book")
        DG1.DataSource = ds.Tables("Book")
        cn.Close()
    End Sub

    ''' <summary>
    ''' Name comes from the combo box and size from the up-down control, rounded by CInt, so 9.6
    ''' gives 10; the style is taken from the first checked button in the order Bold, Italic,
    ''' Regular.
    ''' </summary>
    Private Sub SetFont()
        Dim newFont As Font
        If rbBold.Checked Then
            newFont = New Font(cmbFont.Text, CInt(txtFontSize.Value), FontStyle.Bold)
        ElseIf rbItalic.Checked Then
            newFont = New Font(cmbFont.Text, CInt(txtFontSize.Value), FontStyle.Italic)
        ElseIf rbRegular.Checked Then
            newFont = New Font(cmbFont.Text, CInt(txtFontSize.Value), FontStyle.Regular)
        End If
        DG1.Font = newFont
        DG1.Refresh()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub rbRegular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRegular.CheckedChanged
        ' CheckedChanged fires both for the button losing its check and the one gaining it, so one
        ' click can run SetFont twice; each run reads the current state.
        sStyle = "Regular"
        Call SetFont()
    End Sub

    Private Sub rbBold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBold.CheckedChanged
        sStyle = "Bold"
        Call SetFont()
    End Sub

    Private Sub rbItalic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbItalic.CheckedChanged
        sStyle = "Italic"
        Call SetFont()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        On Error Resume Next
        Dim i As Integer
        Dim iStart As Integer
        Dim iNickLen As Integer
        Dim fullCol As String
        Dim newCol() As String = New String(18) {}
        Dim nickCol() As String = New String(18) {}
        Dim newColWidth() As Integer = New Integer(18) {}
        Dim checkCol() As Integer = New Integer(18) {}

        ' Values are taken from the grid's font rather than the controls, so what is stored is
        ' what the preview shows.
        DB.SetAlternateColor(DG1.AlternatingBackColor)
        DB.SetFontName(DG1.Font.FontFamily.Name)
        DB.SetFontSize(DG1.Font.Size)
        DB.SetFontStyle(DG1.Font.Style)
        For i = 0 To 18
            fullCol = lstColumns.Items.Item(i)
            ' InStr is 1-based: for "Phone [Tel]" iStart is 7, the name is Substring(0, 6) trimmed
            ' to "Phone", and iNickLen is (11 - 7) - 1 = 3, so Substring(7, 3) gives "Tel".
            iStart = InStr(fullCol, "[")
            If iStart > 0 Then
                newCol(i) = fullCol.Substring(0, iStart - 1).Trim
                iNickLen = (fullCol.Length - iStart) - 1
                nickCol(i) = fullCol.Substring(iStart, iNickLen)
            Else
                newCol(i) = fullCol
                ' With no alias the alias equals the name, which LoadParams treats as no alias.
                nickCol(i) = fullCol
            End If
            ' CheckState converts to Unchecked 0, Checked 1 and Indeterminate 2.
            checkCol(i) = lstColumns.GetItemCheckState(i)
        Next
        DB.SetColumns(newCol)
        DB.SetColumnNicks(nickCol)
        DB.SetCheckedColumns(checkCol)
        ' Widths entered with btnSetNick are saved only here, so Cancel discards them.
        DB.SetColumnsWidth(iColWidth)
        DB.PrintINI()
        Me.Close()
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        If clrDlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        DG1.AlternatingBackColor = clrDlg.Color
    End Sub

    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFont.SelectedIndexChanged
        Call SetFont()
    End Sub

    Private Sub txtFontSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFontSize.ValueChanged
        Call SetFont()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim buffer As String
        Dim btmp, bOther As Boolean
        Dim i As Integer
        ' The loop stops at the first selected item; with none selected i ends at 19.
        For i = 0 To 18
            If Me.lstColumns.GetSelected(i) = True Then Exit For
        Next
        If i > 18 Then i = 0
        ' The first item, or none, cannot move further up.
        If i > 0 Then
            ' Moving item text does not move its check mark, so the check states are swapped as
            ' well, both read before the move. A CheckState that is not Unchecked becomes True.
            btmp = lstColumns.GetItemCheckState(i)
            bOther = lstColumns.GetItemCheckState(i - 1)
            buffer = Me.lstColumns.Items.Item(i)
            Me.lstColumns.Items.Item(i) = Me.lstColumns.Items.Item(i - 1)
            Me.lstColumns.Items.Item(i - 1) = buffer
            lstColumns.SetItemChecked(i, bOther)
            lstColumns.SetItemChecked(i - 1, btmp)
            lstColumns.SetSelected(i - 1, True)
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim buffer As String
        Dim btmp, bOther As Boolean
        Dim i As Integer
        For i = 0 To 18
            If Me.lstColumns.GetSelected(i) = True Then Exit For
        Next
        ' With nothing selected the loop leaves i at 19, which is pulled back to 18 so no move
        ' happens.
        If i > 18 Then i = 18
        ' The last item, or none, cannot move further down.
        If i < 18 Then
            btmp = lstColumns.GetItemCheckState(i)
            bOther = lstColumns.GetItemCheckState(i + 1)
            buffer = Me.lstColumns.Items.Item(i)
            Me.lstColumns.Items.Item(i) = Me.lstColumns.Items.Item(i + 1)
            Me.lstColumns.Items.Item(i + 1) = buffer
            lstColumns.SetItemChecked(i, bOther)
            lstColumns.SetItemChecked(i + 1, btmp)
            lstColumns.SetSelected(i + 1, True)
        End If
    End Sub

    Private Sub btnSetNick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNick.Click
        Dim i As Integer
        Dim iStart As Integer
        Dim fullCol As String
        For i = 0 To 18
            fullCol = CType(lstColumns.Items.Item(i), String)
            If lstColumns.GetSelected(i) = True Then
                ' Mono keeps a check mark with the item's old text, so it is set again on the new one.
                Dim bChecked As Boolean = lstColumns.GetItemChecked(i)
                ' An empty alias box strips any bracket part; otherwise the old alias is replaced,
                ' so "Phone [Tel]" with "Mobile" becomes "Phone [Mobile]".
                If txtNick.Text <> "" Then
                    iStart = InStr(fullCol, "[")
                    If iStart > 0 Then
                        lstColumns.Items.Item(i) = fullCol.Substring(0, iStart - 1).Trim & " [" & txtNick.Text & "]"
                    Else
                        lstColumns.Items.Item(i) = fullCol.Trim & " [" & txtNick.Text & "]"
                    End If
                Else
                    iStart = InStr(fullCol, "[")
                    If iStart > 0 Then
                        lstColumns.Items.Item(i) = fullCol.Substring(0, iStart - 1).Trim
                    Else
                        lstColumns.Items.Item(i) = fullCol.Trim
                    End If
                End If
                lstColumns.SetItemChecked(i, bChecked)
                ' The width box applies to the same selected column, stored at i+1 to match the
                ' 1-based array.
                iColWidth(i + 1) = txtWidth.Text
                txtNick.Text = ""
                Exit For
            End If
        Next

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Only the settings file is removed; the dialog then closes through Cancel, so no save
        ' writes it again here.
        If MessageBox.Show("Are You want to reset all Table Grid setting?", "Warning!", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            If System.IO.File.Exists(Application.StartupPath & "\PhoneBook.ini") Then
                System.IO.File.Delete(Application.StartupPath & "\PhoneBook.ini")
            End If
            btnCancel.PerformClick()
        End If
    End Sub

    Private Sub lstColumns_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstColumns.MouseDown
        Dim i As Integer
        ' Each selected item overwrites the box, and the width shown is the stored one from DB,
        ' not an unsaved value in iColWidth.
        For i = 0 To lstColumns.Items.Count - 1
            If lstColumns.GetSelected(i) = True Then
                txtWidth.Text = DB.GetColumnsWidth()(i + 1)
            End If
        Next
    End Sub
End Class
