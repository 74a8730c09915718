''' <summary>
''' What every program of the family holds: the report, the input store and the main window.
''' </summary>
Public Class clscaeApp_bas
    Public Doc As New clsDoc
    Public InputParam As New clsInputParam
    Public frm As clsfrm
End Class
