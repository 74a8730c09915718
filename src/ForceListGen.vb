''' <summary>
''' Value type holding five public Integer fields, each named with a base_1 suffix.
''' </summary>
Public Structure ForceListGen
    Public RowNo_base_1 As Integer
    Public LoadType_base_1 As Integer
    Public Stang_base_1 As Integer
    Public Knut_base_1 As Integer
    Public Hled_base_1 As Integer

End Structure
