<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHelp
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBoxHelp = New System.Windows.Forms.TextBox()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBoxHelp
        '
        Me.TextBoxHelp.BackColor = System.Drawing.Color.White
        Me.TextBoxHelp.Location = New System.Drawing.Point(12, 12)
        Me.TextBoxHelp.Multiline = True
        Me.TextBoxHelp.Name = "TextBoxHelp"
        Me.TextBoxHelp.ReadOnly = True
        Me.TextBoxHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxHelp.Size = New System.Drawing.Size(460, 300)
        Me.TextBoxHelp.TabIndex = 1
        Me.TextBoxHelp.TabStop = False
        Me.TextBoxHelp.Lines = New String() {
            "Print Your List lists the files of a folder, then saves, previews or prints the list.",
            "",
            "Only Name lists the bare file names; Name and Directory lists full paths.",
            "Directory lists the chosen folder only; SubDirectory includes all its subfolders.",
            "These choices and the type below are read when a folder is opened: choose them, then Open.",
            "",
            "Edit > Estension chooses the files listed: All Images (jpg, bmp, gif, png), BMP, JPG, GIF, PNG, All Text Files (txt, docx, rtf, xml), TXT, RTF, DOCX, XML or All Files (the default).",
            "For another type, type its extension in the box at the top of that menu, with or without the dot (pdf or .pdf), then click the box: it turns yellow.",
            "",
            "Files > Open Folder ... (or the Open button) chooses the folder and lists it; the title shows the folder.",
            "Files > Save ... (or the Save button) writes the list to a text file, one file a line.",
            "Files > Reset (or the Reset button) empties the list and goes back to Only Name and Directory.",
            "Edit > Font... chooses the font that Preview uses.",
            "Files > Preview.. shows the list's page as it prints; closing the preview closes the program.",
            "Files > Print ... (or the Print button) prints the list on the default printer.",
            "Files > Exit (or the Exit button) closes the program; an unsaved list asks to be saved first."}
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Location = New System.Drawing.Point(397, 322)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "&OK"
        '
        'FrmHelp
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OKButton
        Me.ClientSize = New System.Drawing.Size(484, 357)
        Me.Controls.Add(Me.TextBoxHelp)
        Me.Controls.Add(Me.OKButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHelp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Your List - Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxHelp As System.Windows.Forms.TextBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
End Class
