''' <summary>
''' Paints the file list's cells by their selection states, and keeps those states in step with the
''' selection: by the mouse in hover selection, in Select All Files mode and on every change.
''' </summary>
Friend NotInheritable Class ListPainter

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Private ReadOnly Property States As ArrayList
        Get
            Return frm.FileBrowser._selectionStates
        End Get
    End Property

    ''' <summary>Paints a cell in the colour of its row's state.</summary>
    Friend Sub HandleEvent(ByVal e As DrawListViewSubItemEventArgs)
        Dim state As AppSettings.ItemState = AppSettings.ItemState.ini
        If States IsNot Nothing AndAlso e.ItemIndex < States.Count Then state = CType(States(e.ItemIndex), AppSettings.ItemState)
        Dim back As Color = e.Item.ListView.BackColor
        Select Case state
            Case AppSettings.ItemState.sel
                back = AppSettings.TitleSelectedFrom
            Case AppSettings.ItemState.wasSelected
                back = AppSettings.TitleColorTo
            Case AppSettings.ItemState.dragMove
                back = AppSettings.DragMoveColor
            Case AppSettings.ItemState.dragCopy
                back = AppSettings.DragCopyColor
        End Select
        Using fill As New SolidBrush(back)
            e.Graphics.FillRectangle(fill, e.Bounds)
        End Using
        TextRenderer.DrawText(e.Graphics, e.SubItem.Text, e.Item.ListView.Font, e.Bounds, e.Item.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
    End Sub

    ''' <summary>While hover selection is on, selects the file under the mouse.</summary>
    Friend Sub HandleEvent(ByVal e As MouseEventArgs)
        If Not frm.FileBrowser._hoverSelectionActive Then Exit Sub
        Dim item As ListViewItem = frm.lvw_File.GetItemAt(e.X, e.Y)
        If item Is Nothing OrElse item Is frm.FileBrowser._hoveredItem Then Exit Sub
        frm.FileBrowser._hoveredItem = item
        frm.FileBrowser._hoverIndex = item.Index
        item.Selected = True
    End Sub

    ''' <summary>Select All Files mode: selects every file.</summary>
    Friend Sub HandleEvent()
        For Each item As ListViewItem In frm.lvw_File.Items
            item.Selected = True
            States(item.Index) = AppSettings.ItemState.sel
        Next
        frm.lvw_File.Invalidate()
    End Sub

    ''' <summary>
    ''' Gives a row the state of its new selection, and counts the selection again; a row flagged 1
    ''' keeps its state when it is left.
    ''' </summary>
    Friend Sub HandleEvent(ByVal e As ListViewItemSelectionChangedEventArgs)
        If e.IsSelected Then
            States(e.ItemIndex) = AppSettings.ItemState.sel
        ElseIf e.Item.SubItems(5).Text <> "1" Then
            States(e.ItemIndex) = AppSettings.ItemState.ini
        End If
        frm.lvw_File.Invalidate(e.Item.Bounds)
        frm.statusHelper.RefreshStatus()
    End Sub

    Friend Sub ClearHover()
        frm.FileBrowser._hoveredItem = Nothing
        frm.FileBrowser._hoverIndex = -1
    End Sub

End Class

''' <summary>
''' The status strip and the file list's tooltip: the counts of files and selected files, and
''' whether a transfer will move or copy (Ctrl or Shift held copies).
''' </summary>
Friend NotInheritable Class StatusHelper

    Private ReadOnly frm As ScoopTheWeb.frmMain
    Private ReadOnly _tip As New ToolTip()
    Private _tipControl As Control

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Friend Sub AttachTo(ByVal handle As IntPtr)
        _tipControl = Control.FromHandle(handle)
    End Sub

    Friend Sub HideTip()
        If _tipControl IsNot Nothing Then _tip.Hide(_tipControl)
    End Sub

    Friend Sub ClearTip()
        _tip.RemoveAll()
    End Sub

    ''' <summary>Shows the transfer mode of the keys of e; a key going up shows a move.</summary>
    Friend Sub UpdateKeyState(ByVal e As KeyEventArgs, ByVal keyUp As Boolean)
        ShowTransfer(Not keyUp AndAlso (e.Control OrElse e.Shift))
    End Sub

    ''' <summary>False shows the transfer mode of the keys held now; True keeps the mode shown.</summary>
    Friend Sub SetKeyLock(ByVal locked As Boolean)
        If Not locked Then ShowTransfer((Control.ModifierKeys And (Keys.Control Or Keys.Shift)) <> Keys.None)
    End Sub

    Private Sub ShowTransfer(ByVal copying As Boolean)
        frm.KeyStateLabel.Text = If(copying, "Transfers copy", "Transfers move")
        If _tipControl IsNot Nothing Then _tip.SetToolTip(_tipControl, frm.KeyStateLabel.Text)
    End Sub

    Friend Sub BeginUpdate()
        frm.lvw_File.BeginUpdate()
    End Sub

    Friend Sub EndUpdate()
        frm.lvw_File.EndUpdate()
    End Sub

    Friend Sub RefreshStatus()
        Dim files As Integer = frm.lvw_File.Items.Count
        Dim selected As Integer = frm.lvw_File.SelectedItems.Count
        If files > 0 AndAlso selected = files Then
            frm.StatusLabel.Text = "All files selected: " & files
        Else
            frm.StatusLabel.Text = files & " files, " & selected & " selected"
        End If
    End Sub

End Class

''' <summary>
''' Marks which of the two lists is active: the folder list shows white while it is.
''' </summary>
Friend NotInheritable Class ListHelper

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Friend Sub SetListState(ByVal dirListActive As Boolean)
        frm.isDirListActive = dirListActive
        frm.lvw_Dir.BackColor = If(dirListActive, AppSettings.TitleColorTo, AppSettings.TitleColorFrom)
    End Sub

