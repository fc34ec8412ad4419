Imports System.Reflection
Imports print_your_list

''' <summary>
''' Checks the form the application starts with, and the About and Help dialogs it opens. The first
''' test creates the application object, calls its non-public OnCreateMainForm by reflection, and
''' reads MainForm. The other tests show their own FrmPrincipale, answer the modal dialog with
''' Ui.Answer, and check the results after the click returns. This class does not inherit FormTests,
''' so no folder is created.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub The_application_creates_FrmPrincipale_with_its_icon_and_toolbar_images()
        Dim app As New Global.print_your_list.My.MyApplication()
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Dim frm = Assert.IsType(Of FrmPrincipale)(main)
        frm.Show()
        Assert.NotNull(frm.Icon)
        ' Menu texts are compared with the "&" mnemonic markers removed.
        Assert.Equal({"Files", "Edit", "Help"}, frm.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text.Replace("&", "")))
        Assert.All(frm.ToolStrip1.Items.OfType(Of ToolStripButton), Sub(b) Assert.NotNull(b.Image))
        frm.Close()
    End Sub

    <Fact>
    Public Sub About_opens_from_its_button_and_its_menu_item_and_OK_closes_it()
        Using frm As New FrmPrincipale
            frm.Show()
            For Each item As ToolStripItem In {frm.AboutToolStripButton1, frm.AboutToolStripMenuItem}
                Dim labels As String = Nothing, dialog As Form = Nothing
                Ui.Answer(Sub(f)
                              dialog = f
                              labels = String.Join("|", Ui.Controls(f).OfType(Of Label).Select(Function(l) l.Text))
                              Ui.Press(f, "OK")
                          End Sub)
                item.PerformClick()
                Assert.Equal("Print Your List|Version 1.0.0.0|Copyright © Luca Bianchi 2021", labels)
                Assert.IsType(Of AboutBox1)(dialog)
                ' OK closes the dialog through its DialogResult, so the dialog must be hidden once
                ' the click returns.
                Assert.False(dialog.Visible)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Help_opens_from_its_menu_item_with_a_read_only_text_and_closes()
        Using frm As New FrmPrincipale
            frm.Show()
            Dim box As TextBox = Nothing, dialog As Form = Nothing
            Ui.Answer(Sub(f)
                          dialog = f
                          box = Ui.Controls(f).OfType(Of TextBox).Single()
                          Ui.Press(f, "OK")
                      End Sub)
            frm.HelpToolStripMenuItem1.PerformClick()
            Assert.True(box.ReadOnly)
            ' "Estension" is matched as it is spelled in the help text.
            Assert.Contains("Estension", box.Text)
            Assert.IsType(Of FrmHelp)(dialog)
            Assert.False(dialog.Visible)
        End Using
    End Sub
End Class
