' Lists the files of a folder the user picks in ListBoxLista, filtered by a type chosen from menu
' items or typed as an extension, then previews, prints or saves that list as a text file. Menu
' and radio-button handlers only record a choice in the Selezionato, Dirsub and NomeDir fields.
' Nothing is listed until a folder is opened; then the list is cleared and Elenca_File fills it
' through GetFiles according to those three fields. The salvato flag tracks whether the current
' list was saved, and closing the form offers to save when it is False. Printing and preview share
' one PrintDocument whose page handler reads PrintFont, which print and Preview set first, and
' pages through the list with RigaPagina.
Option Explicit On
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Public Class FrmPrincipale
    ''' <summary>
    ''' Filter key read by Elenca_File: "images", "bmp", "jpg", "gif", "png", "testo", "txt", "rtf",
    ''' "docx", "xml", "tutti" or "inserito", which means the extension typed into Testo. Load
    ''' starts it at "tutti".
    ''' </summary>
    Dim Selezionato As String
    Dim DirectoryDB As String
    ''' <summary>
    ''' Typed extension, trimmed. It is refreshed from the box on Enter, LostFocus, TextChanged and
    ''' Click, and Elenca_File replaces it with its normalized form, such as "pdf" becoming ".pdf".
    ''' </summary>
    Dim Testo As String
    ''' <summary>
    ''' Display mode: "nome" lists bare file names through estrai_nome_file; any other value lists
    ''' full paths.
    ''' </summary>
    Dim NomeDir As String
    ''' <summary>
    ''' Depth: "dir" searches the chosen folder only; any other value, such as "dirsub", also
    ''' searches all subfolders.
    ''' </summary>
    Dim Dirsub As String
    ''' <summary>
    ''' Nothing until print or Preview assigns it; pd_PrintElenco reads it for every line, so it has
    ''' to be set before pd runs.
    ''' </summary>
    Dim PrintFont As Font
    ''' <summary>
    ''' One PrintDocument shared by print and preview; Load attaches its PrintPage handler.
    ''' </summary>
    Dim pd As New PrintDocument
    ''' <summary>
    ''' Index of the first list item of the next page to print.
    ''' </summary>
    Dim RigaPagina As Integer
    ''' <summary>
    ''' False after every folder open and True after a save or reset. It starts True, so closing an
    ''' untouched form asks nothing.
    ''' </summary>
    Dim salvato As Boolean = True


    ''' <summary>
    ''' Picked font, used by Preview only while FS is True.
    ''' </summary>
    Dim FontScelto As System.Drawing.Font
    ''' <summary>
    ''' True once a font is chosen; reset sets it back so that Preview returns to Arial 8.
    ''' </summary>
    Dim FS As Boolean = False
    ''' <summary>
    ''' Close raises FormClosed, which offers to save an unsaved list.
    ''' </summary>
    Private Sub EXITToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each filter handler below follows one pattern. It checks its own item and unchecks the
    ''' others, so one shows as active. It sets Selezionato to its key and turns the extension box
    ''' white again after the yellow that marks typed-extension mode. The choice takes effect only
    ''' at the next folder open, because Elenca_File runs nowhere else, so the list already shown is
    ''' not refreshed.
    ''' </summary>
    Private Sub AllImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllImagesToolStripMenuItem.Click
        AllImagesToolStripMenuItem.Checked = True
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
        ' Elenca_File turns this key into four passes, for jpg, bmp, gif and png in that order.
        Selezionato = "images"
    End Sub

    Private Sub BMPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMPToolStripMenuItem.Click
        BMPToolStripMenuItem.Checked = True
        Selezionato = "bmp"
        AllImagesToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub JPGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JPGToolStripMenuItem.Click
        JPGToolStripMenuItem.Checked = True
        Selezionato = "jpg"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub GIFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GIFToolStripMenuItem.Click
        GIFToolStripMenuItem.Checked = True
        Selezionato = "gif"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub PNGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PNGToolStripMenuItem.Click
        PNGToolStripMenuItem.Checked = True
        Selezionato = "png"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Key "testo" covers txt, docx, rtf and xml, listed in that order by four helper calls.
    ''' </summary>
    Private Sub AllTextFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllTextFilesToolStripMenuItem.Click
        AllTextFilesToolStripMenuItem.Checked = True
        Selezionato = "testo"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub TXTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTToolStripMenuItem.Click
        TXTToolStripMenuItem.Checked = True
        Selezionato = "txt"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        RTFToolStripMenuItem.Checked = True
        Selezionato = "rtf"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub DOCXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOCXToolStripMenuItem.Click
        DOCXToolStripMenuItem.Checked = True
        Selezionato = "docx"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    Private Sub XMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click
        XMLToolStripMenuItem.Checked = True
        Selezionato = "xml"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        ALlFilesToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Key "tutti" lists every file with the pattern *.*; it is the start value and what both reset
    ''' handlers pick.
    ''' </summary>
    Private Sub ALlFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALlFilesToolStripMenuItem.Click
        ALlFilesToolStripMenuItem.Checked = True
        Selezionato = "tutti"
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        InsertToolStripTextBox.BackColor = Color.White
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Yellow marks that the typed extension, not a menu item, is the filter. Testo is captured
    ''' here too, so a click with nothing typed leaves it empty and the next open shows message [2].
    ''' Load also attaches this handler to the hosted TextBox's Click.
    ''' </summary>
    Private Sub InsertToolStripTextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertToolStripTextBox.Click
        InsertToolStripTextBox.BackColor = Color.Yellow
        Selezionato = "inserito"
        Testo = Trim(InsertToolStripTextBox.Text)
        AllImagesToolStripMenuItem.Checked = False
        BMPToolStripMenuItem.Checked = False
        JPGToolStripMenuItem.Checked = False
        GIFToolStripMenuItem.Checked = False
        PNGToolStripMenuItem.Checked = False
        AllTextFilesToolStripMenuItem.Checked = False
        TXTToolStripMenuItem.Checked = False
        RTFToolStripMenuItem.Checked = False
        DOCXToolStripMenuItem.Checked = False
        XMLToolStripMenuItem.Checked = False
        ALlFilesToolStripMenuItem.Checked = False
    End Sub


    Private Sub AboutToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripButton1.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        FrmHelp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cancel leaves the list and all state untouched. The list is cleared first because
    ''' Elenca_File only appends.
    ''' </summary>
    Private Sub OpenToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton1.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ListBoxLista.Items.Clear()
        DirectoryDB = FolderBrowserDialog1.SelectedPath
        ' The title shows the folder that was listed.
        Me.Text = "Print Your List - Luca Bianchi 2021 - : " & DirectoryDB
        Try
            ' Any exception, such as an access error in a subfolder, ends the listing; the items
            ' added before it stay shown.
            Elenca_File(DirectoryDB)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Set even when the listing failed or found nothing, so closing will still offer to save.
        salvato = False
    End Sub

    ''' <summary>
    ''' Fills ListBoxLista for one folder using the current filter (Selezionato), depth (Dirsub:
    ''' "dir" means the top folder only, any other value includes all subfolders) and display mode
    ''' (NomeDir: "nome" adds the bare name, any other value the full path). Items are appended, so
    ''' callers clear the list first. The checks are separate Ifs, but Selezionato holds one key, so
    ''' at most one block adds items. Exceptions from GetFiles, such as an unreadable subfolder,
    ''' propagate to the click handler, which shows their message and keeps what was listed.
    ''' </summary>
    Private Sub Elenca_File(ByVal directory As String)
        ' Guard for an empty selected path; the list stays empty.
        If directory = "" Then
            MsgBox("The directory is empty or null. [1]")
            Exit Sub
        End If
        If Selezionato = "inserito" Then

            ' Both empty checks return before any search, so the list stays empty.
            If Testo = "" Then
                MsgBox("The estention is empty or null. [2]")
                Exit Sub
            End If

            ' Normalizes the typed text into the suffix of the search pattern: "pdf" becomes
            ' ".pdf", so GetFiles gets "*.pdf". The result is stored back in Testo, while the box
            ' keeps what was typed.
            Testo = Controlla_Validita(Testo)
            If Testo = "" Then
                MsgBox("The estention is empty or null. [3]")
                Exit Sub
            End If

            ' Every listing block here and in the sel_ helpers has the same shape. Dirsub picks a
            ' top-level or recursive search, and NomeDir picks bare names or full paths, which
            ' gives four loops for each pattern.
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*" & Testo)
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*" & Testo)
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*" & Testo)
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*" & Testo)
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If
        End If

        ' The pattern *.* stands for all files.
        If Selezionato = "tutti" Then
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If

            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.*")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.*")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If
        End If

        ' Four separate passes run, so the list is grouped by type: jpg first, then bmp, gif and
        ' png. Each group keeps the order GetFiles returns, and the list is not sorted as a whole.
        ' Each pass rescans the folder tree.
        If Selezionato = "images" Then

            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next

                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                        ListBoxLista.Items.Add(Fname)
                    Next

                End If

            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If

            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.bmp")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.bmp")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.bmp")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.bmp")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.gif")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.gif")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.gif")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.gif")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.png")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.png")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.png")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.png")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If


        End If

        ' Single-type keys reuse the same four-way branch with one pattern each.
        If Selezionato = "jpg" Then
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If
        End If

        If Selezionato = "bmp" Then
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.bmp")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.bmp")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.bmp")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.bmp")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If


        End If
        If Selezionato = "gif" Then
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.gif")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.gif")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.gif")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.gif")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If


        End If

        If Selezionato = "png" Then
            If Dirsub = "dir" Then
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.png")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.png")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            Else
                If NomeDir = "nome" Then
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.png")
                        ListBoxLista.Items.Add(estrai_nome_file(Fname))
                    Next
                Else
                    For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.png")
                        ListBoxLista.Items.Add(Fname)
                    Next
                End If
            End If

        End If
        ' Same grouping as for images: txt files first, then docx, rtf and xml.
        If Selezionato = "testo" Then
            sel_txt(directory)
            sel_docx(directory)
            sel_rtf(directory)
            sel_xml(directory)
        End If
        ' The single text keys call the same helpers that "testo" uses.
        If Selezionato = "txt" Then sel_txt(directory)
        If Selezionato = "docx" Then sel_docx(directory)
        If Selezionato = "rtf" Then sel_rtf(directory)

        If Selezionato = "xml" Then
            sel_xml(directory)
        End If
    End Sub
    ''' <summary>
    ''' Appends the folder's .rtf files to the list, following Dirsub and NomeDir as Elenca_File
    ''' does. The caller clears the list first, and exceptions from GetFiles are left to the caller.
    ''' </summary>
    Private Sub sel_rtf(ByVal directory As String)
        If Dirsub = "dir" Then
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.rtf")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.rtf")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        Else
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.rtf")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.rtf")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as sel_rtf with the pattern *.xml.
    ''' </summary>
    Private Sub sel_xml(ByVal Directory As String)
        If Dirsub = "dir" Then
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(Directory, FileIO.SearchOption.SearchTopLevelOnly, "*.xml")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(Directory, FileIO.SearchOption.SearchTopLevelOnly, "*.xml")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        Else
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(Directory, FileIO.SearchOption.SearchAllSubDirectories, "*.xml")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(Directory, FileIO.SearchOption.SearchAllSubDirectories, "*.xml")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as sel_rtf with the pattern *.docx.
    ''' </summary>
    Private Sub sel_docx(ByVal directory As String)
        If Dirsub = "dir" Then
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.docx")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.docx")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        Else
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.docx")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.docx")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as sel_rtf with the pattern *.txt.
    ''' </summary>
    Private Sub sel_txt(ByVal directory As String)
        If Dirsub = "dir" Then
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        Else
            If NomeDir = "nome" Then
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.txt")
                    ListBoxLista.Items.Add(estrai_nome_file(Fname))
                Next
            Else
                For Each Fname As String In My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories, "*.txt")
                    ListBoxLista.Items.Add(Fname)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns a typed extension into a suffix starting with a dot, which Elenca_File appends to "*"
    ''' for the search pattern. ".txt" is returned unchanged and "txt" becomes ".txt". Only the
    ''' first characters are tested, so "a b" becomes ".a b".
    ''' </summary>
    Private Function Controlla_Validita(ByVal Testo As String) As String
        If Testo = "" Then
            MsgBox("The file is empty or null. [4]")
            Return ""
        End If
        If Testo = ".docx" Or Testo = ".jepg" Then Return Testo
        If Testo = "docx" Or Testo = "jepg" Then Return "." + Testo
        ' A leading dot is kept as typed when a character other than a space follows within the
        ' next three, so ".pdf" stays as it is.
        If Trim(Mid(Testo, 1, 1)) = "." AndAlso Not Trim(Mid(Testo, 2, 3)) = "" Then Return Testo
        ' Otherwise a dot is added, as long as the first three characters are not all spaces.
        If Not Trim(Mid(Testo, 1, 3)) = "" Then Return "." + Testo
        ' Reached only when the first three characters are blank.
        Return ""
    End Function
    ''' <summary>
    ''' Returns the text after the last backslash or platform directory separator, scanning from the
    ''' end. "C:\Foto\mare.jpg" and "/foto/mare.jpg" give "mare.jpg". A string with neither, or an
    ''' empty one, gives "".
    ''' </summary>
    Private Function estrai_nome_file(ByVal DIR As String) As String
        Dim Lettera As String
        Dim Cont As Integer
        Dim Ciclo As Integer
        Dim Cont1 As Integer
        Dim Nome As String
        Cont1 = Len(DIR)
        Nome = ""
        ' Cont starts at -1 so that the first pass reads the last character, at position Cont1 -
        ' 0.
        Cont = -1

        ' Walks the path backwards, prepending each character. For "C:\a.jpg" (length 8) it reads
        ' g, p, j, the dot and a, then meets the backslash at position 3 and returns "a.jpg".
        For Ciclo = 1 To Cont1
            Cont = Cont + 1
            Lettera = Mid(DIR, Cont1 - Cont, 1)
            If Lettera = "\" Or Lettera = Path.DirectorySeparatorChar Then Return Nome
            Nome = Lettera + Nome
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Testo follows the box on entering, on leaving and on every edit, so the last typed text is
    ''' what Elenca_File sees when the folder is opened.
    ''' </summary>
    Private Sub InsertToolStripTextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertToolStripTextBox.Enter
        Testo = Trim(InsertToolStripTextBox.Text)
    End Sub

    Private Sub InsertToolStripTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertToolStripTextBox.LostFocus
        Testo = Trim(InsertToolStripTextBox.Text)
    End Sub

    ''' <summary>
    ''' Sets the display mode that the next folder open reads; the list already shown keeps its
    ''' form.
    ''' </summary>
    Private Sub RBnome_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBnome.CheckedChanged
        NomeDir = "nome"

    End Sub

    Private Sub RBnamedir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBnamedir.CheckedChanged
        NomeDir = "nomedir"

    End Sub

    ''' <summary>
    ''' Top level only. RBmoredir sets another value, which makes every search recursive.
    ''' </summary>
    Private Sub RBdir1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBdir1.CheckedChanged
        Dirsub = "dir"
    End Sub

    Private Sub RBmoredir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBmoredir.CheckedChanged
        Dirsub = "dirsub"

    End Sub
    ''' <summary>
    ''' FormClosed comes after the form has closed, so answering No or cancelling the save dialog
    ''' cannot keep it open. salva also returns without writing when the list is empty.
    ''' </summary>
    Private Sub FrmPrincipale_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim Risposta As MsgBoxResult
        ' Only an unsaved list prompts; otherwise the close goes on silently.
        If salvato = False Then
            Risposta = MsgBox("Save the list?", vbYesNo)
            If Risposta = vbYes Then salva()
        Else
            Exit Sub
        End If


    End Sub

    Private Sub FrmPrincipale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Same defaults as the reset handlers: bare names, top-level folder only, all files.
        NomeDir = "nome"
        Dirsub = "dir"
        Selezionato = "tutti"
        ' Under Mono a click on the box raises the Click of its hosted TextBox, not its own.
        AddHandler InsertToolStripTextBox.TextBox.Click, AddressOf InsertToolStripTextBox_Click
        ' Attached once here; print and Preview both draw through this handler.
        AddHandler pd.PrintPage, AddressOf pd_PrintElenco

    End Sub

    Private Sub InsertToolStripTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertToolStripTextBox.TextChanged
        Testo = Trim(InsertToolStripTextBox.Text)

    End Sub

    ''' <summary>
    ''' Returns the text after the first dot, not the last: "mare.jpg" gives "jpg" and
    ''' "foto.mare.jpg" gives "mare.jpg". A name without a dot, or one ending with its only dot,
    ''' gives "". The parameter shadows the form's NomeDir field, which is not touched.
    ''' </summary>
    Public Function estrai_estensione(ByVal NomeDir As String) As String
        Dim Lettera As String
        Dim Cont, Cont1 As Integer
        Cont1 = Len(NomeDir)
        ' Cont is the 1-based position of the dot, which is also the 0-based index of the
        ' character after it, so Substring starts right there. In "a.jpg" the dot is at 2, and
        ' Substring(2, 3) is "jpg".
        For Cont = 1 To Cont1
            Lettera = Mid(NomeDir, Cont, 1)
            If Lettera = "." Then
                estrai_estensione = NomeDir.Substring(Cont, Cont1 - Cont)
                Exit Function
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Same steps as the toolbar Open button.
    ''' </summary>
    Private Sub OpenFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderToolStripMenuItem.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ListBoxLista.Items.Clear()
        DirectoryDB = FolderBrowserDialog1.SelectedPath
        Me.Text = "Print Your List - Luca Bianchi 2021 - : " & DirectoryDB
        Try
            Elenca_File(DirectoryDB)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        salvato = False
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Always prints with Arial 8, whatever font was chosen. Errors are shown in a message box
    ''' with the stack trace.
    ''' </summary>
    Private Sub print()
        Try
            PrintFont = New Font("Arial", 8)
            ' Print sends pages to the printer settings held by pd without showing a print dialog.
            ' RigaPagina is 0 here after any completed print or preview, so the job starts from
            ' the first item.
            pd.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the list items from RigaPagina on, starting at (20, 20) and moving down by the height
    ''' of PrintFont. An item that would pass the bottom margin starts the next page; after the
    ''' last item RigaPagina goes back to 0 for the next print.
    ''' </summary>
    Private Sub pd_PrintElenco(ByVal sender As Object, ByVal ev As Drawing.Printing.PrintPageEventArgs)
        Dim POSY As Single
        Dim POSX As Long
        Dim Ciclo As Integer
        ' Bottom margin of the page in hundredths of an inch, the default page unit.
        Dim Fondo As Single = ev.MarginBounds.Bottom
        ' Mono draws a printed page, but not a preview, in points instead of hundredths of an inch.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not pd.PrintController.IsPreview Then Fondo = Fondo * 72 / 100
        ' The start point is measured from the page corner, not from the margin, so text begins
        ' above and to the left of the margin box.
        POSY = 20
        POSX = 20
        Try
            Dim AltezzaRiga As Single = PrintFont.GetHeight(ev.Graphics)
            For Ciclo = RigaPagina To ListBoxLista.Items.Count - 1
                ' Ciclo > RigaPagina puts at least one item on every page, so a line taller than
                ' the page cannot stop the job from advancing. Take a line height of 13 and a
                ' Fondo of 1000: item k sits at 20 + 13k. Item 74, at 982, still fits because it
                ' ends at 995, which is no more than 1000. Item 75, at 995, would end at 1008, so
                ' each page holds 75 items.
                If Ciclo > RigaPagina AndAlso POSY + AltezzaRiga > Fondo Then
                    ' Saved so that the next PrintPage call resumes at the first item not yet
                    ' drawn.
                    RigaPagina = Ciclo
                    ev.HasMorePages = True
                    Exit Sub
                End If
                ev.Graphics.DrawString(ListBoxLista.Items(Ciclo).ToString(), PrintFont, Brushes.Black, CSng(POSX), POSY, New StringFormat())
                POSY = POSY + AltezzaRiga
            Next
            ' Reached only after the last item, so the next print or preview starts at the top
            ' again. With an empty list the loop does not run, and one blank page is produced.
            RigaPagina = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the shared document in a preview dialog sized to the primary screen. Mono's preview
    ''' keeps its own PrintController on the document, so the document's own is given back after it.
    ''' </summary>
    Private Sub Preview()

        Try
            ' The font from FontDialog1 is used only here; FontScelto holds a copy of the
            ' dialog's Font.
            If FS Then PrintFont = FontScelto Else PrintFont = New Font("Arial", 8)
            ' Kept so it can be put back after the dialog closes.
            Dim Controllo As Drawing.Printing.PrintController = pd.PrintController
            Dim dlg As PrintPreviewDialog = New PrintPreviewDialog
            dlg.Document = pd
            ' Sized to the whole primary screen.
            dlg.Height = Screen.PrimaryScreen.Bounds.Height
            dlg.Width = Screen.PrimaryScreen.Bounds.Width
            ' The dialog runs the document's print pass itself, calling pd_PrintElenco under a
            ' preview controller, so the Mono page-unit correction is skipped there.
            dlg.ShowDialog()
            pd.PrintController = Controllo
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine + ex.StackTrace)
        End Try

    End Sub

    Private Sub PreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        Preview()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        print()
    End Sub

    Private Sub printToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printToolStripButton1.Click
        print()

    End Sub

    ''' <summary>
    ''' Setting RBnome and RBdir1 raises their CheckedChanged handlers only if they were not already
    ''' checked, so the fields are also set directly below. The All Files handler sets the filter
    ''' and its menu checks.
    ''' </summary>
    Private Sub ResetToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton1.Click
        RBnome.Checked = True
        RBdir1.Checked = True
        ' The filter handler ignores sender and e, so passing the button's own arguments is
        ' harmless.
        ALlFilesToolStripMenuItem_Click(sender, e)
        NomeDir = "nome"
        Dirsub = "dir"
        ' Clearing the list leaves nothing to print or save until the next folder open.
        ListBoxLista.Items.Clear()
        ' An empty list counts as saved, so closing after a reset asks nothing.
        salvato = True
        ' The next preview goes back to Arial 8; FontScelto is kept but ignored until a font is
        ' chosen again.
        FS = False

    End Sub


    Private Sub SaveToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton1.Click
       salva()

    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        salva()
    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        RBnome.Checked = True
        RBdir1.Checked = True
        ' Same steps as the toolbar reset button.
        ALlFilesToolStripMenuItem_Click(sender, e)
        NomeDir = "nome"
        Dirsub = "dir"
        ListBoxLista.Items.Clear()
        salvato = True
        FS = False

    End Sub
    Private Sub salva()
        Dim Fname As String
        ' With an empty list nothing is written and salvato is left as it is.
        If ListBoxLista.Items.Count = 0 Then Exit Sub
        Dim NR, Ciclo As Integer
        NR = ListBoxLista.Items.Count
        Dim Lista() As String
        ' Copies the items into an array before the dialog opens, growing it by one slot per item
        ' with ReDim Preserve. Each item is a String added by Elenca_File.
        For Ciclo = 0 To NR - 1
            ReDim Preserve Lista(Ciclo)
            Lista(Ciclo) = ListBoxLista.Items(Ciclo)
        Next

        SaveFileDialog1.AddExtension = True
        ' One filter is offered; AddExtension adds .txt to a name typed without one.
        SaveFileDialog1.Filter = "Testo txt |*.txt"
        SaveFileDialog1.FileName = "Documento.txt"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim DirDoc As String
        DirDoc = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        ' Path.Combine returns its second argument unchanged when that argument is rooted, as the
        ' dialog's full path is, so the file goes where the dialog points. The writer replaces any
        ' existing file of that name, and Using closes it even if a write throws.
        Using outputFile As New System.IO.StreamWriter(System.IO.Path.Combine(DirDoc, SaveFileDialog1.FileName))
            For Each Fname In Lista
                outputFile.WriteLine(Fname)

            Next

        End Using
        ' Set only after every line is written, so a cancelled save leaves the close prompt
        ' active.
        salvato = True

    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click
        ' Cancel keeps the previous choice and the FS flag as they were.
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Only Preview reads this flag; print stays on Arial 8.
        FS = True
        ' A copy: Mono's dialog disposes the font it returned once another size is picked in it.
        FontScelto = FontDialog1.Font.Clone()
    End Sub
End Class
