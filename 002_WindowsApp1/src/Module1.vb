Imports Aspose.ThreeD
Imports System.Drawing.Imaging
Imports Aspose.ThreeD.Entities
Imports Aspose.ThreeD.Shading
Imports Aspose.ThreeD.Utilities
Imports System.IO
Imports Aspose.ThreeD.Render

Module Module1
    Public tempDir As String = Path.GetTempPath()
    Sub immax(filx As String)
        Dim finfo As New FileInfo(filx)
        Dim cartella As String = finfo.DirectoryName
        MessageBox.Show(cartella)

        Dim scene As New Scene()

        ' Carica il modello 3D
        scene.Open(filx)

        ' Crea una camera per renderizzare
        Dim camera As New Camera()
        ' Fixed viewpoint: the camera sits at (10,10,10) aimed at the origin, whatever the model's
        ' size or position.
        Dim cameraNode As Node = scene.RootNode.CreateChildNode("camera", camera)
        cameraNode.Transform.Translation = New Vector3(10, 10, 10)
        camera.LookAt = New Vector3(0, 0, 0)

        ' Imposta le opzioni di rendering
        Dim renderOptions As New ImageRenderOptions()
        renderOptions.AssetDirectories.Add(cartella & "\texture")


        ' Imposta percorso di output dell'immagine
        Dim outputImagePath As String = cartella & "\anteprima_3d.jpg"

        ' Renderizza la scena
        Dim imageSize As New Size(256, 256)
        scene.Render(camera, outputImagePath, imageSize, Imaging.ImageFormat.Jpeg, renderOptions)
    End Sub
    ''' <summary>
    ''' Ignores mat: every material becomes the same white PBR material with roughness 0.3.
    ''' </summary>
    Public Function MyCustomConverter(mat As Material) As Material

        Dim m As New PbrMaterial()
        m.Albedo = New Vector3(1, 1, 1)
        m.RoughnessFactor = 0.3
        ' Imposta il doppio lato (doubleSided) su True
        m.SetProperty("doubleSided", True)
        Return m
    End Function

    ''' <summary>
    ''' Depth-first: a node's own meshes are listed before its children's, and each level adds a
    ''' call to the stack.
    ''' </summary>
    Sub FindMeshes(node As Node)
        For Each entity In node.Entities
            If TypeOf entity Is Mesh Then
                Dim mesh As Mesh = DirectCast(entity, Mesh)
                Console.WriteLine("Trovata Mesh nel nodo: " & node.Name)
                Console.WriteLine(" - Numero di punti di controllo: " & mesh.ControlPoints.Count)
            End If
        Next

        ' Ricorsione per tutti i sottonodi
        For Each child In node.ChildNodes
            FindMeshes(child)
        Next
    End Sub

    ''' <summary>
    ''' Input is always read as OBJ. Only inde 0 saves; any other value saves nothing.
    ''' </summary>
    Sub disa(filx As String, inde As Integer)
        Try
            ' Prendi le informazioni del file
            Dim finfo As New FileInfo(filx)
            Dim cartella As String = finfo.DirectoryName
            Dim fileName As String = Path.GetFileName(filx) ' Usa Path.GetFileName per ottenere il nome del file

            ' Mostra il nome della directory (opzionale)
            MessageBox.Show(cartella)

            ' Crea una nuova istanza della scena
            Dim scene As New Aspose.ThreeD.Scene()

            scene.Open(filx, FileFormat.WavefrontOBJ)
            ' Only the root's direct children are visited; materials on deeper nodes stay
            ' unchanged.
            For Each rtnode As Aspose.ThreeD.Node In scene.RootNode.ChildNodes
                For Each mate As Aspose.ThreeD.Shading.Material In rtnode.Materials
                    mate.SetProperty("doubleSided", True)
                Next
            Next
            ' GetTempPath ends with a backslash, so plain concatenation yields a valid path.
            filx = tempDir & fileName
            ' Seleziona in quale versione salvare il file
            Select Case inde
                Case 0
                    scene.Save(filx, FileFormat.WavefrontOBJ)
                Case Else

            End Select




        Catch ex As Exception
            ' Any failure while opening, editing or saving ends here and is not rethrown.
            MessageBox.Show("Errore" & ex.Message())
        End Try
    End Sub

    Sub inizia()

        Dim renderState As New RenderState()

        ' Imposta cullFace su True
        renderState.CullFace = True
    End Sub

End Module
