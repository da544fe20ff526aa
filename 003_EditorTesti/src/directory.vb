Imports System.IO

''' <summary>
''' Values the editor's forms share: the RTF information text, the page orientation, the folder of
''' the programs it starts and the files it hands on.
''' </summary>
Module directory
    ''' <summary>The RTF information text that LeggiGeometriaRTF writes and the info menus show.</summary>
    Public MESS As String = ""
    ''' <summary>True when the page is landscape.</summary>
    Public oriente As Boolean
    ''' <summary>The folder the program runs from, ending with a separator.</summary>
    Public paty As String = Path.GetDirectoryName(GetType(directory).Assembly.Location) & Path.DirectorySeparatorChar
    ''' <summary>The temporary RTF that btnsel writes and Form3 loads.</summary>
    Public fpass As String = Path.Combine(Path.GetTempPath(), "editor_testi", "pass_sel.rtf")
    ''' <summary>The page image that Form3 hands to PDF TorsaLor, which loads it at start.</summary>
    Public NOME_PDF As String = Path.Combine(Path.GetTempPath(), "torsalor24", "pdf.png")

    ''' <summary>Creates the folders of fpass and NOME_PDF.</summary>
    Public Sub esegui_dir()
        System.IO.Directory.CreateDirectory(Path.GetDirectoryName(fpass))
        System.IO.Directory.CreateDirectory(Path.GetDirectoryName(NOME_PDF))
    End Sub
End Module
