''' <summary>
''' Returns a weighted mean of ZTP(1..NL), with each ZTP(i) weighted by JIL(i) and the sum divided
''' by NJ. When NJ is zero it returns ZTP(1) instead.
''' </summary>
Module basEFFHJD
    Public Function EffHjd(ByRef ZTP() As Single, ByRef NJ As Integer, ByRef NL As Integer, ByRef JIL() As Integer) As Single
        Dim i As Integer
        Dim SumIntz As Single
        If NJ = 0 Then
            EffHjd = ZTP(1)
        Else
            SumIntz = 0.0#
            For i = 1 To NL
                SumIntz = SumIntz + JIL(i) * ZTP(i)
            Next i
            EffHjd = SumIntz / NJ
        End If
    End Function
End Module
