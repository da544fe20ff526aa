''' <summary>
''' Declares no members, so instances carry no state.
''' </summary>
Class RenderTexture
End Class
