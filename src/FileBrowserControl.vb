' Hosts the main form's file list and routes its mouse, keyboard, drag and context-menu events to
' helpers reached through the main form. Most handlers return at once while the main form's
' isSettingText or isSelChanging flag is set, and many set isSelChanging around a Focus call so
' that the focus handlers it raises skip their own selection work. Per-row drawing state lives in
' _selectionStates, indexed like lvw_File.Items; the focus, hover and selection handlers write it,
' and owner drawing goes through listPainter. SetMainForm must run before events arrive, since
' most handlers dereference _mainForm, and most handlers swallow their exceptions in an empty
' Catch.
Option Strict Off
#Region " Imports "
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports ScoopTheWeb
#End Region

''' <summary>
''' Fields are Friend so that the main form can read and write them directly, for example
''' _mainForm.FileBrowser._selectionStates and _mainForm.FileBrowser._folderBrowser below.
''' </summary>
Friend NotInheritable Class FileBrowserControl

    ''' <summary>
    ''' Set only by SetMainForm. Almost every handler reaches the other lists, the drag state, the
    ''' status helper and the data library through it, so a handler that runs before it is set
    ''' throws.
    ''' </summary>
    Friend _mainForm As frmMain
    Friend _lastMouseArgs As MouseEventArgs = Nothing
    Friend _hoveredItem As ListViewItem = Nothing
    Friend _cachedItems As ArrayList
    Friend _lastActionTicks As Long = 0
    ''' <summary>
    ''' Sub-item 1 of the lvw_Dir row selected when a drag starts. GiveFeedback compares the
    ''' dragged-over item's sub-item 1 with it to refuse a drop into the folder the files came from.
    ''' </summary>
    Friend _lastSelectedName As String = String.Empty
    Friend _isDragPending As Boolean = False
    Friend _isBusy As Boolean = False
    Friend _suppressEvents As Boolean = False
    Friend _isDragStarted As Boolean = False
    ''' <summary>
    ''' Meaningful only while the hover menu item is checked: True shows the "select" image and text
    ''' on the hover buttons, False the "on" image. Clicks on the list toggle it, and clicking the
    ''' hover menu item resets it to False.
    ''' </summary>
    Friend _hoverSelectionActive As Boolean = False

    ''' <summary>
    ''' A MouseMove raised while a forward is still running is dropped instead of nesting a second
    ''' forward into listPainter.
    ''' </summary>
    Private _inMouseEvent As Boolean = False 'true while a mouse move is forwarded
    Friend _hoverIndex As Integer = -1
    Friend _isLoaded As Boolean = False
    Friend _pendingCount As Integer = 0
    ''' <summary>
    ''' Holds one AppSettings.ItemState per row of lvw_File, matched by index, with the values ini,
    ''' sel and wasSelected written here. Handlers either check it against Nothing and its Count, or
    ''' rely on the Catch when it is shorter than the list.
    ''' </summary>
    Friend _selectionStates As ArrayList

    ''' <summary>
    ''' Starts as SortOrder.None, so the first column click sorts Descending; SortByColumn then
    ''' alternates the order on every click.
    ''' </summary>
    Friend _sortOrder As SortOrder
    ''' <summary>
    ''' -1 until the first column click.
    ''' </summary>
    Friend _sortColumn As Integer = -1

    ''' <summary>
    ''' Both drag cursors are built together from embedded bytes on the first drag, so ItemDrag
    ''' tests only _moveCursor to know whether they exist.
    ''' </summary>
    Friend _moveCursor As Cursor
    Friend _copyCursor As Cursor

    Friend _contentDialog As FileInfoDialog
    Friend _folderBrowser As FolderBrowser
    Private _shadowed As Boolean = False
    ''' <summary>
    ''' Widths are kept as strings: three entries in the compact arrays and five in the full ones,
    ''' matching the five header columns DrawColumnHeader can label.
    ''' </summary>
    Friend _compactColumnWidths() As String = {"340", "135", "120"}
    Friend _fullColumnWidths() As String = {"300", "135", "120", "70", "50"}
    Friend _compactColumnWidthsAlt() As String = {"340", "135", "120"}
    Friend _fullColumnWidthsAlt() As String = {"300", "135", "120", "70", "50"}

    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' SupportsTransparentBackColor must be set before BackColor is made Transparent below,
            ' or that assignment throws; UpdateStyles applies the styles, and with UserPaint the
            ' control draws itself through its Paint handler.
            Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
            Me.DoubleBuffered = True
            Me.UpdateStyles()
            Me.BackColor = Color.Transparent

            ' With OwnerDraw on, the ListView raises DrawColumnHeader and DrawSubItem, which are
            ' handled below instead of drawn by the system.
            Me.lvw_File.OwnerDraw = True
        Catch ex As Exception

        End Try
    End Sub

