''' <summary>
''' Sets the splash-screen button captions from the lig translation table and checks whether a form
''' with a given name is open.
''' </summary>
Module menu
    ''' <summary>
    ''' car must have filled lig with at least 101 entries first; otherwise the index error is
    ''' caught after the earlier buttons are already set.
    ''' </summary>
    Public Sub carica_splash()
        Try
            SplashScreen1.Button1.Text = lig(9)
            SplashScreen1.Button2.Text = lig(42)
            SplashScreen1.Button3.Text = lig(43)
            SplashScreen1.Button4.Text = lig(44)
            SplashScreen1.Button10.Text = lig(26) & " " & lig(100)
            SplashScreen1.Button9.Text = lig(12)
            SplashScreen1.Button6.Text = lig(45)
            SplashScreen1.Button7.Text = lig(46)
            SplashScreen1.Button8.Text = lig(47)


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Compares each open form's Name property, not its caption, and returns True at the first
    ''' match.
    ''' </summary>
    Public Function VerificaFormAperto(ByVal nomeForm As String) As Boolean
        ' Itera tutti i form aperti nell'applicazione
        Dim open As Form
        For Each open In Application.OpenForms
            ' Verifica se il nome del form corrisponde a quello della form
            If open.Name = nomeForm Then
                Return True
            End If
        Next
        Return False
    End Function
End Module
