' Windows Forms front end that converts a 3D model from one file format to another using
' Aspose.ThreeD. Two combo boxes choose the input and output formats, and their selected indices
' are kept in ind and ind1. These indices pick entries in the parallel filter arrays aper and sal
' and select the load and save branches in savefbx. OPENMODEL and exporta store the chosen paths
' in filobj and filglt, and Button4 is enabled only once both are set. Button4_Click validates the
' paths and calls savefbx, which loads a Scene, lists its nodes and saves it. Changing a format
' clears the matching path and the listing, so a format must be chosen before its file.
Imports Aspose.ThreeD.Formats
Imports Aspose.ThreeD.Shading
Imports Aspose.ThreeD
Imports System.IO
Imports System.Runtime.CompilerServices
Public Class Form1

    ''' <summary>
    ''' filobj holds the source model path and filglt the destination path; both start as Nothing,
    ''' which VB string comparison treats as equal to "", so the `&lt;&gt; ""` checks elsewhere read
    ''' an unset path as empty.
    ''' </summary>
    Public filobj, filglt As String
    ''' <summary>
    ''' ind is the selected index of ComboBox1 (input format) and ind1 that of ComboBox3 (output
    ''' format); each selects an entry in aper or sal and a branch in savefbx.
    ''' </summary>
    Public ind, ind1 As Integer
    ''' <summary>
    ''' Sixteen dialog filters, indices 0 to 15, in the same order as the ComboBox1 items, so
    ''' aper(ind) matches the chosen input format.
    ''' </summary>
    Public aper(15) As String
    ''' <summary>
    ''' Twenty-two save filters, indices 0 to 21, parallel to ComboBox3; several formats share an
    ''' extension (ASCII and binary STL, text and binary RVM, four FBX versions), and only ind1
    ''' tells them apart in savefbx.
    ''' </summary>
    Public sal(21) As String
    ''' <summary>
    ''' Path of the user's temporary folder, read once when the form is constructed.
    ''' </summary>
    Public tempDir As String = Path.GetTempPath()


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Text = "Convert Model - " & String.Format("Versione {0}", My.Application.Info.Version.ToString())

        carica()


    End Sub

    ''' <summary>
    ''' Fills both format lists and their filter tables. Setting SelectedIndex to 0 on a freshly
    ''' cleared list raises the SelectedIndexChanged handler, which sets ind or ind1, clears the
    ''' related path and loads the format image before the filter array is filled; the handler does
    ''' not read the arrays, so the order does not matter for it.
    ''' </summary>
    Private Sub carica()

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Wavefront Obj")
        ComboBox1.Items.Add("Standard Triangle Language STL")
        ComboBox1.Items.Add("AutoCAD DXF 11/13")
        ComboBox1.Items.Add("Polygon File Format or Stanford Triangle Format PLY")
        ComboBox1.Items.Add("3D Studio 3DS")
        ComboBox1.Items.Add("DAE COLLADA")
        ComboBox1.Items.Add("Google Draco DRC")
        ComboBox1.Items.Add("U3D Universal3D")
        ComboBox1.Items.Add("Additive manufacturing file format AMF")
        ComboBox1.Items.Add("Aveva Plant Design Management System Model RVM")
        ComboBox1.Items.Add("DirectX’s X file")
        ComboBox1.Items.Add("Khronos Group’s glTF Ascii")
        ComboBox1.Items.Add("Khronos Group’s GLB Binary")
        ComboBox1.Items.Add("Autodesk FBX format.")
        ComboBox1.Items.Add("ASE 3D Studio Max’s ASCII Scene Exporter format")
        ComboBox1.Items.Add("Siemens JT File v.8-9")


        ComboBox1.SelectedIndex = 0
        ind = 0

        ' Each filter is "description|pattern"; its position must match the ComboBox1 item and the
        ' load branch in savefbx, e.g. index 13 is FBX and is loaded with FBXLoadOptions.
        aper(0) = "Wavefront Obj (*.obj)|*.obj"
        aper(1) = "Standard Triangle Language STL (*.stl)|*.stl"
        aper(2) = "AutoCAD DXF 11/13 (*.dxf)|*.dxf"
        aper(3) = "Polygon File Format or Stanford Triangle Format (*.ply)|*.ply"
        aper(4) = "3D Studio (*.3ds)|*.3ds"
        aper(5) = "Collada (*.dae)|*.dae"
        aper(6) = "Google Draco (*.drc)|*.drc"
        aper(7) = "Universal3D (*.u3d)|*.u3d"
        aper(8) = "Additive manufacturing file format (*.amf)|*.amf"
        aper(9) = "Aveva Plant Design Management System Model (*.rvm)|*.rvm"
        aper(10) = "DirectX’s X file (*.x)|*.x"
        aper(11) = "Khronos Group’s glTF Ascii (*.gltf)|*.gltf"
        aper(12) = "Khronos Group’s Binary (*.glb)|*.glb"
        aper(13) = "Autodesk FBX format. (*.fbx)|*.fbx"
        aper(14) = "3D Studio Max’s ASCII Scene Exporter format (*.ase)|*.ase"
        aper(15) = "Siemens JT File v.8-9 (*.jt)|*.jt"


        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("Wavefront Obj")
        ComboBox3.Items.Add("Standard Triangle Language STL ASCII")
        ComboBox3.Items.Add("Standard Triangle Language STL Binary")
        ComboBox3.Items.Add("Polygon File Format or Stanford Triangle Format PLY")
        ComboBox3.Items.Add("3D Studio 3DS")
        ComboBox3.Items.Add("DAE COLLADA")
        ComboBox3.Items.Add("Google Draco DRC")
        ComboBox3.Items.Add("U3D Universal3D")
        ComboBox3.Items.Add("Additive manufacturing file format AMF")
        ComboBox3.Items.Add("Aveva Plant Design Management System Model RVM ASCII")
        ComboBox3.Items.Add("Aveva Plant Design Management System Model RVM BINARY")
        ComboBox3.Items.Add("Khronos Group’s glTF Ascii")
        ComboBox3.Items.Add("Khronos Group’s GLB Binary")
        ComboBox3.Items.Add("Autodesk FBX format 72 ASCII")
        ComboBox3.Items.Add("Autodesk FBX format 72 BIN")
        ComboBox3.Items.Add("Autodesk FBX format 73 ASCII")
        ComboBox3.Items.Add("Autodesk FBX format 73 BIN")
        ComboBox3.Items.Add("Autodesk FBX format 74 ASCII")
        ComboBox3.Items.Add("Autodesk FBX format 74 BIN")
        ComboBox3.Items.Add("Autodesk FBX format 75 ASCII")
        ComboBox3.Items.Add("Autodesk FBX format 75 BIN")
        ComboBox3.Items.Add("3D PDF")


        ComboBox3.SelectedIndex = 0
        ind1 = 0


        ' Same layout as aper, for the save dialog; each index must match the ComboBox3 item and
        ' the Case in the output Select of savefbx.
        sal(0) = "Wavefront Obj (*.obj)|*.obj"
        sal(1) = "Standard Triangle Language STL ASCII (*.stl)|*.stl"
        sal(2) = "Standard Triangle Language STL Binary (*.stl)|*.stl"
        sal(3) = "Polygon File Format or Stanford Triangle Format (*.ply)|*.ply"
        sal(4) = "3D Studio (*.3ds)|*.3ds"
        sal(5) = "File Collada (*.dae)|*.dae"
        sal(6) = "Google Draco (*.drc)|*.drc"
        sal(7) = "Universal3D (*.u3d)|*.u3d"
        sal(8) = "Additive manufacturing file format (*.amf)|*.amf"
        sal(9) = "Aveva Plant Design Management System Model Ascii (*.rvm)|*.rvm"
        sal(10) = "Aveva Plant Design Management System Model Binary (*.rvm)|*.rvm"
        sal(11) = "Khronos Group’s Ascii (*.gltf)|*.gltf"
        sal(12) = "Khronos Group’s Binary (*.glb)|*.glb"
        sal(13) = "Autodesk FBX format. 72 ASCII (*.fbx)|*.fbx"
        sal(14) = "Autodesk FBX format. 72 BIN (*.fbx)|*.fbx"
        sal(15) = "Autodesk FBX format. 73 ASCII (*.fbx)|*.fbx"
        sal(16) = "Autodesk FBX format. 73 BIN (*.fbx)|*.fbx"
        sal(17) = "Autodesk FBX format. 74 ASCII (*.fbx)|*.fbx"
        sal(18) = "Autodesk FBX format. 74 BIN (*.fbx)|*.fbx"
        sal(19) = "Autodesk FBX format. 75 ASCII (*.fbx)|*.fbx"
        sal(20) = "Autodesk FBX format. 75 BIN (*.fbx)|*.fbx"
        sal(21) = "3D PDF (*.pdf)|*.pdf"

    End Sub

    ''' <summary>
    ''' Shows an open dialog limited to the current input format's filter and stores the chosen path
    ''' in filobj. Button4 is enabled only when an output path is also set, so input and output can
    ''' be chosen in either order.
    ''' </summary>
    Private Sub OPENMODEL()

        Dim dialog As New OpenFileDialog()

        dialog.Filter = aper(ind)
        dialog.FilterIndex = ind
        dialog.RestoreDirectory = True


        ' Cancelling the dialog leaves filobj, label1 and Button4 as they were.
        If dialog.ShowDialog = DialogResult.OK Then
            filobj = dialog.FileName
            If String.IsNullOrWhiteSpace(filobj) Then
                MessageBox.Show("File non valido")
            Else

                ' `And` evaluates both sides; an output path that is still Nothing compares equal
                ' to "", so Button4 stays disabled until exporta sets filglt.
                If filobj <> "" And filglt <> "" Then
                    MessageBox.Show("Utilizzare il tasto ELABORA")
                    Button4.Enabled = True
                Else
                    Button4.Enabled = False
                End If

                label1.Text = filobj
            End If

        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OPENMODEL()

    End Sub


    ''' <summary>
    ''' Opens filobj into a new Scene with load options chosen by ind, lists its nodes in ListBox1,
    ''' then saves to filglt in the format chosen by ind1. The success path and the Catch both reset
    ''' the cursor and Label2 set by Button4_Click. Any exception from loading or saving ends in a
    ''' message box, and no later step runs.
    ''' </summary>
    Private Sub savefbx()
        Try
            Dim scene As New Scene()

            ' ---------------------------
            ' Carica in base all'estensione e al formato
            ' ---------------------------
            Dim inputDir, inputName As String

            ' For example, C:\models\car.obj gives inputDir C:\models and inputName car.
            inputDir = Path.GetDirectoryName(filobj)
            inputName = Path.GetFileNameWithoutExtension(filobj)

            ' Only OBJ (0), STL (1), 3DS (4) and FBX (13) get explicit options; every other input
            ' index is opened with Scene.Open and no options.
            Select Case ind
                Case 0
                    Dim loadOpts As New Formats.ObjLoadOptions() With {
                        .EnableMaterials = True,
                        .FlipCoordinateSystem = True,
                        .NormalizeNormal = False,
                        .Scale = 1.0
                    }

                    ' Builds the path of a same-named .mtl beside the model, e.g.
                    ' C:\models\car.mtl for C:\models\car.obj, and adds it to the load lookup
                    ' paths.
                    loadOpts.LookupPaths.Add(inputDir + "\" + inputName + ".mtl")
                    scene.Open(filobj, loadOpts)
                Case 1
                    Dim loadOpts As New Formats.STLLoadOptions() With {
                        .FlipCoordinateSystem = True
                    }
                    scene.Open(filobj, loadOpts)
                Case 4
                    Dim loadOpts As New Formats.Discreet3DSLoadOptions() With {
                        .FlipCoordinateSystem = True,
                        .GammaCorrectedColor = True
                    }
                    scene.Open(filobj, loadOpts)

                Case 13
                    Dim loadOpts As New Formats.FBXLoadOptions() With {
                        .KeepBuiltinGlobalSettings = True}

                    scene.Open(filobj, loadOpts)
                Case Else
                    scene.Open(filobj)
            End Select


            ' ---------------------------
            ' Stampa informazioni sull'oggetto caricato
            ' ---------------------------
            ListBox1.Items.Clear()

            ' Lists only the direct children of the root by name and entity type; deeper nodes are
            ' not listed but are included in the count below.
            For Each node In scene.RootNode.ChildNodes
                ListBox1.Items.Add("Nodo caricato: " & node.Name)

                If node.Entity IsNot Nothing Then
                    ListBox1.Items.Add("Tipo entità: " & node.Entity.[GetType]().Name)
                End If

            Next

            Dim totalNodes As Integer = 0
            ' Accept walks the node tree starting at the root and calls the function for each node
            ' it visits; returning True lets the walk continue, so totalNodes ends as the number
            ' of visited nodes.
            scene.RootNode.Accept(Function(node)
                                      totalNodes += 1
                                      Return True
                                  End Function)
            ListBox1.Items.Add("Numero totale di nodi caricati: " & totalNodes)


            '---------------------------------------
            '-- SALVATAGGIO
            '----------------------------------

            Dim outputDir, outputName As String

            ' The output directory and base name are split out in the same way as the input, for
            ' the OBJ material path.
            outputDir = Path.GetDirectoryName(filglt)
            outputName = Path.GetFileNameWithoutExtension(filglt)

            ' Branches follow the order of sal and ComboBox3: 1 and 2 are both .stl but ASCII
            ' versus binary, 9 and 10 are RVM text versus binary, and 13 to 20 pair FBX 7.2 to 7.5
            ' as ASCII then binary, e.g. ind1 = 16 writes FBX 7.3 binary.
            Select Case ind1
                Case 0
                    Dim saveOpts As New Formats.ObjSaveOptions() With {
                        .EnableMaterials = True,
                        .Verbose = True,
                        .SerializeW = True
                    }

                    ' Mirrors the load case, e.g. D:\out\car.obj adds D:\out\car.mtl to the save
                    ' lookup paths.
                    saveOpts.LookupPaths.Add(outputDir + "\" + outputName + ".mtl")
                    scene.Save(filglt, saveOpts)


                Case 1
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.STLASCII)
                Case 2
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.STLBinary)
                Case 3
                    Dim saveOpts As New Formats.PlySaveOptions() With {
                        .FlipCoordinate = False
                    }
                    scene.Save(filglt, saveOpts)

                Case 4
                    Dim saveOpts As New Formats.Discreet3DSSaveOptions() With {
                        .FlipCoordinateSystem = True
                    }
                    scene.Save(filglt, saveOpts)

                Case 5
                    Dim saveOpts As New Formats.ColladaSaveOptions() With {
                        .Indented = True,
                        .TransformStyle = CType(-1, Formats.ColladaTransformStyle)
                    }
                    scene.Save(filglt, saveOpts)

                Case 6
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.Draco)

                Case 7
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.Universal3D)

                Case 8
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.AMF)
                Case 9
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.RvmText)
                Case 10
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.RvmBinary)
                Case 11
                    Dim SaveOptions As New Formats.GLTFSaveOptions(FileFormat.GLTF2) With {
                        .BufferFile = True,
                        .UseCommonMaterials = True,
                        .FlipTexCoordV = True,
                        .EmbedAssets = True,
                        .PrettyPrint = True,
                        .SaveExtras = True
                    }
                    scene.Save(filglt, SaveOptions)
                    ' Only the ASCII glTF branch passes the written file's path on to cambio; the
                    ' call runs inside the Try, so an exception from it is reported like a save
                    ' error.
                    cambio(filglt)

                Case 12
                    Dim SaveOptions As New Formats.GLTFSaveOptions(FileFormat.GLTF2_Binary) With {
                        .BufferFile = True,
                        .UseCommonMaterials = True,
                        .FlipTexCoordV = True,
                        .EmbedAssets = True,
                        .SaveExtras = True
                    }
                    ' GLB uses the same material and texture settings as case 11, but without
                    ' pretty printing and without the cambio call.
                    scene.Save(filglt, SaveOptions)

                Case 13
                    ' Cases 13 to 20 differ only in the FileFormat passed to FBXSaveOptions; their
                    ' three option flags are identical, so changing one flag means changing all
                    ' eight branches.
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7200ASCII) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)

                Case 14
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7200Binary) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)


                Case 15
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7300ASCII) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)


                Case 16
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7300Binary) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)


                Case 17
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7400ASCII) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)


                Case 18
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7400Binary) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)

                Case 19
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7500ASCII) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)

                Case 20
                    Dim SaveOptions As New Formats.FBXSaveOptions(FileFormat.FBX7500Binary) With {
                        .ExportLegacyMaterialProperties = True,
                        .GenerateVertexElementMaterial = True,
                        .VideoForTexture = True
                    }
                    scene.Save(filglt, SaveOptions)

                Case 21
                    scene.Save(filglt, Aspose.ThreeD.FileFormat.PDF)

            End Select


            ' Reached only when both the load and the save returned; the cursor and Label2 go back
            ' to their idle state.
            Me.Cursor = Cursors.Default
            Label2.Text = "    ........."

            MessageBox.Show("Conversione completata con successo!")

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Label2.Text = "    ........."

            ' The message is joined to "Errore" with no separator, e.g. "ErroreFile not found".
            MessageBox.Show("Errore" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Quits the application with End. If both paths are set but ListBox1 is empty, no scene has
    ''' been listed since the last format change, so the user is asked first; answering No keeps the
    ''' form open.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If filobj <> "" And filglt <> "" And ListBox1.Items.Count = 0 Then
            Dim result As MsgBoxResult = MsgBox("Il file non è stato elaborato . Vuoi uscire lo stesso?", vbYesNo)

            If (result = MsgBoxResult.No) Then
                Exit Sub
            End If

        End If


        End

    End Sub

    ''' <summary>
    ''' Switching input format discards the chosen source file and the previous listing, so a file
    ''' picked under one format is not then loaded with another format's options.
    ''' ImageList1.Images(ind) needs an image at each index from 0 to 15, in ComboBox1 order.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ind = ComboBox1.SelectedIndex
        filobj = ""
        label1.Text = ""
        Label2.Text = "    ........."
        ListBox1.Items.Clear()
        PictureBox1.Image = ImageList1.Images(ind)
    End Sub

    ''' <summary>
    ''' Shows a save dialog with the filter for ind1 and stores the path in filglt. A destination
    ''' string equal to the current source path is rejected: filglt is cleared and Button4 disabled.
    ''' </summary>
    Private Sub exporta()

        Dim dialog As New SaveFileDialog()

        dialog.Filter = sal(ind1)
        dialog.Title = "Salva modello"

        If dialog.ShowDialog = DialogResult.OK Then

            filglt = dialog.FileName

            If filobj = filglt Then
                MessageBox.Show("Errore: i due file sono coincidenti")
                filglt = ""
                Button4.Enabled = False
                Exit Sub
            End If


            If filobj <> "" And filglt <> "" Then
                MessageBox.Show("Utilizzare il tasto ELABORA")
                Button4.Enabled = True
            Else
                Button4.Enabled = False
            End If


            ' TextBox1 shows the destination; Invalidate and Refresh repaint the form at once
            ' after the dialog closes.
            TextBox1.Text = filglt
            TextBox1.Invalidate()
            Me.Refresh()


        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        exporta()

    End Sub

    ''' <summary>
    ''' Same pattern as ComboBox1: changing output format clears filglt, TextBox1 and the listing,
    ''' and ImageList2 must hold an image for each index from 0 to 21.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ind1 = ComboBox3.SelectedIndex
        TextBox1.Text = ""
        filglt = ""
        Label2.Text = "    ........."
        ListBox1.Items.Clear()
        PictureBox3.Image = ImageList2.Images(ind1)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        OPENMODEL()

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        exporta()
    End Sub

    ''' <summary>
    ''' Runs the conversion after checking that both paths are set. If the source file does not
    ''' exist, it returns with no message.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If filobj = "" Then
            MessageBox.Show("ATTENZIONE inserire IL FILE ORIGINE..!")
            Exit Sub
        End If

        If filglt = "" Then
            MessageBox.Show("ATTENZIONE inserire IL NOME FILE DA SALVARE..!")
            Exit Sub
        End If

        If Not My.Computer.FileSystem.FileExists(filobj) Then
            Return
        End If

        ' The wait cursor and status text are painted before savefbx runs on the UI thread,
        ' because the form cannot repaint while the conversion is running; savefbx restores both.
        Me.Cursor = Cursors.WaitCursor

        Label2.Text = "    Attendere prego ... conversione in corso.."

        Label2.Invalidate()
        Me.Refresh()
        savefbx()

    End Sub

    ''' <summary>
    ''' Sets the "doubleSided" property to True on every material of node and, by recursion, of each
    ''' descendant; the Count check only skips the loop when a node has no materials.
    ''' </summary>
    Private Sub AbilitaDoubleSided(node As Aspose.ThreeD.Node)
        If node.Materials.Count > 0 Then
            For Each mat In node.Materials
                mat.SetProperty("doubleSided", True)
            Next
        End If

        For Each child In node.ChildNodes
            AbilitaDoubleSided(child)
        Next
    End Sub


End Class
