Module Module3
    ' Dichiarazione delle API di Windows per impostare la stampante di default
    Public Declare Auto Function SetDefaultPrinter Lib "winspool.drv" (ByVal Name As String) As Boolean

    ' Funzione per cambiare la stampante predefinita di sistema
    Public Sub ImpostaStampanteDiSistemaPredefinita()
        ' Nome della stampante predefinita che si desidera impostare
        Dim nomeStampante As String = "NomeDellaTuaStampante"

        ' Imposta la stampante predefinita
        Dim risultato As Boolean = SetDefaultPrinter(nomeStampante)

        ' Controlla il risultato dell'impostazione della stampante
        If risultato Then
            MessageBox.Show("Stampante predefinita cambiata con successo.")
        Else
            MessageBox.Show("Errore durante l'impostazione della stampante.")
        End If
    End Sub
End Module
