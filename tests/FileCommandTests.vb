''' <summary>Open with the associated program or in Explorer, save, rename, find, close tab, new window.</summary>
Public Class FileCommandTests

    ''' <summary>
    ''' Four levels up from the test assembly's folder, then into stubs, where the programs the
    ''' tests start are found.
    ''' </summary>
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(FileCommandTests).Assembly.Location), "..", "..", "..", "..", "stubs"))

    ''' <summary>The main window whose library opens .html files with the open-with stand-in.</summary>
    Private Shared Function OpenWithViewer(ByVal ParamArray files() As String) As ScoopTheWeb.frmMain
        Dim frm = OpenMainWindow(files)
        File.WriteAllText(DataFile("Library.xml"), "<Library><Folder id=""0"" name=""Favorites""/><Folder id=""1"" name=""Recycle Bin""/>" &
                          "<Program extension=""html"" name=""Web viewer"" path=""" & Path.Combine(Stubs, "open-with") & """/></Library>")
        frm.library.Load()
        frm.ShowFolders()
        ' Set in this process, so programs started afterwards inherit it.
        Environment.SetEnvironmentVariable("SCOOP_STUB_LOG", DataFile("stubs.log"))
        Return frm
    End Function

    ''' <summary>
    ''' The started program runs in another process, so the log is polled up to 50 times at 100 ms,
    ''' about five seconds; an empty string means that no log appeared.
    ''' </summary>
    Private Shared Function StubLog() As String
        Dim log = DataFile("stubs.log")
        For i = 1 To 50
            If File.Exists(log) Then Return File.ReadAllText(log)
            Threading.Thread.Sleep(100)
        Next
        Return String.Empty
    End Function

    <Fact>
    Public Sub OpeningStartsTheProgramOfTheExtensionOnTheFile()
        Using frm = OpenWithViewer("a.html")
            SelectFiles(frm, "a.html")
            Assert.Equal("Open with Web viewer", frm.FileBrowser.GetFileTypeLabel())
            frm.FileBrowser.lvw_File_DoubleClick(Nothing, EventArgs.Empty)
            Assert.Contains("open-with ", StubLog())
            Assert.EndsWith("a.html" & vbLf, StubLog())
        End Using
    End Sub

    <Fact>
    Public Sub AnUnknownExtensionAndAMissingFileAreAlertedAndNoProgramsDoNothing()
        ' With no programs in the library, opening a txt file raises no alert, and the label
        ' offers the file's location.
        Using frm = OpenMainWindow("b.txt")
            SelectFiles(frm, "b.txt")
            frm.FileBrowser.lvw_File_DoubleClick(Nothing, EventArgs.Empty)
            Assert.False(frm.AlertBox.Visible)
            Assert.Equal("Open Physical File Location ...", frm.FileBrowser.GetFileTypeLabel())
        End Using
        Using frm = OpenWithViewer("a.html", "b.txt")
            SelectFiles(frm, "b.txt")
            Dim alert = AnswerAlert()
            frm.FileBrowser.lvw_File_DoubleClick(Nothing, EventArgs.Empty)
            ' Once programs exist, an extension without one is alerted.
            Assert.Equal("No program is associated with the extension txt.", alert())
            ' A file deleted from disk but still in the list is alerted when opened, and no
            ' program is started.
            File.Delete(DataFile("Favorites", "a.html"))
            SelectFiles(frm, "a.html")
            alert = AnswerAlert()
            frm.FileBrowser.lvw_File_DoubleClick(Nothing, EventArgs.Empty)
            Assert.StartsWith("The file ", alert())
            Assert.Equal(String.Empty, StubLog())
        End Using
    End Sub

    <Fact>
    Public Sub ExplorerOpensTheFilesFolder()
        Using frm = OpenWithViewer("a.html")
            ' Prepending the stubs folder with a colon separator makes an explorer.exe be found
            ' there first.
            Environment.SetEnvironmentVariable("PATH", Stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
            SelectFiles(frm, "a.html")
            frm.FileBrowser.mnu_File_OpenExplorer.PerformClick()
            Assert.Equal("explorer.exe " & DataFile("Favorites") & vbLf, StubLog())
        End Using
    End Sub

    <Fact>
    Public Sub SavingCopiesTheSelectedFilesToTheFolder()
        Using frm = OpenMainWindow("a.html=page", "b.txt")
            Dim target = DataFile("saved")
            Directory.CreateDirectory(target)
            SelectFiles(frm, "a.html")
            ' Only the selected file is copied, with its content.
            Call New FolderBrowser(frm).CopySelectedTo(target)
            Assert.Equal("page", File.ReadAllText(Path.Combine(target, "a.html")))
            Assert.Single(Directory.GetFiles(target))
        End Using
    End Sub

    <Fact>
    Public Sub RenameRenamesTheFileOnDiskAndInTheList()
        Using frm = OpenMainWindow("a.html=page")
            SelectFiles(frm, "a.html")
            Dim shown As String = Nothing
            ' The rename dialog is answered by recording its proposed name, typing the new name
            ' and accepting.
            Answer(Sub(d)
                       Dim box = FindControl(Of TextBox)(d)
                       shown = box.Text
                       box.Text = "news.html"
                       d.AcceptButton.PerformClick()
                   End Sub)
            frm.FileBrowser.mnu_File_Rename.PerformClick()
            Assert.Equal("a.html", shown)
            Assert.Equal("page", File.ReadAllText(DataFile("Favorites", "news.html")))
            Assert.False(File.Exists(DataFile("Favorites", "a.html")))
            Assert.Equal("news.html", frm.lvw_File.Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub FindSelectsTheFilesWhoseNameOrExtensionHoldsTheText()
        Using frm = OpenMainWindow("a.html", "b.txt", "c.htm")
            ' The uppercase text still finds .html and .htm, and b.txt stays unselected.
            AnswerText("HTM")
            frm.FileBrowser.mnu_File_Find.PerformClick()
            Assert.Equal({"a.html", "c.htm"}, frm.lvw_File.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub TabCommandsCloseTheViewPageAndOpenTheFileInANewWindowOnlyInAView()
        Using frm = OpenMainWindow("a.html=page")
            SelectFiles(frm, "a.html")
            ' Opens a window titled with the file name, whose RichTextBox holds the file's
            ' content.
            frm.FileBrowser.mnu_File_Tab2.PerformClick()
            Dim window = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "a.html")
            Assert.Equal("page", FindControl(Of RichTextBox)(window).Text)
            window.Close()

            ' Each Tab1 click closes the selected view page: after one the WebStack page is
            ' selected, and after two more no page is left.
            frm.FileBrowser.mnu_File_Tab1.PerformClick()
            Assert.Equal(AppSettings.ViewMode.WebStack, frm.currentView)
            frm.FileBrowser.mnu_File_Tab1.PerformClick()
            frm.FileBrowser.mnu_File_Tab1.PerformClick()
            Assert.Equal(AppSettings.ViewMode.None, frm.currentView)
            ' With no view page left, Tab2 opens no window.
            frm.FileBrowser.mnu_File_Tab2.PerformClick()
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "a.html")
        End Using
    End Sub

End Class
