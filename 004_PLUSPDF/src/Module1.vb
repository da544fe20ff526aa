''' <summary>
''' Holds the program's shared settings and loads and saves them. leggi finds a CADvet folder inside
''' datamiox and reads inizia_plus.ini into the public fields in a fixed order; if that file is
''' missing it sets defaults and writes them with scriveini. It then calls recupera_lingua, whose
''' sxconf.cff values override lingua and c_lingua. car then uses lingua and datamiox to fill lig,
''' so it must run after leggi. Every file access uses file number 1, so these calls must never
''' overlap.
''' </summary>
Module Module1
    Public datamio As String
    ''' <summary>
    ''' Folder prefix for inizia_plus.ini and the .trl files; it is joined to file names directly,
    ''' so it must end with a path separator.
    ''' </summary>
    Public datamiox As String
    Public datamioy As String
    Public datato As String
    Public miofile As String
    Public n_pagina As Integer
    Public indice As Integer
    Public radice_nome As String
    Public cartella As String
    Public cont_generale As Integer
    Public nome_completto As String
    Public total As String
    Public eli As Integer
    ''' <summary>
    ''' Language name, which becomes part of the translation file name "&lt;lingua&gt;_plus.trl".
    ''' </summary>
    Public lingua As String
    Public immagine_stampa As String
    ''' <summary>
    ''' Set only by leggi; while it is empty, recupera_lingua is skipped.
    ''' </summary>
    Public dir_cadvet As String
    Public c_lingua As Integer
    ''' <summary>
    ''' Zero-based lines of the translation file, read by fixed index, as in carica_splash.
    ''' </summary>
    Public lig() As String
    Public nform As Integer
    ''' <summary>
    ''' Becomes True only when reading sxconf.cff throws; a missing file leaves it unchanged.
    ''' </summary>
    Public lingoff As Boolean
    Public ante As String
    Public vtra As Single
    Public vtra1 As Single
    Public xpos As Single
    Public ypos As Single
    Public poslogo As Integer
    Public indice_formato As Integer
    'margini
    Public mright As Integer
    Public mleft As Integer
    Public mtop As Integer
    Public mbottom As Integer
    Public scala As Integer
    Public insetesto As Integer
    Public titolo As String
    Public sottotitolo As String
    Public centro As Integer
    Public ruota As Integer
    Public ruota1 As Integer
    Public centrato As Integer
    Public testo_nuovo As String
    Public ruotaz As Integer
    Public nomef As String
    Public alt As Single
    Public lar As Single

    Public Declare Function LockWindowUpdate Lib "user32" (ByVal hwnd As Long) As Long
    ''' <summary>
    ''' Reads sxconf.cff: the sixth line becomes lingua and the numeric value of the seventh becomes
    ''' c_lingua. If the file has fewer lines, LineInput throws and the catch sets lingoff.
    ''' </summary>
    Public Sub recupera_lingua()
        Try
            'verifica lingua di Cadvet
            If Dir(dir_cadvet & "sxconf.cff") <> "" Then
                Dim lingua1 As String
                ' Closing file number 1 first keeps FileOpen from failing when an earlier call
                ' left that number open.
                FileClose(1)
                FileOpen(1, dir_cadvet & "sxconf.cff", OpenMode.Input)
                lingua1 = LineInput(1)
                lingua1 = LineInput(1)
                lingua1 = LineInput(1)
                lingua1 = LineInput(1)
                lingua1 = LineInput(1)
                lingua = LineInput(1)
                lingua1 = LineInput(1)
                ' Val returns 0 for text that does not start with a number, so "abc" gives
                ' c_lingua 0.
                c_lingua = Val(lingua1)
                FileClose(1)
                lingoff = False
            End If
        Catch ex As Exception
            FileClose(1)
            lingoff = True
        End Try
    End Sub
    Public Sub car()
        ' This local shadows the public miofile, so the module field is not changed.
        Dim miofile As String
        Try
            miofile = datamiox & lingua & "_plus.trl"
            'se il file esiste
            If Dir(miofile) <> "" Then
                Dim miostr1 As String
                Dim i As Integer
                ' Clearing lig first keeps a shorter file from leaving older entries behind; an
                ' empty file leaves lig as Nothing.
                Erase lig
                'apre il file txt per leggerlo
                FileClose(1)
                FileOpen(1, miofile, OpenMode.Input)
                'crea un ciclo e legge
                Do While Not EOF(1)
                    miostr1 = LineInput(1)
                    ' The array grows by one element per line read, so i is always the next free
                    ' index.
                    ReDim Preserve lig(i)
                    lig(i) = miostr1
                    i = i + 1
                Loop
                'chiude il file txt
                FileClose(1)
            Else
                MessageBox.Show("Error File .TRL .....!")
            End If
        Catch ex As Exception
            FileClose(1)
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    Public Function leggi() As Boolean
        Try
            Dim readscr As String
            Dim indx As Integer


            ' The search ignores case. For "C:\Software CADvet\Plus\", indx is 4, so dir_cadvet
            ' becomes "C:\cadvet24\".
            indx = InStr(datamiox, "Software CADvet", vbTextCompare)
            If indx <> 0 Then
                dir_cadvet = Left(datamiox, indx - 1)
                dir_cadvet = dir_cadvet & "cadvet24\"
            End If

            If Dir(datamiox & "inizia_plus.ini") <> "" Then
                FileClose(1)
                FileOpen(1, datamiox & "inizia_plus.ini", OpenMode.Input)
                ' Reads 18 lines in exactly the order scriveini writes them. A shorter file throws
                ' at end of file, the catch shows a message, and fields read so far keep their new
                ' values.
                readscr = LineInput(1)
                eli = Val(readscr)
                lingua = LineInput(1)
                'carica la lingua
                readscr = LineInput(1)
                c_lingua = Val(readscr)
                readscr = LineInput(1)

                ' Val always reads a period as the decimal mark, matching the output of Str, so
                ' 0.5 survives a save and a reload.
                vtra = Val(readscr)
                readscr = LineInput(1)
                poslogo = Val(readscr)

                readscr = LineInput(1)
                xpos = Val(readscr)
                readscr = LineInput(1)
                ypos = Val(readscr)
                readscr = LineInput(1)
                indice_formato = Val(readscr)

                'margini
                readscr = LineInput(1)
                mleft = Val(readscr)
                readscr = LineInput(1)
                mright = Val(readscr)
                readscr = LineInput(1)
                mtop = Val(readscr)
                readscr = LineInput(1)
                mbottom = Val(readscr)

                readscr = LineInput(1)
                scala = Val(readscr)
                readscr = LineInput(1)
                insetesto = Val(readscr)
                readscr = LineInput(1)
                centro = Val(readscr)
                readscr = LineInput(1)
                ruota = Val(readscr)
                readscr = LineInput(1)
                ruota1 = Val(readscr)
                readscr = LineInput(1)
                centrato = Val(readscr)
                FileClose(1)
            Else
                ' Defaults used when no ini file exists; scriveini saves them so the next start
                ' reads the same values.
                lingua = "Italiano"
                c_lingua = 2
                eli = -1
                vtra = 0.5

                'logo 
                poslogo = 0
                xpos = 100
                ypos = 100
                indice_formato = 13
                mleft = 100
                mright = 100
                mtop = 100
                mbottom = 100
                scala = 50
                insetesto = 0
                centro = 0
                ruota = 0
                ruota1 = 0
                centrato = 0
                scriveini()
            End If
            If dir_cadvet <> "" Then
                recupera_lingua()
            End If
            ' Button9 is enabled only when reading sxconf.cff failed.
            SplashScreen1.Button9.Enabled = lingoff
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the ini file with one field per line. Str puts a leading space before
    ''' non-negative numbers, which Val skips when the file is read back.
    ''' </summary>
    Public Function scriveini() As Boolean
        Try
            FileClose(1)
            FileOpen(1, datamiox & "inizia_plus.ini", OpenMode.Output)
            PrintLine(1, Str(eli))
            PrintLine(1, lingua)
            PrintLine(1, Str(c_lingua))
            PrintLine(1, Str(vtra))
            'logo 
            PrintLine(1, Str(poslogo))
            PrintLine(1, Str(xpos))
            PrintLine(1, Str(ypos))
            PrintLine(1, Str(indice_formato))
            'margini
            PrintLine(1, Str(mleft))
            PrintLine(1, Str(mright))
            PrintLine(1, Str(mtop))
            PrintLine(1, Str(mbottom))

            PrintLine(1, Str(scala))
            PrintLine(1, Str(insetesto))
            PrintLine(1, Str(centro))
            PrintLine(1, Str(ruota))
            PrintLine(1, Str(ruota1))
            PrintLine(1, Str(centrato))
            FileClose(1)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Function

End Module