#Region " Events init "

    Public Sub SetMainForm(ByVal fm As frmMain)
        _mainForm = fm
    End Sub

    Friend Sub lvw_File_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.Click
        Try
            ' In hover mode a click toggles _hoverSelectionActive and sets the same image and text
            ' on the hover buttons of all three panels. A click while active with at most one
            ' selected item turns it off; any other click turns it on, so a click while active
            ' with three items selected keeps it active.
            If mnu_File_Hover.Checked = True Then

                If Me._hoverSelectionActive And lvw_File.SelectedItems.Count <= 1 Then
                    Me._hoverSelectionActive = False

                    ImageLoader.SetImage(_mainForm.WebPanel.HoverButton, ImageResources.GetBitmap103(), AppSettings.HoverOnText)
                    ImageLoader.SetImage(_mainForm.WebStackPanel.HoverButton, ImageResources.GetBitmap103(), AppSettings.HoverOnText)
                    ImageLoader.SetImage(_mainForm.SearchPanel.HoverButton, ImageResources.GetBitmap103(), AppSettings.HoverOnText)

                Else
                    If mnu_File_Hover.Checked = True Then
                        Me._hoverSelectionActive = True

                        ImageLoader.SetImage(_mainForm.WebPanel.HoverButton, ImageResources.GetBitmap104(), AppSettings.HoverSelectText)
                        ImageLoader.SetImage(_mainForm.WebStackPanel.HoverButton, ImageResources.GetBitmap104(), AppSettings.HoverSelectText)
                        ImageLoader.SetImage(_mainForm.SearchPanel.HoverButton, ImageResources.GetBitmap104(), AppSettings.HoverSelectText)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Labels columns 0 to 2 on every draw; columns 3 and 4 get a label only when the main form's
    ''' search type has index 5 selected, otherwise just their background is drawn. The brush is
    ''' disposed in Finally even if drawing throws.
    ''' </summary>
    Private Sub lvw_File_DrawColumnHeader(ByVal s As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lvw_File.DrawColumnHeader

        Dim brush As New SolidBrush(e.ForeColor)
        Try
            e.DrawBackground()
            If e.ColumnIndex = 0 Then
                ' Text is placed 8 pixels right of and 3 pixels below the header's top-left
                ' corner.
                e.Graphics.DrawString(e.Header.Text, e.Font, brush, e.Bounds.X + 8, e.Bounds.Y + 3)
            ElseIf e.ColumnIndex = 1 Then
                e.Graphics.DrawString(AppSettings.PathColumnText, e.Font, brush, e.Bounds.X + 8, e.Bounds.Y + 3)
            ElseIf e.ColumnIndex = 2 Then
                e.Graphics.DrawString("File Name", e.Font, brush, e.Bounds.X + 8, e.Bounds.Y + 3)
            ElseIf e.ColumnIndex = 3 And _mainForm.SearchType.SelectedIndex = 5 Then
                e.Graphics.DrawString("File Size", e.Font, brush, e.Bounds.X + 8, e.Bounds.Y + 3)
            ElseIf e.ColumnIndex = 4 And _mainForm.SearchType.SelectedIndex = 5 Then
                e.Graphics.DrawString("Last Accessed", e.Font, brush, e.Bounds.X + 8, e.Bounds.Y + 3)
            End If

        Catch ex As Exception

        Finally
            brush.Dispose()
        End Try
    End Sub

    Private Sub lvw_File_GotFocus(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.GotFocus
        Try
            ' Returning here while isSelChanging is set is what lets handlers call lvw_File.Focus
            ' inside isSelChanging = True without this pass running.
            If _mainForm.isSettingText = True Then Exit Sub
            If _mainForm.isSelChanging = True Then Exit Sub

            ' Waits, pumping messages, until the main form's isClickedFileTab flag drops back to
            ' 0; VolatileRead makes each pass see the latest value written to the flag.
            While Thread.VolatileRead(_mainForm.isClickedFileTab) = 1
                Application.DoEvents()
            End While

            ' Above 5000 rows the per-row pass is skipped: every state is reset to ini, only row 0
            ' is marked sel, the selection is cleared and the whole list is repainted in one
            ' Invalidate.
            If lvw_File.Items.Count > 5000 Then
                _mainForm.lvw_File.SelectedItems.Clear()
                ' _selectionStates must hold an entry for every row here; a shorter list throws,
                ' and the Catch leaves the later rows unchanged.
                For i As Integer = 0 To lvw_File.Items.Count - 1
                    _selectionStates(i) = AppSettings.ItemState.ini
                Next
                _selectionStates(0) = AppSettings.ItemState.sel
                lvw_File.Invalidate()
                Exit Sub
            End If

            Dim q As Integer = 0
            ' Selected rows become sel and the others go back to ini; only the bounds of each
            ' changed row are invalidated, so the list is not repainted as a whole.
            For q = 0 To lvw_File.Items.Count - 1
                If lvw_File.Items(q) IsNot Nothing And _selectionStates IsNot Nothing Then
                    If lvw_File.Items(q).Selected = True And q < _selectionStates.Count Then
                        _selectionStates(q) = AppSettings.ItemState.sel
                        lvw_File.Invalidate(lvw_File.Items(q).GetBounds(ItemBoundsPortion.Entire), False)
                    Else
                        ' Sub-item 5 is read as a number with CDbl; a row whose value is 1 keeps
                        ' its current state. Text that cannot be converted throws and ends the
                        ' pass through the Catch.
                        If CDbl(lvw_File.Items(q).SubItems(5).Text) <> 1 Then
                            _selectionStates(q) = AppSettings.ItemState.ini
                            lvw_File.Invalidate(lvw_File.Items(q).GetBounds(ItemBoundsPortion.Entire), False)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_MouseUp(ByVal s As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvw_File.MouseUp
        Try
            If _mainForm.isSettingText = True Then Exit Sub
            ' Ends a drag the main form is still tracking: the cursor goes back to the arrow,
            ' dragInfo finishes against lvw_Dir and the paste hint form is hidden.
            If _mainForm.dragInfo.IsDragging = True Then
                Cursor.Current = Cursors.Arrow
                _mainForm.dragInfo.EndDrag(_mainForm.lvw_Dir)
                My.Forms.Dir_PasteToGr.Hide()
            End If

            ' Cleared on every mouse-up, so a selection change left pending lets later focus and
            ' selection events run again.
            _mainForm.isSelChanging = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_MouseEnter(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.MouseEnter
        Try
            ' Moves the status helper's tooltip onto this list: the old tip is hidden and cleared
            ' before attaching to the entered control's window handle.
            _mainForm.statusHelper.HideTip()
            _mainForm.statusHelper.ClearTip()
            Dim lvw As ListView
            ' Option Strict Off allows assigning the Object sender to a ListView without a cast; a
            ' sender of another type throws into the Catch.
            lvw = s
            _mainForm.statusHelper.AttachTo(lvw.Handle)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_Enter(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.Enter
        Try
            If _mainForm.isSettingText = True Then Exit Sub

            ' keepSelection lets one entry into the list keep its current selection; without it
            ' the list helper is reset and, outside a selection change, the selection and every
            ' drawing state are cleared.
            If Not _mainForm.keepSelection Then
                _mainForm.listHelper.SetListState(False)

                If Not _mainForm.isSelChanging Then
                    lvw_File.SelectedItems.Clear()
                    If Not _selectionStates Is Nothing Then
                        For i As Integer = 0 To _selectionStates.Count - 1
                            _selectionStates(i) = AppSettings.ItemState.ini
                        Next
                        lvw_File.Invalidate()
                    End If
                End If
            End If

            ' keepSelection is consumed on every entry, so it protects only the next one.
            _mainForm.keepSelection = False

        Catch ex As Exception

        End Try
    End Sub

    Friend Sub lvw_File_KeyDown(ByVal s As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvw_File.KeyDown
        Try
            ' lastKeyArgs records the pressed key; the menu transfer actions later read its
            ' Control and Shift flags to choose copy over move.
            _mainForm.lastKeyArgs = e
            _mainForm.statusHelper.UpdateKeyState(e, False)
            _mainForm.keyRouter.RouteKey(Me, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same routing as lvw_File_KeyDown, for keys that reach the control itself rather than its
    ''' list.
    ''' </summary>
    Friend Sub FileBrowserControl_KeyDown(ByVal s As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            _mainForm.lastKeyArgs = e
            _mainForm.statusHelper.UpdateKeyState(e, False)
            _mainForm.keyRouter.RouteKey(Me, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_MouseMove(ByVal s As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvw_File.MouseMove
        Try
            If _mainForm.isSettingText = True Then Exit Sub
            If _mainForm.isSelChanging = True Then Exit Sub

            If Not _inMouseEvent Then
                _inMouseEvent = True
                ' _inMouseEvent is set before the forward and cleared after it; an exception
                ' inside ForwardMouseToHost is caught there, so the flag is still cleared.
                ForwardMouseToHost(e)
                _inMouseEvent = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    Friend Sub lvw_File_KeyUp(ByVal s As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvw_File.KeyUp
        Try
            If _mainForm.isSettingText = True Then Exit Sub
            ' Clearing lastKeyArgs on release makes a later menu transfer fall back to move.
            _mainForm.lastKeyArgs = Nothing
            _mainForm.statusHelper.UpdateKeyState(e, True)
            _mainForm.statusHelper.SetKeyLock(False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs repeatedly while DoDragDrop is in progress and picks the cursor and the hint text on
    ''' Dir_PasteToGr for the item dragged over. The checks run in order: an item in the error
    ''' colour refuses the drop, then the source folder refuses it, then Move is tested before Copy,
    ''' so an effect holding both flags shows Move.
    ''' </summary>
    Private Sub lvw_File_GiveFeedback(ByVal s As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles lvw_File.GiveFeedback
        Try

            If _mainForm.isSettingText = True Then Exit Sub

            If Not _mainForm.dragInfo.DragItem Is Nothing Then
                ' Without this the system would replace the cursor chosen below with its default
                ' drag cursor.
                e.UseDefaultCursors = False

                If _mainForm.dragInfo.DragItem.ForeColor = AppSettings.ErrorColor Then
                    Cursor.Current = Cursors.No
                    My.Forms.Dir_PasteToGr.Dir_PasteTxt.Text = AppSettings.DropNotAllowedText
                    My.Forms.Dir_PasteToGr.Dir_PasteDisabled = True
                ElseIf _mainForm.dragInfo.DragItem.SubItems(1).Text = _lastSelectedName Then
                    Cursor.Current = Cursors.No
                    My.Forms.Dir_PasteToGr.Dir_PasteTxt.Text = AppSettings.DropSameFolderText
                    My.Forms.Dir_PasteToGr.Dir_PasteDisabled = True
                ElseIf (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
                    Cursor.Current = _moveCursor
                    _mainForm.dragInfo.DragItem.BackColor = AppSettings.DragMoveColor
                    My.Forms.Dir_PasteToGr.Dir_PasteMove = True
                    My.Forms.Dir_PasteToGr.Dir_PasteTxt.Text = "Move " + _mainForm.dragInfo.DragItem.Text
                    _mainForm.dragInfo.DragMode = AppSettings.ItemState.dragMove
                ElseIf (e.Effect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                    Cursor.Current = _copyCursor
                    _mainForm.dragInfo.DragItem.BackColor = AppSettings.DragCopyColor
                    _mainForm.dragInfo.DragMode = AppSettings.ItemState.dragCopy
                    My.Forms.Dir_PasteToGr.Dir_PasteCopy = True
                    My.Forms.Dir_PasteToGr.Dir_PasteTxt.Text = "Copy " + _mainForm.dragInfo.DragItem.Text
                End If

                ' The hint form is resized to the measured text: its width matches the text and
                ' its height adds 10 pixels; the Graphics object is disposed once measured.
                Dim g As Graphics = My.Forms.Dir_PasteToGr.Dir_PasteTxt.CreateGraphics()
                Dim textSize As SizeF
                textSize = g.MeasureString(My.Forms.Dir_PasteToGr.Dir_PasteTxt.Text, My.Forms.Dir_PasteToGr.Dir_PasteTxt.Font)
                My.Forms.Dir_PasteToGr.Width = CInt(textSize.Width)
                My.Forms.Dir_PasteToGr.Height = CInt(textSize.Height + 10)


                g.Dispose()
                g = Nothing

            End If

        Catch ex As Exception

        End Try
    End Sub

#Region " Item Drag Drop lvw_file "
    Private Sub lvw_File_ItemDrag(ByVal s As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvw_File.ItemDrag
        Try
            ' Items cannot be dragged out of the Search view.
            If _mainForm.currentView = AppSettings.ViewMode.Search Then Exit Sub

            ' With Option Strict Off, s.SelectedItems binds at run time on the sender. The array
            ' is sized Count - 1, so three selected items fill indices 0 to 2.
            Dim draggedItems(s.SelectedItems.Count - 1) As ListViewItem
            Dim i As Integer = 0
            Dim lvwi As ListViewItem

            _mainForm.txt_DragDrop.Text = String.Empty
            For Each lvwi In s.SelectedItems
                draggedItems(i) = lvwi
                i = i + 1
            Next

            ' Reselects the folder the files were listed from; an index outside lvw_Dir throws,
            ' and the Catch abandons the drag before it starts.
            _mainForm.lvw_Dir.Items(_mainForm.dragInfo.SourceIndex).Selected = True

            If _mainForm.lvw_Dir.SelectedItems.Count > 0 Then
                _lastSelectedName = _mainForm.lvw_Dir.SelectedItems.Item(0).SubItems(1).Text
            End If
            _mainForm.selectionSource = frmMain.SelectionSource.None

            ' Cursors are built once and reused on later drags.
            If _moveCursor Is Nothing Then
                _copyCursor = New Cursor(New System.IO.MemoryStream(ImageResources.GetBytes1()))
                _moveCursor = New Cursor(New System.IO.MemoryStream(ImageResources.GetBytes2()))
            End If

            _isDragStarted = True

            ' DoDragDrop returns only when the drop ends; GiveFeedback runs during it. The items
            ' travel under the data format name "lvw_Tubes".
            s.DoDragDrop(New DataObject("lvw_Tubes", draggedItems), DragDropEffects.Copy Or DragDropEffects.Move)

        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub lvw_File_Leave(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.Leave
        Try

        Catch ex As Exception

        End Try
    End Sub

    Friend Sub MarkSelectionStates()
        Try
            Dim si As Integer = 0
            ' Compares the result of the Is test with False, so the selection is cleared only when
            ' the Items collection exists.
            If _mainForm.lvw_File.Items Is Nothing = False Then
                _mainForm.lvw_File.SelectedItems.Clear()
            End If

            ' Marks every row that has a state entry as wasSelected; rows beyond the end of
            ' _selectionStates are skipped by the index check.
            For si = 0 To _mainForm.lvw_File.Items.Count - 1
                If Not _selectionStates Is Nothing AndAlso _selectionStates.Count > 0 AndAlso si < _selectionStates.Count Then
                    _selectionStates(si) = AppSettings.ItemState.wasSelected
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    Friend Sub ForwardMouseToHost(ByVal ee As MouseEventArgs)
        Try
            ' Failures in the painter are swallowed so mouse handling on the list goes on.
            _mainForm.listPainter.HandleEvent(ee)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_DrawSubItem(ByVal s As Object, ByVal w As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lvw_File.DrawSubItem
        Try
            ' All sub-item drawing is delegated to listPainter through its HandleEvent overload
            ' for drawing arguments.
            _mainForm.listPainter.HandleEvent(w)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_SelAll_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_SelAll.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The painter's argument-less HandleEvent runs between BeginUpdate and EndUpdate on
            ' the status helper.
            _mainForm.statusHelper.BeginUpdate()
            _mainForm.listPainter.HandleEvent()
            _mainForm.statusHelper.EndUpdate()
            _mainForm.isDirListActive = False
            _mainForm.canSelectIndex = False
            _mainForm.lastKeyArgs = Nothing

            ' Focus is called with isSelChanging set so GotFocus and ItemSelectionChanged skip
            ' their selection passes; the flag is cleared right after.
            _mainForm.isSelChanging = True
            _mainForm.statusHelper.RefreshStatus()
            lvw_File.Focus()
            _mainForm.isSelChanging = False

            ' Lets queued messages such as repaints run before the wait cursor is replaced.
            Application.DoEvents()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

        End Try
    End Sub

    Friend Sub mnu_File_Hover_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Hover.Click
        Try
            If _mainForm.isSelChanging = True Then Exit Sub

            ' Switching hover mode on or off always starts with the selection toggle inactive.
            Me._hoverSelectionActive = False

            ' Only the hover button of the current view is updated: the "on" image when the item
            ' is checked, the "off" image otherwise.
            If mnu_File_Hover.Checked = True Then

                If _mainForm.currentView = AppSettings.ViewMode.Web Then
                    ImageLoader.SetImage(_mainForm.WebPanel.HoverButton, ImageResources.GetBitmap103(), AppSettings.HoverOnText)
                ElseIf _mainForm.currentView = AppSettings.ViewMode.WebStack Then
                    ImageLoader.SetImage(_mainForm.WebStackPanel.HoverButton, ImageResources.GetBitmap103(), AppSettings.HoverOnText)
                ElseIf _mainForm.currentView = AppSettings.ViewMode.Search Then
                    ImageLoader.SetImage(_mainForm.SearchPanel.HoverButton, ImageResources.GetBitmap103(), AppSettings.HoverOnText)
                End If
            Else

                If _mainForm.currentView = AppSettings.ViewMode.Web Then
                    ImageLoader.SetImage(_mainForm.WebPanel.HoverButton, ImageResources.GetBitmap105(), AppSettings.HoverOffText)
                ElseIf _mainForm.currentView = AppSettings.ViewMode.WebStack Then
                    ImageLoader.SetImage(_mainForm.WebStackPanel.HoverButton, ImageResources.GetBitmap105(), AppSettings.HoverOffText)
                ElseIf _mainForm.currentView = AppSettings.ViewMode.Search Then
                    ImageLoader.SetImage(_mainForm.SearchPanel.HoverButton, ImageResources.GetBitmap105(), AppSettings.HoverOffText)
                End If

            End If

            ' The first selected row is marked sel and its bounds repainted, so it stays
            ' highlighted after the mode change.
            If lvw_File.SelectedItems.Count > 0 Then
                _selectionStates(lvw_File.SelectedItems(0).Index) = AppSettings.ItemState.sel
                lvw_File.Invalidate(lvw_File.SelectedItems(0).Bounds, False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_LostFocus(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.LostFocus
        Try
            ' The painter drops its hover highlight when the list loses focus.
            _mainForm.listPainter.ClearHover()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvw_File_ItemSelectionChanged(ByVal s As Object, ByVal e As ListViewItemSelectionChangedEventArgs) Handles lvw_File.ItemSelectionChanged
        Try
            If _mainForm.isSettingText = True Then Exit Sub
            If _mainForm.isSelChanging = True Then Exit Sub

            ' Selection changes reach the painter only once _selectionStates exists, and not while
            ' text or a selection is being set.
            If Not _mainForm.FileBrowser._selectionStates Is Nothing Then
                _mainForm.listPainter.HandleEvent(e)
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region " Context Menu "
    Private Sub mnu_File_ToFav_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_ToFav.Click
        Try
            _mainForm.Cursor = Cursors.WaitCursor
            Dim mode As TransferMode
            ' Transfers to target "0"; the mode is Move unless Ctrl or Shift was down in the last
            ' recorded key event, which makes it Copy.
            Dim job As FileTransferJob = New FileTransferJob(_mainForm)
            mode = TransferMode.Move
            If _mainForm.lastKeyArgs IsNot Nothing AndAlso (_mainForm.lastKeyArgs.Control Or _mainForm.lastKeyArgs.Shift) Then
                mode = TransferMode.Copy
            End If
            job.Execute("0", mode)
            _mainForm.isSelChanging = True
            _mainForm.statusHelper.RefreshStatus()
            lvw_File.Focus()
            _mainForm.isSelChanging = False
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' Only the cursor is restored when the transfer throws.
            _mainForm.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub mnu_File_ToJunk_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_ToJunk.Click
        Try
            _mainForm.Cursor = Cursors.WaitCursor
            Dim mode As TransferMode
            ' Same as the "0" target above but with target "1"; here the status is refreshed
            ' before isSelChanging is set.
            Dim job As FileTransferJob = New FileTransferJob(_mainForm)
            mode = TransferMode.Move
            If _mainForm.lastKeyArgs IsNot Nothing AndAlso (_mainForm.lastKeyArgs.Control Or _mainForm.lastKeyArgs.Shift) Then
                mode = TransferMode.Copy
            End If
            job.Execute("1", mode)
            _mainForm.statusHelper.RefreshStatus()
            _mainForm.isSelChanging = True
            lvw_File.Focus()
            _mainForm.isSelChanging = False
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception
            _mainForm.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub mnu_File_Closed(ByVal s As Object, ByVal e As ToolStripDropDownClosedEventArgs) Handles mnu_File.Closed
        Try
            ' Closing the menu resets the main form's list flags and releases the key lock,
            ' whether or not an item was chosen.
            _mainForm.canSelectIndex = False
            _mainForm.isDirListActive = False
            _mainForm.statusHelper.SetKeyLock(False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_KeyDown(ByVal s As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mnu_File.KeyDown
        Try
            ' A repeat of the key already recorded is ignored, so lastKeyArgs and the key state
            ' update once per press.
            If _mainForm.lastKeyArgs IsNot Nothing AndAlso _mainForm.lastKeyArgs.KeyCode = e.KeyCode Then Exit Sub
            _mainForm.lastKeyArgs = e
            _mainForm.statusHelper.UpdateKeyState(e, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_KeyUp(ByVal s As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mnu_File.KeyUp
        Try
            ' Releasing a key in the menu clears lastKeyArgs, so a menu item chosen afterwards
            ' moves rather than copies.
            _mainForm.lastKeyArgs = Nothing
            _mainForm.statusHelper.UpdateKeyState(e, True)
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub MoveItemsToFolder(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_ToDir.Click
        Try
            ' The main form stays disabled while the folder picker is modal; every exit path
            ' re-enables it.
            _mainForm.Enabled = False
            ' The picker opens at the folder given by dragInfo.SourceIndex.
            Dim picker As FolderPickerDialog = New FolderPickerDialog(_mainForm, _mainForm.dragInfo.SourceIndex)
            Try
                picker.FolderView.lvw_Folders.Focus()
                picker.ShowDialog()
                If Not picker.Cancelled Then
                    _mainForm.Cursor = Cursors.WaitCursor
                    Application.DoEvents()
                    Dim mode As TransferMode
                    Dim job As FileTransferJob = New FileTransferJob(_mainForm)
                    mode = TransferMode.Move
                    ' Copy or move is decided by the modifier keys recorded in the picker's own
                    ' list, not the main form's.
                    If picker.FolderView.lastKeyArgs IsNot Nothing AndAlso (picker.FolderView.lastKeyArgs.Control Or picker.FolderView.lastKeyArgs.Shift) Then
                        mode = TransferMode.Copy
                    End If
                    ' Target is sub-item 1 of the first selected folder in the picker; with no
                    ' folder selected this throws, and the outer Catch restores the form.
                    job.Execute(picker.FolderView.lvw_Folders.SelectedItems(0).SubItems(1).Text, mode)
                    _mainForm.Cursor = Cursors.Arrow
                End If
                picker.Cancelled = False
                _mainForm.isDirListActive = False
                _mainForm.canSelectIndex = False
                _mainForm.statusHelper.SetKeyLock(False)
                _mainForm.WebPanel.Cursor = Cursors.Arrow
                _mainForm.WebStackPanel.Cursor = Cursors.Arrow
                _mainForm.statusHelper.RefreshStatus()
                _mainForm.isSelChanging = True
                lvw_File.Focus()
                _mainForm.isSelChanging = False
                _mainForm.Enabled = True
                _mainForm.Cursor = Cursors.Arrow
            Catch ex As Exception
                ' The outer Catch enables the main form again.
                Throw
            Finally
                ' Finally disposes the picker on both the normal and the rethrow path.
                picker.Dispose()
                picker = Nothing
            End Try
        Catch ex As Exception
            ' Restores the same flags, cursors and enabled state as the normal path, without
            ' refreshing the status.
            _mainForm.isDirListActive = False
            _mainForm.canSelectIndex = False
            _mainForm.statusHelper.SetKeyLock(False)
            _mainForm.WebPanel.Cursor = Cursors.Arrow
            _mainForm.WebStackPanel.Cursor = Cursors.Arrow
            _mainForm.Enabled = True
            _mainForm.Cursor = Cursors.Arrow
        End Try
    End Sub

    Friend Sub mnu_File_Copy_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Copy.Click
        Dim worker As ReloadWorker
        Try
            _mainForm.Cursor = Cursors.WaitCursor
            _mainForm.statusHelper.BeginUpdate()
            worker = New ReloadWorker(_mainForm)
            ' isRefreshing is held at 1 while the worker loads and shows the items, written with
            ' VolatileWrite so another thread reading it sees the change.
            Thread.VolatileWrite(_mainForm.isRefreshing, 1)

            worker.LoadItems()

            worker.ShowItems()
            Thread.VolatileWrite(_mainForm.isRefreshing, 0)
            ' transferMode is read by the paste handler: Copy keeps the source files, Move removes
            ' them.
            _mainForm.transferMode = TransferMode.Copy

            _mainForm.statusHelper.RefreshStatus()
            _mainForm.statusHelper.EndUpdate()

            _mainForm.isSelChanging = True
            _mainForm.lvw_File.Focus()
            _mainForm.isSelChanging = False

            _mainForm.lvw_File.Invalidate()
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_Opening(ByVal s As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnu_File.Opening
        Try
            ' Paste is offered only when the clipboard table has rows.
            If _mainForm.library.clipboard.RowCount() = 0 Then
                mnu_File_Paste.Enabled = False
            Else
                mnu_File_Paste.Enabled = True
            End If

            ' The Open item's text is recomputed from the current selection each time the menu
            ' opens.
            mnu_File_Open.Text = Me.GetFileTypeLabel()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns "Open with " plus field 2 of the first programs row whose field 1 equals the
    ''' selected file's extension, or the default label. For "report.pdf" the extension becomes
    ''' "PDF"; the comparison is case-sensitive, so it matches only a field 1 stored in upper case,
    ''' while OpenPhysicalFile upper-cases both sides. GoToRow moves the shared programs cursor.
    ''' </summary>
    Friend Function GetFileTypeLabel() As String
        Dim label As String = "Open Physical File Location ..."
        Dim ext As String
        Dim i As Integer
        Try
            If _mainForm.lvw_File.SelectedItems.Count > 0 Then
                ext = Path.GetExtension(_mainForm.lvw_File.SelectedItems(0).Text).ToUpper()
                ' GetExtension keeps the leading dot, so ".PDF" becomes "PDF"; a file without an
                ' extension gives an empty string, which is left unchanged.
                If ext.Length > 1 Then
                    ext = ext.Substring(1, ext.Length - 1)
                End If
                For i = 0 To _mainForm.library.programs.RowCount() - 1
                    _mainForm.library.programs.GoToRow(i)
                    If _mainForm.library.programs.GetField(1) = ext Then
                        label = "Open with " + _mainForm.library.programs.GetField(2)
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Return label
    End Function

    ''' <summary>
    ''' Same as the copy handler but sets Move and does not raise isRefreshing around the reload.
    ''' </summary>
    Friend Sub mnu_File_Cut_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Cut.Click
        Try
            _mainForm.Cursor = Cursors.WaitCursor
            _mainForm.statusHelper.BeginUpdate()
            Dim worker As ReloadWorker = New ReloadWorker(_mainForm)
            worker.LoadItems()
            worker.ShowItems()
            _mainForm.transferMode = TransferMode.Move

            _mainForm.statusHelper.RefreshStatus()
            _mainForm.statusHelper.EndUpdate()

            _mainForm.isSelChanging = True
            lvw_File.Focus()
            _mainForm.isSelChanging = False

            _mainForm.lvw_File.Invalidate()
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub mnu_File_Paste_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Paste.Click
        Try
            ' The files are pasted into the folder selected in lvw_Dir: with none, nothing is pasted.
            If _mainForm.library.clipboard.RowCount() > 0 AndAlso _mainForm.lvw_Dir.SelectedItems.Count > 0 Then
                _mainForm.Cursor = Cursors.WaitCursor
                _mainForm.library.clipboard.GoToRow(0)

                Dim isOtherFolder As Boolean = True

                ' Only a move into the folder the clipboard rows came from (field 1 of row 0) is
                ' skipped; a copy into that folder still runs.
                If _mainForm.transferMode = TransferMode.Move And _mainForm.library.clipboard.GetField(1) = _mainForm.lvw_Dir.SelectedItems.Item(0).SubItems(1).Text Then
                    isOtherFolder = False
                End If

                If isOtherFolder Then
                    Dim job As FileTransferJob = New FileTransferJob(_mainForm)

                    ' Field 0 of clipboard row 0 is passed as the source; the clipboard view is
                    ' reloaded only when the transfer reports success.
                    If job.Execute(_mainForm.library.clipboard.GetField(0), _mainForm.transferMode, AppSettings.DefaultNavigation) Then
                        _mainForm.library.clipboard.View.Reload(False)
                    End If
                End If

            End If
            _mainForm.statusHelper.RefreshStatus()
            _mainForm.isSelChanging = True
            lvw_File.Focus()
            _mainForm.isSelChanging = False
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_Rename_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Rename.Click
        Try
            ' A new dialog is created on each use and kept in _contentDialog.
            _contentDialog = New FileInfoDialog(_mainForm)
            _contentDialog.ShowInfo()
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub lvw_File_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw_File.Resize
        Try
            If lvw_File.Columns.Count > 0 Then
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region " ColumnClick Sort "
    ''' <summary>
    ''' The order flips on every click whatever the column, so after None comes Descending, then
    ''' Ascending, then Descending again, even when the clicked column changes. Assigning
    ''' ListViewItemSorter sorts the list at once.
    ''' </summary>
    Friend Sub SortByColumn(ByVal o As Object, ByVal e As ColumnClickEventArgs) Handles lvw_File.ColumnClick
        Try
            _sortColumn = e.Column
            If _sortOrder <> SortOrder.Descending Then
                _sortOrder = SortOrder.Descending
            Else
                _sortOrder = SortOrder.Ascending
            End If
            lvw_File.ListViewItemSorter = New ColumnSorter(_sortColumn, _sortOrder)

        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub mnu_File_Save_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Save.Click
        Try
            _folderBrowser = New FolderBrowser(_mainForm)
            _folderBrowser.ShowBrowser()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_Tab1_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Tab1.Click
        Try
            Dim handler As FileActionHandler = New FileActionHandler(_mainForm)
            ' The three listed views all run the same action; in any other view nothing happens.
            Select Case _mainForm.currentView
                Case AppSettings.ViewMode.WebStack
                    handler.ExecuteTab1()
                Case AppSettings.ViewMode.Search
                    handler.ExecuteTab1()
                Case AppSettings.ViewMode.Web
                    handler.ExecuteTab1()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_Tab2_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Tab2.Click
        Try
            Dim handler As FileActionHandler = New FileActionHandler(_mainForm)
            ' As for tab 1, the three listed views share one action and other views do nothing.
            Select Case _mainForm.currentView
                Case AppSettings.ViewMode.WebStack
                    handler.ExecuteTab2()
                Case AppSettings.ViewMode.Search
                    handler.ExecuteTab2()
                Case AppSettings.ViewMode.Web
                    handler.ExecuteTab2()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FileBrowserControl_MouseEnter(ByVal t As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        ' Unlike most handlers this has no Try, so an unset _mainForm throws here.
        _mainForm.statusHelper.HideTip()
    End Sub

    Private Sub FileBrowserControl_Paint(ByVal s As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Try

            ' With UserPaint and a transparent back colour set in the constructor, PaintHelper
            ' draws the control's whole background.
            PaintHelper.PaintBackground(e.Graphics, Me)

        Catch ex As Exception

        End Try

    End Sub

#Region " Open Physical File "
    Private Sub mnu_File_Open_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_Open.Click
        Try
            ' Reuses the double-click path, which opens the file only when the programs table has
            ' rows.
            lvw_File_DoubleClick(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects only the first row whose sub-item 6 equals field 6 of the current links row, then
    ''' opens a folder browser stored on the main form's file browser; with no match the selection
    ''' is left as it was.
    ''' </summary>
    Friend Sub SelectItemByKey()
        Try
            Dim j As Integer = 0

            _mainForm.FileBrowser._folderBrowser = New FolderBrowser(_mainForm)

            For j = 0 To _mainForm.lvw_File.Items.Count - 1
                If _mainForm.lvw_File.Items(j).SubItems(6).Text = _mainForm.library.links.GetField(6) Then
                    _mainForm.lvw_File.SelectedItems.Clear()
                    _mainForm.lvw_File.Items(j).Selected = True
                    Exit For
                End If
            Next
            _mainForm.FileBrowser._folderBrowser.ShowBrowser()
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub lvw_File_DoubleClick(ByVal s As Object, ByVal e As System.EventArgs) Handles lvw_File.DoubleClick
        Try
            If _mainForm.library.programs.RowCount() > 0 Then
                OpenPhysicalFile(True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sub-item 6 of the first selected row is the links row to open; the file name in links field
    ''' 2 gives the extension, and the parent folder path joined with a backslash gives the full
    ''' file path.
    ''' </summary>
    Private Sub OpenPhysicalFile(ByVal withProgram As Boolean)
        Dim programPath As String
        Dim ext As String
        Dim filePath As String
        Dim i As Integer
        Dim commandLine As String
        Try
            If _mainForm.lvw_File.SelectedItems.Count > 0 Then
                _mainForm.Cursor = Cursors.WaitCursor

                programPath = String.Empty
                _mainForm.library.links.GoToRow(CInt(_mainForm.lvw_File.SelectedItems.Item(0).SubItems(6).Text))
                ext = Path.GetExtension(_mainForm.library.links.GetField(2))

                If ext.Length > 1 Then
                    ext = ext.Substring(1, ext.Length - 1)
                End If

                ' Extensions are compared case-insensitively and the loop does not stop at a
                ' match, so when two rows list "PDF" the later row's program (field 3) is used.
                For i = 0 To _mainForm.library.programs.RowCount() - 1
                    _mainForm.library.programs.GoToRow(i)
                    If _mainForm.library.programs.GetField(1).ToUpper() = ext.ToUpper() Then
                        programPath = _mainForm.library.programs.GetField(3)
                    End If
                Next

                filePath = _mainForm.library.GetFolderPath(_mainForm.library.links.GetParentId()) + "\" + _mainForm.library.links.GetField(2)

                ' Both checks run before the mode is chosen, so opening the folder in Explorer
                ' also needs a program for the extension and an existing file.
                If programPath = String.Empty Then
                    _mainForm.AlertBox.ShowAlert("Unknown extension", "No program is associated with the extension " + ext + ".", AlertIcon.Stop, -1, -1, True)
                    _mainForm.Cursor = Cursors.Arrow
                    Exit Sub
                End If

                If Not My.Computer.FileSystem.FileExists(filePath) Then
                    _mainForm.AlertBox.ShowAlert("File not found", "The file " + filePath + " was not found.", AlertIcon.Stop, -1, -1, True)
                    _mainForm.Cursor = Cursors.Arrow
                    Exit Sub
                End If

                If withProgram Then
                    ' Builds the program path in quotes, a space, then the file path in quotes, for
                    ' example "C:\Program Files\viewer.exe" "D:\docs\a.pdf".
                    commandLine = """" + programPath + """ """ + filePath + """"
                    ' The quotes keep paths with spaces as single arguments; NormalFocus starts
                    ' the program with its window focused.
                    Shell(commandLine, AppWinStyle.NormalFocus)
                Else
                    ' Opens Explorer on the folder holding the file, its path quoted.
                    Process.Start("explorer.exe", """" + _mainForm.library.GetFolderPath(_mainForm.library.links.GetParentId()) + """")
                End If

            End If
            _mainForm.Cursor = Cursors.Arrow
        Catch ex As Exception

        End Try

    End Sub
#End Region

    Private Sub lvw_File_SelectedIndexChanged(ByVal s As Object, ByVal e As EventArgs) Handles lvw_File.SelectedIndexChanged
    End Sub

    Private Sub mnu_File_OpenExplorer_Click(ByVal s As Object, ByVal e As System.EventArgs) Handles mnu_File_OpenExplorer.Click
        Try
            ' Shows the file's folder in Explorer rather than opening the file.
            OpenPhysicalFile(False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_File_Find_Click(ByVal s As Object, ByVal e As EventArgs) Handles mnu_File_Find.Click
        Try
            ' The main form is passed to the find dialog it owns.
            _mainForm.FindDialog.ShowFind(_mainForm)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
