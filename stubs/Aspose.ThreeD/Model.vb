' Stand-in for Aspose.ThreeD (not served by any registry here): the scene model that Convert Model
' (002) uses, with only the members it calls. Scene.Open and Scene.Save hand on to the readers and
' writers in Formati.vb.
Imports System.Drawing
Imports System.IO

Namespace Aspose.ThreeD
    Public Delegate Function NodeVisitor(ByVal node As Node) As Boolean

    Public Class Scene
        Public ReadOnly Property RootNode As New Node("RootNode")

        Public Sub Open(ByVal fileName As String)
            Formati.Leggi(Me, fileName, Formati.Riconosci(fileName))
        End Sub

        Public Sub Open(ByVal fileName As String, ByVal options As Formats.LoadOptions)
            Formati.Leggi(Me, fileName, options.FileFormat, options)
        End Sub

        Public Sub Open(ByVal fileName As String, ByVal format As FileFormat)
            Formati.Leggi(Me, fileName, format)
        End Sub

        Public Sub Save(ByVal fileName As String, ByVal format As FileFormat)
            Formati.Scrivi(Me, fileName, format, Nothing)
        End Sub

        Public Sub Save(ByVal fileName As String, ByVal options As Formats.SaveOptions)
            Formati.Scrivi(Me, fileName, options.FileFormat, options)
        End Sub

        ''' <summary>Rendering needs a renderer, which this replacement does not hold.</summary>
        Public Sub Render(ByVal camera As Entities.Camera, ByVal fileName As String, ByVal size As Size, ByVal format As Imaging.ImageFormat, ByVal options As Render.ImageRenderOptions)
            ' Every call throws here, unlike Aspose.ThreeD, whose Scene.Render draws the scene as
            ' seen from the camera into an image file of the given size and format.
            Throw New NotSupportedException("Rendering non supportato da questa sostituzione di Aspose.ThreeD.")
        End Sub
    End Class

    Public Class Node
        Public Property Name As String
        Public ReadOnly Property Entities As New List(Of Entity)
        Public ReadOnly Property ChildNodes As New List(Of Node)
        Public ReadOnly Property Materials As New List(Of Shading.Material)
        Public ReadOnly Property Transform As New Transform()

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Property Entity As Entity
            Get
                Return If(Entities.Count > 0, Entities(0), Nothing)
            End Get
            Set(ByVal value As Entity)
                Entities.Clear()
                If value IsNot Nothing Then Entities.Add(value)
            End Set
        End Property

        Public Function CreateChildNode(ByVal name As String, ByVal entity As Entity) As Node
            Dim figlio As New Node(name)
            figlio.Entity = entity
            ChildNodes.Add(figlio)
            Return figlio
        End Function

        ''' <summary>Visits this node and every node below it while the visitor answers True.</summary>
        Public Function Accept(ByVal visitor As NodeVisitor) As Boolean
            If Not visitor(Me) Then Return False
            For Each figlio In ChildNodes
                If Not figlio.Accept(visitor) Then Return False
            Next
            Return True
        End Function
    End Class

    Public Class Transform
        Public Property Translation As Utilities.Vector3
    End Class

    Public MustInherit Class Entity
    End Class

    ''' <summary>A file format, by name and extension.</summary>
    Public NotInheritable Class FileFormat
        Public ReadOnly Property Name As String
        Friend ReadOnly Estensione As String

        Private Sub New(ByVal name As String, ByVal estensione As String)
            Me.Name = name
            Me.Estensione = estensione
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Shared ReadOnly WavefrontOBJ As New FileFormat("Wavefront OBJ", ".obj")
        Public Shared ReadOnly STLASCII As New FileFormat("STL ASCII", ".stl")
        Public Shared ReadOnly STLBinary As New FileFormat("STL binario", ".stl")
        Public Shared ReadOnly PLY As New FileFormat("PLY", ".ply")
        Public Shared ReadOnly GLTF2 As New FileFormat("glTF 2.0", ".gltf")
        Public Shared ReadOnly GLTF2_Binary As New FileFormat("GLB (glTF 2.0 binario)", ".glb")
        Public Shared ReadOnly Discreet3DS As New FileFormat("3D Studio 3DS", ".3ds")
        Public Shared ReadOnly Collada As New FileFormat("Collada DAE", ".dae")
        Public Shared ReadOnly Draco As New FileFormat("Google Draco", ".drc")
        Public Shared ReadOnly Universal3D As New FileFormat("Universal3D U3D", ".u3d")
        Public Shared ReadOnly AMF As New FileFormat("AMF", ".amf")
        Public Shared ReadOnly RvmText As New FileFormat("RVM ASCII", ".rvm")
        Public Shared ReadOnly RvmBinary As New FileFormat("RVM binario", ".rvm")
        Public Shared ReadOnly FBX7200ASCII As New FileFormat("FBX 7.2 ASCII", ".fbx")
        Public Shared ReadOnly FBX7200Binary As New FileFormat("FBX 7.2 binario", ".fbx")
        Public Shared ReadOnly FBX7300ASCII As New FileFormat("FBX 7.3 ASCII", ".fbx")
        Public Shared ReadOnly FBX7300Binary As New FileFormat("FBX 7.3 binario", ".fbx")
        Public Shared ReadOnly FBX7400ASCII As New FileFormat("FBX 7.4 ASCII", ".fbx")
        Public Shared ReadOnly FBX7400Binary As New FileFormat("FBX 7.4 binario", ".fbx")
        Public Shared ReadOnly FBX7500ASCII As New FileFormat("FBX 7.5 ASCII", ".fbx")
        Public Shared ReadOnly FBX7500Binary As New FileFormat("FBX 7.5 binario", ".fbx")
        Public Shared ReadOnly PDF As New FileFormat("3D PDF", ".pdf")
        Friend Shared ReadOnly Altri As New Dictionary(Of String, String) From {
            {".dxf", "AutoCAD DXF"}, {".x", "DirectX X"}, {".ase", "ASE"}, {".jt", "Siemens JT"}}
    End Class
End Namespace

Namespace Aspose.ThreeD.Utilities
    Public Structure Vector3
        Public X As Double
        Public Y As Double
        Public Z As Double

        Public Sub New(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub
    End Structure
End Namespace

Namespace Aspose.ThreeD.Entities
    ''' <summary>A polygon mesh: its points and its faces (indices into the points).</summary>
    Public Class Mesh
        Inherits Entity
        Public ReadOnly Property ControlPoints As New List(Of Utilities.Vector3)
        Friend ReadOnly Polygons As New List(Of Integer())
    End Class

    Public Class Camera
        Inherits Entity
        Public Property LookAt As Utilities.Vector3
    End Class
