Imports System.Reflection
Imports print_your_list

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Dialogs are modal, so a test answers them from a WinForms Timer started just before the click
''' that opens them.
''' </summary>
Friend Module Ui
    ''' <summary>
    ''' Runs action on the next modal dialog that opens, or on each one until the returned timer is
    ''' stopped. A dialog whose action fails is closed, so that the test goes on to its asserts.
    ''' </summary>
    Friend Function Answer(ByVal action As Action(Of Form), Optional ByVal repeat As Boolean = False) As Timer
        Dim seen = Application.OpenForms.Cast(Of Form)().ToList()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso Not seen.Contains(x))
                               If f Is Nothing Then Exit Sub
                               If repeat Then seen.Add(f) Else t.Stop()
                               Try
                                   action(f)
                               Catch
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Clicks the button whose text, without its mnemonic, is the one given.</summary>
    Friend Sub Press(ByVal parent As Control, ByVal text As String)
        Controls(parent).OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = text).PerformClick()
    End Sub

    ''' <summary>The text of a message box, which Mono's message box form keeps in a field.</summary>
    Friend Function Message(ByVal f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>Types a full path as the file name of a save dialog and clicks Save.</summary>
    Friend Sub SaveAs(ByVal dialog As Form, ByVal file As String)
        Controls(dialog).OfType(Of ComboBox)().First(Function(c) c.Text = "Documento.txt").Text = file
        Press(dialog, "Save")
    End Sub

    Friend Iterator Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In Controls(c)
                Yield d
            Next
        Next
    End Function

    ''' <summary>
    ''' Opens a folder through item (the Open button or menu item), answering OK to the folder
    ''' dialog, after running chosen if given, and to every message box. Returns the messages shown.
    ''' </summary>
    Friend Function Open(ByVal item As ToolStripItem, ByVal dialog As FolderBrowserDialog, ByVal folder As String, Optional ByVal chosen As Action = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        dialog.SelectedPath = folder
        Dim t = Answer(Sub(f)
                           If f.Text <> "Browse For Folder" Then
                               messages.Add(Message(f))
                           ElseIf chosen IsNot Nothing Then
                               chosen()
                           End If
                           Press(f, "OK")
                       End Sub, repeat:=True)
        item.PerformClick()
        t.Stop()
        Return messages
    End Function

    ''' <summary>A new folder with one file of each type, a file with no extension, and a subfolder.</summary>
    Friend Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        For Each name In {"a.jpg", "b.bmp", "c.gif", "d.png", "e.txt", "f.docx", "g.rtf", "h.xml", "i.pdf", "noext", "sub/j.jpg", "sub/k.txt", "sub/l.pdf"}
            File.WriteAllText(Path.Combine(folder, name), name)
        Next
        Return folder
    End Function
End Module

''' <summary>A shown main form and a new folder to list, both dropped after each test.</summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Protected ReadOnly frm As New FrmPrincipale
    Protected ReadOnly folder As String = NewFolder()

    Public Sub New()
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not frm.IsDisposed Then
            frm.ResetToolStripMenuItem.PerformClick()
            frm.Dispose()
        End If
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>Opens the test folder through the Open button; returns the messages shown.</summary>
    Protected Function Open() As List(Of String)
        Return Ui.Open(frm.OpenToolStripButton1, frm.FolderBrowserDialog1, folder)
    End Function

    Protected Function Listed() As String()
        Return frm.ListBoxLista.Items.Cast(Of String).ToArray()
    End Function
End Class
