' Runs OLE DB queries and commands against the connection string in Connessione_DB. The reading
' methods take their query from stringaSQL and open the shared objConn through Open. They read
' every row, then release the reader and connection in Finally before returning.
' ExecuteSQLNonQuery opens its own connection instead and runs a batch of statements in one
' transaction. Errors are shown in message boxes rather than thrown, so callers get empty or zero
' results instead of exceptions.
Imports System.Data.OleDb

Friend Class cOdbcDB
    Dim sConnection As String
    ''' <summary>
    ''' Set by Open and cleared by Close, so it holds a connection only while a reading method is
    ''' running.
    ''' </summary>
    Dim objConn As OleDbConnection
    Private _ConnessioneDB As String
    Private _strSQL As String

#Region "Costruttore"
    Sub New()
        Connessione_DB = ""
        stringaSQL = ""
        objConn = Nothing
    End Sub
#End Region
#Region "Metodi Privati"

    ''' <summary>
    ''' Returns False instead of throwing when building or opening the connection fails; callers
    ''' then leave before their Try, so Close is never reached.
    ''' </summary>
    Private Function Open() As Boolean
        Dim b As Boolean = True
        Try
            sConnection = Me.Connessione_DB
            objConn = New OleDb.OleDbConnection(sConnection)
            objConn.Open()
        Catch ex As Exception
            b = False
        End Try
        Open = b
    End Function

    ''' <summary>
    ''' Assumes a successful Open; with objConn still Nothing the first call would throw.
    ''' </summary>
    Private Sub Close()
        objConn.Close()
        objConn.Dispose()
        objConn = Nothing
    End Sub
#End Region
#Region "Metodi Pubblici"
    ''' <summary>
    ''' Every row overwrites the same array, so only the last row's values come back. A failed open
    ''' or a query with no rows yields one empty string, and an error is shown in a message.
    ''' </summary>
    Public Function ElencoDatiOld() As String()
        Dim dataReader As OleDb.OleDbDataReader
        Dim comand As New OleDb.OleDbCommand
        Dim i As Integer
        Dim strDatiCampo(0) As String
        strDatiCampo(0) = ""
        ElencoDatiOld = strDatiCampo
        dataReader = Nothing
        If Not Me.Open() Then Exit Function
        Try
            comand.Connection = objConn
            comand.CommandText = Me.stringaSQL
            dataReader = comand.ExecuteReader
            ReDim Preserve strDatiCampo(dataReader.FieldCount - 1)
            Do While dataReader.Read()
                For i = 0 To strDatiCampo.Length - 1
                    If dataReader.IsDBNull(i) Then
                        strDatiCampo(i) = ""
                    Else
                        strDatiCampo(i) = CStr(dataReader.GetValue(i))
                    End If
                Next
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "cOdbcBD - ElencoDatiOld", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not dataReader Is Nothing Then
                dataReader.Close()
                dataReader = Nothing
            End If
            Me.Close()
        End Try
        Return strDatiCampo
    End Function

    Public Function ElencoDati() As ArrayList
        Dim dataReader As OleDb.OleDbDataReader
        Dim comand As New OleDb.OleDbCommand()
        Dim i As Integer
        Dim strDatiCampo(0) As String
        Dim arrDati As New ArrayList
        strDatiCampo(0) = ""
        dataReader = Nothing
        ' A failed open returns an empty list with no message, unlike a failed query.
        If Not Me.Open() Then Return arrDati
        Try
            comand.Connection = objConn
            comand.CommandText = Me.stringaSQL
            dataReader = comand.ExecuteReader
            ' Sizes the row buffer to the column count; with 3 columns it holds indexes 0 to 2.
            ReDim Preserve strDatiCampo(dataReader.FieldCount - 1)
            Do While dataReader.Read()
                For i = 0 To strDatiCampo.Length - 1
                    If dataReader.IsDBNull(i) Then
                        strDatiCampo(i) = ""
                    Else
                        strDatiCampo(i) = CStr(dataReader.GetValue(i))
                        ' Only non-null values are trimmed; nulls become empty strings, so each
                        ' element is a string once the row is read.
                        strDatiCampo(i) = strDatiCampo(i).Trim()
                    End If
                Next
                ' The clone is needed because the same buffer is reused for every row; adding it
                ' directly would leave every list entry pointing at one array holding the last
                ' row.
                arrDati.Add(strDatiCampo.Clone)
                Array.Clear(strDatiCampo, 0, strDatiCampo.Length)
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "cOdbcBD - ElencoDati", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not dataReader Is Nothing Then
                dataReader.Close()
                dataReader = Nothing
            End If
            Me.Close()
        End Try
        Return arrDati
    End Function

#End Region
#Region "Proprietà"
    Property Connessione_DB() As String
        Get
            Return _ConnessioneDB
        End Get
        Set(ByVal Value As String)
            _ConnessioneDB = Value
        End Set
    End Property

    Public Property stringaSQL() As String
        Get
            Return _strSQL
        End Get
        Set(ByVal Value As String)
            _strSQL = Value
        End Set
    End Property
#End Region
#Region "Funzioni"

    ''' <summary>
    ''' Runs each statement in order on one transaction and returns the sum of rows affected; two
    ''' updates touching 3 and 0 rows return 3. On failure it rolls back, and Return Nothing yields
    ''' 0, the same as a batch that changed no rows.
    ''' </summary>
    Public Function ExecuteSQLNonQuery(ByVal strSQL() As String) As Integer
        Dim i As Integer
        Dim intRecOr As Integer = 0
        Dim conn As New OleDb.OleDbConnection(Me.Connessione_DB)
        Dim sqlTran As OleDb.OleDbTransaction = Nothing
        Dim command As New OleDb.OleDbCommand() 'viene inizializzata qui in modo da nn dare errore

        Try
            conn.Open()

            ' Start a local transaction.
            sqlTran = conn.BeginTransaction()

            ' Enlist the command in the current transaction.
            command.Connection = conn
            command.Transaction = sqlTran

            ' An empty array has an upper bound of -1, so no statement runs and the empty
            ' transaction commits, returning 0.
            For i = 0 To UBound(strSQL)
                command.CommandText = strSQL(i)
                intRecOr += command.ExecuteNonQuery()
            Next i

            ' Commit comes only after every statement succeeds, so a failure in any one of them
            ' undoes all the earlier ones.
            sqlTran.Commit()
            command.Dispose()
            conn.Close()
            conn.Dispose()
            conn = Nothing
            command = Nothing
            Return intRecOr
        Catch ex As Exception
            Try
                ' Attempt to roll back the transaction only se NON è stato chiuso con Conmmit o
                'se la quey nn è andata male.
                If Not sqlTran Is Nothing Then
                    sqlTran.Rollback()
                End If
            Catch excRollback As Exception
                ' Throws an InvalidOperationException if the connection 
                ' is closed or the transaction has already been rolled  
                ' back on the server.
                If Not sqlTran.Connection Is Nothing Then
                    MessageBox.Show("Un eccezzione del tipo " & excRollback.[GetType]().ToString() & _
                        " si è verificata durante l'esecuzione di un roll back della transazione.", "ExecuteSQLNonQuery", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try
            MessageBox.Show(ex.Message, "cOdbcBD - ExecuteSQLNonQuery", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Debug.Print(ex.Message)
            conn.Close()
            Return Nothing
        End Try
    End Function

#End Region
End Class
