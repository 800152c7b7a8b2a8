''' <summary>
''' Returns a random integer in [startnr, eindnr) multiplied by factornr.
''' </summary>
Module Getrandomnr

    Public Function getnum(ByVal startnr As Integer, ByVal eindnr As Integer, ByVal factornr As Integer) As Integer
        Dim rand As New Random
        getnum = rand.Next(startnr, eindnr) * factornr
    End Function

End Module
