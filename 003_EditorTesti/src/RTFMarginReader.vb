Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Reads a document's page margins from the RTF header (\margl \margr \margt \margb, in twips).
''' </summary>
Public Class RTFMarginReader

    ''' <summary>The four margins, in millimetres or in twips as asked.</summary>
    Public Class DocumentMargins
        Public Left As Double
        Public Right As Double
        Public Top As Double
        Public Bottom As Double
    End Class

    ' RTF's own defaults when a document sets none: 1800 twips left and right, 1440 top and bottom.
    Private Shared ReadOnly predefiniti As New Dictionary(Of String, Integer) From {
        {"margl", 1800}, {"margr", 1800}, {"margt", 1440}, {"margb", 1440}}

    ''' <summary>
    ''' The margins of the RTF file at path; in millimetres when inMillimetri is True, else in twips.
    ''' </summary>
    Public Shared Function ReadRtfMargins(ByVal path As String, ByVal inMillimetri As Boolean) As DocumentMargins
        Dim testo As String = File.ReadAllText(path)
        Dim m As New DocumentMargins()
        m.Left = Misura(testo, "margl", inMillimetri)
        m.Right = Misura(testo, "margr", inMillimetri)
        m.Top = Misura(testo, "margt", inMillimetri)
        m.Bottom = Misura(testo, "margb", inMillimetri)
        Return m
    End Function

    Private Shared Function Misura(ByVal testo As String, ByVal parola As String, ByVal inMillimetri As Boolean) As Double
        Dim trovato As Match = Regex.Match(testo, "\\" & parola & "(-?\d+)")
        Dim twips As Integer = If(trovato.Success, CInt(trovato.Groups(1).Value), predefiniti(parola))
        If inMillimetri Then Return Math.Round(twips * 25.4 / 1440, 1)
        Return twips
    End Function
End Class
