' Stand-in for Microsoft DAO, the Jet database engine's COM library, which can't run here: DBEngine, Database, Recordset
' and Field with the members the program calls, handing on to SQLite through Mono.Data.Sqlite. The program's SQL runs as
' written; Jet's forms that SQLite lacks are turned into SQLite's.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.DAO

    Public Class DBEngine

        Public Function OpenDatabase(Name As String) As Database
            Return New Database(Name)
        End Function

        Public Function CreateDatabase(Name As String) As Database
            SqliteConnection.CreateFile(Name)
            Return New Database(Name)
        End Function
    End Class

    Public Class Database
        Friend ReadOnly Connection As SqliteConnection

        Friend Sub New(Name As String)
            Connection = New SqliteConnection("Data Source=" & Name)
            Connection.Open()
        End Sub

        Public Function OpenRecordset(Sql As String) As Recordset
            Return New Recordset(Me, Sql)
        End Function

        Public Sub Execute(Sql As String)
            Using Command As New SqliteCommand(ToSqlite(Sql), Connection)
                Command.ExecuteNonQuery()
            End Using
        End Sub

        Friend Shared Function ToSqlite(Sql As String) As String
            Return Regex.Replace(Sql, "^\s*Delete\s+\*\s+From\b", "Delete From", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class Recordset
        Private ReadOnly Db As Database
        Private ReadOnly Table As String
        Private ReadOnly Names As New List(Of String)
        Private ReadOnly Rows As New List(Of Object())
        Private Position As Integer
        Private NewRecord As Dictionary(Of String, Object)

        Friend Sub New(Db As Database, Sql As String)
            Me.Db = Db
            Table = Regex.Match(Sql, "\bFrom\s+\[?(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            Using Command As New SqliteCommand(Database.ToSqlite(Sql), Db.Connection), Reader = Command.ExecuteReader()
                For i = 0 To Reader.FieldCount - 1
                    Names.Add(Reader.GetName(i))
                Next
                Do While Reader.Read()
                    Dim Values(Reader.FieldCount - 1) As Object
                    Reader.GetValues(Values)
                    Rows.Add(Values)
                Loop
            End Using
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                ' This stub counts every selected row as soon as the recordset opens; DAO's
                ' RecordCount on a dynaset counts only the rows reached so far, until MoveLast is
                ' called.
                Return Rows.Count
            End Get
        End Property

        Public ReadOnly Property Fields(Name As String) As Field
            Get
                Return New Field(Me, Name)
            End Get
        End Property

        Public Sub MoveNext()
            Position += 1
        End Sub

        Public Sub AddNew()
            NewRecord = New Dictionary(Of String, Object)
        End Sub

        ' Inserts the fields set since AddNew into the table that the recordset selects from.
        Public Sub Update(Optional UpdateType As Integer = 1, Optional Force As Boolean = False)
            ' UpdateType and Force are ignored in this stub, unlike DAO, which reads them for
            ' batch updates.
            Dim Params = NewRecord.Keys.Select(Function(Name, i) "@p" & i)
            Using Command As New SqliteCommand("INSERT INTO [" & Table & "] ([" & String.Join("], [", NewRecord.Keys) & "]) VALUES (" & String.Join(", ", Params) & ")", Db.Connection)
                For Each Item In NewRecord.Values
                    Command.Parameters.AddWithValue("@p" & Command.Parameters.Count, Item)
                Next
                Command.ExecuteNonQuery()
            End Using
            NewRecord = Nothing
        End Sub

        Public Sub Close()
            ' Close only drops the loaded rows. DAO's Close releases the recordset, so later use
            ' raises an error, while here EOF just turns true.
            Rows.Clear()
        End Sub

        Friend Property Value(Name As String) As Object
            Get
                Return Rows(Position)(Names.FindIndex(Function(n) String.Equals(n, Name, StringComparison.OrdinalIgnoreCase)))
            End Get
            Set(NewValue As Object)
                NewRecord(Name) = NewValue
            End Set
        End Property
    End Class

    Public Class Field
        Private ReadOnly Owner As Recordset
        Private ReadOnly Name As String

        Friend Sub New(Owner As Recordset, Name As String)
            Me.Owner = Owner
            Me.Name = Name
        End Sub

        Public Property Value As Object
            Get
                Return Owner.Value(Name)
            End Get
            Set(NewValue As Object)
                Owner.Value(Name) = NewValue
            End Set
        End Property
    End Class
End Namespace
