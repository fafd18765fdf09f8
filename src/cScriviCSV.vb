Imports System.IO
Imports System.Text

Friend Class cScriviCSV
    Friend Sub ScriviFile()
        Dim csv As New StringBuilder
        Dim str As String = String.Empty
        For intI As Integer = 0 To Dati.Count - 1
            ' For example, 0012345678901 is written as "'0012345678901", so it stays text; values
            ' of 12 characters or fewer are written unchanged.
            If IsNumeric(Dati(intI)) And Dati(intI).Length >= 13 Then 'evitare gli zeri: se si passa un codice come lungo con gli zeri non vengono inseriti per i codici >12 caratteri
                str &= """" & "'" & Dati(intI) & """" & ";"
            Else
                str &= """" & Dati(intI) & """" & ";"
            End If
            Debug.Print(str)
        Next
        ' Only the final separator goes, since every value ends with a quote.
        str = str.TrimEnd(CChar(";"))
        csv.AppendLine(str)
        ' Opens in append mode, so each call adds one line and creates the file if it does not
        ' exist.
        Using sw As New StreamWriter(PercFile, True)
            sw.Write(csv.ToString)
        End Using
    End Sub

#Region "Proprietà"
    Public Property Dati() As String()
    Public Property PercFile() As String

#End Region

End Class
