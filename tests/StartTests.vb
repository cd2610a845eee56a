''' <summary>
''' Opening the main window over a fresh data folder creates the library file and the Recycle Bin
''' folder, lists Favorites and Recycle Bin, and ties the window to its toolbar and file browser
''' while the activation view stays hidden.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheScreensOverANewLibrary()
        Using frm = OpenMainWindow("page.html")
            Assert.True(File.Exists(DataFile("Library.xml")))
            Assert.Equal({"Favorites", "Recycle Bin"}, frm.lvw_Dir.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.True(Directory.Exists(DataFile("Recycle Bin")))
            Assert.Equal("page.html", frm.lvw_File.Items(0).Text)
            Assert.Same(frm, frm.EditorToolbar1.Host)
            Assert.Same(frm, frm.FileBrowser._mainForm)
            Assert.Equal("Version: " & AppSettings.GetVersionNameDots(), frm.ActivationView1.VersionLabel.Text)
            Assert.False(frm.ActivationView1.Visible)
        End Using
    End Sub

End Class
