Class GltfSaveOptions
    Friend MaterialConverter As Func(Of Aspose.ThreeD.Shading.Material, Object)

    Private gLTF2 As Object

    ''' <summary>
    ''' Calls on gLTF2 are late-bound, so a missing member fails only at run time.
    ''' </summary>
    Sub New(gLTF2 As Object)
        Me.gLTF2 = gLTF2
        gLTF2.GLTFSaveOptions()

        ' Forza il doppio lato per tutti i materiali
        gLTF2.SetProperty("doubleSided", True)
    End Sub

    Public Property EmbedAssets As Boolean
    Public Property UseCommonMaterials As Boolean
    Public Property BufferFile As String
End Class
