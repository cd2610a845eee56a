Namespace ScoopTheWeb

    ''' <summary>Who changed the file list's selection last.</summary>
    Friend Enum SelectionSource
        None
    End Enum

    ''' <summary>
    ''' The main window: the folder list, the view pages over the file list, the text area with its
    ''' toolbar, the Open With panel, the status strip and the activation screen. It makes the
    ''' helpers of the screens and hands itself to each screen.
    ''' </summary>
    Partial Public Class frmMain

        ''' <summary>
        ''' Caption of the critical alerts raised by the load handler and by a failed drop on the
        ''' folder list.
        ''' </summary>
        Friend Const Title As String = "ScoopTheWeb"

        ' Flags that the file list sets and reads while it changes its selection.
        Friend isSettingText As Boolean
        Friend isSelChanging As Boolean
        Friend keepSelection As Boolean
        Friend isDirListActive As Boolean
        Friend canSelectIndex As Boolean
        Friend isClickedFileTab As Integer
        Friend isRefreshing As Integer
        Friend lastKeyArgs As KeyEventArgs
        Friend transferMode As TransferMode
        ''' <summary>
        ''' Starts as None, the enum's only member, because a field of an enum type begins at zero.
        ''' </summary>
        Friend selectionSource As SelectionSource
        Friend _IsRegistering As Boolean

        ''' <summary>
        ''' Built by its initializer, which runs before the constructor body, so the library already
        ''' exists when the constructor hands it to SourceFileLocator and gives its clipboard the
        ''' Paste item.
        ''' </summary>
        Friend ReadOnly library As New LinkLibrary()
        ''' <summary>
        ''' The ReadOnly fields without initializers can only be set in the constructor, and they
        ''' are set there after InitializeComponent because they read designer controls or take this
        ''' form.
        ''' </summary>
        Friend ReadOnly Actions As ActionStore
        Friend ReadOnly frmChildAddAction As frmChildAddAction
        Friend ReadOnly listPainter As ListPainter
        Friend ReadOnly statusHelper As StatusHelper
        Friend ReadOnly listHelper As ListHelper
        Friend ReadOnly keyRouter As New KeyRouter()
        Friend ReadOnly dragInfo As New DragInfo()
        Friend ReadOnly FindDialog As New FindDialog()
        Friend ReadOnly FindWordDialog As New FindWordDialog()
        Friend ReadOnly FindWriteIndex As New FindWriteIndex()
        Friend ReadOnly TextFileMenu As TextFileMenu
        Friend ReadOnly ToolbarActions As ToolbarActions
        Friend ReadOnly SourceFiles As SourceFileLocator
        ''' <summary>
        ''' Holds the encrypted activation values that SaveEncodedKey writes; the tests read them
        ''' back through LoadVariable.
        ''' </summary>
        Friend ReadOnly clsRegistry As New RegistryStore()
        Friend ReadOnly clsLicense As LicenseState
        Friend ReadOnly clsBrowsers As BrowserState
        ''' <summary>
        ''' Also reachable as clsMsg; both names give the same dialog.
        ''' </summary>
        Friend ReadOnly AlertBox As New AlertDialog()
        ''' <summary>The effect the folder list chose for the drag over it.</summary>
        Private _dropEffect As DragDropEffects

        Public Sub New()
            InitializeComponent()
            ' Takes OpenWithPanel1's list, which exists only once InitializeComponent has run.
            Actions = New ActionStore(OpenWithPanel1.lvw_OpenWith)
            frmChildAddAction = New frmChildAddAction(Me)
            listPainter = New ListPainter(Me)
            statusHelper = New StatusHelper(Me)
            listHelper = New ListHelper(Me)
            TextFileMenu = New TextFileMenu(Me)
            ToolbarActions = New ToolbarActions(Me)
            SourceFiles = New SourceFileLocator(library)
            clsLicense = New LicenseState(Me)
            clsBrowsers = New BrowserState(Me)

            ' Each screen control gets a reference back to this form, so the screens can reach the
            ' helpers made just above.
            FileBrowser.SetMainForm(Me)
            EditorToolbar1.SetHost(Me)
            OpenWithPanel1.SetMainForm(Me)
            ActivationView1.SetMainForm(Me)
            ' The clipboard is given the file list's Paste menu item before its view is reloaded
            ' with True.
            library.clipboard.PasteItem = FileBrowser.mnu_File_Paste
            library.clipboard.View.Reload(True)

            ' Every view page's hover button gets the same bitmap and AppSettings.HoverOffText,
            ' and each click goes through HoverButton_Click to the file list's Hover menu item.
            For Each page As ViewPage In ViewTabs.TabPages
                ImageLoader.SetImage(page.HoverButton, ImageResources.GetBitmap105(), AppSettings.HoverOffText)
                AddHandler page.HoverButton.Click, AddressOf HoverButton_Click
            Next
            ' These eight file menu items, two of them separators, are made visible whatever the
            ' designer set.
            For Each item As ToolStripItem In {FileBrowser.mnu_File_ToFav, FileBrowser.mnu_File_ToJunk, FileBrowser.mnu_File_ToDir, FileBrowser.mnu_File_Sep_2,
                                               FileBrowser.mnu_File_Cut, FileBrowser.mnu_File_Paste, FileBrowser.mnu_File_Sep_3, FileBrowser.mnu_File_Rename}
                item.Visible = True
            Next
            ' ShowSelectedFolder also handles this event, so if this changes the index it runs
            ' here, while the folder list is still empty.
            SearchType.SelectedIndex = 0
            ' The file list is owned by FileBrowser and reached through a property, so its
            ' GiveFeedback cannot be wired with Handles and is attached here.
            AddHandler FileBrowser.lvw_File.GiveFeedback, AddressOf lvw_File_GiveFeedback
        End Sub

#Region " Other names "
        ''' <summary>
        ''' The file list that FileBrowser owns, under the name the handlers here and the tests use.
        ''' </summary>
        Friend ReadOnly Property lvw_File As ListView
            Get
                Return FileBrowser.lvw_File
            End Get
        End Property

        Friend ReadOnly Property clsMsg As AlertDialog
            Get
                Return AlertBox
            End Get
        End Property

        ''' <summary>The mode of the selected view page.</summary>
        Friend ReadOnly Property currentView As AppSettings.ViewMode
            Get
                ' CType expects every tab to be a ViewPage; with no tab selected, as after the
                ' tests close every page, the mode is None.
                Dim page As ViewPage = CType(ViewTabs.SelectedTab, ViewPage)
                Return If(page Is Nothing, AppSettings.ViewMode.None, page.Mode)
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Passes the text to UrlSafeCipher; the tests show its output never holds + or /, is the
        ''' same for the same input and decrypts back to the input.
        ''' </summary>
        Friend Function RegistryEncrypt(ByVal value As String) As String
            Return UrlSafeCipher.UrlSafeEncrypt(value)
        End Function

        ''' <summary>Writes the activation values to the registry, encrypted.</summary>
        Friend Sub SaveEncodedKey()
            ' Each name is saved under its plain name with its encrypted value, empty values
            ' included; AppSettings.LoadSettings reads them back decrypted, and the tests clear
            ' them by saving empty values.
            For Each name As String In AppSettings.RegistryValueNames
                clsRegistry.SaveVariable(name, RegistryEncrypt(AppSettings.RegistryValue(name)))
            Next
        End Sub

        ''' <summary>Shows the activation screen over the main window.</summary>
        Friend Sub ShowActivation()
            ' The view is made visible and then moved to the front of the z-order so that it
            ' covers the other controls; the tests show that showing it makes the view send its
            ' request to the activation server and set its connection labels.
            ActivationView1.Visible = True
            ActivationView1.BringToFront()
        End Sub

        ''' <summary>Fills the folder list from the library and opens the first folder.</summary>
        Friend Sub ShowFolders()
            ' Clearing first keeps repeated calls, such as after library.Load, from listing a
            ' folder twice.
            lvw_Dir.Items.Clear()
            For Each folder As String() In library.folders.Rows
                ' The first column shows folder(1) and the second keeps folder(0); the drag code
                ' compares that second column with FileBrowser._lastSelectedName, and a drop
                ' passes it as the target.
                Dim item As New ListViewItem(New String() {folder(1), folder(0)})
                ' Folders whose path does not exist get ErrorColor, and lvw_Dir_DragOver refuses a
                ' drop on any item of that color.
                If Not IO.Directory.Exists(library.GetFolderPath(folder(0))) Then item.ForeColor = AppSettings.ErrorColor
                lvw_Dir.Items.Add(item)
            Next
            ' Selecting the first folder raises SelectedIndexChanged, so ShowSelectedFolder loads
            ' its files; an empty library leaves nothing selected and nothing loaded.
            If lvw_Dir.Items.Count > 0 Then lvw_Dir.Items(0).Selected = True
        End Sub

        ''' <summary>
        ''' Folders are listed first, then the Open With actions are shown, then the activation view
        ''' gets its load call; an exception in any step stops the rest and shows a critical alert.
        ''' </summary>
        Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            Try
                ShowFolders()
                Actions.collActions.View.Update()
                ' Called directly, with this form as the sender.
                ActivationView1.OnPanelLoad(Me, EventArgs.Empty)
            Catch ex As Exception
                AlertBox.ShowAlert(Title, ex.Message, AlertIcon.Critical, -1, -1, True)
            End Try
        End Sub

        Private Sub cmd_Activation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Activation.Click
            Try
                ShowActivation()
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Forwards to the Hover menu item's PerformClick, so the button and the menu run the same
        ''' code.
        ''' </summary>
        Private Sub HoverButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                FileBrowser.mnu_File_Hover.PerformClick()
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Runs both when the folder selection changes and when the search type changes, so either
        ''' one reloads the file list through a new ReloadWorker.
        ''' </summary>
        Private Sub ShowSelectedFolder(ByVal sender As Object, ByVal e As EventArgs) Handles lvw_Dir.SelectedIndexChanged, SearchType.SelectedIndexChanged
            Try
                ' The selected index is kept as the drag source; when the event fires for a
                ' deselection nothing is selected and the previous index stays.
                If lvw_Dir.SelectedItems.Count > 0 Then dragInfo.SourceIndex = lvw_Dir.SelectedIndices(0)
                Call New ReloadWorker(Me).ShowItems()
                ' Repaints the file list after the reload.
                lvw_File.Invalidate()
            Catch ex As Exception
            End Try
        End Sub

        Private Sub lvw_Dir_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles lvw_Dir.Enter
            Try
                listHelper.SetListState(True)
            Catch ex As Exception
            End Try
        End Sub

