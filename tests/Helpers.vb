Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>
''' Each test starts from a fresh database and no PhoneBook.ini, in this exe's folder, which is the
''' program's Application.StartupPath here; the forms it opened are closed afterwards.
''' </summary>
Public MustInherit Class FormTest
    Protected Shared ReadOnly DbFile As String = Path.Combine(Application.StartupPath, "PhoneBook.mdb")
    Protected Shared ReadOnly IniFile As String = Path.Combine(Application.StartupPath, "PhoneBook.ini")

    <SetUp()> Public Sub FreshStart()
        File.Delete(DbFile)
        File.Delete(IniFile)
        Using cn As New SqliteConnection("Data Source=" & DbFile)
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.ChangeExtension(DbFile, ".sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <TearDown()> Public Sub CloseForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Runs SQL on the database file itself; values fill @p0, @p1 ... in order.
    ''' </summary>
    Protected Shared Function Query(ByVal sSql As String, ByVal ParamArray values() As Object) As DataTable
        Using cn As New SqliteConnection("Data Source=" & DbFile)
            Dim da As New SqliteDataAdapter(sSql, cn)
            For i As Integer = 0 To values.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    Protected Shared Sub AddContact(ByVal sLast As String, ByVal sFirst As String, Optional ByVal sPhone As String = Nothing)
        Query("insert into Book (LastName, FirstName, HomePhone1) values (@p0, @p1, @p2)", sLast, sFirst, sPhone)
    End Sub

    Protected Shared Function OpenBook() As frmBook
        Dim f As New frmBook
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' The grid's bound rows, column by column name.
    ''' </summary>
    Protected Shared Function Listed(ByVal f As frmBook, ByVal sColumn As String) As List(Of String)
        Dim dt As DataTable = CType(f.DG1.DataSource, DataSet).Tables(f.DG1.DataMember)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(If(IsDBNull(r(sColumn)), "", r(sColumn)))).ToList()
    End Function

    ''' <summary>
    ''' Runs click; the first modal form that opens meanwhile is handed to handler. Returns that
    ''' form's message (for a MessageBox) or its Text, or Nothing when none opened.
    ''' </summary>
    Protected Shared Function Modal(ByVal click As Action, Optional ByVal handler As Action(Of Form) = Nothing) As String
        Dim sSeen As String = Nothing
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
                               If dlg Is Nothing Then Return
                               t.Stop()
                               Dim msg As FieldInfo = dlg.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                               sSeen = If(msg Is Nothing, dlg.Text, CStr(msg.GetValue(dlg)))
                               If handler Is Nothing Then dlg.Close() Else handler(dlg)
                           End Sub
        t.Start()
        click()
        t.Stop()
        Application.DoEvents()
        Return sSeen
    End Function

    ''' <summary>
    ''' Raises a control's event as a user's key, mouse or click would, through its On... method.
    ''' </summary>
    Protected Shared Sub Raise(ByVal c As Control, ByVal sMethod As String, ByVal e As EventArgs)
        c.GetType().GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Answers an open MessageBox with the button of that text.
    ''' </summary>
    Protected Shared Sub Answer(ByVal dlg As Form, ByVal sButton As String)
        dlg.Controls.OfType(Of Button).First(Function(b) b.Text = sButton).PerformClick()
    End Sub

    ''' <summary>
    ''' Types a file name into an open file dialog and presses its Open or Save button.
    ''' </summary>
    Protected Shared Sub ChooseFile(ByVal fd As FileDialog, ByVal sFile As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(fd), ComboBox).Text = sFile
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(fd), Button).PerformClick()
    End Sub
End Class
