' Stand-in for Aspose.ThreeD (not served by any registry here): readers and writers for the formats
' that a small replacement can do for real, Wavefront OBJ (with its .mtl), STL ASCII and binary,
' PLY, glTF 2.0 text and GLB. Every other format throws NotSupportedException naming it.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Web.Script.Serialization
Imports Aspose.ThreeD.Entities
Imports Aspose.ThreeD.Shading
Imports Aspose.ThreeD.Utilities

Namespace Aspose.ThreeD
    Friend Module Formati
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Private Function NonSupportato(ByVal nome As String) As Exception
            Return New NotSupportedException("Formato " & nome & " non supportato da questa sostituzione di Aspose.ThreeD.")
        End Function

        ''' <summary>The format of a file, from its content or else its extension.</summary>
        Friend Function Riconosci(ByVal fileName As String) As FileFormat
            Dim dati As Byte() = File.ReadAllBytes(fileName)
            Dim testa As String = Encoding.ASCII.GetString(dati, 0, Math.Min(dati.Length, 512)).TrimStart()
            If testa.StartsWith("glTF") Then Return FileFormat.GLTF2_Binary
            If testa.StartsWith("ply") Then Return FileFormat.PLY
            If dati.Length >= 84 AndAlso 84 + 50L * BitConverter.ToUInt32(dati, 80) = dati.Length Then Return FileFormat.STLBinary
            If testa.StartsWith("solid") Then Return FileFormat.STLASCII
            If testa.StartsWith("{") AndAlso testa.Contains("""asset""") Then Return FileFormat.GLTF2
            Dim estensione As String = Path.GetExtension(fileName).ToLowerInvariant()
            For Each formato In {FileFormat.WavefrontOBJ, FileFormat.STLASCII, FileFormat.PLY, FileFormat.GLTF2, FileFormat.GLTF2_Binary, FileFormat.Discreet3DS, FileFormat.Collada, FileFormat.Draco, FileFormat.Universal3D, FileFormat.AMF, FileFormat.RvmText, FileFormat.FBX7400Binary, FileFormat.PDF}
                If formato.Estensione = estensione Then Return formato
            Next
            If FileFormat.Altri.ContainsKey(estensione) Then Throw NonSupportato(FileFormat.Altri(estensione))
            Throw NonSupportato(estensione)
        End Function

        Friend Sub Leggi(ByVal scena As Scene, ByVal fileName As String, ByVal formato As FileFormat, Optional ByVal opzioni As Formats.LoadOptions = Nothing)
            If formato Is FileFormat.STLASCII Or formato Is FileFormat.STLBinary Then formato = Riconosci(fileName)
            If formato Is FileFormat.WavefrontOBJ Then
                LeggiObj(scena, fileName, opzioni)
            ElseIf formato Is FileFormat.STLASCII Then
                LeggiStlTesto(scena, fileName)
            ElseIf formato Is FileFormat.STLBinary Then
                LeggiStlBinario(scena, fileName)
            ElseIf formato Is FileFormat.PLY Then
                LeggiPly(scena, fileName)
            ElseIf formato Is FileFormat.GLTF2 Or formato Is FileFormat.GLTF2_Binary Then
                LeggiGltf(scena, fileName)
            Else
                ' Any format other than OBJ, STL, PLY and glTF/GLB throws here, whereas
                ' Aspose.ThreeD reads FBX, 3DS and Collada as well, among others.
                Throw NonSupportato(formato.Name)
            End If
            If Not TutteLeMaglie(scena).Any(Function(c) c.Value.Polygons.Count > 0) Then Throw New InvalidDataException("Nessun modello in " & fileName)
        End Sub

        Friend Sub Scrivi(ByVal scena As Scene, ByVal fileName As String, ByVal formato As FileFormat, ByVal opzioni As Formats.SaveOptions)
            If formato Is FileFormat.WavefrontOBJ Then
                ScriviObj(scena, fileName, TryCast(opzioni, Formats.ObjSaveOptions))
            ElseIf formato Is FileFormat.STLASCII Then
                ScriviStlTesto(scena, fileName)
            ElseIf formato Is FileFormat.STLBinary Then
                ScriviStlBinario(scena, fileName)
            ElseIf formato Is FileFormat.PLY Then
                ScriviPly(scena, fileName)
            ElseIf formato Is FileFormat.GLTF2 Or formato Is FileFormat.GLTF2_Binary Then
                ScriviGltf(scena, fileName, formato Is FileFormat.GLTF2_Binary, TryCast(opzioni, Formats.GLTFSaveOptions))
            Else
                ' Saving to any format other than OBJ, STL, PLY and glTF/GLB throws here, whereas
                ' Aspose.ThreeD also writes FBX, 3DS and Collada, among others.
                Throw NonSupportato(formato.Name)
            End If
        End Sub

        Private Function Numero(ByVal testo As String) As Double
            Return Double.Parse(testo, NumberStyles.Float, Inv)
        End Function

        Private Function Scritto(ByVal valore As Double) As String
            Return valore.ToString("R", Inv)
        End Function

        ''' <summary>Every mesh of the scene with its node, depth first.</summary>
        Private Function TutteLeMaglie(ByVal scena As Scene) As List(Of KeyValuePair(Of Node, Mesh))
            Dim tutte As New List(Of KeyValuePair(Of Node, Mesh))
            scena.RootNode.Accept(Function(n)
                                      For Each e In n.Entities
                                          If TypeOf e Is Mesh Then tutte.Add(New KeyValuePair(Of Node, Mesh)(n, DirectCast(e, Mesh)))
                                      Next
                                      Return True
                                  End Function)
            Return tutte
        End Function

        Private Iterator Function InTriangoli(ByVal maglia As Mesh) As IEnumerable(Of Integer())
            For Each p In maglia.Polygons
                For i As Integer = 1 To p.Length - 2
                    Yield {p(0), p(i), p(i + 1)}
                Next
            Next
        End Function

        ' ---------- Wavefront OBJ ----------

        Private Sub LeggiObj(ByVal scena As Scene, ByVal fileName As String, ByVal opzioni As Formats.LoadOptions)
            Dim materiali As New Dictionary(Of String, Material)
            Dim punti As New List(Of Vector3)
            Dim nodo As Node = Nothing
            Dim maglia As Mesh = Nothing
            Dim mappa As Dictionary(Of Integer, Integer) = Nothing
            Dim cartella As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
            Dim scala As Double = If(TypeOf opzioni Is Formats.ObjLoadOptions, DirectCast(opzioni, Formats.ObjLoadOptions).Scale, 1.0)
            If opzioni IsNot Nothing Then
                For Each mtl In opzioni.LookupPaths
                    If File.Exists(mtl) Then LeggiMtl(mtl, materiali)
                Next
            End If
            Dim nuovoNodo = Sub(nome As String)
                                nodo = New Node(nome)
                                maglia = New Mesh()
                                nodo.Entity = maglia
                                mappa = New Dictionary(Of Integer, Integer)
                                scena.RootNode.ChildNodes.Add(nodo)
                            End Sub
            For Each riga In File.ReadAllLines(fileName)
                Dim parti() As String = riga.Trim().Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If parti.Length = 0 Then Continue For
                ' Only positions are kept: vn and vt lines are skipped, and so are the texture and
                ' normal indices after "/" in a face. Aspose.ThreeD keeps OBJ normals and texture
                ' coordinates as vertex elements on the mesh.
                Select Case parti(0)
                    Case "mtllib"
                        Dim mtl As String = Path.Combine(cartella, riga.Trim().Substring(7).Trim())
                        If File.Exists(mtl) Then LeggiMtl(mtl, materiali)
                    Case "o", "g"
                        If parti.Length > 1 AndAlso (nodo Is Nothing OrElse maglia.Polygons.Count > 0 OrElse parti(0) = "o") Then
                            If nodo IsNot Nothing AndAlso maglia.Polygons.Count = 0 AndAlso maglia.ControlPoints.Count = 0 Then
                                nodo.Name = parti(1)
                            Else
                                nuovoNodo(parti(1))
                            End If
                        End If
                    Case "v"
                        punti.Add(New Vector3(Numero(parti(1)) * scala, Numero(parti(2)) * scala, Numero(parti(3)) * scala))
                    Case "usemtl"
                        If nodo Is Nothing Then nuovoNodo(Path.GetFileNameWithoutExtension(fileName))
                        Dim m As Material = Nothing
                        If Not materiali.TryGetValue(parti(1), m) Then
                            m = New Material() With {.Name = parti(1)}
                            materiali(parti(1)) = m
                        End If
                        If Not nodo.Materials.Contains(m) Then nodo.Materials.Add(m)
                    Case "f"
                        If nodo Is Nothing Then nuovoNodo(Path.GetFileNameWithoutExtension(fileName))
                        Dim faccia(parti.Length - 2) As Integer
                        For i As Integer = 1 To parti.Length - 1
                            Dim indice As Integer = Integer.Parse(parti(i).Split("/"c)(0), Inv)
                            indice = If(indice < 0, punti.Count + indice, indice - 1)
                            Dim locale As Integer
                            If Not mappa.TryGetValue(indice, locale) Then
                                locale = maglia.ControlPoints.Count
                                maglia.ControlPoints.Add(punti(indice))
                                mappa(indice) = locale
                            End If
                            faccia(i - 1) = locale
                        Next
                        maglia.Polygons.Add(faccia)
                End Select
            Next
        End Sub

        Private Sub LeggiMtl(ByVal fileName As String, ByVal materiali As Dictionary(Of String, Material))
            Dim corrente As Material = Nothing
            For Each riga In File.ReadAllLines(fileName)
                Dim parti() As String = riga.Trim().Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If parti.Length < 2 Then Continue For
                If parti(0) = "newmtl" Then
                    If Not materiali.TryGetValue(parti(1), corrente) Then
                        corrente = New Material() With {.Name = parti(1)}
                        materiali(parti(1)) = corrente
                    End If
                ElseIf parti(0) = "Kd" AndAlso corrente IsNot Nothing AndAlso parti.Length >= 4 Then
                    ' Only the diffuse colour Kd is read; other .mtl entries such as texture maps
                    ' are skipped, whereas Aspose.ThreeD carries them onto its materials.
                    corrente.Colore = New Vector3(Numero(parti(1)), Numero(parti(2)), Numero(parti(3)))
                End If
            Next
        End Sub

        Private Sub ScriviObj(ByVal scena As Scene, ByVal fileName As String, ByVal opzioni As Formats.ObjSaveOptions)
            Dim testo As New StringBuilder()
            Dim materiali As New List(Of Material)
            Dim conMateriali As Boolean = opzioni IsNot Nothing AndAlso opzioni.EnableMaterials
            Dim mtl As String = Path.ChangeExtension(fileName, ".mtl")
            If opzioni IsNot Nothing AndAlso opzioni.LookupPaths.Count > 0 Then mtl = opzioni.LookupPaths(0)
            If conMateriali Then testo.AppendLine("mtllib " & Path.GetFileName(mtl))
            Dim base As Integer = 0
            For Each coppia In TutteLeMaglie(scena)
                Dim maglia As Mesh = coppia.Value
                testo.AppendLine("o " & coppia.Key.Name)
                For Each p In maglia.ControlPoints
                    testo.AppendLine("v " & Scritto(p.X) & " " & Scritto(p.Y) & " " & Scritto(p.Z) & If(opzioni IsNot Nothing AndAlso opzioni.SerializeW, " 1", ""))
                Next
                If conMateriali AndAlso coppia.Key.Materials.Count > 0 Then
                    Dim m As Material = coppia.Key.Materials(0)
                    If Not materiali.Contains(m) Then materiali.Add(m)
                    testo.AppendLine("usemtl " & NomeMateriale(m, materiali))
                End If
                For Each faccia In maglia.Polygons
                    testo.AppendLine("f " & String.Join(" ", faccia.Select(Function(i) (i + base + 1).ToString(Inv))))
                Next
                base += maglia.ControlPoints.Count
            Next
            File.WriteAllText(fileName, testo.ToString())
            If conMateriali Then
                Dim libreria As New StringBuilder()
                For Each m In materiali
                    libreria.AppendLine("newmtl " & NomeMateriale(m, materiali))
                    libreria.AppendLine("Kd " & Scritto(m.Colore.X) & " " & Scritto(m.Colore.Y) & " " & Scritto(m.Colore.Z))
                Next
                File.WriteAllText(mtl, libreria.ToString())
            End If
        End Sub

        Private Function NomeMateriale(ByVal m As Material, ByVal elenco As List(Of Material)) As String
            Return If(m.Name <> "", m.Name, "materiale" & elenco.IndexOf(m))
        End Function

        ' ---------- STL ----------

        Private Function Normale(ByVal a As Vector3, ByVal b As Vector3, ByVal c As Vector3) As Vector3
            Dim ux = b.X - a.X, uy = b.Y - a.Y, uz = b.Z - a.Z
            Dim vx = c.X - a.X, vy = c.Y - a.Y, vz = c.Z - a.Z
            Dim n As New Vector3(uy * vz - uz * vy, uz * vx - ux * vz, ux * vy - uy * vx)
            Dim l As Double = Math.Sqrt(n.X * n.X + n.Y * n.Y + n.Z * n.Z)
            Return If(l > 0, New Vector3(n.X / l, n.Y / l, n.Z / l), n)
        End Function

        ''' <summary>Adds a triangle to the mesh, sharing points that stand at the same place.</summary>
        Private Sub AggiungiTriangolo(ByVal maglia As Mesh, ByVal indici As Dictionary(Of Vector3, Integer), ByVal vertici As List(Of Vector3))
            Dim faccia(2) As Integer
            For i As Integer = 0 To 2
                Dim indice As Integer
                If Not indici.TryGetValue(vertici(i), indice) Then
                    indice = maglia.ControlPoints.Count
                    maglia.ControlPoints.Add(vertici(i))
                    indici(vertici(i)) = indice
                End If
                faccia(i) = indice
            Next
            maglia.Polygons.Add(faccia)
        End Sub

        Private Sub LeggiStlTesto(ByVal scena As Scene, ByVal fileName As String)
            Dim maglia As Mesh = Nothing
            Dim indici As Dictionary(Of Vector3, Integer) = Nothing
            Dim vertici As New List(Of Vector3)
            For Each riga In File.ReadAllLines(fileName)
                Dim parti() As String = riga.Trim().Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If parti.Length = 0 Then Continue For
                Select Case parti(0)
                    Case "solid"
                        maglia = New Mesh()
                        indici = New Dictionary(Of Vector3, Integer)
                        scena.RootNode.CreateChildNode(If(parti.Length > 1, parti(1), Path.GetFileNameWithoutExtension(fileName)), maglia)
                    Case "vertex"
                        vertici.Add(New Vector3(Numero(parti(1)), Numero(parti(2)), Numero(parti(3))))
                    Case "endloop"
                        If vertici.Count = 3 Then AggiungiTriangolo(maglia, indici, vertici)
                        vertici.Clear()
                End Select
            Next
        End Sub

        Private Sub ScriviStlTesto(ByVal scena As Scene, ByVal fileName As String)
            Using w As New StreamWriter(fileName, False, New UTF8Encoding(False))
                For Each coppia In TutteLeMaglie(scena)
                    Dim nome As String = coppia.Key.Name.Replace(" ", "_")
                    w.WriteLine("solid " & nome)
                    For Each t In InTriangoli(coppia.Value)
                        Dim p = coppia.Value.ControlPoints
                        Dim n As Vector3 = Normale(p(t(0)), p(t(1)), p(t(2)))
                        w.WriteLine("  facet normal " & Scritto(n.X) & " " & Scritto(n.Y) & " " & Scritto(n.Z))
                        w.WriteLine("    outer loop")
                        For Each i In t
                            w.WriteLine("      vertex " & Scritto(p(i).X) & " " & Scritto(p(i).Y) & " " & Scritto(p(i).Z))
                        Next
                        w.WriteLine("    endloop")
                        w.WriteLine("  endfacet")
                    Next
                    w.WriteLine("endsolid " & nome)
                Next
            End Using
        End Sub

        Private Sub LeggiStlBinario(ByVal scena As Scene, ByVal fileName As String)
            Using r As New BinaryReader(File.OpenRead(fileName))
                r.ReadBytes(80)
                Dim conta As UInteger = r.ReadUInt32()
                Dim maglia As New Mesh()
                Dim indici As New Dictionary(Of Vector3, Integer)
                scena.RootNode.CreateChildNode(Path.GetFileNameWithoutExtension(fileName), maglia)
                For t As UInteger = 1 To conta
                    r.ReadBytes(12)
                    Dim vertici As New List(Of Vector3)
                    For i As Integer = 0 To 2
                        vertici.Add(New Vector3(r.ReadSingle(), r.ReadSingle(), r.ReadSingle()))
                    Next
                    r.ReadUInt16()
                    AggiungiTriangolo(maglia, indici, vertici)
                Next
            End Using
        End Sub

        Private Sub ScriviStlBinario(ByVal scena As Scene, ByVal fileName As String)
            Dim tutti = TutteLeMaglie(scena).SelectMany(Function(c) InTriangoli(c.Value).Select(Function(t) t.Select(Function(i) c.Value.ControlPoints(i)).ToArray())).ToList()
            Using w As New BinaryWriter(File.Create(fileName))
                Dim testa(79) As Byte
                Encoding.ASCII.GetBytes("Convert Model STL").CopyTo(testa, 0)
                w.Write(testa)
                w.Write(CUInt(tutti.Count))
                For Each t In tutti
                    Dim n As Vector3 = Normale(t(0), t(1), t(2))
                    For Each v In {n, t(0), t(1), t(2)}
                        w.Write(CSng(v.X))
                        w.Write(CSng(v.Y))
                        w.Write(CSng(v.Z))
                    Next
                    w.Write(CUShort(0))
                Next
            End Using
        End Sub

        ' ---------- PLY ----------

        Private Sub ScriviPly(ByVal scena As Scene, ByVal fileName As String)
            Dim maglie = TutteLeMaglie(scena)
            Dim testo As New StringBuilder()
            testo.Append("ply" & vbLf & "format ascii 1.0" & vbLf & "comment Convert Model" & vbLf)
            testo.Append("element vertex " & maglie.Sum(Function(c) c.Value.ControlPoints.Count) & vbLf)
            testo.Append("property float x" & vbLf & "property float y" & vbLf & "property float z" & vbLf)
            testo.Append("element face " & maglie.Sum(Function(c) c.Value.Polygons.Count) & vbLf)
            testo.Append("property list uchar int vertex_indices" & vbLf & "end_header" & vbLf)
            For Each c In maglie
                For Each p In c.Value.ControlPoints
                    testo.Append(Scritto(p.X) & " " & Scritto(p.Y) & " " & Scritto(p.Z) & vbLf)
                Next
            Next
            Dim base As Integer = 0
            For Each c In maglie
                For Each f In c.Value.Polygons
                    testo.Append(f.Length & " " & String.Join(" ", f.Select(Function(i) (i + base).ToString(Inv))) & vbLf)
                Next
                base += c.Value.ControlPoints.Count
            Next
            File.WriteAllText(fileName, testo.ToString())
        End Sub

        Private Sub LeggiPly(ByVal scena As Scene, ByVal fileName As String)
            Dim righe() As String = File.ReadAllLines(fileName)
            If Not righe.Any(Function(r) r.Trim() = "format ascii 1.0") Then Throw NonSupportato("PLY binario")
            Dim vertici, facce, riga As Integer
            While righe(riga).Trim() <> "end_header"
                Dim parti() As String = righe(riga).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                If parti.Length = 3 AndAlso parti(0) = "element" Then
                    If parti(1) = "vertex" Then vertici = CInt(parti(2))
                    If parti(1) = "face" Then facce = CInt(parti(2))
                End If
                riga += 1
            End While
            Dim maglia As New Mesh()
            scena.RootNode.CreateChildNode(Path.GetFileNameWithoutExtension(fileName), maglia)
            For i As Integer = 1 To vertici
                Dim parti() As String = righe(riga + i).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                maglia.ControlPoints.Add(New Vector3(Numero(parti(0)), Numero(parti(1)), Numero(parti(2))))
            Next
            For i As Integer = 1 To facce
                Dim parti() As String = righe(riga + vertici + i).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                maglia.Polygons.Add(parti.Skip(1).Take(CInt(parti(0))).Select(Function(p) CInt(p)).ToArray())
            Next
        End Sub

        ' ---------- glTF 2.0 and GLB ----------

        Private Sub ScriviGltf(ByVal scena As Scene, ByVal fileName As String, ByVal binario As Boolean, ByVal opzioni As Formats.GLTFSaveOptions)
            Dim maglie = TutteLeMaglie(scena).Where(Function(m) m.Value.ControlPoints.Count > 0).ToList()
            Dim dati As New MemoryStream()
            Dim bw As New BinaryWriter(dati)
            Dim viste As New List(Of String), accessori As New List(Of String), meshes As New List(Of String), nodi As New List(Of String)
            Dim materiali As New List(Of Material)
            Dim bella As Boolean = opzioni IsNot Nothing AndAlso opzioni.PrettyPrint AndAlso Not binario
            Dim sep As String = If(bella, " : ", ":")
            Dim c = Function(chiave As String, valore As String) """" & chiave & """" & sep & valore
            For Each coppia In maglie
                Dim punti = coppia.Value.ControlPoints
                Dim inizio As Long = dati.Length
                For Each p In punti
                    bw.Write(CSng(p.X)) : bw.Write(CSng(p.Y)) : bw.Write(CSng(p.Z))
                Next
                viste.Add("{" & c("buffer", "0") & "," & c("byteOffset", inizio.ToString()) & "," & c("byteLength", (dati.Length - inizio).ToString()) & "," & c("target", "34962") & "}")
                Dim minimo = String.Join(",", {punti.Min(Function(p) CSng(p.X)), punti.Min(Function(p) CSng(p.Y)), punti.Min(Function(p) CSng(p.Z))}.Select(Function(v) Scritto(v)))
                Dim massimo = String.Join(",", {punti.Max(Function(p) CSng(p.X)), punti.Max(Function(p) CSng(p.Y)), punti.Max(Function(p) CSng(p.Z))}.Select(Function(v) Scritto(v)))
                accessori.Add("{" & c("bufferView", (viste.Count - 1).ToString()) & "," & c("componentType", "5126") & "," & c("count", punti.Count.ToString()) & "," & c("type", """VEC3""") & "," & c("min", "[" & minimo & "]") & "," & c("max", "[" & massimo & "]") & "}")
                Dim triangoli = InTriangoli(coppia.Value).ToList()
                inizio = dati.Length
                For Each t In triangoli
                    bw.Write(CUInt(t(0))) : bw.Write(CUInt(t(1))) : bw.Write(CUInt(t(2)))
                Next
                viste.Add("{" & c("buffer", "0") & "," & c("byteOffset", inizio.ToString()) & "," & c("byteLength", (dati.Length - inizio).ToString()) & "," & c("target", "34963") & "}")
                accessori.Add("{" & c("bufferView", (viste.Count - 1).ToString()) & "," & c("componentType", "5125") & "," & c("count", (triangoli.Count * 3).ToString()) & "," & c("type", """SCALAR""") & "}")
                Dim primitiva As String = "{" & c("attributes", "{" & c("POSITION", (accessori.Count - 2).ToString()) & "}") & "," & c("indices", (accessori.Count - 1).ToString())
                If coppia.Key.Materials.Count > 0 Then
                    If Not materiali.Contains(coppia.Key.Materials(0)) Then materiali.Add(coppia.Key.Materials(0))
                    primitiva &= "," & c("material", materiali.IndexOf(coppia.Key.Materials(0)).ToString())
                End If
                meshes.Add("{" & c("name", Testo(coppia.Key.Name)) & "," & c("primitives", "[" & primitiva & "}]") & "}")
                nodi.Add("{" & c("name", Testo(coppia.Key.Name)) & "," & c("mesh", (meshes.Count - 1).ToString()) & "}")
            Next
            Dim binari As Byte() = dati.ToArray()
            Dim buffer As String
            If binario Then
                buffer = "{" & c("byteLength", binari.Length.ToString()) & "}"
            ElseIf opzioni Is Nothing OrElse opzioni.EmbedAssets OrElse String.IsNullOrEmpty(opzioni.BufferFile) Then
                buffer = "{" & c("byteLength", binari.Length.ToString()) & "," & c("uri", """data:application/octet-stream;base64," & Convert.ToBase64String(binari) & """") & "}"
            Else
                File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(fileName)), opzioni.BufferFile), binari)
                buffer = "{" & c("byteLength", binari.Length.ToString()) & "," & c("uri", Testo(opzioni.BufferFile)) & "}"
            End If
            Dim mat = materiali.Select(Function(m) "{" & c("name", Testo(m.Name)) & "," & c("pbrMetallicRoughness", "{" & c("baseColorFactor", "[" & Scritto(m.Colore.X) & "," & Scritto(m.Colore.Y) & "," & Scritto(m.Colore.Z) & ",1]") & "}") & "," & c("doubleSided", If(m.DoubleSided, "true", "false")) & "}")
            Dim a As String = If(bella, "," & vbLf & "  ", ",")
            Dim json As String = "{" & If(bella, vbLf & "  ", "") &
                c("asset", "{" & c("version", """2.0""") & "," & c("generator", """Convert Model""") & "}") & a &
                c("scene", "0") & a &
                c("scenes", "[{" & c("nodes", "[" & String.Join(",", Enumerable.Range(0, nodi.Count)) & "]") & "}]") & a &
                c("nodes", "[" & String.Join(",", nodi) & "]") & a &
                c("meshes", "[" & String.Join(",", meshes) & "]") & a &
                If(materiali.Count > 0, c("materials", "[" & String.Join(",", mat) & "]") & a, "") &
                c("accessors", "[" & String.Join(",", accessori) & "]") & a &
                c("bufferViews", "[" & String.Join(",", viste) & "]") & a &
                c("buffers", "[" & buffer & "]") & If(bella, vbLf, "") & "}"
            If Not binario Then
                File.WriteAllText(fileName, json)
                Return
            End If
            ' Both chunks are padded to 4 bytes: the JSON with spaces, the binary data with zeros.
            Dim datiJson As Byte() = Encoding.UTF8.GetBytes(json)
            Dim parte As Byte() = datiJson.Concat(Enumerable.Repeat(CByte(32), (4 - datiJson.Length Mod 4) Mod 4)).ToArray()
            Dim coda As Integer = (4 - binari.Length Mod 4) Mod 4
            Using w As New BinaryWriter(File.Create(fileName))
                w.Write(&H46546C67UI)
                w.Write(2UI)
                w.Write(CUInt(12 + 8 + parte.Length + 8 + binari.Length + coda))
                w.Write(CUInt(parte.Length)) : w.Write(&H4E4F534AUI) : w.Write(parte)
                w.Write(CUInt(binari.Length + coda)) : w.Write(&H4E4942UI) : w.Write(binari) : w.Write(New Byte(coda - 1) {})
            End Using
        End Sub

        Private Function Testo(ByVal s As String) As String
            Return New JavaScriptSerializer().Serialize(If(s, ""))
        End Function

        Private Sub LeggiGltf(ByVal scena As Scene, ByVal fileName As String)
            Dim dati As Byte() = File.ReadAllBytes(fileName)
            Dim json As String
            Dim binari As Byte() = Nothing
            If dati.Length >= 12 AndAlso Encoding.ASCII.GetString(dati, 0, 4) = "glTF" Then
                Dim lunghezza As Integer = BitConverter.ToInt32(dati, 12)
                json = Encoding.UTF8.GetString(dati, 20, lunghezza)
                If dati.Length > 28 + lunghezza Then
                    binari = New Byte(BitConverter.ToInt32(dati, 20 + lunghezza) - 1) {}
                    Array.Copy(dati, 28 + lunghezza, binari, 0, binari.Length)
                End If
            Else
                json = Encoding.UTF8.GetString(dati)
            End If
            Dim lettore As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
            Dim radice = DirectCast(lettore.DeserializeObject(json), Dictionary(Of String, Object))
            Dim buffers As New List(Of Byte())
            For Each b As Dictionary(Of String, Object) In Elenco(radice, "buffers")
                Dim uri As String = If(b.ContainsKey("uri"), CStr(b("uri")), Nothing)
                If uri Is Nothing Then
                    buffers.Add(binari)
                ElseIf uri.StartsWith("data:") Then
                    buffers.Add(Convert.FromBase64String(uri.Substring(uri.IndexOf(",") + 1)))
                Else
                    buffers.Add(File.ReadAllBytes(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(fileName)), System.Uri.UnescapeDataString(uri))))
                End If
            Next
            Dim materiali As New List(Of Material)
            For Each m As Dictionary(Of String, Object) In Elenco(radice, "materials")
                Dim materiale As New Material() With {.Name = If(m.ContainsKey("name"), CStr(m("name")), "")}
                If m.ContainsKey("doubleSided") Then materiale.SetProperty("doubleSided", CBool(m("doubleSided")))
                If m.ContainsKey("pbrMetallicRoughness") Then
                    Dim pbr = DirectCast(m("pbrMetallicRoughness"), Dictionary(Of String, Object))
                    If pbr.ContainsKey("baseColorFactor") Then
                        Dim f = DirectCast(pbr("baseColorFactor"), Object())
                        materiale.Colore = New Vector3(CDbl(f(0)), CDbl(f(1)), CDbl(f(2)))
                    End If
                End If
                materiali.Add(materiale)
            Next
            Dim accessori = Elenco(radice, "accessors")
            Dim viste = Elenco(radice, "bufferViews")
            Dim meshes = Elenco(radice, "meshes")
            Dim nodi = Elenco(radice, "nodes")
            Dim scelti As IEnumerable(Of Object) = Enumerable.Range(0, nodi.Length).Cast(Of Object)()
            If radice.ContainsKey("scenes") Then scelti = Elenco(DirectCast(Elenco(radice, "scenes")(0), Dictionary(Of String, Object)), "nodes")
            For Each indice In scelti
                AggiungiNodoGltf(scena.RootNode, nodi, CInt(indice), meshes, accessori, viste, buffers, materiali)
            Next
        End Sub

        Private Function Elenco(ByVal oggetto As Dictionary(Of String, Object), ByVal chiave As String) As Object()
            Return If(oggetto.ContainsKey(chiave), DirectCast(oggetto(chiave), Object()), New Object() {})
        End Function

        Private Sub AggiungiNodoGltf(ByVal padre As Node, ByVal nodi As Object(), ByVal indice As Integer, ByVal meshes As Object(), ByVal accessori As Object(), ByVal viste As Object(), ByVal buffers As List(Of Byte()), ByVal materiali As List(Of Material))
            Dim n = DirectCast(nodi(indice), Dictionary(Of String, Object))
            ' Node translation, rotation, scale and matrix are ignored, so every mesh keeps its
            ' file coordinates; Aspose.ThreeD applies them to the node's transform.
            Dim nodo As New Node(If(n.ContainsKey("name"), CStr(n("name")), "nodo" & indice))
            padre.ChildNodes.Add(nodo)
            If n.ContainsKey("mesh") Then
                Dim maglia As New Mesh()
                nodo.Entity = maglia
                For Each p As Dictionary(Of String, Object) In Elenco(DirectCast(meshes(CInt(n("mesh"))), Dictionary(Of String, Object)), "primitives")
                    Dim base As Integer = maglia.ControlPoints.Count
                    Dim posizioni = Valori(accessori, viste, buffers, CInt(DirectCast(p("attributes"), Dictionary(Of String, Object))("POSITION")))
                    For i As Integer = 0 To posizioni.Count - 3 Step 3
                        maglia.ControlPoints.Add(New Vector3(posizioni(i), posizioni(i + 1), posizioni(i + 2)))
                    Next
                    Dim indici As List(Of Double)
                    If p.ContainsKey("indices") Then
                        indici = Valori(accessori, viste, buffers, CInt(p("indices")))
                    Else
                        indici = Enumerable.Range(0, posizioni.Count \ 3).Select(Function(i) CDbl(i)).ToList()
                    End If
                    For i As Integer = 0 To indici.Count - 3 Step 3
                        maglia.Polygons.Add({base + CInt(indici(i)), base + CInt(indici(i + 1)), base + CInt(indici(i + 2))})
                    Next
                    If p.ContainsKey("material") AndAlso Not nodo.Materials.Contains(materiali(CInt(p("material")))) Then nodo.Materials.Add(materiali(CInt(p("material"))))
                Next
            End If
            For Each figlio In Elenco(n, "children")
                AggiungiNodoGltf(nodo, nodi, CInt(figlio), meshes, accessori, viste, buffers, materiali)
            Next
        End Sub

        ''' <summary>The numbers an accessor points at (float, or unsigned byte/short/int indices).</summary>
        Private Function Valori(ByVal accessori As Object(), ByVal viste As Object(), ByVal buffers As List(Of Byte()), ByVal indice As Integer) As List(Of Double)
            Dim a = DirectCast(accessori(indice), Dictionary(Of String, Object))
            Dim v = DirectCast(viste(CInt(a("bufferView"))), Dictionary(Of String, Object))
            Dim dati As Byte() = buffers(CInt(v("buffer")))
            Dim componenti As Integer = If(CStr(a("type")) = "VEC3", 3, 1)
            Dim tipo As Integer = CInt(a("componentType"))
            Dim misura As Integer = If(tipo = 5121, 1, If(tipo = 5123, 2, 4))
            Dim passo As Integer = If(v.ContainsKey("byteStride"), CInt(v("byteStride")), misura * componenti)
            Dim inizio As Integer = If(v.ContainsKey("byteOffset"), CInt(v("byteOffset")), 0) + If(a.ContainsKey("byteOffset"), CInt(a("byteOffset")), 0)
            Dim risultato As New List(Of Double)
            For i As Integer = 0 To CInt(a("count")) - 1
                For k As Integer = 0 To componenti - 1
                    Dim o As Integer = inizio + i * passo + k * misura
                    Select Case tipo
                        Case 5126 : risultato.Add(BitConverter.ToSingle(dati, o))
                        Case 5125 : risultato.Add(BitConverter.ToUInt32(dati, o))
                        Case 5123 : risultato.Add(BitConverter.ToUInt16(dati, o))
                        Case Else : risultato.Add(dati(o))
                    End Select
                Next
            Next
            Return risultato
        End Function
    End Module
End Namespace