End Class

''' <summary>
''' Sends the file list's keys to its menu: a key clicks the item whose shortcut it is, and Enter
''' clicks Open.
''' </summary>
Friend NotInheritable Class KeyRouter

    Friend Sub RouteKey(ByVal browser As FileBrowserControl, ByVal e As KeyEventArgs)
        Dim item As ToolStripMenuItem = browser.mnu_File.Items.OfType(Of ToolStripMenuItem)().FirstOrDefault(Function(i) i.ShortcutKeys = e.KeyData)
        If e.KeyData = Keys.Enter Then item = browser.mnu_File_Open
        If item Is Nothing Then Exit Sub
        e.Handled = True
        item.PerformClick()
    End Sub

End Class

''' <summary>
''' A drag of files over the folder list: the folder under the mouse, the transfer it would make, and
''' the index of the folder the files come from.
''' </summary>
Friend NotInheritable Class DragInfo

    Friend IsDragging As Boolean
    Friend DragItem As ListViewItem
    Friend DragMode As AppSettings.ItemState
    Friend SourceIndex As Integer

    ''' <summary>Ends the drag and takes the drag colours off the list's items.</summary>
    Friend Sub EndDrag(ByVal listView As ListView)
        IsDragging = False
        DragItem = Nothing
        For Each item As ListViewItem In listView.Items
            item.BackColor = listView.BackColor
        Next
    End Sub

End Class

''' <summary>
''' Orders list items by the text of one column; numbers compare as numbers.
''' </summary>
Friend NotInheritable Class ColumnSorter
    Implements IComparer

    Private ReadOnly _column As Integer
    Private ReadOnly _order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        _column = column
        _order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = CType(x, ListViewItem).SubItems(_column).Text
        Dim b As String = CType(y, ListViewItem).SubItems(_column).Text
        Dim numberA, numberB As Double
        Dim result As Integer
        If Double.TryParse(a, numberA) AndAlso Double.TryParse(b, numberB) Then
            result = numberA.CompareTo(numberB)
        Else
            result = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
        End If
        Return If(_order = SortOrder.Descending, -result, result)
    End Function

End Class
