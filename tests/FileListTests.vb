''' <summary>The file list: browsing, hover mode, Select All Files mode, sorting, painting and keys.</summary>
Public Class FileListTests

    <Fact>
    Public Sub ChoosingAFolderFillsTheListAndCountsIt()
        ' Each file is written holding its own name as text, since a name without "=" is its whole
        ' content, so "a.html" is 6 bytes long.
        Using frm = OpenMainWindow("a.html", "b.txt")
            ' Index 1 of the folder list is the Recycle Bin, which starts empty, so selecting it
            ' empties the file list; index 0 is Favorites.
            frm.lvw_Dir.Items(1).Selected = True
            Assert.Equal(0, frm.lvw_File.Items.Count)
            frm.lvw_Dir.Items(0).Selected = True
            Assert.Equal({"a.html", "b.txt"}, frm.lvw_File.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            ' Each row carries seven cells, but column 3 stays at zero width until the search type
            ' changes.
            Assert.Equal(7, frm.lvw_File.Items(0).SubItems.Count)
            Assert.Equal(View.Details, frm.lvw_File.View)
            Assert.Equal("2 files, 0 selected", frm.StatusLabel.Text)
            Assert.Equal(0, frm.lvw_File.Columns(3).Width)
            ' Index 5 of the search type widens columns 3 and 4, and column 3 then shows the
            ' 6-byte size of "a.html".
            frm.SearchType.SelectedIndex = 5
            Assert.True(frm.lvw_File.Columns(3).Width > 0 AndAlso frm.lvw_File.Columns(4).Width > 0)
            Assert.Equal("6", frm.lvw_File.Items(0).SubItems(3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AClickAfterAFileClickReachesWhatWasClicked()
        Using frm = OpenMainWindow("a.html", "b.txt")
            ' ClickAt sends a real pointer click through xdotool and pumps messages for a second,
            ' so the list's own mouse handling runs instead of a Selected property being set.
            ClickAt(frm.lvw_File, InsideItem(frm.lvw_File.Items(1)))
            Assert.Equal("2 files, 1 selected", frm.StatusLabel.Text)
            ' The second real click, on the Recycle Bin folder, must still land although the file
            ' list took the last click, and the empty folder then leaves no file rows.
            ClickAt(frm.lvw_Dir, InsideItem(frm.lvw_Dir.Items(1)))
            Assert.True(frm.lvw_Dir.Items(1).Selected)
            Assert.Equal(0, frm.lvw_File.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub HoverModeSelectsTheFilesUnderTheMouse()
        Using frm = OpenMainWindow("a.html", "b.txt", "c.htm")
            Dim browser = frm.FileBrowser
            ' The menu turns hover mode on and shows the on text on the web panel's hover button;
            ' the list click that follows moves all three panels to the select text.
            browser.mnu_File_Hover.PerformClick()
            Assert.Equal(AppSettings.HoverOnText, ImageLoader.ToolTips.GetToolTip(frm.WebPanel.HoverButton.InnerButton))
            browser.lvw_File_Click(Nothing, EventArgs.Empty)
            For Each page In {frm.WebPanel, frm.WebStackPanel, frm.SearchPanel}
                Assert.Equal(AppSettings.HoverSelectText, ImageLoader.ToolTips.GetToolTip(page.HoverButton.InnerButton))
            Next
            For Each index In {0, 2}
                Dim bounds = frm.lvw_File.Items(index).Bounds
                ' Points 5 and 3 pixels inside items 0 and 2 are forwarded as plain mouse moves
                ' with no button, and each file moved over becomes selected.
                browser.ForwardMouseToHost(New MouseEventArgs(MouseButtons.None, 0, bounds.X + 5, bounds.Y + 3, 0))
            Next
            Assert.Equal({0, 2}, frm.lvw_File.SelectedIndices.Cast(Of Integer))
            Assert.Equal("3 files, 2 selected", frm.StatusLabel.Text)

            ' A click with more than one file selected keeps hover selection on; with one, it ends it.
            browser.lvw_File_Click(Nothing, EventArgs.Empty)
            Assert.True(browser._hoverSelectionActive)
            ' With "a.html" alone selected, the next click ends hover selection, and a second menu
            ' click then turns the mode off.
            SelectFiles(frm, "a.html")
            browser.lvw_File_Click(Nothing, EventArgs.Empty)
            Assert.False(browser._hoverSelectionActive)
            browser.mnu_File_Hover.PerformClick()
            Assert.Equal(AppSettings.HoverOffText, ImageLoader.ToolTips.GetToolTip(frm.WebPanel.HoverButton.InnerButton))
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllFilesModeSelectsEveryFile()
        Using frm = OpenMainWindow("a.html", "b.txt", "c.htm")
            frm.FileBrowser.mnu_File_SelAll.PerformClick()
            Assert.Equal(3, frm.lvw_File.SelectedItems.Count)
            ' Every entry of the per-row state list reads sel, not only the list's own selection.
            Assert.All(frm.FileBrowser._selectionStates.Cast(Of AppSettings.ItemState), Sub(s) Assert.Equal(AppSettings.ItemState.sel, s))
            Assert.Equal("All files selected: 3", frm.StatusLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AHeaderClickSortsDescendingThenFlips()
        Using frm = OpenMainWindow("a.txt=" & New String("x"c, 300), "b.txt=12345", "c.txt=" & New String("x"c, 40))
            ' Column 3 holds sizes of 300, 5 and 40 bytes, and the first click orders them 300,
            ' 40, 5, giving a.txt, c.txt, b.txt.
            frm.FileBrowser.SortByColumn(Nothing, New ColumnClickEventArgs(3))
            Assert.Equal({"a.txt", "c.txt", "b.txt"}, frm.lvw_File.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            ' A click on the name column then gives the names in ascending order.
            frm.FileBrowser.SortByColumn(Nothing, New ColumnClickEventArgs(0))
            Assert.Equal({"a.txt", "b.txt", "c.txt"}, frm.lvw_File.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub TheSorterComparesNumbersAsNumbersAndTextWithoutCase()
        Dim compare = Function(a As String, b As String, order As SortOrder) New ColumnSorter(0, order).Compare(New ListViewItem(a), New ListViewItem(b))
        ' Both sides parse as numbers, so 9 comes before 10 although "9" sorts after "10" as text;
        ' Descending only flips the sign.
        Assert.True(compare("9", "10", SortOrder.Ascending) < 0)
        Assert.True(compare("9", "10", SortOrder.Descending) > 0)
        ' Case is ignored, so "apple" comes before "Banana".
        Assert.True(compare("apple", "Banana", SortOrder.Ascending) < 0)
        ' "9x" is no number, so the pair is compared as text and "1" comes before "9".
        Assert.True(compare("10", "9x", SortOrder.Ascending) < 0)
    End Sub

    <Fact>
    Public Sub CellsArePaintedByTheStateThatFollowsTheSelection()
        Using frm = OpenMainWindow("a.html", "b.txt")
            Dim list = frm.lvw_File
            Dim states = frm.FileBrowser._selectionStates
            ' Selecting a row sets its entry in the state list to sel.
            list.Items(0).Selected = True
            Assert.Equal(AppSettings.ItemState.sel, states(0))
            ' Cell 5 of the second row is set to "1" before it is selected; once the selection is
            ' cleared, that row keeps sel while the first row falls back to ini.
            list.Items(1).SubItems(5).Text = "1"
            list.Items(1).Selected = True
            list.SelectedItems.Clear()
            Assert.Equal(AppSettings.ItemState.ini, states(0))
            Assert.Equal(AppSettings.ItemState.sel, states(1))

            Using canvas As New Bitmap(40, 20), g = Graphics.FromImage(canvas)
                Dim bounds As New Rectangle(0, 0, 40, 20)
                ' Each call paints cell 0 into a 40 by 20 bitmap, and the pixel at 38, 18 near the
                ' lower right shows the fill: the selected-title color for the row still in sel,
                ' the list's back color for the row in ini.
                frm.listPainter.HandleEvent(New DrawListViewSubItemEventArgs(g, bounds, list.Items(1), list.Items(1).SubItems(0), 1, 0, list.Columns(0), ListViewItemStates.Default))
                Assert.Equal(AppSettings.TitleSelectedFrom.ToArgb(), canvas.GetPixel(38, 18).ToArgb())
                frm.listPainter.HandleEvent(New DrawListViewSubItemEventArgs(g, bounds, list.Items(0), list.Items(0).SubItems(0), 0, 0, list.Columns(0), ListViewItemStates.Default))
                Assert.Equal(list.BackColor.ToArgb(), canvas.GetPixel(38, 18).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub KeysDoWhatTheMenuDoesAndCtrlShowsACopy()
        Using frm = OpenMainWindow("a.html", "b.txt")
            ' Ctrl+A selects both files, and holding Ctrl shows that a transfer would copy;
            ' releasing the Ctrl key switches the label back to move.
            frm.FileBrowser.lvw_File_KeyDown(Nothing, New KeyEventArgs(Keys.Control Or Keys.A))
            Assert.Equal(2, frm.lvw_File.SelectedItems.Count)
            Assert.Equal("Transfers copy", frm.KeyStateLabel.Text)
            frm.FileBrowser.lvw_File_KeyUp(Nothing, New KeyEventArgs(Keys.ControlKey))
            Assert.Equal("Transfers move", frm.KeyStateLabel.Text)

            ' Ctrl+C puts both selected files on the library clipboard, one row each.
            frm.FileBrowser.lvw_File_KeyDown(Nothing, New KeyEventArgs(Keys.Control Or Keys.C))
            Assert.Equal(2, frm.library.clipboard.RowCount())
            SelectFiles(frm, "b.txt")
            ' Delete sends the selected file into the Recycle Bin folder on disk.
            frm.FileBrowser.lvw_File_KeyDown(Nothing, New KeyEventArgs(Keys.Delete))
            Assert.True(File.Exists(DataFile("Recycle Bin", "b.txt")))
        End Using
    End Sub

End Class
