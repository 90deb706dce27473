''' <summary>
''' Drives the form as the program starts it: its load and the folder button with the real folder
''' dialog.
''' </summary>
Public Class pdf2tiffTests

    <Fact>
    Public Sub StartShowsRootPathAndHidesStatusPanel()
        Using form As New pdf2tiff()
            form.Show()
            Assert.Equal("C:\", form.TextBox1.Text)
            Assert.False(form.Panel1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FolderButtonKeepsPathOnCancelAndTakesFolderOnOk()
        Using form As New pdf2tiff()
            form.Show()
            PickRootInFolderDialog(form, "Cancel")
            Assert.Equal("C:\", form.TextBox1.Text)
            PickRootInFolderDialog(form, "OK")
            Assert.Equal("/", form.TextBox1.Text)
        End Using
    End Sub

    ' Clicks "<"; once its dialog is open, a timer selects the file system's root in the dialog's
    ' tree and presses the button named buttonText, which closes the dialog and ends the click.
    Private Shared Sub PickRootInFolderDialog(form As pdf2tiff, buttonText As String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                If dialog Is Nothing Then Return
                timer.Stop()
                Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().Single()
                tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) "/".Equals(n.Tag))
                dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = buttonText).PerformClick()
            End Sub
        timer.Start()
        form.ButtonFolder.PerformClick()
        timer.Dispose()
    End Sub

End Class
