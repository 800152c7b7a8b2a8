Module Getnumber

    Public Function Getalbepaling(ByVal strgetalsoort As String, ByVal MaxVal As Integer) As Integer
        Dim rand As New Random
        ' Random seeds from the tick count; this pause keeps quick repeat calls from drawing equal
        ' numbers.
        Threading.Thread.Sleep(85)

        Select Case strgetalsoort
            Case "Keuze"     ''''  All basisnumbers
                Getalbepaling = Getrandomnr.getnum(1, 1000, 1)

            Case "KidsKeuze"    ''''Kids basis num with keuze for max val
                ' MaxVal itself is never drawn; below 1 it throws.
                Getalbepaling = Getrandomnr.getnum(1, MaxVal, 1)

            Case "Kids"     ''''  Kids basisnumbers
                Getalbepaling = Getrandomnr.getnum(1, 11, 1)

            Case Else
                ' One draw in three gives 25, 50, 75 or 100.
                If rand.Next(0, 3) = 0 Then
                    Getalbepaling = Getrandomnr.getnum(1, 5, 25)    '''' if true , create higher randomnr
                Else
                    Getalbepaling = Getrandomnr.getnum(1, 11, 1)
                End If
        End Select

    End Function


End Module
