Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.IO

''' <summary>
''' Converts each PDF in a chosen folder into TIFF page images by running Ghostscript once per file.
''' The folder button fills the path box, and Convert disables input, calls Convert2Tiff for each
''' PDF, then restores the controls. Work runs on the UI thread, so Refresh and DoEvents calls
''' repaint the status label between files.
''' </summary>
Public Class pdf2tiff

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        TextBox1.Enabled = False
        Panel1.Visible = True
        lblConverting.Visible = True
        Me.Refresh()
        Application.DoEvents()

        Try
            ' loop through all files in the folder
            Dim di As New IO.DirectoryInfo(Trim(TextBox1.Text & "\"))
            For Each fi As IO.FileInfo In di.GetFiles()
                Dim filePath As String = fi.FullName
                ' Lowercasing first makes the extension test case-insensitive.
                If filePath.ToLower.EndsWith(".pdf") Then ' only PDFs
                    ' Mid is 1-based, so LastIndexOf plus 2 starts just after the last directory separator,
                    ' leaving only the file name, cut to 100 characters.
                    lblConverting.Text = Trim(Mid(filePath, (filePath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2), 100))
                    ' Ghostscript replaces %04d with the page number, so "a.pdf" yields
                    ' "a.pdf.pg0001.tiff", "a.pdf.pg0002.tiff" and so on.
                    Convert2Tiff(filePath, filePath + ".pg%04d.tiff")
                    Me.Refresh()
                    Application.DoEvents()
                End If
            Next
        Catch ex As Exception
            ' A missing folder or converter ends the run with a message; Finally restores the controls.
            MessageBox.Show(ex.Message, Me.Text)
        Finally
            lblConverting.Visible = False
            Panel1.Visible = False
            Button1.Enabled = True
            TextBox1.Enabled = True
            Me.Refresh()
        End Try
    End Sub

    Private Sub Convert2Tiff(ByVal pdf As String, ByVal tiff As String)

        ' set up tif conversion parameters
        Dim ghost_par1 As String = "-dNOPAUSE -q -sDEVICE=tifflzw -dBATCH -r300x300 -dNOTRANSPARENCY -dNOCIE"
        Dim ghost_par3 As String = """" & "-IC:\LANMELIN_PDF\gs8.56\lib;C:\LANMELIN_PDF\fonts;C:\LANMELIN_PDF\gs8.56\Resource" & """"
        Dim ghost_prog As String = System.Configuration.ConfigurationManager.AppSettings("Ghostscript") & " " & ghost_par1 & " " & ghost_par3 & " "

        ' Quoting both paths keeps folder or file names with spaces as single arguments.
        Dim strcmd As String = Trim(ghost_prog) & " -sOutputFile=""" & Trim(tiff) & """ """ & Trim(pdf) & """"

        ' Shell blocks until Ghostscript ends, so the next file starts only after this one is written.
        Shell(strcmd, AppWinStyle.Hide, True)

    End Sub

    Private Sub ButtonFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFolder.Click
        ' pick folder
        Dim dialog As New FolderBrowserDialog()
        dialog.RootFolder = Environment.SpecialFolder.MyComputer
        If dialog.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = dialog.SelectedPath
        End If
    End Sub

    Private Sub pdf2tiff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = "C:\"
        Panel1.Visible = False
    End Sub

End Class
