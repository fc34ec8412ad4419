Imports System.Diagnostics
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports print_your_list

''' <summary>
''' Tests what the form does with a filled list: saving it to a text file, resetting, print preview,
''' printing, and asking to save on exit. The private fields salvato, pd and PrintFont are read by
''' reflection through Field. The modal Save As, message, font and preview dialogs are answered from
''' Ui.Answer timers. Click and the repeating tests stop those timers once the click returns. The
''' print test expects a default printer that writes PDFs under HOME/PDF, and pdftotext on the path.
''' </summary>
Public Class OutputTests
    Inherits FormTests

    Private Function Field(ByVal name As String) As Object
        Return GetType(FrmPrincipale).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>Clicks item and answers the dialogs that follow; returns what each one was.</summary>
    Private Function Click(ByVal item As ToolStripItem, ByVal answer As String, Optional ByVal file As String = Nothing) As List(Of String)
        ' Records each dialog in the order it appeared, so a test can assert both which dialogs
        ' came up and in what sequence.
        Dim shown As New List(Of String)
        Dim t = Ui.Answer(Sub(f)
                              If f.Text = "Save As" Then
                                  shown.Add("Save As")
                                  ' Without a file, Save As is cancelled, which lets tests check
                                  ' what a cancelled save leaves behind.
                                  If file Is Nothing Then Ui.Press(f, "Cancel") Else Ui.SaveAs(f, file)
                              Else
                                  shown.Add(Ui.Message(f))
                                  Ui.Press(f, answer)
                              End If
                          End Sub, repeat:=True)
        item.PerformClick()
        ' A repeating timer keeps answering new modal dialogs; stopping it here keeps it from
        ' answering dialogs from later clicks or tests.
        t.Stop()
        Return shown
    End Function

    <Fact>
    Public Sub Save_writes_one_item_a_line_from_its_button_and_its_menu_item()
        Open()
        For Each item As ToolStripItem In {frm.SaveToolStripButton1, frm.SaveToolStripMenuItem}
            Dim file = Path.Combine(folder, item.Name & ".txt")
            ' Only Save As must appear, with no message box, and the file's lines must match the
            ' list item for item.
            Assert.Equal({"Save As"}, Click(item, "", file))
            Assert.Equal(Listed(), IO.File.ReadAllLines(file))
        Next
        ' Saving must leave all ten items in the list.
        Assert.Equal(10, Listed().Length)
    End Sub

    <Fact>
    Public Sub salvato_is_cleared_by_Open_and_set_by_a_completed_Save_or_a_Reset()
        ' On a fresh form, saving the empty list shows no dialog and salvato is already true, so
        ' an empty list counts as saved.
        Assert.Empty(Click(frm.SaveToolStripButton1, ""))
        Assert.True(Field("salvato"))
        Open()
        Assert.False(Field("salvato"))
        ' A cancelled Save As must leave salvato false.
        Assert.Equal({"Save As"}, Click(frm.SaveToolStripButton1, ""))
        Assert.False(Field("salvato"))
        Click(frm.SaveToolStripButton1, "", Path.Combine(folder, "list.txt"))
        Assert.True(Field("salvato"))
        Open()
        ' Reset sets salvato to true even though the reopened list was never saved.
        frm.ResetToolStripButton1.PerformClick()
        Assert.True(Field("salvato"))
    End Sub

    <Fact>
    Public Sub Reset_empties_the_list_and_goes_back_to_Only_Name_and_Directory()
        For Each item As ToolStripItem In {frm.ResetToolStripButton1, frm.ResetToolStripMenuItem}
            ' Both non-default radio buttons are checked first, so the return to RBnome and RBdir1
            ' is visible; the reopened list must include a.jpg but not j.jpg from "sub".
            frm.RBnamedir.Checked = True
            frm.RBmoredir.Checked = True
            Open()
            item.PerformClick()
            Assert.Empty(Listed())
            Assert.True(frm.RBnome.Checked AndAlso frm.RBdir1.Checked)
            Open()
            Assert.Contains("a.jpg", Listed())
            Assert.DoesNotContain("j.jpg", Listed())
        Next
    End Sub

    <Fact>
    Public Sub Preview_lays_the_list_out_in_the_chosen_font_and_a_cancelled_choice_keeps_it()
        ' Forty extra files make fifty names, which at 20 points lay out over two pages.
        For i = 1 To 40
            IO.File.WriteAllText(Path.Combine(folder, "n" & i & ".txt"), "")
        Next
        Open()
        Ui.Answer(Sub(f)
                      ' The font dialog's size list is found as the ListBox that contains "20".
                      Ui.Controls(f).OfType(Of ListBox)().First(Function(l) l.Items.Contains("20")).SelectedItem = "20"
                      Ui.Press(f, "OK")
                  End Sub)
        frm.FontToolStripMenuItem.PerformClick()
        Ui.Answer(Sub(f)
                      Ui.Controls(f).OfType(Of ListBox)().First(Function(l) l.Items.Contains("20")).SelectedItem = "10"
                      ' A second choice of 10 is cancelled, so PrintFont must stay at 20.
                      Ui.Press(f, "Cancel")
                  End Sub)
        frm.FontToolStripMenuItem.PerformClick()
        Dim used As Font = Nothing
        Dim pages = 0
        Dim document As PrintDocument = Field("pd")
        ' BeginPrint resets the count, so pages counts only the preview's last rendering.
        AddHandler document.BeginPrint, Sub() pages = 0
        AddHandler document.PrintPage, Sub() pages += 1
        Dim t = Ui.Answer(Sub(f)
                              ' PrintFont is read while the preview is open, after the document
                              ' has been laid out with it.
                              used = Field("PrintFont")
                              f.Close()
                          End Sub, repeat:=True)
        frm.PreviewToolStripMenuItem.PerformClick()
        t.Stop()
        Assert.Equal(20, used.SizeInPoints)
        Assert.Equal(2, pages)
    End Sub

    <Fact>
    Public Sub Preview_shows_the_list_and_closing_it_keeps_the_window()
        Open()
        Dim document As PrintDocument = Nothing
        Dim shown As New List(Of String)
        Dim t = Ui.Answer(Sub(f)
                              ' Any other dialog, such as a save question, is recorded and
                              ' answered No; shown must stay empty, so closing the preview asks
                              ' nothing.
                              If TypeOf f Is PrintPreviewDialog Then
                                  document = CType(f, PrintPreviewDialog).Document
                                  f.Close()
                              Else
                                  shown.Add(Ui.Message(f))
                                  Ui.Press(f, "No")
                              End If
                          End Sub, repeat:=True)
        frm.PreviewToolStripMenuItem.PerformClick()
        t.Stop()
        ' The preview must show the form's own pd document.
        Assert.Same(Field("pd"), document)
        Assert.Empty(shown)
        Assert.False(frm.IsDisposed)
        Assert.Equal(10, Listed().Length)
    End Sub

    <Fact>
    Public Sub Print_puts_the_list_on_the_default_printer_from_its_button_and_its_menu_item_also_after_a_preview()
        ' The folder where the default printer writes its PDFs; each round finds its output by
        ' comparing against a snapshot taken before.
        Dim pdfs = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(pdfs)
        ' Ninety extra files make one hundred lines, more than a single page.
        For i = 1 To 90
            IO.File.WriteAllText(Path.Combine(folder, "n" & i & ".txt"), "")
        Next
        Open()
        For Each item As ToolStripItem In {frm.printToolStripButton1, frm.PrintToolStripMenuItem, frm.PreviewToolStripMenuItem}
            Dim before = Directory.GetFiles(pdfs)
            ' The third round prints after a closed preview of the same document, so a preview
            ' must not spoil a later print.
            If item Is frm.PreviewToolStripMenuItem Then
                ' A preview of the same document, closed, then the button.
                Ui.Answer(Sub(f) f.Close())
                item.PerformClick()
                frm.printToolStripButton1.PerformClick()
            Else
                item.PerformClick()
            End If
            Dim printed As String = Nothing
            ' Polls for up to 120 × 250 ms, which is 30 seconds, for a new PDF to appear.
            For i = 1 To 120
                printed = Directory.GetFiles(pdfs).Except(before).FirstOrDefault()
                If printed IsNot Nothing Then Exit For
                Threading.Thread.Sleep(250)
            Next
            Assert.NotNull(printed)
            Threading.Thread.Sleep(500)
            Dim text = Process.Start(New ProcessStartInfo("pdftotext", """" & printed & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False}).StandardOutput.ReadToEnd()
            ' pdftotext with "-" writes the text to standard output. The trimmed non-blank lines
            ' must equal the list in order, across all pages.
            Assert.Equal(Listed(), text.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.Trim() <> "").Select(Function(l) l.Trim()).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub Exit_and_closing_the_window_ask_to_save_an_unsaved_list()
        Open()
        Dim file = Path.Combine(folder, "list.txt")
        ' Yes to the question leads to Save As, answered with a path; the form is then disposed,
        ' and the file holds all ten items.
        Assert.Equal({"Save the list?", "Save As"}, Click(frm.EXITToolStripButton1, "Yes", file))
        Assert.True(frm.IsDisposed)
        Assert.Equal(10, IO.File.ReadAllLines(file).Length)

        ' The Exit menu item and closing the window must each ask once; answering No closes the
        ' form without saving.
        For Each close As Action(Of FrmPrincipale) In {Sub(x As FrmPrincipale) x.ExitToolStripMenuItem.PerformClick(), Sub(x As FrmPrincipale) x.Close()}
            ' A new form is needed because the test's own form was disposed above.
            Dim other As New FrmPrincipale
            other.Show()
            Ui.Open(other.OpenToolStripButton1, other.FolderBrowserDialog1, folder)
            Dim shown As New List(Of String)
            Ui.Answer(Sub(f)
                          shown.Add(Ui.Message(f))
                          Ui.Press(f, "No")
                      End Sub)
            close(other)
            Assert.Equal({"Save the list?"}, shown)
            Assert.True(other.IsDisposed)
        Next
    End Sub
End Class
