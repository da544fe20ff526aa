Imports System.Text.RegularExpressions
Imports WindowsApp1

''' <summary>
''' Drives the 3D model converter's default Form1; every count of points, faces and triangles
''' checked in its outputs comes from the model that Modello writes.
''' </summary>
Public Class Tests002
    ''' <summary>Two objects with a material each: a tetrahedron (4 points, 4 faces) and a triangle.</summary>
    Private Shared Function Modello() As String
        Dim obj = NuovoFile("modello.obj")
        ' The .mtl is written beside the .obj under the name its mtllib line gives, so both
        ' materials can be found.
        File.WriteAllText(Path.ChangeExtension(obj, ".mtl"), "newmtl Rosso" & vbLf & "Kd 1 0 0" & vbLf & "newmtl Blu" & vbLf & "Kd 0 0 1" & vbLf)
        ' Face indices are 1-based and count across the whole file, so Tri's face "5 6 7" uses its
        ' own three points: 7 points and 5 triangles in all.
        File.WriteAllText(obj, String.Join(vbLf, {"mtllib modello.mtl", "o Tetra", "usemtl Rosso",
            "v 0 0 0", "v 1 0 0", "v 0 1 0", "v 0 0 1", "f 1 3 2", "f 1 2 4", "f 1 4 3", "f 2 3 4",
            "o Tri", "usemtl Blu", "v 2 0 0", "v 3 0 0", "v 2 1 0", "f 5 6 7"}) & vbLf)
        Return obj
    End Function

    ''' <summary>
    ''' The tests use ComboBox1 index 0 for OBJ and 1 for STL sources, and ComboBox3 index 0 OBJ, 1
    ''' STL text, 2 STL binary, 11 glTF text and 14 FBX; Button1 takes the first queued path,
    ''' Button2 the second, and Button4 converts.
    ''' </summary>
    Private Shared Function Converti(origine As String, indiceOrigine As Integer, indiceUscita As Integer, uscita As String) As Dialogs
        Dim f = WindowsApp1.My.MyProject.Forms.Form1
        f.Show()
        f.ComboBox1.SelectedIndex = indiceOrigine
        f.ComboBox3.SelectedIndex = indiceUscita
        Dim d As New Dialogs(origine, uscita)
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        f.Button4.PerformClick()
        ' Dispose only stops the timer, so the caller can still read Messages.
        d.Dispose()
        Return d
    End Function

    Private Shared Function Conta(file As String, schema As String) As Integer
        ' Multiline makes ^ match at the start of every line, so "^v " counts vertex lines.
        Return Regex.Matches(IO.File.ReadAllText(file), schema, RegexOptions.Multiline).Count
    End Function

    <Fact>
    Public Sub Obj_model_is_listed_and_converted_to_stl_text_and_binary()
        Dim obj = Modello()
        Dim testo = NuovoFile("uscita_testo.stl")
        Dim d = Converti(obj, 0, 1, testo)
        Assert.Contains("Conversione completata con successo!", d.Messages)
        Dim f = WindowsApp1.My.MyProject.Forms.Form1
        Assert.Equal({"Nodo caricato: Tetra", "Tipo entità: Mesh", "Nodo caricato: Tri", "Tipo entità: Mesh", "Numero totale di nodi caricati: 3"}, f.ListBox1.Items.Cast(Of String)().ToArray())
        ' One facet per triangle: 4 from Tetra and 1 from Tri.
        Assert.Equal(5, Conta(testo, "facet normal"))
        Assert.StartsWith("solid", File.ReadAllText(testo))
        Assert.Contains("vertex 3 0 0", File.ReadAllText(testo))
        Dim binario = NuovoFile("uscita_binaria.stl")
        Converti(obj, 0, 2, binario)
        Dim dati = File.ReadAllBytes(binario)
        ' A binary STL is an 80-byte header, then the triangle count as UInt32 at offset 80, then
        ' 50 bytes per triangle: 84 + 50 × 5 = 334.
        Assert.Equal(5UI, BitConverter.ToUInt32(dati, 80))
        Assert.Equal(84 + 50 * 5, dati.Length)
    End Sub

    <Fact>
    Public Sub Binary_stl_is_converted_to_obj()
        Dim stl = NuovoFile("ritorno.stl")
        Converti(Modello(), 0, 2, stl)
        Dim ritorno = NuovoFile("da_stl.obj")
        Dim d = Converti(stl, 1, 0, ritorno)
        Assert.Contains("Conversione completata con successo!", d.Messages)
        ' There are 7 v lines rather than the 15 corners of 5 triangles, so each shared corner
        ' comes back as one vertex.
        Assert.Equal(7, Conta(ritorno, "^v "))
        Assert.Equal(5, Conta(ritorno, "^f "))
    End Sub

    <Fact>
    Public Sub A_file_without_a_model_is_refused_and_nothing_is_written()
        Dim finto = NuovoFile("finto.stl")
        File.WriteAllText(finto, "non un modello" & vbLf)
        Dim uscita = NuovoFile("da_finto.obj")
        Dim d = Converti(finto, 1, 0, uscita)
        Assert.Contains(d.Messages, Function(m) m.StartsWith("Errore") AndAlso m.Contains("finto.stl"))
        ' NuovoFile removed any older file, so the missing file shows that the refused conversion
        ' wrote nothing.
        Assert.False(File.Exists(uscita))
    End Sub

    <Fact>
    Public Sub Gltf_text_holds_the_objects_with_faces_and_materials_end_up_double_sided()
        Dim obj = Modello()
        ' An object with one point and no face is appended; the two materials must then come out
        ' double-sided, and none single-sided.
        File.AppendAllText(obj, "o Vuoto" & vbLf & "v 5 5 5" & vbLf)
        Dim uscita = NuovoFile("doppio.gltf")
        Converti(obj, 0, 11, uscita)
        Dim testo = File.ReadAllText(uscita)
        Assert.Contains("""name"" : ""Tetra""", testo)
        Assert.Contains("""name"" : ""Tri""", testo)
        Assert.Equal(2, Regex.Matches(testo, """doubleSided"" : true}").Count)
        Assert.DoesNotContain("""doubleSided"" : false", testo)
    End Sub

    <Fact>
    Public Sub Same_file_missing_target_and_unsupported_format_are_refused()
        Dim obj = Modello()
        Dim d = Converti(obj, 0, 0, obj)
        Assert.Contains("Errore: i due file sono coincidenti", d.Messages)
        Dim f = WindowsApp1.My.MyProject.Forms.Form1
        Using avvisi As New Dialogs()
            ' Set by hand: with a source and no output name, Button4 gives only the warning.
            f.filobj = obj
            f.filglt = ""
            f.Button4.Enabled = True
            f.Button4.PerformClick()
            Assert.Equal({"ATTENZIONE inserire IL NOME FILE DA SALVARE..!"}, avvisi.Messages)
        End Using
        Dim fbx = NuovoFile("modello.fbx")
        ' Output index 14, FBX, is refused with a message that names the format, and no file is
        ' left behind.
        d = Converti(obj, 0, 14, fbx)
        Assert.Contains(d.Messages, Function(m) m.StartsWith("Errore") AndAlso m.Contains("FBX"))
        Assert.False(File.Exists(fbx))
    End Sub

    <Fact>
    Public Sub Exit_with_an_unconverted_pair_asks_first()
        Dim f = WindowsApp1.My.MyProject.Forms.Form1
        f.Show()
        f.ListBox1.Items.Clear()
        f.filobj = Modello()
        f.filglt = NuovoFile("non_convertito.stl")
        Using d As New Dialogs()
            ' No answers the exit question, so the form must stay shown.
            d.Answer = DialogResult.No
            f.Button3.PerformClick()
            Assert.Equal({"Il file non è stato elaborato . Vuoi uscire lo stesso?"}, d.Messages)
        End Using
        Assert.True(f.Visible)
    End Sub
End Class
