' Loads rows from PhoneBook.mdb in the startup folder into the DG1 grid, and lets the user filter,
' search, delete, add, edit and print them. Each load builds a fresh adapter, command builder and
' DataSet on the shared fields cn, da, cb and ds, then binds ds to DG1. Later handlers read
' ds.Tables(0) and DG1.CaptionText to tell whether Book or Special is shown. ButtonSort builds the
' Book query from DB's checked columns and the letter in sButton, and must run before ColEdit,
' which rebuilds the grid's column style from the new ds. iRowCount marks the last loaded row, so
' btnUpdate's fallback inserts only rows added in the grid since then.
Imports System.Data.OleDb

Public Class frmBook

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Held WithEvents so that closing the options form or the Card form can reload the grid
    ''' through frmOpt_Closed and frmEdit_Closed.
    ''' </summary>
    Private WithEvents frmOpt As System.Windows.Forms.Form
    Private WithEvents frmEdit As Card

    ''' <summary>
    ''' Holds entries of the form column as "nick", separated by commas, built by ButtonSort and
    ''' reused whenever Book is reloaded after a delete, insert or search.
    ''' </summary>
    Private sColumnsToSelect As String = ""
    Dim cn As OleDbConnection
    Dim da As OleDbDataAdapter
    Dim cb As OleDbCommandBuilder
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the text of the last letter button clicked. "All" or an empty value means no LastName
    ''' filter; any other value is used as a LIKE prefix. Because it starts as "A", the first load
    ''' shows only last names beginning with A.
    ''' </summary>
    Dim sButton As String = "A"
    Dim ts1 As DataGridTableStyle
    Dim TextCol As DataGridTextBoxColumn
    ''' <summary>
    ''' Holds the first-column value of the row under the last mouse-down, or -1 until a row has
    ''' been hit.
    ''' </summary>
    Dim iIDClicked As Integer = -1
    ''' <summary>
    ''' Holds the last window state that was not Minimized, so the tray Show item can restore it
    ''' after the form was hidden.
    ''' </summary>
    Dim iWinState As Integer = 0
    ''' <summary>
    ''' Holds the index of the last row loaded from the database, so 0 rows gives -1. It marks where
    ''' btnUpdate's insert loop starts.
    ''' </summary>
    Dim iRowCount As Integer = 0

    ''' <summary>
    ''' Supplies the column list, column flags, nicknames, widths, font and alternate row colour. It
    ''' is replaced after the options form closes so that changed settings are read again.
    ''' </summary>
    Dim DB As New DBParam

    ''' <summary>
    ''' Entry point: runs the application with this form as the main window.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New frmBook)
    End Sub

    ' Add new columns, paint every other row

    Private Sub ColEdit()
        ' Builds one table style for the table now in ds. On Error Resume Next lets a failing
        ' column step be skipped, and the loop carries on with the next statement.
        On Error Resume Next
        ts1 = New DataGridTableStyle
        ts1.MappingName = ds.Tables(0).TableName
        DG1.Font = DB.GetFont()
        DG1.AlternatingBackColor = DB.GetAlternateColor()
        ts1.AlternatingBackColor = DB.GetAlternateColor()
        Dim sCol As String
        cmbFind.Items.Clear()
        For iCol As Integer = 0 To ds.Tables(0).Columns.Count - 1

            TextCol = New DataGridTextBoxColumn
            sCol = ds.Tables(0).Columns(iCol).ColumnName
            ' A name that starts with a double quote loses its first and last characters before it
            ' goes into cmbFind. The grid mapping keeps the raw name.
            If sCol.StartsWith("""") Then sCol = sCol.Substring(1, sCol.Length - 2)
            TextCol.MappingName = ds.Tables(0).Columns(iCol).ColumnName 'set data source
            ' ID is never offered as a search column.
            If sCol <> "ID" Then cmbFind.Items.Add(sCol)
            If ds.Tables(0).TableName = "Book" Then
                ' Book widths come from DB's width array, at the index that GetIndexByName returns
                ' for this column. Other tables get fixed widths for their first three columns and
                ' the default width after that.
                Dim A As Integer = DB.GetIndexByName(ds.Tables(0).Columns(iCol).ColumnName, False)
                TextCol.Width = DB.GetColumnsWidth()(A)
            Else
                If iCol = 0 Then
                    TextCol.Width = 120
                End If
                If iCol = 1 Then
                    TextCol.Width = 100
                End If
                If iCol = 2 Then
                    TextCol.Width = 200
                End If
            End If
            TextCol.HeaderText = ds.Tables(0).Columns(iCol).ColumnName
            ' Double-clicking a cell's edit box opens Card for the ID stored in iIDClicked.
            AddHandler TextCol.TextBox.DoubleClick, AddressOf TextBoxDoubleClickHandler
            ts1.GridColumnStyles.Add(TextCol)
        Next

        ' The old styles are cleared first, so only this new style maps the table name.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(ts1)

    End Sub

    Private Sub TextBoxDoubleClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' -1 means no row has been clicked yet, so no card is opened.
        If iIDClicked = -1 Then Return
        frmEdit = New Card
        frmEdit.txtID.Text = CStr(iIDClicked)
        frmEdit.ShowDialog(Me)
    End Sub

    Private Sub ButtonSort()
        sColumnsToSelect = ""
        ' Scans the 20 settings slots. A slot is included when its flag is 1. For example, with
        ' slots 0 and 2 checked, the list reads col0 as "nick0", col2 as "nick2".
        For a As Integer = 0 To 19
            If DB.GetCheckedColumns()(a) = 1 Then
                If sColumnsToSelect = "" Then
                    sColumnsToSelect = DB.GetColumns()(a) & " as """ & DB.GetColumnNicks()(a) & """"
                Else
                    sColumnsToSelect &= ", " & DB.GetColumns()(a) & " as """ & DB.GetColumnNicks()(a) & """"
                End If
            End If
        Next
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
            cn.Open()

            ' "All" or an empty value loads every Book row. A letter such as "B" adds LastName
            ' LIKE 'B%'.
            If sButton = "All" Or sButton = "" Then
                da = New OleDbDataAdapter("select " & sColumnsToSelect & " from Book", cn)
            Else
                da = New OleDbDataAdapter("select " & sColumnsToSelect & " from Book where LastName LIKE '" & sButton & "%'", cn)
            End If

            cb = New OleDbCommandBuilder(da)
            ds = New DataSet
            ' The table is named "Book" so that ColEdit's name test and the SetDataBinding member
            ' match it.
            da.Fill(ds, "Book")
            ' Index of the last row read from the database, or -1 for an empty result. btnUpdate's
            ' insert loop starts after this index.
            iRowCount = ds.Tables(0).Rows.Count - 1
            DG1.SetDataBinding(ds, "Book")
            DG1.CaptionText = "Book"
            ' These buttons are turned back on here because btnSpecial_Click disables New and
            ' Edit.
            btnFind.Enabled = True
            btnNew.Enabled = True
            btnEdit.Enabled = True
        Catch
            MessageBox.Show(Err.Description)
        Finally
            ' Only an open connection is closed here.
            If cn Is Nothing = False Then
                If cn.State > ConnectionState.Closed Then
                    cn.Close()
                End If
            End If
        End Try

    End Sub

    Private Sub btnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click, b2.Click, b3.Click, b4.Click, b6.Click, b5.Click, b8.Click, b9.Click, b20.Click, b10.Click, b11.Click, b12.Click, b13.Click, b15.Click, b14.Click, b16.Click, b17.Click, b18.Click, b19.Click, b7.Click, b21.Click, b22.Click, b23.Click, b24.Click, b25.Click, b26.Click, All.Click
        ' Every letter button and All share this handler, and the button's caption becomes the
        ' filter.
        With CType(sender, Button)
            sButton = .Text
        End With

        ' Order matters: ColEdit reads the ds that ButtonSort has just replaced.
        ButtonSort()
        ColEdit()
    End Sub


    Private Sub btnSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpecial.Click
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
            cn.Open()
            ' Special is always loaded with all of its columns. ColEdit then runs on it, and New
            ' and Edit stay disabled until ButtonSort runs again.
            da = New OleDbDataAdapter("select * from Special", cn)
            cb = New OleDbCommandBuilder(da)
            ds = New DataSet
            da.Fill(ds, "Special")
            iRowCount = ds.Tables(0).Rows.Count - 1
            DG1.SetDataBinding(ds, ds.Tables(0).TableName)
            DG1.CaptionText = "Special"
            ColEdit()
            btnNew.Enabled = False
            btnEdit.Enabled = False
        Catch
            MessageBox.Show(Err.Description)
        Finally
            If cn Is Nothing = False Then
                If cn.State > ConnectionState.Closed Then
                    cn.Close()
                End If
            End If
        End Try

    End Sub


    Function SelectedRow() As Integer
        ' Checks rows from 0 upward and returns the first selected index. It returns -1 when
        ' nothing is selected or the table is empty.
        Dim a As Integer = 0
        For a = 0 To ds.Tables(0).Rows.Count - 1
            If DG1.IsSelected(a) = True Then
                Return a
            End If
        Next

        Return -1
    End Function


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim iCurrentRow As Integer
        iCurrentRow = SelectedRow()

        If iCurrentRow = -1 Then
            MessageBox.Show("Select a row, please!", "PhoneBook", MessageBoxButtons.OK)
            Return
        End If

        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
            cn.Open()
            Dim cmd As OleDbCommand
            Dim sQuery As String

            ' Book rows are deleted by ID. Other tables are deleted by their first column. In both
            ' cases the key value is read from grid column 0 of the selected row.
            If ds.Tables(0).TableName = "Book" Then
                sQuery = "DELETE FROM Book where ID=?"
            Else
                sQuery = "DELETE FROM " & ds.Tables(0).TableName & " where " & ds.Tables(0).Columns(0).ColumnName & "= ?"
            End If

            cmd = cn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = sQuery
            cmd.Parameters.AddWithValue("?", DG1.Item(iCurrentRow, 0))
            cmd.ExecuteNonQuery()
            ' After the delete, the view named in the caption is reloaded with the saved column
            ' list and letter filter. Fill is given the caption as the table name, so later
            ' Book/Special tests still work.
            If DG1.CaptionText = "Book" Then
                If sButton = "All" Or sButton = "" Then
                    da = New OleDbDataAdapter("select " & sColumnsToSelect & " from Book", cn)
                Else
                    da = New OleDbDataAdapter("select " & sColumnsToSelect & " from Book where LastName LIKE '" & sButton & "%'", cn)
                End If
            Else
                da = New OleDbDataAdapter("select * from Special", cn)
            End If
            cb = New OleDbCommandBuilder(da)
            ds = New DataSet
            da.Fill(ds, DG1.CaptionText)
            iRowCount = ds.Tables(0).Rows.Count - 1

            DG1.SetDataBinding(ds, ds.Tables(0).TableName)
        Catch
            MessageBox.Show(Err.Description)
        Finally
            If cn Is Nothing = False Then
                If cn.State > ConnectionState.Closed Then
                    cn.Close()
                End If
            End If
        End Try

    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Try
            ' First tries the adapter's own update through the command builder. If that throws for
            ' any reason, the fallback below inserts the new rows one by one.
            da.Update(ds.Tables(0))
            DG1.SetDataBinding(ds, ds.Tables(0).TableName)
            DG1.CaptionText = ds.Tables(0).TableName
        Catch
            Try
                Dim iEndCol, a, b As Integer
                Dim sCol As String = ""
                Dim sComma, sValues, sQuery As String
                sValues = ""
                sQuery = ""
                cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
                cn.Open()

                ' Rows after iRowCount are the rows appended in the grid since the last load. For
                ' example, iRowCount 4 with 7 rows now inserts rows 5 and 6.
                For a = iRowCount + 1 To ds.Tables(0).Rows.Count - 1
                    sValues = ""
                    sCol = ""
                    Dim aValues As New List(Of Object)
                    If DG1.CaptionText = "Book" Then
                        ' Book rows copy every grid column; Special rows copy columns 0 to 2.
                        iEndCol = ds.Tables(0).Columns.Count - 1
                    Else
                        iEndCol = 2
                    End If

                    For b = 0 To iEndCol
                        ' Null cells are left out of both the column list and the values. Each
                        ' non-null cell adds one ? and one parameter in the same order, because
                        ' OleDb binds ? placeholders by position.
                        If IsDBNull(DG1.Item(a, b)) = False Then
                            If sValues <> "" Then
                                sComma = ", "
                            Else
                                sComma = ""
                            End If
                            sValues &= sComma & "?"
                            aValues.Add(DG1.Item(a, b))
                            sCol &= sComma & ds.Tables(0).Columns(b).ColumnName & " "
                        End If
                    Next
                    sQuery = "INSERT INTO " & ds.Tables(0).TableName & " (" & sCol & ") values (" & sValues & ");"
                    Dim cmd As OleDbCommand = New OleDbCommand(sQuery, cn)
                    For Each oValue As Object In aValues
                        cmd.Parameters.AddWithValue("?", oValue)
                    Next
                    cmd.ExecuteNonQuery()
                Next
                ' After a completed For loop, a is one past its end value. Rows 5 to 6 end with a
                ' = 7, so iRowCount becomes 6. With no new rows, it stays unchanged.
                iRowCount = a - 1

                ' Reloads the shown table with the same filter, so the grid reflects what the
                ' database now holds.
                If DG1.CaptionText = "Book" Then
                    If sButton = "All" Or sButton = "" Then
                        da = New OleDbDataAdapter("select " & sColumnsToSelect & " from Book", cn)
                    Else
                        da = New OleDbDataAdapter("select " & sColumnsToSelect & " from " & ds.Tables(0).TableName & " where LastName LIKE '" & sButton & "%'", cn)
                    End If
                Else
                    da = New OleDbDataAdapter("select * from Special", cn)
                End If
                cb = New OleDbCommandBuilder(da)
                ds = New DataSet
                da.Fill(ds, DG1.CaptionText)
                DG1.SetDataBinding(ds, ds.Tables(0).TableName)
                DG1.CaptionText = ds.Tables(0).TableName
            Catch
                MessageBox.Show(Err.Description)
            Finally
                If cn Is Nothing = False Then
                    If cn.State > ConnectionState.Closed Then
                        cn.Close()
                    End If
                End If
            End Try
        End Try
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click

        ' Opened without blocking this form. Its Closed event reloads the settings and the grid.
        frmOpt = New frmOptions
        frmOpt.Show()
    End Sub

    Private Sub frmBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs the first load with sButton "A". The tray handlers are attached by index, so the
        ' Show and Exit items must be added in this order.
        ButtonSort()
        ColEdit()
        NotifyMenu.MenuItems.Add("Show")
        NotifyMenu.MenuItems.Add("Exit")
        AddHandler NotifyMenu.MenuItems(0).Click, AddressOf Me.NotifyMenuOpen
        AddHandler NotifyMenu.MenuItems(1).Click, AddressOf Me.NotifyMenuClose
    End Sub

    Private Sub NotifyMenuClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub NotifyMenuOpen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Brings the form back from the hidden state set by the Resize handler, using the saved
        ' window state.
        Me.Show()
        Me.WindowState = CType(iWinState, FormWindowState)
    End Sub

    Private Sub frmOpt_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmOpt.Closed
        ' A new DBParam re-reads the settings, then the query and the column style are rebuilt
        ' from them.
        DB = New DBParam
        ButtonSort()
        ColEdit()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        frmEdit = New Card
        ' Acts only while Book is shown. The ID is read from the first column of the ds row at the
        ' selected index.
        If ds.Tables(0).TableName = "Book" Then
            Try
                Dim a As Integer
                a = SelectedRow()
                If a = -1 Then
                    MessageBox.Show("Select a row, please!", "PhoneBook", MessageBoxButtons.OK)
                    Return
                End If
                frmEdit.txtID.Text = CStr(ds.Tables(0).Rows(a)(0))
                frmEdit.ShowDialog(Me)
            Catch
                MessageBox.Show(Err.Description)
            End Try
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        frmEdit = New Card
        ' Opened without blocking this form. Closing it triggers frmEdit_Closed, which reloads the
        ' data.
        frmEdit.Show()
    End Sub
    Private Sub frmEdit_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmEdit.Closed
        ' Reloads the rows with the current columns and filter. The existing column style is kept.
        ButtonSort()
    End Sub

    Private Sub DG1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG1.MouseDown
        ' If the hit test or the Integer conversion fails, for example below the last row, the
        ' assignment is skipped and iIDClicked keeps its previous value.
        On Error Resume Next
        Dim hti As DataGrid.HitTestInfo = DG1.HitTest(e.X, e.Y)
        iIDClicked = CInt(DG1.Item(hti.Row, 0))
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        Try
            Dim sColumns As String
            Dim sTable As String
            ' The search runs on the table named in the caption. Book uses the configured column
            ' list, and Special uses all columns.
            If DG1.CaptionText = "Special" Then
                sColumns = " * "
                sTable = "Special"
            Else
                sColumns = sColumnsToSelect
                sTable = "Book"
            End If

            If cmbFind.Text = "" Then
                MessageBox.Show("Select a Column from the Box, Please!", "PhoneBook")
                cmbFind.Select()
                Return
            End If
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
            cn.Open()
            If txtFind.Text <> "" Then
                ' Brackets quote the chosen column name, with any ] removed so it stays one
                ' identifier. The search text is a prefix parameter, so "Sm" matches "Smith".
                da = New OleDbDataAdapter("select " & sColumns & " from " & sTable & " where [" & cmbFind.Text.Replace("]", "") & "] LIKE ?", cn)
                da.SelectCommand.Parameters.AddWithValue("?", txtFind.Text & "%")
            Else
                ' When the search text is empty, the query uses NOT LIKE '%' in place of a prefix
                ' match.
                da = New OleDbDataAdapter("select " & sColumns & " from " & sTable & " where [" & cmbFind.Text.Replace("]", "") & "] NOT LIKE '%'", cn)
            End If
            cb = New OleDbCommandBuilder(da)
            ds = New DataSet
            da.Fill(ds, sTable)
            iRowCount = ds.Tables(0).Rows.Count - 1
            DG1.SetDataBinding(ds, sTable)
            DG1.CaptionText = sTable
            ColEdit()

        Catch
            MessageBox.Show(Err.Description)
        Finally
            If cn Is Nothing = False Then
                If cn.State > ConnectionState.Closed Then
                    cn.Close()
                End If
            End If
        End Try

    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim frmA As New frmAbout
        frmA.Show()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        On Error Resume Next
        Dim iStartCol As Integer

        Dim report As New TabularReport
        ' An empty table produces no report.
        If ds.Tables(0).Rows.Count < 1 Then Return
        ' For Book, grid column 0 is left out of the report. Special prints from column 0.
        If ds.Tables(0).TableName = "Book" Then
            iStartCol = 1
        Else
            iStartCol = 0
        End If

        report.ClearColumns()
        Dim a As Integer
        For a = iStartCol To ds.Tables(0).Columns.Count - 1
            Dim colinfo As New ColumnInformation(ds.Tables(0).Columns(a).ColumnName, 1.5!, StringAlignment.Near)
            report.AddColumn(colinfo)
        Next
        report.DataView = ds.Tables(0).DefaultView
        report.HeaderHeight = 0.5!
        report.FooterHeight = 0.3!
        report.DetailFont = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
        report.DetailBrush = Brushes.Black
        report.DocumentName = "PhoneBook Report"
        ' The preview dialog shows the report and prints it from there.
        PPDlg.Document = report
        PPDlg.Icon = Me.Icon
        PPDlg.ShowDialog()

    End Sub

    Private Sub frmBook_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Minimizing hides the window, leaving the tray menu as the way back. Any other state is
        ' saved for NotifyMenuOpen to restore.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        Else
            iWinState = Me.WindowState
        End If
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        ' Pressing Enter in the search box runs the same search as the Find button.
        If e.KeyValue = Keys.Enter Then
            btnFind.PerformClick()
        End If
    End Sub

End Class