#Region " Drop on the folder list "
        ''' <summary>
        ''' Handles DragEnter and DragOver alike, choosing the effect afresh at each pointer move.
        ''' </summary>
        Friend Sub lvw_Dir_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles lvw_Dir.DragEnter, lvw_Dir.DragOver
            Try
                ' Drags without the "lvw_Tubes" format leave at once, without choosing an effect
                ' or showing the label.
                If Not e.Data.GetDataPresent("lvw_Tubes") Then Exit Sub
                ' e.X and e.Y are screen coordinates, so they are turned into list coordinates
                ' before the hit test.
                Dim mouse As Point = lvw_Dir.PointToClient(New Point(e.X, e.Y))
                Dim item As ListViewItem = lvw_Dir.GetItemAt(mouse.X, mouse.Y)
                ' When the pointer reaches another item, or leaves the items, the drag state of
                ' the previous one is ended before the new item is recorded.
                If item IsNot dragInfo.DragItem Then dragInfo.EndDrag(lvw_Dir)
                dragInfo.IsDragging = True
                dragInfo.DragItem = item
                ' Ctrl or Shift held copies.
                If item Is Nothing OrElse item.ForeColor = AppSettings.ErrorColor OrElse item.SubItems(1).Text = FileBrowser._lastSelectedName Then
                    e.Effect = DragDropEffects.None
                ElseIf (Control.ModifierKeys And (Keys.Control Or Keys.Shift)) <> Keys.None Then
                    e.Effect = DragDropEffects.Copy
                Else
                    e.Effect = DragDropEffects.Move
                End If
                ' Kept so lvw_File_GiveFeedback can see what the folder list chose.
                _dropEffect = e.Effect
                ' The label is a separate form, so it is placed in screen coordinates, 16 pixels
                ' right of and below the pointer.
                Dim label As Dir_PasteToGr = My.Forms.Dir_PasteToGr
                label.ClearTransfer()
                label.Location = New Point(e.X + 16, e.Y + 16)
                ' Hidden while the pointer is between items, even though the drag goes on.
                label.Visible = item IsNot Nothing
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Mono hands GiveFeedback the first effect the drag allows, Copy, whatever the folder list
        ''' chose; after the file list has set the floating label, this shows a move that was chosen.
        ''' </summary>
        Private Sub lvw_File_GiveFeedback(ByVal sender As Object, ByVal e As GiveFeedbackEventArgs)
            Try
                ' Acts only when a folder is under the pointer, the folder list chose Move and the
                ' event reports another effect; for example, Move chosen with Copy reported turns
                ' the label into "Move " and the folder's text.
                If dragInfo.DragItem Is Nothing OrElse _dropEffect <> DragDropEffects.Move OrElse e.Effect = DragDropEffects.Move Then Exit Sub
                Dim label As Dir_PasteToGr = My.Forms.Dir_PasteToGr
                label.Dir_PasteCopy = False
                label.Dir_PasteMove = True
                label.Dir_PasteTxt.Text = "Move " + dragInfo.DragItem.Text
                dragInfo.DragItem.BackColor = AppSettings.DragMoveColor
                dragInfo.DragMode = AppSettings.ItemState.dragMove
            Catch ex As Exception
            End Try
        End Sub

        Private Sub lvw_Dir_DragLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lvw_Dir.DragLeave
            Try
                ' Ending the drag and hiding the label here keeps neither behind once the pointer
                ' leaves the list.
                dragInfo.EndDrag(lvw_Dir)
                My.Forms.Dir_PasteToGr.Hide()
            Catch ex As Exception
            End Try
        End Sub

        Friend Sub lvw_Dir_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles lvw_Dir.DragDrop
            Try
                ' The target is read before the drag state and the label are cleared, and that
                ' clearing happens even when nothing is dropped.
                Dim folder As ListViewItem = dragInfo.DragItem
                dragInfo.EndDrag(lvw_Dir)
                My.Forms.Dir_PasteToGr.Hide()
                ' With no folder under the pointer or a refused effect, nothing is moved or
                ' copied.
                If folder Is Nothing OrElse e.Effect = DragDropEffects.None Then Exit Sub
                Dim job As New FileTransferJob(Me)
                ' Copy gives a copy; any other effect that reaches here is run as a move.
                job.Execute(folder.SubItems(1).Text, If(e.Effect = DragDropEffects.Copy, TransferMode.Copy, TransferMode.Move))
            Catch ex As Exception
                AlertBox.ShowAlert(Title, ex.Message, AlertIcon.Critical, -1, -1, True)
            End Try
        End Sub
#End Region

    End Class

End Namespace
