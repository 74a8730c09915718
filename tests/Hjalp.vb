<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' What the tests share: the program's start without its window, and the answering of the
''' message boxes and dialogs that a job shows.
''' </summary>
Public Module Hjalp
    ''' <summary>
    ''' The program as basSynolorApp.main joins it, up to the main window.
    ''' </summary>
    Public Sub Starta()
        synolorApp = New clscaeApp
        synolorApp.Construction.Initialize()
    End Sub

    ''' <summary>
    ''' Runs action; each message box it shows is read and closed. Returns their texts.
    ''' </summary>
    Public Function Meddelanden(ByVal action As Action) As List(Of String)
        Dim texter As New List(Of String)
        Styr(action, Function(f As Form)
                         If f.GetType().Name <> "MessageBoxForm" Then Return False
                         texter.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                         f.Close()
                         Return True
                     End Function)
        Return texter
    End Function

    ''' <summary>
    ''' Runs action; while it runs, each form that comes up is handed to svar, which answers it and
    ''' returns True, or returns False to leave it.
    ''' </summary>
    Public Sub Styr(ByVal action As Action, ByVal svar As Func(Of Form, Boolean))
        Dim besvarade As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If f.Visible AndAlso f.IsHandleCreated AndAlso Not besvarade.Contains(f) Then
                                               If svar(f) Then besvarade.Add(f)
                                           End If
                                       Next
                                       besvarade.RemoveWhere(Function(f) Not f.Visible)
                                       timer.Start()
                                   End Sub
            timer.Start()
            action()
        End Using
    End Sub
End Module
