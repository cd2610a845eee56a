Imports System.IO

''' <summary>
''' The folder list of FolderPickerDialog. It keeps the key held last, so Ctrl or Shift held while
''' choosing turns the move into a copy.
''' </summary>
Friend NotInheritable Class FolderView
    Inherits UserControl

    Friend WithEvents lvw_Folders As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False, .HeaderStyle = ColumnHeaderStyle.None}
    Friend lastKeyArgs As KeyEventArgs

    Public Sub New()
        lvw_Folders.Columns.Add(String.Empty, 240)
        lvw_Folders.Columns.Add(String.Empty, 0)
        Controls.Add(lvw_Folders)
    End Sub

    Private Sub lvw_Folders_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lvw_Folders.KeyDown
        lastKeyArgs = e
    End Sub

    Private Sub lvw_Folders_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lvw_Folders.KeyUp
        lastKeyArgs = Nothing
    End Sub

End Class

''' <summary>
''' Asks for the folder that the selected files go to. Every folder of the folder list is offered but
''' the one they are in; Cancelled stays True unless a folder was chosen.
''' </summary>
Friend NotInheritable Class FolderPickerDialog
    Inherits Form

    Friend ReadOnly FolderView As New FolderView With {.Dock = DockStyle.Fill}
    Friend Cancelled As Boolean = True
    Friend WithEvents cmdOK As New Button With {.Text = "OK"}

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain, ByVal sourceIndex As Integer)
        Text = "Content"
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        Size = New Size(280, 320)
        For Each folder As ListViewItem In frm.lvw_Dir.Items
            If folder.Index <> sourceIndex Then FolderView.lvw_Folders.Items.Add(CType(folder.Clone(), ListViewItem))
        Next
        Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
        buttons.Controls.AddRange(New Control() {cancel, cmdOK})
        Controls.Add(FolderView)
        Controls.Add(buttons)
        AcceptButton = cmdOK
        CancelButton = cancel
        AddHandler FolderView.lvw_Folders.DoubleClick, AddressOf Choose
    End Sub

    Private Sub Choose(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        If FolderView.lvw_Folders.SelectedItems.Count = 0 Then Exit Sub
        Cancelled = False
        DialogResult = DialogResult.OK
    End Sub

End Class

''' <summary>
''' Rename: shows the selected file's name and renames the file, on disk and so in the library, to
''' the name given.
''' </summary>
Friend NotInheritable Class FileInfoDialog

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Friend Sub ShowInfo()
        If frm.lvw_File.SelectedItems.Count = 0 Then Exit Sub
        frm.library.GoToLink(frm.lvw_File.SelectedItems(0))
        Dim file As String = frm.library.LinkPath()
        Dim name As String = InputBox("New name of the file:", "Rename", Path.GetFileName(file))
        If name = String.Empty OrElse name = Path.GetFileName(file) Then Exit Sub
        Try
            IO.File.Move(file, Path.Combine(Path.GetDirectoryName(file), name))
        Catch ex As Exception
            frm.AlertBox.ShowAlert("Rename", ex.Message, AlertIcon.Critical, -1, -1, True)
        End Try
        frm.library.LoadLinks()
        Call New ReloadWorker(frm).ShowItems()
    End Sub

End Class

''' <summary>
''' Save the web page: copies the files selected in the file list to a folder the user chooses.
''' </summary>
Friend NotInheritable Class FolderBrowser

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Friend Sub ShowBrowser()
        If frm.lvw_File.SelectedItems.Count = 0 Then Exit Sub
        Using dialog As New FolderBrowserDialog With {.Description = "Save the web page to:"}
            If dialog.ShowDialog(frm) = DialogResult.OK Then CopySelectedTo(dialog.SelectedPath)
        End Using
    End Sub

    ''' <summary>Copies the selected files to folder, over files of the same name.</summary>
    Friend Sub CopySelectedTo(ByVal folder As String)
        For Each item As ListViewItem In frm.lvw_File.SelectedItems
            frm.library.GoToLink(item)
            File.Copy(frm.library.LinkPath(), Path.Combine(folder, frm.library.links.GetField(2)), True)
        Next
    End Sub

End Class

''' <summary>
''' Find links in name or file extension: selects the files whose name, extension included, holds
''' the text asked for.
''' </summary>
Friend NotInheritable Class FindDialog

    Friend Sub ShowFind(ByVal frm As ScoopTheWeb.frmMain)
        Dim text As String = InputBox("Find links whose name or file extension holds:", "Find")
        If text = String.Empty Then Exit Sub
        For Each item As ListViewItem In frm.lvw_File.Items
            item.Selected = item.Text.IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0
        Next
    End Sub

End Class

''' <summary>
''' The view page commands of the file list: close the current view page, and open the selected file
''' in a new window.
''' </summary>
Friend NotInheritable Class FileActionHandler

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    ''' <summary>Close this tab; the page that is selected next is shown, which Mono leaves to a click.</summary>
    Friend Sub ExecuteTab1()
        frm.ViewTabs.TabPages.Remove(frm.ViewTabs.SelectedTab)
        If frm.ViewTabs.SelectedTab IsNot Nothing Then frm.ViewTabs.SelectedTab.Show()
    End Sub

    ''' <summary>Navigate in new window: shows the selected file's text in a window of its own.</summary>
    Friend Sub ExecuteTab2()
        If frm.lvw_File.SelectedItems.Count = 0 Then Exit Sub
        frm.library.GoToLink(frm.lvw_File.SelectedItems(0))
        Dim page As New Form With {.Text = frm.library.links.GetField(0), .Size = New Size(640, 480)}
        page.Controls.Add(New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True, .Text = File.ReadAllText(frm.library.LinkPath())})
        page.Show(frm)
    End Sub

End Class
