Module Modulo
    ''' <summary>
    ''' The program's own folder, where Logistica.mdb and logistica.rep lie.
    ''' </summary>
    Friend strPath As String = My.Application.Info.DirectoryPath

    ''' <summary>
    ''' Creates in Logistica.mdb the tables that the program uses and that are missing. A table that
    ''' is already there refuses the Create Table and keeps its rows.
    ''' </summary>
    Friend Sub AggiornamentoDatabase()
        Dim strScript() As String = New String(0 To 1) { _
            "Create Table Impostazioni(IntestazioneEt Text(255),UltimaSeqPall Text(16),CodSoc Text(10),PercorsoCSV Text(255),Stampante Text(255),Prefisso Integer);", _
            "Create Table Etichette(Id Counter Primary Key,DescrArt1 Text(255),SSCC Text(18),SeqPall Text(16),EAN Text(14),Quantita Text(50),Lotto Text(50),DataScad DateTime,UpcEan Text(255),Cliente Text(255),Cliente1 Text(255));"}
        Using conn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + "Data Source=" & strPath & "\Logistica.mdb;")
            conn.Open()
            For Each strSQL As String In strScript
                Try
                    Using command As New OleDb.OleDbCommand() With {.Connection = conn, .CommandText = strSQL}
                        command.ExecuteNonQuery()
                    End Using
                Catch ex As OleDb.OleDbException
                End Try
            Next
        End Using
    End Sub
End Module
