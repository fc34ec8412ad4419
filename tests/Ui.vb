<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Dialogs are modal, so a test answers the next one from a WinForms Timer started just before
''' the click that opens it.
''' </summary>
Friend Module Ui
    Friend Sub Answer(ByVal action As Action(Of Form))
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso Not before.Contains(x))
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               Try
                                   action(f)
                               Catch
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Clicks the button whose text, without its mnemonic, is the one given.</summary>
    Friend Sub Press(ByVal parent As Control, ByVal text As String)
        Dim b = Controls(parent).OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = text)
        b.PerformClick()
    End Sub

    Friend Iterator Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In Controls(c)
                Yield d
            Next
        Next
    End Function
End Module
