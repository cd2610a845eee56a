Imports System.IO

Friend Enum TransferMode
    Copy
    Move
End Enum

''' <summary>Where a transfer takes its files from, and where it puts them.</summary>
Friend Enum TransferNavigation
    ''' <summary>The files selected in the file list go to the folder whose id is the target.</summary>
    Selection
    ''' <summary>
    ''' The clipboard's files go to the folder selected in the folder list, and the file list then
    ''' selects the file that the target names.
    ''' </summary>
    FolderList
End Enum

''' <summary>
''' Moves or copies files between the library's folders, on disk and so in the library, then shows
''' the result in the file list.
''' </summary>
Friend NotInheritable Class FileTransferJob

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    ''' <summary>
    ''' Transfers the files that navigation names. A move leaves a file that is in its destination
    ''' folder already where it is; a file whose name the destination holds gets a free name.
    ''' True when every file was transferred.
    ''' </summary>
    Friend Function Execute(ByVal target As String, ByVal mode As TransferMode, Optional ByVal navigation As TransferNavigation = TransferNavigation.Selection) As Boolean
        Dim library As LinkLibrary = frm.library
        ' Each source is its path and the id of its folder.
        Dim sources As New List(Of String())
        Dim folderId As String = target
        If navigation = TransferNavigation.FolderList Then
            folderId = frm.lvw_Dir.SelectedItems(0).SubItems(1).Text
            sources.AddRange(library.clipboard.Rows)
        Else
            For Each item As ListViewItem In frm.lvw_File.SelectedItems
                library.GoToLink(item)
                sources.Add({library.LinkPath(), library.links.GetParentId()})
            Next
        End If

        Dim folder As String = library.GetFolderPath(folderId)
        Dim transferred As Boolean = sources.Count > 0
        Dim selectName As String = Nothing
        For Each source As String() In sources
            If mode = TransferMode.Move AndAlso source(1) = folderId Then Continue For
            Try
                Dim destination As String = FreePath(folder, Path.GetFileName(source(0)))
                If mode = TransferMode.Move Then
                    File.Move(source(0), destination)
                Else
                    File.Copy(source(0), destination)
                End If
                If source(0) = target Then selectName = Path.GetFileName(destination)
            Catch ex As Exception
                transferred = False
            End Try
        Next

        library.LoadLinks()
        Call New ReloadWorker(frm).ShowItems()
        For Each item As ListViewItem In frm.lvw_File.Items
            If item.Text = selectName Then
                item.Selected = True
                item.EnsureVisible()
            End If
        Next
        Return transferred
    End Function

    ''' <summary>name in folder, or, when the folder holds that name, "name (2)" and so on.</summary>
    Private Shared Function FreePath(ByVal folder As String, ByVal name As String) As String
        Dim destination As String = Path.Combine(folder, name)
        Dim n As Integer = 1
        While File.Exists(destination)
            n += 1
            destination = Path.Combine(folder, Path.GetFileNameWithoutExtension(name) & " (" & n & ")" & Path.GetExtension(name))
        End While
        Return destination
    End Function

End Class

''' <summary>
''' Fills the file list from the library, and puts its selection on the clipboard.
''' </summary>
Friend NotInheritable Class ReloadWorker

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    ''' <summary>Puts the files selected in the file list on the clipboard, in place of what it held.</summary>
    Friend Sub LoadItems()
        Dim library As LinkLibrary = frm.library
        library.clipboard.Clear()
        For Each item As ListViewItem In frm.lvw_File.SelectedItems
            library.GoToLink(item)
            library.clipboard.AddRow(library.LinkPath(), library.links.GetParentId())
        Next
        library.clipboard.View.Reload(True)
    End Sub

    ''' <summary>
    ''' Refills the file list, in Details view with seven columns, and its selection states with the
    ''' links of the folder selected in the folder list, and counts them. File Size and Last Accessed are shown in the
    ''' file search of SearchType only.
    ''' </summary>
    Friend Sub ShowItems()
        Dim list As ListView = frm.lvw_File
        Dim widths() As String = If(frm.SearchType.SelectedIndex = 5, frm.FileBrowser._fullColumnWidths, frm.FileBrowser._compactColumnWidths)
        list.View = View.Details
        Dim headers() As String = {"Name", AppSettings.PathColumnText, "File Name", "File Size", "Last Accessed", "Flag", "Key"}
        list.Columns.Clear()
        For i As Integer = 0 To 6
            list.Columns.Add(headers(i), If(i < widths.Length, CInt(widths(i)), 0))
        Next

        Dim states As New ArrayList()
        list.BeginUpdate()
        list.Items.Clear()
        If frm.lvw_Dir.SelectedItems.Count > 0 Then
            Dim folderId As String = frm.lvw_Dir.SelectedItems(0).SubItems(1).Text
            For Each link As String() In frm.library.links.Rows
                If link(7) = folderId Then
                    list.Items.Add(New ListViewItem(link.Take(7).ToArray()))
                    states.Add(AppSettings.ItemState.ini)
                End If
            Next
        End If
        list.EndUpdate()
        frm.FileBrowser._selectionStates = states
        frm.statusHelper.RefreshStatus()
    End Sub

End Class
