Imports System.Reflection
Imports print_your_list

''' <summary>
''' Tests how FrmPrincipale fills its list box from a chosen folder. Each test drives the shown form
''' through its menu items, buttons, radio buttons and text box, answers the modal dialogs through
''' Ui, then compares Listed() with the names in the folder that FormTests creates. That folder
''' holds nine typed files, one file with no extension, and a subfolder "sub" with three more files,
''' which is where the counts of ten and three come from. Non-public form methods are reached by
''' reflection through Invoke.
''' </summary>
Public Class ListingTests
    Inherits FormTests

    Private Function Sorted() As String()
        ' Ordinal sorting makes the comparison independent of the order the form adds items in;
        ' the folder's names already sort as "a.jpg" through "i.pdf", then "noext".
        Return Listed().OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub Open_lists_the_folder_by_bare_name_and_shows_it_in_the_title_and_Cancel_keeps_the_list()
        ' A stale item: the ten-name assert below only holds if Open replaces the list, since
        ' appending would give eleven items.
        frm.ListBoxLista.Items.Add("old")
        Open()
        Assert.Equal({"a.jpg", "b.bmp", "c.gif", "d.png", "e.txt", "f.docx", "g.rtf", "h.xml", "i.pdf", "noext"}, Sorted())
        Assert.EndsWith(": " & folder, frm.Text)

        ' The folder dialog is answered with Cancel, so the list and the title must stay those of
        ' the last folder opened.
        Ui.Answer(Sub(f) Ui.Press(f, "Cancel"))
        frm.OpenFolderToolStripMenuItem.PerformClick()
        Assert.Equal(10, Listed().Length)
        Assert.EndsWith(": " & folder, frm.Text)

        ' Opening "sub" must list only its own three files, with none from the parent folder.
        Ui.Open(frm.OpenFolderToolStripMenuItem, frm.FolderBrowserDialog1, Path.Combine(folder, "sub"))
        Assert.Equal({"j.jpg", "k.txt", "l.pdf"}, Sorted())
    End Sub

    <Fact>
    Public Sub A_folder_that_cannot_be_read_gives_its_message_instead_of_failing()
        Dim gone = Path.Combine(folder, "sub")
        ' The chosen action runs while the folder dialog is open, so the folder vanishes between
        ' choosing and reading. Exactly one message box must name it, the list must be empty, and
        ' the title must still show the chosen path.
        Dim messages = Ui.Open(frm.OpenToolStripButton1, frm.FolderBrowserDialog1, gone, Sub() Directory.Delete(gone, True))
        Assert.Contains(gone, messages.Single())
        Assert.Empty(Listed())
        Assert.EndsWith(": " & gone, frm.Text)
    End Sub

    <Fact>
    Public Sub Name_and_Directory_lists_full_paths()
        ' With the name-and-directory option, items are full paths, and the PNG filter leaves only
        ' d.png.
        frm.RBnamedir.Checked = True
        frm.PNGToolStripMenuItem.PerformClick()
        Open()
        Assert.Equal({Path.Combine(folder, "d.png")}, Listed())
    End Sub

    <Fact>
    Public Sub SubDirectory_includes_the_files_of_the_subfolders()
        ' With the subfolder option, the JPG filter finds a.jpg at the top and j.jpg in "sub", and
        ' both are still listed as bare names.
        frm.RBmoredir.Checked = True
        frm.JPGToolStripMenuItem.PerformClick()
        Open()
        Assert.Equal({"a.jpg", "j.jpg"}, Sorted())
    End Sub

    <Fact>
    Public Sub Each_type_filter_lists_only_its_types_and_is_the_only_one_checked()
        ' Maps each filter item to the bare names it must list from the top folder; "noext" and
        ' "i.pdf" match none of these filters.
        Dim filters As New Dictionary(Of ToolStripMenuItem, String()) From {
            {frm.AllImagesToolStripMenuItem, {"a.jpg", "b.bmp", "c.gif", "d.png"}},
            {frm.BMPToolStripMenuItem, {"b.bmp"}},
            {frm.JPGToolStripMenuItem, {"a.jpg"}},
            {frm.GIFToolStripMenuItem, {"c.gif"}},
            {frm.PNGToolStripMenuItem, {"d.png"}},
            {frm.AllTextFilesToolStripMenuItem, {"e.txt", "f.docx", "g.rtf", "h.xml"}},
            {frm.TXTToolStripMenuItem, {"e.txt"}},
            {frm.RTFToolStripMenuItem, {"g.rtf"}},
            {frm.DOCXToolStripMenuItem, {"f.docx"}},
            {frm.XMLToolStripMenuItem, {"h.xml"}}}
        For Each choice In filters
            choice.Key.PerformClick()
            ' The checked filters, concatenated with All Files if it is checked, must be exactly
            ' the clicked item, so each click unchecks every other choice.
            Assert.Equal({choice.Key}, filters.Keys.Where(Function(i) i.Checked).Concat({frm.ALlFilesToolStripMenuItem}.Where(Function(i) i.Checked)))
            Open()
            Assert.Equal(choice.Value, Listed())
        Next
        ' All Files must uncheck every type filter and list all ten names again.
        frm.ALlFilesToolStripMenuItem.PerformClick()
        Assert.Empty(filters.Keys.Where(Function(i) i.Checked))
        Open()
        Assert.Equal(10, Listed().Length)
    End Sub

    <Fact>
    Public Sub A_typed_extension_lists_that_type_with_or_without_its_dot_and_an_empty_one_lists_nothing()
        ' The missing dot and the surrounding spaces in " .pdf " must make no difference; both
        ' must match i.pdf.
        For Each typed In {"pdf", " .pdf "}
            frm.InsertToolStripTextBox.Text = typed
            ' Raises the text box's protected OnClick by reflection, standing in for a user's
            ' click; the next assert checks that this moves the choice away from All Files.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.InsertToolStripTextBox.TextBox, {EventArgs.Empty})
            Assert.False(frm.ALlFilesToolStripMenuItem.Checked)
            Assert.Empty(Open())
            Assert.Equal({"i.pdf"}, Listed())
        Next
        frm.RBmoredir.Checked = True
        Assert.Empty(Open())
        Assert.Equal({"i.pdf", "l.pdf"}, Sorted())
        frm.InsertToolStripTextBox.Text = ""
        ' An empty extension yields one message tagged [2] and an empty list.
        Assert.Equal({"The estention is empty or null. [2]"}, Open())
        Assert.Empty(Listed())
    End Sub

    Private Function Invoke(ByVal name As String, ByVal argument As String) As String
        Return GetType(FrmPrincipale).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, {argument})
    End Function

    <Fact>
    Public Sub Controlla_Validita_gives_the_extension_a_single_leading_dot()
        ' A dot is added only when missing: "docx" gives ".docx", ".tar" stays the same, and "c"
        ' gives ".c". No Answer timer runs yet, so the whitespace-only case must return "" without
        ' a modal message.
        Assert.Equal(".docx", Invoke("Controlla_Validita", "docx"))
        Assert.Equal(".tar", Invoke("Controlla_Validita", ".tar"))
        Assert.Equal(".c", Invoke("Controlla_Validita", "c"))
        Assert.Equal("", Invoke("Controlla_Validita", "   "))
        Dim message As String = Nothing
        ' Captures the message box text and presses OK so that the modal call can return; the
        ' empty argument shows the message tagged [4].
        Ui.Answer(Sub(f)
                      message = Ui.Message(f)
                      Ui.Press(f, "OK")
                  End Sub)
        Assert.Equal("", Invoke("Controlla_Validita", ""))
        Assert.Equal("The file is empty or null. [4]", message)
    End Sub

    <Fact>
    Public Sub estrai_nome_file_returns_what_follows_the_last_separator()
        ' Both "\" and "/" count as separators, and a name with no separator gives "" rather than
        ' the name itself.
        Assert.Equal("mare.jpg", Invoke("estrai_nome_file", "C:\Foto\mare.jpg"))
        Assert.Equal("mare.jpg", Invoke("estrai_nome_file", "/home/foto/mare.jpg"))
        Assert.Equal("", Invoke("estrai_nome_file", "mare.jpg"))
        Assert.Equal("", Invoke("estrai_nome_file", ""))
    End Sub

    <Fact>
    Public Sub estrai_estensione_returns_what_follows_the_first_dot()
        ' The split is at the first dot, so "foto.mare.jpg" gives "mare.jpg". This method is
        ' public, so it is called directly.
        Assert.Equal("txt", frm.estrai_estensione("a.txt"))
        Assert.Equal("mare.jpg", frm.estrai_estensione("foto.mare.jpg"))
        Assert.Equal("", frm.estrai_estensione("leggimi"))
    End Sub
End Class
