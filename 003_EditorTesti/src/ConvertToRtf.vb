Imports Spire.Doc

Namespace ConvertToRtf
    ''' <summary>
    ''' Importa DOC/DOCX: a Word document converted into an RTF file through Spire.Doc.
    ''' </summary>
    Public Class Program
        Public Shared Sub prendi(ByVal input As String, ByVal output As String)
            Dim documento As New Document()
            documento.LoadFromFile(input)
            documento.SaveToFile(output, FileFormat.Rtf)
        End Sub
    End Class
End Namespace

Module ConvertiRtf
    ''' <summary>
    ''' Removes the first paragraph of the RTF file at percorso (the note that the converter puts at
    ''' the top), keeping the rest of the document and its formatting.
    ''' </summary>
    Public Sub EliminazionePrimaRigaRTF(ByVal percorso As String)
        Using rtb As New RichTextBox()
            rtb.LoadFile(percorso, RichTextBoxStreamType.RichText)
            Dim fine As Integer = rtb.Text.IndexOf(ControlChars.Lf)
            rtb.Select(0, If(fine < 0, rtb.TextLength, fine + 1))
            rtb.SelectedText = ""
            rtb.SaveFile(percorso, RichTextBoxStreamType.RichText)
        End Using
    End Sub
End Module
