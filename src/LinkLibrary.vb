Imports System.IO

''' <summary>
''' The library: its folders, their links (the files in each folder's directory under the data
''' folder), the programs that open each file extension, and the clipboard of copied or cut links.
''' Folders and programs are kept in Library.xml in the data folder; the first start makes it with
''' the folders "0" Favorites and "1" Recycle Bin.
''' </summary>
Friend NotInheritable Class LinkLibrary

    ''' <summary>0 id, 1 name.</summary>
    Friend ReadOnly folders As New LibraryTable()
    ''' <summary>
    ''' 0 name, 1 folder name, 2 file name, 3 size, 4 last accessed, 5 flag, 6 row key, 7 folder id.
    ''' </summary>
    Friend ReadOnly links As New LibraryTable()
    ''' <summary>0 number, 1 extension without its dot in upper case, 2 program name, 3 program path.</summary>
    Friend ReadOnly programs As New LibraryTable()
    Friend ReadOnly clipboard As New ClipboardTable()

    Private ReadOnly Property FileName As String
        Get
            Return Path.Combine(AppSettings.DataFolder, "Library.xml")
        End Get
    End Property

    ''' <summary>Reads the folders and programs from Library.xml, making it on the first start, then the links.</summary>
    Friend Sub Load()
        If Not File.Exists(FileName) Then
            Directory.CreateDirectory(AppSettings.DataFolder)
            Dim first As XElement = <Library>
                                        <Folder id="0" name="Favorites"/>
                                        <Folder id="1" name="Recycle Bin"/>
                                    </Library>
            first.Save(FileName)
        End If
        Dim library As XElement = XElement.Load(FileName)
        folders.Clear()
        programs.Clear()
        For Each folder As XElement In library.<Folder>
            folders.AddRow(folder.@id, folder.@name)
        Next
        For Each program As XElement In library.<Program>
            programs.AddRow(CStr(programs.RowCount()), program.@extension.TrimStart("."c).ToUpper(), program.@name, program.@path)
        Next
        For Each folder As String() In folders.Rows
            Directory.CreateDirectory(GetFolderPath(folder(0)))
        Next
        LoadLinks()
    End Sub

    ''' <summary>Reads the links again from the folders' directories.</summary>
    Friend Sub LoadLinks()
        links.Clear()
        For Each folder As String() In folders.Rows
            Dim directory As New DirectoryInfo(GetFolderPath(folder(0)))
            If Not directory.Exists Then Continue For
            For Each file As FileInfo In directory.GetFiles().OrderBy(Function(f) f.Name)
                links.AddRow(file.Name, folder(1), file.Name, CStr(file.Length), file.LastAccessTime.ToString("yyyy-MM-dd HH:mm"), "0", CStr(links.RowCount()), folder(0))
            Next
        Next
    End Sub

    ''' <summary>The directory of the folder with that id, named as the folder.</summary>
    Friend Function GetFolderPath(ByVal folderId As String) As String
        Dim folder As String() = folders.Rows.First(Function(row) row(0) = folderId)
        Return Path.Combine(AppSettings.DataFolder, folder(1))
    End Function

    ''' <summary>Makes the link that a row of the file list shows the current links row.</summary>
    Friend Sub GoToLink(ByVal item As ListViewItem)
        links.GoToRow(CInt(item.SubItems(6).Text))
    End Sub

    ''' <summary>The file of the current links row.</summary>
    Friend Function LinkPath() As String
        Return Path.Combine(GetFolderPath(links.GetParentId()), links.GetField(2))
    End Function

End Class

''' <summary>
''' Rows of text fields, read through a cursor: GoToRow, then GetField.
''' </summary>
Friend Class LibraryTable

    Friend ReadOnly Rows As New List(Of String())
    Private _row As Integer = -1

    Friend Function RowCount() As Integer
        Return Rows.Count
    End Function

    Friend Sub GoToRow(ByVal i As Integer)
        _row = i
    End Sub

    Friend Function GetField(ByVal i As Integer) As String
        Return Rows(_row)(i)
    End Function

    ''' <summary>The id of the folder that holds the current link.</summary>
    Friend Function GetParentId() As String
        Return GetField(7)
    End Function

    Friend Sub AddRow(ByVal ParamArray fields() As String)
        Rows.Add(fields)
    End Sub

    Friend Sub Clear()
        Rows.Clear()
        _row = -1
    End Sub

End Class

''' <summary>
''' The clipboard: a row for each copied or cut file; field 0 is its path and field 1 the id of the
''' folder it came from.
''' </summary>
Friend NotInheritable Class ClipboardTable
    Inherits LibraryTable

    ''' <summary>The menu item that shows whether there is anything to paste.</summary>
    Friend PasteItem As ToolStripItem

    ''' <summary>What shows the clipboard: PasteItem, which Reload enables while rows are left.</summary>
    Friend ReadOnly Property View As ClipboardTable
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Drops the entries whose file is gone, as after a cut was pasted, unless keepMissing; then
    ''' enables PasteItem while entries are left.
    ''' </summary>
    Friend Sub Reload(ByVal keepMissing As Boolean)
        If Not keepMissing Then Rows.RemoveAll(Function(row) Not File.Exists(row(0)))
        If PasteItem IsNot Nothing Then PasteItem.Enabled = RowCount() > 0
    End Sub

End Class
