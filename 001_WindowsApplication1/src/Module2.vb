' Sets the Windows default printer by name through the winspool SetDefaultPrinter call, then shows
' a message box saying whether it worked.
Imports System.Runtime.InteropServices
Module Module2
    ''' <summary>
    ''' SetLastError keeps the Win32 error code, so after a False result Marshal.GetLastWin32Error
    ''' can tell why it failed.
    ''' </summary>
    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Function SetDefaultPrinter(ByVal Name As String) As Boolean
    End Function
    Public Sub ImpostaStampanteDiSistemaPredefinita()
        Dim nomeStampante As String = "NomeDellaTuaStampante" ' Cambia questo nome con il nome della stampante
        Dim result As Boolean = SetDefaultPrinter(nomeStampante)

        If result Then
            MessageBox.Show("Stampante predefinita cambiata con successo.")
        Else
            MessageBox.Show("Errore durante l'impostazione della stampante.")
        End If

    End Sub
End Module
