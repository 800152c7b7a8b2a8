Module Calculate

    Public Function Calculation(ByVal intgetal1 As Long, ByVal intgetal2 As Long, ByVal strbewerking As String) As Long
        ' The operator names are the ones that Form1's operator labels set.
        Select Case strbewerking
            Case "Macht"
                Calculation = intgetal1 ^ intgetal2
            Case "Maal"
                Calculation = intgetal1 * intgetal2
            Case "Deel"     '''' Form1 only divides when there is no remainder
                Calculation = intgetal1 \ intgetal2
            Case "Plus"
                Calculation = intgetal1 + intgetal2
            Case "Min"
                Calculation = intgetal1 - intgetal2
        End Select
    End Function

End Module
