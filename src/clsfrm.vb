''' <summary>
''' The main window's base: the input dialogs ask it whether the input guide runs.
''' </summary>
Public Class clsfrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True while the input guide runs.
    ''' </summary>
    Public Shared Guiden As Boolean

    ''' <summary>
    ''' In the guide OK reads "Nästa >" and Back is shown; else OK reads "Stäng" and Back is hidden.
    ''' Cancel may be Nothing.
    ''' </summary>
    Public Sub SetOkAndBackaButton(ByVal OK As Button, ByVal Back As Button, ByVal Cancel As Button)
        If Guiden Then
            OK.Text = "Nästa >"
        Else
            OK.Text = "Stäng"
        End If
        Back.Visible = Guiden
    End Sub
End Class
