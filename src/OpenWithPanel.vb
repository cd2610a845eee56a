' Shows a list of programs that can open items, kept in step with the main form's action
' collection. Each list row names a program in column 1, and ticks, edits and deletions find their
' record by comparing that name with field 1 of each record. SetMainForm must run before any
' handler can reach that collection; until then each handler fails inside its Try and does
' nothing. The list is owner drawn with gradient cells and fixed header labels, and a caption with
' a drop shadow is painted on a separate control.
Imports System.Drawing.Drawing2D

Public NotInheritable Class OpenWithPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Caption text drawn by the drop-shadow paint handler; it is Friend, so other code in the
    ''' assembly can change it before the next paint.
    ''' </summary>
    Friend _displayText As String = "Open With"

    Private frm As ScoopTheWeb.frmMain
    ''' <summary>
    ''' Set when a tick is written to a record and cleared when the selection changes; the
    ''' double-click handler reads it to see whether a tick changed on the current selection.
    ''' </summary>
    Private tickChanged As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub ctl__DropShadow1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ctl__DropShadow1.Paint
        Try
            ' The caption is redrawn at the control's current width on each paint, and any drawing
            ' error is swallowed so painting never throws.
            CaptionPainter.DropShadow(e, _displayText, Me.Width, 12)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Must be called before the list or buttons are used, because every handler below reaches the
    ''' collection through frm.
    ''' </summary>
    Public Sub SetMainForm(ByVal thefrm As ScoopTheWeb.frmMain)
        Try
            frm = thefrm
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lvw_OpenWith_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lvw_OpenWith.DrawColumnHeader
        Try
            e.DrawBackground()

            If e.ColumnIndex = 0 Then

                Dim foreBrush As New SolidBrush(e.ForeColor)
                ' Header labels are fixed by column index rather than taken from the column text,
                ' and column 0 gets an empty label. Indexes above 3 get the background only.
                e.Graphics.DrawString(String.Empty, e.Font, foreBrush, e.Bounds.X + 8, e.Bounds.Y + 3)
                foreBrush.Dispose()

            ElseIf e.ColumnIndex = 1 Then

                Dim foreBrush As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString("Program", e.Font, foreBrush, e.Bounds.X + 8, e.Bounds.Y + 3)
                foreBrush.Dispose()

            ElseIf e.ColumnIndex = 2 Then

                Dim foreBrush As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString("Path", e.Font, foreBrush, e.Bounds.X + 8, e.Bounds.Y + 3)
                foreBrush.Dispose()

            ElseIf e.ColumnIndex = 3 Then

                Dim foreBrush As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString("Arguments", e.Font, foreBrush, e.Bounds.X + 8, e.Bounds.Y + 3)
                foreBrush.Dispose()

            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub lvw_OpenWith_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lvw_OpenWith.DrawSubItem
        Try

            ' Columns 4 and above get no drawing here because DrawDefault stays False. Their text
            ' is still read as data: column 4 marks native actions and column 5 the tick.
            If e.ColumnIndex <= 3 Then

                If e.ColumnIndex = 0 Then

                    ' Default drawing keeps the first column's check box.
                    e.DrawDefault = True

                Else

                    Dim g As LinearGradientBrush = Nothing

                    If e.Item.Selected Then

                        ' The brush spans the whole row rather than the cell, so the vertical
                        ' gradient lines up across cells. Its start colour is the To setting, so
                        ' that colour sits at the top.
                        g = New LinearGradientBrush(e.Item.GetBounds(ItemBoundsPortion.Entire), AppSettings.TitleSelectedTo, AppSettings.TitleSelectedFrom, LinearGradientMode.Vertical)
                        Try
                            e.Graphics.FillRectangle(g, e.Bounds)
                        Catch ex As Exception
                        Finally
                            g.Dispose()
                            g = Nothing
                        End Try

                    Else

                        Try
                            g = New LinearGradientBrush(e.Item.GetBounds(ItemBoundsPortion.Entire), AppSettings.TitleColorTo, AppSettings.TitleColorFrom, LinearGradientMode.Vertical)
                            e.Graphics.FillRectangle(g, e.Bounds)
                        Catch ex As Exception
                        Finally
                            g.Dispose()
                            g = Nothing
                        End Try

                    End If

                    ' Text goes on after the fill so it stays visible over the gradient.
                    e.DrawText()

                End If

            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub lvw_OpenWith_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvw_OpenWith.ItemChecked
        Try
            ' Rows are matched to records by program name only; if names repeat, only the first
            ' matching record gets the change.
            Dim programName As String = e.Item.SubItems(1).Text

            For i = 0 To frm.Actions.collActions.Count - 1

                frm.Actions.collActions.MoveTo(i)

                If frm.Actions.collActions.Item(1) = programName Then
                    If e.Item.Checked Then
                        ' Field 5 holds "1" when ticked and an empty string otherwise. Nothing is
                        ' saved here, so the change stays in memory until SaveActions runs.
                        frm.Actions.collActions.Item(5) = "1"
                    Else
                        frm.Actions.collActions.Item(5) = ""
                    End If
                    tickChanged = True
                    Exit For
                End If

            Next

        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmd_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_New.Click
        Try
            frm.frmChildAddAction._Add()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmd_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Modify.Click
        Dim programName As String

        Try
            ' Moving to -1 first leaves no record current when the collection is empty, so the
            ' Current check below skips _Modify. If no row is selected, Item(0) throws and the
            ' Catch ends the handler.
            frm.Actions.collActions.MoveTo(-1)
            programName = lvw_OpenWith.SelectedItems.Item(0).SubItems(1).Text

            For i = 0 To frm.Actions.collActions.Count - 1

                frm.Actions.collActions.MoveTo(i)

                If frm.Actions.collActions.Item(1) = programName Then
                    Exit For
                End If

            Next

            If frm.Actions.collActions.Current > -1 Then
                ' The search leaves the matching record current for _Modify.
                frm.frmChildAddAction._Modify()
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub lvw_OpenWith_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw_OpenWith.DoubleClick
        Try
            Dim CheckedStatus As Boolean

            ' The tick is inverted only if a tick changed since the selection last changed.
            ' Setting Checked raises ItemChecked again, and the loop then writes the same field 5
            ' value before saving.
            If tickChanged Then

                CheckedStatus = lvw_OpenWith.SelectedItems.Item(0).Checked
                lvw_OpenWith.SelectedItems.Item(0).Checked = Not CheckedStatus

                Dim programName As String = lvw_OpenWith.SelectedItems.Item(0).SubItems(1).Text

                For i = 0 To frm.Actions.collActions.Count - 1

                    frm.Actions.collActions.MoveTo(i)

                    If frm.Actions.collActions.Item(1) = programName Then
                        If lvw_OpenWith.SelectedItems.Item(0).Checked Then
                            frm.Actions.collActions.Item(5) = "1"
                        Else
                            frm.Actions.collActions.Item(5) = ""
                        End If
                        tickChanged = True
                        Exit For
                    End If

                Next

                ' Saves the tick before the edit opens.
                frm.Actions.SaveActions(False, "Actions.xml")

            End If

            ' The edit opens on every double click, whether or not a tick was changed.
            cmd_Modify_Click(Nothing, Nothing)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub lvw_OpenWith_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw_OpenWith.SelectedIndexChanged
        ' Clearing the flag here means a tick made on another row never triggers the inversion in
        ' the double-click handler.
        tickChanged = False
    End Sub
    Private Sub cmd_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Delete.Click
        Try
            Dim programName As String
            Dim selectedItem As ListViewItem

            selectedItem = lvw_OpenWith.SelectedItems(0)
            programName = selectedItem.SubItems(1).Text

            ' A non-empty column 4 marks a native action, which is refused before any confirmation
            ' is asked.
            If selectedItem.SubItems(4).Text <> String.Empty Then
                frm.AlertBox.ShowAlert("Native actions cannot be removed.", "Information", Alerts.AlertIcon.Information, -1, -1, True)
                Exit Sub
            End If

            If frm.AlertBox.ShowAlert("Are you sure you want to remove following action? " & selectedItem.SubItems(1).Text, "Remove", Alerts.AlertIcon.Question, -1, -1, True) = MsgBoxResult.Yes Then

                ' The list row is removed first, then the first record whose field 1 matches;
                ' Renumber runs right after RemoveCurrent.
                lvw_OpenWith.Items.Remove(selectedItem)

                For i = 0 To frm.Actions.collActions.Count - 1
                    frm.Actions.collActions.MoveTo(i)

                    If frm.Actions.collActions.Item(1) = programName Then

                        frm.Actions.collActions.Records.RemoveCurrent()
                        frm.Actions.collActions.Records.Renumber()

                        Exit For
                    End If
                Next

                ' These steps run whenever the user confirmed, even when no record matched the
                ' name.
                frm.Actions.collActions.Table.Refresh()
                frm.Actions.collActions.Table.Refresh(1, 10)
                frm.Actions.collActions.Table.Sort()
                frm.Actions.collActions.Table.Reset()
                frm.Actions.SaveActions(False, "Actions.xml")
                frm.Actions.collActions.View.Update()

                ' The check boxes of OpenWithPanel1 are set again from its column 5, ticked when
                ' that column is non-empty.
                For r = 0 To frm.OpenWithPanel1.lvw_OpenWith.Items.Count - 1
                    If frm.OpenWithPanel1.lvw_OpenWith.Items.Item(r).SubItems(5).Text <> String.Empty Then
                        frm.OpenWithPanel1.lvw_OpenWith.Items.Item(r).Checked = True
                    Else
                        frm.OpenWithPanel1.lvw_OpenWith.Items.Item(r).Checked = False
                    End If
                Next

            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
