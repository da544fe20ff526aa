' Rewrites a text file in place, turning each "doubleSided" : false entry into true when it is
' followed by "}," or "}],". A missing file or failed access is reported in a message box rather
' than thrown.
Imports System.IO

Module Module3
    Sub cambio(filx As String)
        Dim inputPath As String = filx
        ' Output path equals input path, so the original file is overwritten.
        Dim outputPath As String = filx
        ' Matching is exact text, so other spacing such as "doubleSided":false stays unchanged.
        Dim searchText As String = """doubleSided"" : false},"
        Dim replaceText As String = """doubleSided"" : true},"

        Dim searchText1 As String = """doubleSided"" : false}],"
        Dim replaceText1 As String = """doubleSided"" : true}],"

        Try
            ' Verifica se il file di origine esiste
            If Not File.Exists(inputPath) Then
                MessageBox.Show("Errore: il file di origine non esiste.")
                Return
            End If

            ' Leggi tutto il contenuto del file
            Dim content As String = File.ReadAllText(inputPath)

            ' Sostituisci il testo
            Dim modifiedContent As String = content.Replace(searchText, replaceText)
            ' The second pass covers an entry closing the last object of an array, where "]" comes
            ' before the comma.
            Dim modifiedContent1 As String = modifiedContent.Replace(searchText1, replaceText1)
            ' Scrivi il contenuto modificato nel file di destinazione
            File.WriteAllText(outputPath, modifiedContent1)

        Catch ex As UnauthorizedAccessException
            MessageBox.Show("Errore: accesso negato al file o alla cartella.")
        Catch ex As IOException
            MessageBox.Show("Errore di I/O: " & ex.Message)
        Catch ex As Exception
            MessageBox.Show("Errore imprevisto: " & ex.Message)
        End Try
    End Sub

End Module
