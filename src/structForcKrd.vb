' Value type pairing a Single field xkrd with a String field typ.
Option Explicit On
Option Strict On

Public Structure structForcKrd
    Public xkrd As Single
    Public typ As String
End Structure
