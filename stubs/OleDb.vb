' Stand-in for System.Data.OleDb with the Jet provider: Mono has no OleDb and Jet can't be had
' here. It holds the members that the program calls and hands the SQL on to SQLite through
' Mono.Data.Sqlite. The .mdb named by Data Source is an SQLite file; Jet's date literals
' #MM/dd/yyyy# and its Counter type are rewritten outside quoted text; errors come as
' OleDbException.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb
    Public Class OleDbException
        Inherits Exception
        Friend Sub New(ByVal causa As Exception)
            MyBase.New(causa.Message, causa)
        End Sub
    End Class

    Friend Module Jet
        Private ReadOnly Sintassi As New Regex("('[^']*')|#(\d\d)/(\d\d)/(\d{4})#|\bCounter\b", RegexOptions.IgnoreCase)

        Friend Function Sql(ByVal jetSql As String) As String
            ' Only dates with a two-digit month and day are rewritten here; Jet also reads a date
            ' such as #1/5/2027#, which this stub hands to SQLite unchanged.
            Return Sintassi.Replace(jetSql, Function(m) If(m.Groups(1).Success, m.Value, _
                If(m.Groups(2).Success, $"'{m.Groups(4)}-{m.Groups(2)}-{m.Groups(3)}'", "Integer")))
        End Function

        Friend Function Esegui(Of T)(ByVal azione As Func(Of T)) As T
            Try
                Return azione()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function

        Friend Sub Esegui(ByVal azione As Action)
            Esegui(Function()
                       azione()
                       Return True
                   End Function)
        End Sub
    End Module

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            ' Only Data Source is read; the Provider and every other key are ignored, while OleDb
            ' checks the provider.
            Dim origine As String = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            ' SQLite is native code and takes the path with "/" only.
            Sqlite = New SqliteConnection("Data Source=" & origine.Replace("\", "/"))
        End Sub

        Public Sub Open()
            Esegui(Sub() Sqlite.Open())
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me)
        End Function

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Sqlite As SqliteTransaction
        Public ReadOnly Property Connection As OleDbConnection

        Friend Sub New(ByVal conn As OleDbConnection)
            Connection = conn
            Sqlite = Esegui(Function() conn.Sqlite.BeginTransaction())
        End Sub

        Public Sub Commit()
            Esegui(Sub() Sqlite.Commit())
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public Property CommandText As String

        Private Function Comando() As SqliteCommand
            Dim cmd As New SqliteCommand(Jet.Sql(CommandText), Connection.Sqlite)
            ' A command without Transaction runs even while its connection has a pending
            ' transaction; OleDb throws InvalidOperationException in that case.
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Sqlite
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Comando()
                Return Esegui(Function() cmd.ExecuteNonQuery())
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As SqliteCommand = Comando()
            Return New OleDbDataReader(Esegui(Function() cmd.ExecuteReader()))
        End Function

        ''' <summary>
        ''' Does nothing here, unlike OleDb, where Dispose releases the command.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly lettore As SqliteDataReader

        Friend Sub New(ByVal lettore As SqliteDataReader)
            Me.lettore = lettore
        End Sub

        Public ReadOnly Property FieldCount As Integer
            Get
                Return lettore.FieldCount
            End Get
        End Property

        Public Function Read() As Boolean
            Return Esegui(Function() lettore.Read())
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return lettore.IsDBNull(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return lettore.GetString(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Return lettore.GetValue(i)
        End Function

        Public Sub Close()
            lettore.Close()
        End Sub
    End Class
End Namespace
