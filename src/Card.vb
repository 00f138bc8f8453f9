''' <summary>
''' A Windows form for viewing, editing and adding one row of the Book table in the PhoneBook.mdb
''' Access file beside the executable, including a stored picture. When txtID holds an ID on load,
''' that row is read into the text boxes and picture box, and the labels get display names from
''' DBParam. OK writes the fields back with a parameterized update, or with an insert when txtID is
''' empty, then stores the picture through SavePct as a separate statement. The handlers share the
''' connection, command and DataSet fields, and SetTxtBoxes must fill the control arrays before any
''' loop that indexes them.
''' </summary>
Public Class Card

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each handler opens a fresh connection in this field and closes it in its Finally or Catch.
    ''' </summary>
    Private cn As OleDb.OleDbConnection
    Private da As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Fill adds rows to the "Book" table in this set, and OpenPicture reads Rows(0) of its first
    ''' table, so the set must be filled before a picture is shown.
    ''' </summary>
    Private ds As New DataSet
    Private cmd As OleDb.OleDbCommand

    ''' <summary>
    ''' Order must match txtFields and lblFields index for index: column i is read into, and
    ''' saved from, text box i. Reordering one array without the others swaps fields.
    ''' </summary>
    Private sColumnNames() As String = {"Cellular", _
                                        "City", _
                                        "Country", _
                                        "Description", _
                                        "Email", _
                                        "FirstName", _
                                        "HomeFax", _
                                        "HomePage", _
                                        "HomePhone1", _
                                        "HomePhone2", _
                                        "HomePhone3", _
                                        "State_Province", _
                                        "LastName", _
                                        "PostCode", _
                                        "StreetAddress", _
                                        "WorkFax", _
                                        "WorkPhone1", _
                                        "WorkPhone2", _
                                        "WorkPhone3"}
    ''' <summary>
    ''' Sized 20 (indexes 0 to 19), but only 0 to 18 are assigned; every loop stops at 18, so slot
    ''' 19 stays Nothing and is never read.
    ''' </summary>
    Private txtFields(19) As TextBox
    Private lblFields(19) As Label
    ''' <summary>
    ''' Holds the path of the last image file loaded with btnLoadPct; btnSave declares its own local
    ''' of the same name.
    ''' </summary>
    Private sPath As String

    ''' <summary>
    ''' Ties each control to the column at the same index in sColumnNames. Load and OK both call it
    ''' before they index txtFields or lblFields.
    ''' </summary>
    Sub SetTxtBoxes()
        'Set text boxes into array
        txtFields(0) = txtCellular
        txtFields(1) = txtCity
        txtFields(2) = txtCountry
        txtFields(3) = txtDescription
        txtFields(4) = txtEmail
        txtFields(5) = txtFirstName
        txtFields(6) = txtHomeFax
        txtFields(7) = txtHomePage
        txtFields(8) = txtHomePhone1
        txtFields(9) = txtHomePhone2
        txtFields(10) = txtHomePhone3
        txtFields(11) = txtState
        txtFields(12) = txtLastName
        txtFields(13) = txtPostCode
        txtFields(14) = txtStreet
        txtFields(15) = txtWorkFax
        txtFields(16) = txtWorkPhone1
        txtFields(17) = txtWorkPhone2
        txtFields(18) = txtWorkPhone3

        'Set labels into array
        lblFields(0) = Cellular
        lblFields(1) = City
        lblFields(2) = Country
        lblFields(3) = Description
        lblFields(4) = Email
        lblFields(5) = FirstName
        lblFields(6) = HomeFax
        lblFields(7) = HomePage
        lblFields(8) = HomePhone1
        lblFields(9) = HomePhone2
        lblFields(10) = HomePhone3
        lblFields(11) = State_Province
        lblFields(12) = LastName
        lblFields(13) = PostCode
        lblFields(14) = StreetAddress
        lblFields(15) = WorkFax
        lblFields(16) = WorkPhone1
        lblFields(17) = WorkPhone2
        lblFields(18) = WorkPhone3
    End Sub


    Private Sub Card_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DB As New DBParam
        Dim i As Integer
        Dim j As Integer

        SetTxtBoxes()

        Try
            'Kiekvieno laukelio uzpildymas
            If txtID.Text <> "" Then
                ' The connection string points at PhoneBook.mdb in the startup folder, so the
                ' database must ship next to the executable.
                cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
                cn.Open()
                da = New OleDb.OleDbDataAdapter("select * from Book where ID=?", cn)
                ' A non-numeric ID makes CInt throw, and the Catch shows the message. The
                ' parameter name is for readability only, because OLE DB binds each ? by position.
                da.SelectCommand.Parameters.AddWithValue("@ID", CInt(txtID.Text))
                da.Fill(ds, "Book")
                For i = 0 To sColumnNames.Length - 1
                    ' Null columns leave the text box as the designer set it. If no row has this
                    ' ID, Rows(0) throws and only the error is shown.
                    If Not IsDBNull(ds.Tables(0).Rows(0)(sColumnNames(i))) Then
                        txtFields(i).Text = CStr(ds.Tables(0).Rows(0)(sColumnNames(i)))
                    End If
                Next

                'uzpildomas paveiksliuko laukelis
                OpenPicture()
            End If

            ' Uzpildomi laukeliu pavadinimai
            For i = 0 To 18
                ' The labels are named after their columns. Each label is matched against DBParam
                ' columns 1 to 19 and takes the nickname only when one differs from the column
                ' name.
                For j = 1 To 19
                    If lblFields(i).Name = DB.GetColumns(j) And lblFields(i).Name <> DB.GetColumnNicks(j) Then
                        lblFields(i).Text = DB.GetColumnNicks(j)
                    End If
                Next
            Next

        Catch ex As Exception
            MessageBox.Show(Err.Description)
        Finally
            ' State above Closed covers a connection left open when an exception skipped normal
            ' flow.
            If cn IsNot Nothing AndAlso cn.State > ConnectionState.Closed Then cn.Close()
        End Try

    End Sub

    Public Sub OpenPicture()
        ' Callers must have filled ds first. A null Picture column leaves whatever image is
        ' already shown.
        If IsDBNull(ds.Tables(0).Rows(0).Item("Picture")) = True Then Exit Sub   'Paveiksliuko uzdejimas

        Dim bArray() As Byte = CType(ds.Tables(0).Rows(0).Item("Picture"), Byte())
        Dim nStream As New System.IO.MemoryStream(bArray)

        Try
            ' The image reads from its stream for as long as it lives, so the stream stays open.
            pctBox1.Image = Image.FromStream(nStream)
        Catch
            ' The stream is closed only when decoding fails, and pctBox1 keeps its previous image.
            nStream.Close()
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim i As Integer
            Dim sSql As String
            Dim sSql2 As String
            Dim sValues As New List(Of String)
            SetTxtBoxes()


            If txtID.Text <> "" Then
                'Jeigu ID egzistuoja, daromas Update sakinys
                sSql = ""
                ' Update writes all 19 columns, including empty ones as "", giving "update Book
                ' set Cellular= ? ,City= ? ... where ID=?" with one value per ? in array order.
                For i = 0 To sColumnNames.Length - 1
                    If sSql = "" Then
                        sSql = sColumnNames(i) & "= ?"
                    Else
                        sSql = sSql & " ," & sColumnNames(i) & "= ?"
                    End If
                    sValues.Add(txtFields(i).Text)
                Next
                If sSql <> "" Then
                    sSql = "update Book set " & sSql & " where ID=?"
                End If
            Else
                'Jeigu ID neegzistuoja, daromas insert sakinys
                sSql = ""
                ' Insert lists only non-empty fields in array order. If just FirstName and Email
                ' are filled, the result is "insert into Book (Email, FirstName) values (?, ?)".
                ' With every field empty, sSql stays "" and no statement runs.
                For i = 0 To sColumnNames.Length - 1
                    If txtFields(i).Text <> "" Then
                        If sSql = "" Then
                            sSql = sColumnNames(i)
                            sSql2 = "?"
                        Else
                            sSql = sSql & ", " & sColumnNames(i)
                            sSql2 = sSql2 & ", ?"
                        End If
                        sValues.Add(txtFields(i).Text)
                    End If
                Next
                If sSql <> "" Then
                    sSql = "insert into Book (" & sSql & ") values (" & sSql2 & ")"
                End If
            End If

            'Sakinio vykdymas
            If sSql <> "" Then
                cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
                cn.Open()
                cmd = New OleDb.OleDbCommand(sSql, cn)
                For Each sValue As String In sValues
                    ' The names @p0, @p1… only keep parameters distinct. Values must be added in
                    ' the same order as the ? marks.
                    cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, sValue)
                Next
                ' ID is added after the 19 field values so it binds to the trailing "where ID=?".
                If txtID.Text <> "" Then cmd.Parameters.AddWithValue("@ID", CInt(txtID.Text))
                cmd.ExecuteNonQuery()
                cmd.Cancel()

                'Jeigu irasoma, todel paveiksliuko irasyti i rodykles nereikia
                If txtID.Text = "" Then
                    ' A new row's ID is unknown here, so the table is reloaded and the first
                    ' column of the last row returned is passed as the ID for the picture update.
                    If pctBox1.Image IsNot Nothing Then
                        'Jeigu pridedamas naujas irasas, vel reikia perkrauti lenteles duomenis
                        da = New OleDb.OleDbDataAdapter("select * from Book", cn)
                        da.Fill(ds, "Book")
                        SavePct(CInt(ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)(0)))
                    End If
                Else
                    ' With no picture shown, Image.Save inside SavePct throws and its Catch
                    ' swallows the error, so the stored picture is left as it was.
                    SavePct(CInt(txtID.Text))     'Atnaujinant paveiksliuka
                End If
            End If

            ' Uzdarom langa jeigu pridedam sauga
            If txtID.Text <> "" Then
                ' Editing closes the form. Adding clears indexes 0 to 18 and the picture so
                ' another entry can be typed.
                Me.Close()
            Else
                For i = 0 To 18
                    txtFields(i).Text = ""
                Next
                pctBox1.Image = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(Err.Description)
        Finally
            If cn IsNot Nothing AndAlso cn.State > ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()  'Formos uzdarymas
    End Sub

    Private Sub btnLoadPct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPct.Click
        OpenFileDialog1.Filter = "Bitmap files (*.bmp)|*.bmp|Jpeg files (*.jpg)|*.jpg|CompuServe GIF (*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog1.Multiselect = False
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub

        Try
            ' Image.FromFile keeps the file open for as long as the image lives.
            pctBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
            sPath = OpenFileDialog1.FileName
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    Private Sub btnDeletePct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePct.Click
        Try
            'Paveiksliuko trynimas
            cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
            cn.Open()
            cmd = cn.CreateCommand
            cmd.CommandText = "update Book set Picture=Null where ID=?"
            ' An empty ID makes CInt throw; the Catch shows the error and the shown picture stays.
            cmd.Parameters.AddWithValue("@ID", CInt(txtID.Text))
            cmd.ExecuteNonQuery()
            cn.Close()
            ' The picture is cleared on screen only after the database update succeeds.
            pctBox1.Image = Nothing
        Catch ex As Exception
            cn.Close()
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub btnPrintPct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPct.Click
        'Spauzdinimas
        Dim prp As New PrintPreviewDialog

        If pctBox1.Image Is Nothing Then
            MessageBox.Show("Invalid image to print!", "Error!", MessageBoxButtons.OK)
            Exit Sub
        Else
            Try
                ' Each print creates a new document wired to prt_PrintPage, which draws the
                ' current picture.
                prt = New System.Drawing.Printing.PrintDocument
                AddHandler prt.PrintPage, AddressOf prt_PrintPage
                prp.Document = prt
                prp.ShowDialog()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' ID -1 inserts a row holding only the picture; any other value updates that row's Picture.
    ''' Both callers here pass an ID.
    ''' </summary>
    Private Sub SavePct(Optional ByVal ID As Integer = -1)
        'issaugomas paveiksliukas i DB
        ' Its own connection, so the caller's open one in the shared field is still closed there.
        Dim cn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PhoneBook.mdb;")
        Try
            Dim nStream As New System.IO.MemoryStream
            ' RawFormat re-encodes in the format the image was decoded from, so a loaded JPEG is
            ' stored as JPEG.
            pctBox1.Image.Save(nStream, pctBox1.Image.RawFormat)
            Dim bArray() As Byte = nStream.ToArray
            nStream.Close()

            cn.Open()

            cmd = cn.CreateCommand
            ' Only the picture is bound as a parameter. The integer ID is concatenated into the
            ' text, where it can only produce digits.
            cmd.Parameters.Add(New OleDb.OleDbParameter("@Picture", OleDb.OleDbType.VarBinary)).Value = bArray

            'Apsauga Update arba Insert atvejis 
            If ID <> -1 Then
                cmd.CommandText = "update Book set Picture=@Picture where ID=" & ID
            Else
                cmd.CommandText = "insert into Book (Picture) values (@Picture)"
            End If

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch
            ' Failures here, including a missing image, are swallowed without any message to the
            ' user.
            cn.Close()
        End Try
    End Sub

    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prt.PrintPage
        Try
            ' Draws at the page's top-left corner at the image's own size, on a single page;
            ' errors end the page silently.
            e.Graphics.DrawImage(pctBox1.Image, 0, 0)
            e.HasMorePages = False
        Catch
            Exit Sub
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim sPath As String
            If pctBox1.Image IsNot Nothing Then
                SaveFileDialog1.Filter = "*.bmp|*.bmp|*.jpg|*.jpg|*.gif|*.gif"
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    'jei reikia pavadinima duot paveiksliukui, parasome kelia is dialog lango
                    sPath = SaveFileDialog1.FileName
                End If
                ' FilterIndex is 1-based, so subtracting 1 indexes the format array: choosing
                ' "*.jpg" (index 2) saves as Jpeg. If the dialog is cancelled, the path is
                ' Nothing, Save throws, and the Catch exits without saving.
                pctBox1.Image.Save(sPath, New Imaging.ImageFormat() {Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Gif}(SaveFileDialog1.FilterIndex - 1))
            End If
        Catch
            Exit Sub
        End Try
    End Sub

End Class
