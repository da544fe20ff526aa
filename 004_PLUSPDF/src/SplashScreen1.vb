''' <summary>
''' Start form and launcher: one button a tool. Buttons 4, 6 and 8 name tools that this program
''' does not hold and stay disabled.
''' </summary>
Public Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' datamiox is the folder Dialog1 searches for the *_plus.trl language files; both paths
        ' end with a separator so file names can be appended directly.
        datamiox = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\"
        datamio = My.Computer.FileSystem.SpecialDirectories.Temp & "\"
        leggi()
        car()
        carica_splash()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The name is cleared so the dialog does not open on the last picture chosen.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The chosen path reaches the stampa form through immagine_stampa; that form opens
            ' modally, and only after a file is picked, so Cancel shows nothing.
            immagine_stampa = OpenFileDialog1.FileName
            stampa.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form2.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Form4.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Form8.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Dialog1 is modal; when it closes with a new language chosen, the start form's texts have
        ' already been reloaded by carica_splash.
        Dialog1.ShowDialog()
    End Sub
End Class
