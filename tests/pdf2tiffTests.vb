''' <summary>
''' Drives the form as the program starts it: its load, the folder button with the real folder
''' dialog, and Convert with the real Ghostscript named in src/App.config.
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
            ClickAndPressInDialog(form, form.ButtonFolder, "Cancel", AddressOf SelectRoot)
            Assert.Equal("C:\", form.TextBox1.Text)
            ClickAndPressInDialog(form, form.ButtonFolder, "OK", AddressOf SelectRoot)
            Assert.Equal("/", form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConvertWritesTiffPagesBesideEachPdfAndSkipsOtherFiles()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        MakePdf(IO.Path.Combine(folder, "a.pdf"), 2)
        MakePdf(IO.Path.Combine(folder, "B Report.PDF"), 1)
        IO.File.WriteAllText(IO.Path.Combine(folder, "notes.txt"), "not a PDF")
        Using form As New pdf2tiff()
            form.Show()
            form.TextBox1.Text = folder
            form.Button1.PerformClick()
            For Each page As String In {"a.pdf.pg0001.tiff", "a.pdf.pg0002.tiff", "B Report.PDF.pg0001.tiff"}
                ' "II*" and a zero byte begin a little-endian TIFF.
                Assert.Equal(New Byte() {&H49, &H49, &H2A, 0}, IO.File.ReadAllBytes(IO.Path.Combine(folder, page)).Take(4).ToArray())
            Next
            ' The three files made above and the three pages: nothing for notes.txt.
            Assert.Equal(6, IO.Directory.GetFiles(folder).Length)
            Assert.Contains(form.lblConverting.Text, {"a.pdf", "B Report.PDF"})
            Assert.True(form.Button1.Enabled)
            Assert.True(form.TextBox1.Enabled)
            ' A folder that does not exist: a message tells so, and the controls come back.
            form.TextBox1.Text = IO.Path.Combine(folder, "missing")
            Assert.Equal(form.Text, ClickAndPressInDialog(form, form.Button1, "OK"))
            Assert.True(form.Button1.Enabled)
            Assert.True(form.TextBox1.Enabled)
        End Using
        IO.Directory.Delete(folder, True)
    End Sub

    ' Clicks button; once the dialog that it opens is up, a timer hands the dialog to prepare, if
    ' given, and presses the dialog's button named buttonText, which closes it and ends the click.
    ' Returns the dialog's title, or Nothing when no dialog opened.
    Private Shared Function ClickAndPressInDialog(form As pdf2tiff, button As Button, buttonText As String, Optional prepare As Action(Of Form) = Nothing) As String
        Dim title As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                If dialog Is Nothing Then Return
                timer.Stop()
                title = dialog.Text
                If prepare IsNot Nothing Then prepare(dialog)
                dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = buttonText).PerformClick()
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return title
    End Function

    ' Selects the file system's root in the folder dialog's tree.
    Private Shared Sub SelectRoot(dialog As Form)
        Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().Single()
        tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) "/".Equals(n.Tag))
    End Sub

    Private Shared Sub MakePdf(path As String, pages As Integer)
        Dim showpages As String = String.Join(" ", Enumerable.Repeat("showpage", pages))
        Process.Start("gs", "-q -sDEVICE=pdfwrite -o """ & path & """ -c """ & showpages & """").WaitForExit()
    End Sub

End Class
