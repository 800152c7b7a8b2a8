Imports System.IO

Module LeesSchrijf
    Public Function Lezenschrijven(ByVal strOperationkeuze As String, ByVal intpunten As Integer, ByVal intspellen As Integer, ByVal strSpeler As String, ByVal intSpeeltijd As Integer) As String
        Dim leesschrijf As StreamReader
        Dim schrijfstream As StreamWriter
        Dim strscorebord As String
        ' The file holds one line: "points;games;player;playtime".
        Select Case strOperationkeuze
            Case "Lezen"
                ' "scores" is a relative path, so it resolves against the current working
                ' directory.
                If My.Computer.FileSystem.FileExists("scores") Then   'Lezen
                    leesschrijf = New StreamReader("scores") 'open filestream met een reader type
                    ' Only the first line is read; an empty file returns Nothing.
                    strscorebord = leesschrijf.ReadLine
                    leesschrijf.Close()
                    Return strscorebord
                Else
                    ''''create file
                    schrijfstream = New StreamWriter("scores")
                    ' A missing file is created with 0 points and 0 games, and the line written is
                    ' returned as a read line would be.
                    strscorebord = 0 & ";" & 0 & ";" & strSpeler & ";" & intSpeeltijd
                    schrijfstream.WriteLine(strscorebord)
                    schrijfstream.Close()
                    Return strscorebord
                    '''End Create
                End If

            ' Any operation other than "Lezen" saves.
            Case Else

                ' False overwrites the line rather than appending.
                schrijfstream = New StreamWriter("scores", False)
                schrijfstream.WriteLine(intpunten & ";" & intspellen & ";" & strSpeler & ";" & intSpeeltijd)
                schrijfstream.Close()
                Return "Done"
        End Select
    End Function



End Module
