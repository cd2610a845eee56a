''' <summary>Copy, Cut, Paste, Link to Favorites, Send to Recycle Bin, Content and drag to a folder.</summary>
Public Class TransferTests

    Private Shared Function Names(ByVal folder As String) As String()
        ' File names in a data subfolder, sorted so that the checks ignore the order on disk.
        Return Directory.GetFiles(DataFile(folder)).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub PasteCopiesAfterCopyAndMovesAfterCutButNotIntoItsOwnFolder()
        Using frm = OpenMainWindow("a.html", "b.txt")
            Dim browser = frm.FileBrowser
            ' The menu is shown so that its opening code runs, and before any copy Paste is
            ' disabled.
            browser.mnu_File.Show(browser, Point.Empty)
            Assert.False(browser.mnu_File_Paste.Enabled)
            browser.mnu_File.Close()

            SelectFiles(frm, "a.html")
            browser.mnu_File_Copy.PerformClick()
            ' With no folder selected nothing is pasted, and the wait ends.
            frm.lvw_Dir.SelectedItems.Clear()
            browser.mnu_File_Paste.PerformClick()
            Assert.Equal(Cursors.Arrow, frm.Cursor)
            frm.lvw_Dir.Items(1).Selected = True
            ' With the Recycle Bin selected, Paste copies a.html there, leaves Favorites as it was
            ' and selects the pasted file in the list.
            browser.mnu_File_Paste.PerformClick()
            Assert.Equal({"a.html", "b.txt"}, Names("Favorites"))
            Assert.Equal({"a.html"}, Names("Recycle Bin"))
            Assert.Equal("a.html", frm.lvw_File.SelectedItems(0).Text)

            ' In the Recycle Bin view the copied file is still selected, so Cut takes it, and
            ' pasting back into the same folder changes nothing.
            browser.mnu_File_Cut.PerformClick()
            browser.mnu_File_Paste.PerformClick()
            Assert.Equal({"a.html"}, Names("Recycle Bin"))
            frm.lvw_Dir.Items(0).Selected = True
            ' Pasting into Favorites moves the file, names it "a (2).html" because "a.html" is
            ' already there, and empties the clipboard.
            browser.mnu_File_Paste.PerformClick()
            Assert.Empty(Names("Recycle Bin"))
            Assert.Equal({"a (2).html", "a.html", "b.txt"}, Names("Favorites"))
            Assert.Equal(0, frm.library.clipboard.RowCount())
        End Using
    End Sub

    <Fact>
    Public Sub FavoritesAndRecycleBinMoveOrWithCtrlCopy()
        Using frm = OpenMainWindow("a.html", "b.txt")
            SelectFiles(frm, "a.html")
            frm.FileBrowser.mnu_File_ToJunk.PerformClick()
            Assert.Equal({"b.txt"}, Names("Favorites"))
            Assert.Equal({"a.html"}, Names("Recycle Bin"))

            SelectFiles(frm, "b.txt")
            ' Send to Recycle Bin reads the last key state, and with Ctrl down it copies instead
            ' of moving.
            frm.lastKeyArgs = New KeyEventArgs(Keys.Control Or Keys.ControlKey)
            frm.FileBrowser.mnu_File_ToJunk.PerformClick()
            Assert.Equal({"b.txt"}, Names("Favorites"))
            Assert.Equal({"a.html", "b.txt"}, Names("Recycle Bin"))

            ' Clearing the key state makes Link to Favorites move again, here from the Recycle Bin
            ' back to Favorites.
            frm.lastKeyArgs = Nothing
            frm.lvw_Dir.Items(1).Selected = True
            SelectFiles(frm, "a.html")
            frm.FileBrowser.mnu_File_ToFav.PerformClick()
            Assert.Equal({"a.html", "b.txt"}, Names("Favorites"))
            Assert.Equal({"b.txt"}, Names("Recycle Bin"))
        End Using
    End Sub

    <Fact>
    Public Sub ContentMovesToThePickedFolderOrCopiesWithCtrlAndCancelLeavesAll()
        Using frm = OpenMainWindow("a.html", "b.txt")
            SelectFiles(frm, "a.html")
            ' Cancelling the folder picker moves nothing and leaves the window enabled.
            Answer(Sub(d) d.CancelButton.PerformClick())
            frm.FileBrowser.mnu_File_ToDir.PerformClick()
            Assert.Equal({"a.html", "b.txt"}, Names("Favorites"))
            Assert.True(frm.Enabled)

            Dim offered As String() = Nothing
            Answer(Sub(d)
                       Dim picker = CType(d, FolderPickerDialog)
                       ' The picker offers only the other folder, not Favorites, the folder being
                       ' viewed.
                       offered = picker.FolderView.lvw_Folders.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                       picker.FolderView.lvw_Folders.Items(0).Selected = True
                       picker.cmdOK.PerformClick()
                   End Sub)
            frm.FileBrowser.mnu_File_ToDir.PerformClick()
            Assert.Equal({"Recycle Bin"}, offered)
            Assert.Equal({"a.html"}, Names("Recycle Bin"))

            SelectFiles(frm, "b.txt")
            Answer(Sub(d)
                       Dim picker = CType(d, FolderPickerDialog)
                       picker.FolderView.lvw_Folders.Items(0).Selected = True
                       ' Shift held in the picker makes the transfer a copy, so b.txt also stays
                       ' in Favorites.
                       picker.FolderView.lastKeyArgs = New KeyEventArgs(Keys.Shift Or Keys.ShiftKey)
                       picker.cmdOK.PerformClick()
                   End Sub)
            frm.FileBrowser.mnu_File_ToDir.PerformClick()
            Assert.Equal({"b.txt"}, Names("Favorites"))
            Assert.Equal({"a.html", "b.txt"}, Names("Recycle Bin"))
        End Using
    End Sub

    <Fact>
    Public Sub DroppingOnAFolderMovesButItsOwnFolderAndAnErrorFolderRefuse()
        Using frm = OpenMainWindow("a.html")
            SelectFiles(frm, "a.html")
            ' The drag data carries the selected rows under the format name "lvw_Tubes".
            Dim data As New DataObject("lvw_Tubes", frm.lvw_File.SelectedItems.Cast(Of ListViewItem).ToArray())
            frm.FileBrowser._lastSelectedName = "0"
            Dim over = Function(index As Integer)
                           Dim at = frm.lvw_Dir.PointToScreen(frm.lvw_Dir.Items(index).Bounds.Location + New Size(5, 3))
                           Dim e As New DragEventArgs(data, 0, at.X, at.Y, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
                           frm.lvw_Dir_DragOver(frm.lvw_Dir, e)
                           Return e
                       End Function
            ' Dragging over the folder the files came from allows no drop.
            Assert.Equal(DragDropEffects.None, over(0).Effect)
            ' A folder shown in the error color also refuses the drop.
            frm.lvw_Dir.Items(1).ForeColor = AppSettings.ErrorColor
            Assert.Equal(DragDropEffects.None, over(1).Effect)
            frm.lvw_Dir.Items(1).ForeColor = frm.lvw_Dir.ForeColor
            Dim drop = over(1)
            ' Once its color is normal again, the Recycle Bin takes the drop as a move.
            Assert.Equal(DragDropEffects.Move, drop.Effect)
            frm.lvw_Dir_DragDrop(frm.lvw_Dir, drop)
            Assert.Empty(Names("Favorites"))
            Assert.Equal({"a.html"}, Names("Recycle Bin"))
            ' After the drop the file has left Favorites and Dir_PasteToGr is not left visible.
            Assert.False(My.Forms.Dir_PasteToGr.Visible)
        End Using
    End Sub

End Class
