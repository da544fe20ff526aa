''' <summary>
''' Loads the document path in ante into the embedded browser when the form loads. If navigation
''' throws, it reports the error, releases the browser and passes the same path to the associated
''' application through rundll32, then closes the form.
''' </summary>
Public Class Form2
    'apre i documenti nel browser
    Private Sub preview()
        Try
            WebBrowser1.Navigate(ante)
            ante = ""
        Catch ex As Exception
            MessageBox.Show(lig(19), "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WebBrowser1.Stop()
            WebBrowser1.Dispose()
            ' Here ante still holds the path, because it is cleared only after Navigate succeeds.
            adobe()
        End Try
    End Sub
    'apre i documenti direttamente con l'applicazione associata
    Private Sub adobe()

        Try
            Shell("rundll32.exe url.dll,FileProtocolHandler " + ante, AppWinStyle.NormalNoFocus)
            ante = ""
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try

    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        menu_form2()
        preview()
    End Sub
End Class