End Namespace

Namespace Aspose.ThreeD.Shading
    Public Class Material
        Public Property Name As String = ""
        Friend ReadOnly Proprieta As New Dictionary(Of String, Object)
        ''' <summary>The diffuse (base) colour, red, green and blue from 0 to 1.</summary>
        Friend Colore As New Utilities.Vector3(0.8, 0.8, 0.8)

        Public Sub SetProperty(ByVal property1 As String, ByVal value As Object)
            Proprieta(property1) = value
        End Sub

        Friend ReadOnly Property DoubleSided As Boolean
            Get
                Dim valore As Object = Nothing
                Return Proprieta.TryGetValue("doubleSided", valore) AndAlso CBool(valore)
            End Get
        End Property
    End Class

    Public Class PbrMaterial
        Inherits Material
        Public Property Albedo As Utilities.Vector3
            Get
                Return Colore
            End Get
            Set(ByVal value As Utilities.Vector3)
                Colore = value
            End Set
        End Property
        Public Property RoughnessFactor As Double = 1.0
    End Class
End Namespace

Namespace Aspose.ThreeD.Render
    Public Class ImageRenderOptions
        Public ReadOnly Property AssetDirectories As New List(Of String)
    End Class

    Public Class RenderState
        Public Property CullFace As Boolean
    End Class
End Namespace

Namespace Aspose.ThreeD.Formats
    Public Enum ColladaTransformStyle
        Components = 0
        Matrix = 1
    End Enum

    Public MustInherit Class LoadOptions
        Public ReadOnly Property FileFormat As FileFormat
        Public ReadOnly Property LookupPaths As New List(Of String)
        Protected Sub New(ByVal format As FileFormat)
            FileFormat = format
        End Sub
    End Class

    Public MustInherit Class SaveOptions
        Public ReadOnly Property FileFormat As FileFormat
        Public ReadOnly Property LookupPaths As New List(Of String)
        Protected Sub New(ByVal format As FileFormat)
            FileFormat = format
        End Sub
    End Class

    Public Class ObjLoadOptions
        Inherits LoadOptions
        Public Property EnableMaterials As Boolean = True
        Public Property FlipCoordinateSystem As Boolean
        Public Property NormalizeNormal As Boolean
        Public Property Scale As Double = 1.0
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.WavefrontOBJ)
        End Sub
    End Class

    Public Class STLLoadOptions
        Inherits LoadOptions
        Public Property FlipCoordinateSystem As Boolean
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.STLASCII)
        End Sub
    End Class

    Public Class Discreet3DSLoadOptions
        Inherits LoadOptions
        Public Property FlipCoordinateSystem As Boolean
        Public Property GammaCorrectedColor As Boolean
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.Discreet3DS)
        End Sub
    End Class

    Public Class FBXLoadOptions
        Inherits LoadOptions
        Public Property KeepBuiltinGlobalSettings As Boolean
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.FBX7400Binary)
        End Sub
    End Class

    Public Class ObjSaveOptions
        Inherits SaveOptions
        Public Property EnableMaterials As Boolean
        Public Property Verbose As Boolean
        ''' <summary>Writes each vertex with its w (1).</summary>
        Public Property SerializeW As Boolean
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.WavefrontOBJ)
        End Sub
    End Class

    Public Class PlySaveOptions
        Inherits SaveOptions
        Public Property FlipCoordinate As Boolean
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.PLY)
        End Sub
    End Class

    Public Class Discreet3DSSaveOptions
        Inherits SaveOptions
        Public Property FlipCoordinateSystem As Boolean
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.Discreet3DS)
        End Sub
    End Class

    Public Class ColladaSaveOptions
        Inherits SaveOptions
        Public Property Indented As Boolean
        Public Property TransformStyle As ColladaTransformStyle
        Public Sub New()
            MyBase.New(Global.Aspose.ThreeD.FileFormat.Collada)
        End Sub
    End Class

    Public Class GLTFSaveOptions
        Inherits SaveOptions
        ''' <summary>Name of the external buffer file, used when the assets are not embedded.</summary>
        Public Property BufferFile As String
        Public Property UseCommonMaterials As Boolean
        Public Property FlipTexCoordV As Boolean
        Public Property EmbedAssets As Boolean
        Public Property PrettyPrint As Boolean
        Public Property SaveExtras As Boolean
        Public Sub New(ByVal format As FileFormat)
            MyBase.New(format)
        End Sub
    End Class

    Public Class FBXSaveOptions
        Inherits SaveOptions
        Public Property ExportLegacyMaterialProperties As Boolean
        Public Property GenerateVertexElementMaterial As Boolean
        Public Property VideoForTexture As Boolean
        Public Sub New(ByVal format As FileFormat)
            MyBase.New(format)
        End Sub
    End Class
End Namespace
