' Stand-in for the Jet OLE DB provider, which Mono lacks: the System.Data.OleDb members that
' PhoneBook calls, handing the work on to Mono.Data.Sqlite. The data lives in a SQLite file at the
' connection's Data Source; a missing file is made by running the SQL script of the same name
' with .sql. Parameters bind by position, as in OLE DB.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        VarBinary = 204
    End Enum

    Public Class OleDbConnection
        Friend Inner As SqliteConnection
        Private sFile As String

        Public Sub New(ByVal sConnection As String)
            Dim csb As New DbConnectionStringBuilder
            csb.ConnectionString = sConnection
            sFile = CStr(csb("Data Source")).Replace("\", "/")
            Inner = New SqliteConnection("Data Source=" & sFile)
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Dim bNew As Boolean = Not IO.File.Exists(sFile)
            Inner.Open()
            If bNew Then
                Using cmd As New SqliteCommand(IO.File.ReadAllText(IO.Path.ChangeExtension(sFile, ".sql")), Inner)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbParameter
        Public Value As Object

        Public Sub New(ByVal sName As String, ByVal iType As OleDbType)
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Shadows Function Add(ByVal p As OleDbParameter) As OleDbParameter
            MyBase.Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal sName As String, ByVal oValue As Object) As OleDbParameter
            Return Add(New OleDbParameter(sName, Nothing) With {.Value = oValue})
        End Function
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public CommandType As CommandType
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sCommand As String, ByVal cn As OleDbConnection)
            CommandText = sCommand
            Connection = cn
        End Sub

        ''' <summary>
        ''' The same command for SQLite: every ? or @Name marker outside quotes and brackets becomes
        ''' a ?, filled by the parameter of the same position.
        ''' </summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim sText As String = Regex.Replace(CommandText, "('[^']*'|""[^""]*""|\[[^\]]*\])|\?|@\w+", _
                Function(m As Match) If(m.Groups(1).Success, m.Value, "?"))
            Dim cmd As New SqliteCommand(sText, Connection.Inner)
            For Each p As OleDbParameter In Parameters
                cmd.Parameters.Add(New SqliteParameter() With {.Value = p.Value})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Cancel()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Friend Inner As New SqliteDataAdapter
        Public SelectCommand As OleDbCommand

        Public Sub New(ByVal sSelect As String, ByVal cn As OleDbConnection)
            SelectCommand = New OleDbCommand(sSelect, cn)
        End Sub

        Public Function Fill(ByVal ds As DataSet, Optional ByVal sTable As String = "Table") As Integer
            Inner.SelectCommand = SelectCommand.ToSqlite()
            Return Inner.Fill(ds, sTable)
        End Function

        Public Function Update(ByVal dt As DataTable) As Integer
            Return Inner.Update(dt)
        End Function
    End Class

    ''' <summary>
    ''' Made with an adapter, it gives that adapter the insert, update and delete commands.
    ''' </summary>
    Public Class OleDbCommandBuilder
        Private Inner As SqliteCommandBuilder

        Public Sub New(ByVal da As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(da.Inner)
        End Sub
    End Class

End Namespace
