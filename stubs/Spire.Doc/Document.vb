' Stand-in for Spire.Doc (not served by any registry here): the members that Editor Testi calls.
' A .docx is read with DocumentFormat.OpenXml (paragraphs and their runs' styles), a .doc whose
' content is RTF is passed on, and a binary Word 97 .doc is refused. The RTF written starts with a
' paragraph that says what it was converted from.
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Spire.Doc
    ''' <summary>
    ''' Only Rtf is defined here, while Spire.Doc's FileFormat names many formats, Docx and Pdf
    ''' among them.
    ''' </summary>
    Public Enum FileFormat
        Rtf
    End Enum

    Public Class Document
        Private ReadOnly testo As New RichTextBox()
        Private origine As String = ""

        Public Sub LoadFromFile(ByVal fileName As String)
            Dim testa(7) As Byte
            Using fs As FileStream = File.OpenRead(fileName)
                fs.Read(testa, 0, testa.Length)
            End Using
            origine = Path.GetFileName(fileName)
            testo.Clear()
            If testa(0) = &HD0 AndAlso testa(1) = &HCF AndAlso testa(2) = &H11 AndAlso testa(3) = &HE0 Then
                Throw New NotSupportedException("Documento Word 97-2003 binario (" & origine & "): formato non supportato da questo sostituto di Spire.Doc.")
            ElseIf testa(0) = AscW("P"c) AndAlso testa(1) = AscW("K"c) Then
                LeggiDocx(fileName)
            ElseIf System.Text.Encoding.ASCII.GetString(testa, 0, 5) = "{\rtf" Then
                testo.LoadFile(fileName, RichTextBoxStreamType.RichText)
            Else
                Throw New NotSupportedException("Formato non riconosciuto: " & origine)
            End If
        End Sub

        Private Sub LeggiDocx(ByVal fileName As String)
            Using docx As WordprocessingDocument = WordprocessingDocument.Open(fileName, False)
                Dim primo As Boolean = True
                For Each paragrafo As W.Paragraph In docx.MainDocumentPart.Document.Body.Descendants(Of W.Paragraph)()
                    If Not primo Then Aggiungi(vbLf, testo.Font)
                    primo = False
                    For Each segmento As W.Run In paragrafo.Elements(Of W.Run)()
                        Aggiungi(segmento.InnerText, Carattere(segmento.RunProperties))
                    Next
                Next
            End Using
        End Sub

        Private Function Carattere(ByVal p As W.RunProperties) As Font
            If p Is Nothing Then Return testo.Font
            Dim stile As FontStyle = FontStyle.Regular
            If p.Bold IsNot Nothing Then stile = stile Or FontStyle.Bold
            If p.Italic IsNot Nothing Then stile = stile Or FontStyle.Italic
            If p.Underline IsNot Nothing Then stile = stile Or FontStyle.Underline
            If p.Strike IsNot Nothing Then stile = stile Or FontStyle.Strikeout
            Dim misura As Single = testo.Font.Size
            If p.FontSize IsNot Nothing Then misura = CSng(p.FontSize.Val.Value) / 2
            Dim nome As String = testo.Font.Name
            If p.RunFonts IsNot Nothing AndAlso p.RunFonts.Ascii IsNot Nothing Then nome = p.RunFonts.Ascii.Value
            Return New Font(nome, misura, stile)
        End Function

        Private Sub Aggiungi(ByVal parte As String, ByVal carattere As Font)
            ' The text goes in first: Mono's RichTextBox drops a font set on an empty selection.
            Dim inizio As Integer = testo.TextLength
            testo.Select(inizio, 0)
            testo.SelectedText = parte
            testo.Select(inizio, testo.TextLength - inizio)
            testo.SelectionFont = carattere
        End Sub

        ''' <summary>
        ''' fileFormat is ignored and RTF is always written, unlike Spire.Doc, which writes the
        ''' format that is named.
        ''' </summary>
        Public Sub SaveToFile(ByVal fileName As String, ByVal fileFormat As FileFormat)
            testo.Select(0, 0)
            testo.SelectionFont = New Font(testo.Font, FontStyle.Italic)
            testo.SelectedText = "Convertito da " & origine & " (sostituto di Spire.Doc)" & vbLf
            testo.SaveFile(fileName, RichTextBoxStreamType.RichText)
        End Sub
    End Class
End Namespace
