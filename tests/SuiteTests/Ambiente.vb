''' <summary>
''' What a machine holds before a program starts: its data files laid where its code reads them
''' (the start command does the same), and test files in a scratch folder.
''' </summary>
Public Module Ambiente
    Public ReadOnly Repo As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Ambiente).Assembly.Location), "..", ".."))
    ''' <summary>A fresh folder each run, so that runs never share files.</summary>
    Public ReadOnly Scratch As String = Path.Combine(Path.GetTempPath(), "suite-tests-" & Guid.NewGuid().ToString("N"))
    ''' <summary>The log that the stand-ins in stubs/bin write.</summary>
    Public ReadOnly DESKTOP_LOG As String = If(Environment.GetEnvironmentVariable("DESKTOP_STUB_LOG"), "/tmp/desktop-stubs.log")

    ''' <summary>
    ''' Under Mono CurrentUserApplicationData is XDG_CONFIG_HOME/Company/Product/Version of the
    ''' running process; the test runner's company is not the program's, so the config home is put
    ''' inside a folder named as the program's company.
    ''' </summary>
    Public Function ConfigHome(company As String) As String
        Dim casa = Path.Combine(Scratch, "config", company)
        Directory.CreateDirectory(casa)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", casa)
        ' WinForms settings (user.config) live under XDG_DATA_HOME: not the real user's.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Scratch, "data"))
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

    ''' <summary>A 400 x 300 picture, red (or the colour given) with its top-left quarter blue, saved as PNG.</summary>
    Public Function Immagine(nome As String, Optional colore As Color = Nothing) As String
        Dim p = NuovoFile(nome)
        Using b As New Bitmap(400, 300), g = Graphics.FromImage(b)
            g.Clear(If(colore.IsEmpty, Color.Red, colore))
            g.FillRectangle(Brushes.Blue, 0, 0, 200, 150)
            b.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    Private ReadOnly caso As New Random()

    ''' <summary>A colour of this test's own, to find its picture in a print among others.</summary>
    Public Function ColoreNuovo() As Color
        Return Color.FromArgb(caso.Next(60, 200), caso.Next(60, 200), caso.Next(60, 200))
    End Function

    ''' <summary>The first page of a PDF as a picture (pdftoppm), or Nothing while it can't be read.</summary>
    Public Function Pagina(pdf As String) As Bitmap
        Dim png = NuovoFile("pagina.png")
        Using p = Process.Start(New ProcessStartInfo("pdftoppm", "-r 30 -png -f 1 -l 1 -singlefile """ & pdf & """ """ & png.Replace(".png", "") & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        If Not File.Exists(png) Then Return Nothing
        Using b As New Bitmap(png)
            Return New Bitmap(b)
        End Using
    End Function

    ''' <summary>The smallest rectangle holding every pixel of the colour (within a few levels).</summary>
    Public Function Riquadro(b As Bitmap, colore As Color) As Rectangle
        Dim r As Rectangle = Rectangle.Empty
        For y = 0 To b.Height - 1
            For x = 0 To b.Width - 1
                Dim c = b.GetPixel(x, y)
                If Math.Abs(CInt(c.R) - colore.R) < 12 AndAlso Math.Abs(CInt(c.G) - colore.G) < 12 AndAlso Math.Abs(CInt(c.B) - colore.B) < 12 Then
                    r = If(r.IsEmpty, New Rectangle(x, y, 1, 1), Rectangle.Union(r, New Rectangle(x, y, 1, 1)))
                End If
            Next
        Next
        Return r
    End Function

    ''' <summary>Asserts that the rectangle has the 4:3 proportions of the test picture.</summary>
    Public Sub ProporzioniDellaFoto(r As Rectangle)
        Assert.False(r.IsEmpty, "the picture is not there")
        Assert.InRange(r.Width / r.Height, 4 / 3 * 0.94, 4 / 3 * 1.06)
    End Sub
End Module
