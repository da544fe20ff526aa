''' <summary>
''' What a machine holds before a program starts: its data files laid where its code reads them
''' (the start command does the same), and test files in a scratch folder.
''' </summary>
Public Module Ambiente
    Public ReadOnly Repo As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Ambiente).Assembly.Location), "..", ".."))
    Public ReadOnly Scratch As String = Path.Combine(Path.GetTempPath(), "suite-tests")

    ''' <summary>
    ''' Under Mono CurrentUserApplicationData is XDG_CONFIG_HOME/Company/Product/Version of the
    ''' running process; the test runner's company is not the program's, so the config home is put
    ''' inside a folder named as the program's company.
    ''' </summary>
    Public Function ConfigHome(company As String) As String
        Dim casa = Path.Combine(Scratch, "config", company)
        Directory.CreateDirectory(casa)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", casa)
        Return casa
    End Function

    Public Sub Installa(origine As String, destinazione As String)
        Directory.CreateDirectory(Path.GetDirectoryName(destinazione))
        File.Copy(Path.Combine(Repo, origine), destinazione, True)
    End Sub

    Public Function NuovoFile(nome As String) As String
        Directory.CreateDirectory(Scratch)
        Dim p = Path.Combine(Scratch, nome)
        If File.Exists(p) Then File.Delete(p)
        Return p
    End Function

    ''' <summary>A 400 x 300 picture, red with a blue square, saved as PNG.</summary>
    Public Function Immagine(nome As String) As String
        Dim p = NuovoFile(nome)
        Using b As New Bitmap(400, 300), g = Graphics.FromImage(b)
            g.Clear(Color.Red)
            g.FillRectangle(Brushes.Blue, 100, 50, 200, 200)
            b.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function
End Module
