' Stand-in for System.Data.OleDb and the Jet engine, which Mono cannot provide (its OleDb classes
' throw NotImplementedException). The classes keep the names the program uses and hand the work to
' SQLite through Mono.Data.Sqlite: the file named by "Data Source" is an SQLite database; the
' provider and the Jet password are ignored. Positional "?" parameters pass through unchanged.
' Only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As New SqliteConnection
        Private stringa As String = ""

        Public Sub New()
        End Sub

        Public Property ConnectionString As String
            Get
                Return stringa
            End Get
            Set(value As String)
                stringa = value
                Dim file As String = ""
                For Each parte As String In value.Split(";"c)
                    Dim kv() As String = parte.Split(New Char() {"="c}, 2)
                    If kv.Length = 2 AndAlso kv(0).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                        file = kv(1).Trim.Replace("\", "/")
                    End If
                Next
                Sqlite.ConnectionString = "Data Source=" & file & ";Version=3;FailIfMissing=True;"
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly cmd As New SqliteCommand
        Private conn As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(sql As String)
            cmd.CommandText = sql
        End Sub

        Public Sub New(sql As String, connection As OleDbConnection)
            cmd.CommandText = sql
            Me.Connection = connection
        End Sub

        Public Property CommandText As String
            Get
                Return cmd.CommandText
            End Get
            Set(value As String)
                cmd.CommandText = value
            End Set
        End Property

        Public Property Connection As OleDbConnection
            Get
                Return conn
            End Get
            Set(value As OleDbConnection)
                conn = value
                cmd.Connection = If(value Is Nothing, Nothing, value.Sqlite)
            End Set
        End Property

        Public ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return New OleDbParameterCollection(cmd.Parameters)
            End Get
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(cmd.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return cmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return cmd.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            cmd.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Parameters bound by position, as OLE DB binds them: the names are ignored. (Mono.Data.Sqlite
    ''' keeps one parameter per name and binds "?" only to parameters without a name.)
    ''' </summary>
    Public Class OleDbParameterCollection
        Private ReadOnly lista As SqliteParameterCollection

        Friend Sub New(parametri As SqliteParameterCollection)
            lista = parametri
        End Sub

        Public Function AddWithValue(name As String, value As Object) As SqliteParameter
            Dim p As New SqliteParameter With {.Value = value}
            lista.Add(p)
            Return p
        End Function

        Public Sub Clear()
            lista.Clear()
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly lettore As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            lettore = reader
        End Sub

        Public Function Read() As Boolean
            Return lettore.Read()
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return lettore.HasRows
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return lettore.IsClosed
            End Get
        End Property

        ''' <summary>Value of a column by name; a REAL column is read as Double, without losing digits.</summary>
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Valore(lettore.GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Return Valore(i)
            End Get
        End Property

        Private Function Valore(i As Integer) As Object
            Dim v As Object = lettore.GetValue(i)
            If TypeOf v Is Single Then Return lettore.GetDouble(i)
            Return v
        End Function

        Public Sub Close()
            lettore.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            lettore.Dispose()
        End Sub
    End Class

End Namespace
