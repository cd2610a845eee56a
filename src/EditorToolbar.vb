' Toolbar control that acts on the host form's rich text box and selected source file: it saves,
' opens, copies, prints and previews text, and steps through words of that text that appear in
' Host.FindWriteIndex.Words. SetHost must be called first, since the button actions go through
' Host and each handler swallows its exceptions. Printing runs PrintSource to build a line-wrapped
' temporary copy, open streamToPrint over it and create pd; the dialog methods then show their
' dialog and close the stream, while pd_BeginPrint and pd_PrintPage read it page by page. FindNext
' and FindPrevious share lastHighlightStart and lastHighlightLength to restore the colours of the
' previous match before highlighting the next, and each re-enables the other's button on a match.
Imports System.IO
Imports System.Drawing.Printing

Friend NotInheritable Class EditorToolbar
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Copied onto each new PrintDocument in PrintSource when not Nothing.
    ''' </summary>
    Private pagesettings As Drawing.Printing.PageSettings
    ''' <summary>
    ''' Created fresh by PrintSource; pd_PrintPage uses its height both to count the lines that fit
    ''' on a page and to space them.
    ''' </summary>
    Private printFont As Font
    ''' <summary>
    ''' Reader over the wrapped temporary copy. PrintSource opens it, pd_BeginPrint rewinds it,
    ''' pd_PrintPage consumes it, and the Finally blocks of ShowPrintDialog and ShowPrintPreview
    ''' close it, so it stays open for the whole dialog.
    ''' </summary>
    Private streamToPrint As StreamReader
    Private strSaveAsText As String

    ''' <summary>
    ''' Rebuilt on every PrintSource call, so each print or preview uses handlers and settings
    ''' attached to a new document.
    ''' </summary>
    Dim pd As PrintDocument
    ''' <summary>
    ''' Overwritten from the caret at the start of each search, so its value between calls does not
    ''' decide where a search begins.
    ''' </summary>
    Friend SearchPosition As Integer = 0
    ''' <summary>
    ''' When True, FindNext first resets the current selection to the normal text colours and clears
    ''' the flag.
    ''' </summary>
    Friend HighlightActive As Boolean = False

    ''' <summary>
    ''' Index FindNext stores as the first letter of the last highlighted word (FindPrevious stores
    ''' the non-letter before it); -1 means nothing has been highlighted yet.
    ''' </summary>
    Private lastHighlightStart As Integer = -1
    ''' <summary>
    ''' Letter count of the last highlighted word; with lastHighlightStart it rebuilds the
    ''' highlighted span so its colours can be restored.
    ''' </summary>
    Private lastHighlightLength As Integer = -1
    ''' <summary>
    ''' Owning form, set through SetHost; every button action reads or calls through it.
    ''' </summary>
    Friend Host As ScoopTheWeb.frmMain

    ''' <summary>
    ''' Any exception during initialisation is swallowed, leaving the control in whatever state it
    ''' reached.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' SupportsTransparentBackColor must be set before BackColor is set to Transparent
            ' below, because a WinForms control without that style rejects a transparent back
            ' colour with an exception.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            ' UserPaint with AllPaintingInWmPaint and double buffering makes the control draw
            ' itself in one buffered pass through EditorToolbar_Paint; UpdateStyles applies the
            ' new styles at once.
            SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            SetStyle(ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
            DoubleBuffered = True
            UpdateStyles()
            BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Must run before any button is used: until then Host is Nothing, and each handler's swallowed
    ''' NullReferenceException makes the click do nothing.
    ''' </summary>
    Public Sub SetHost(ByVal frmMain As ScoopTheWeb.frmMain)

        Host = frmMain

    End Sub

    Private Sub EditorToolbar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The Ctrl+Shift test comes first because Ctrl+Shift+N also satisfies the plain Ctrl+N
            ' test; in the other order Ctrl+Shift+N would search forward. Both search methods get
            ' Nothing as sender and event arguments, which they never read.
            If e.Control And e.Shift And e.KeyCode = Keys.N Then
                FindPrevious(Nothing, Nothing)
            ElseIf e.Control And e.KeyCode = Keys.N Then
                FindNext(Nothing, Nothing)
            End If
        Catch x As Exception

        End Try
    End Sub

    Private Sub EditorToolbar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            ' Errors while painting are swallowed so a failed draw does not raise out of the paint
            ' message.
            PaintHelper.DrawRectangle(e.Graphics, Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Toolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts.Click
        Try
            ' Forwards the click to the host's ToolbarActions; failures, including an unset Host,
            ' are swallowed.
            Host.ToolbarActions.OnToolbarClick()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the save button handler below but is bound to no event here, so it can be
    ''' wired up or called from elsewhere.
    ''' </summary>
    Friend Sub SaveAsText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Host.TextFileMenu.SaveText()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ts_text_SaveAsText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_SaveAsText.Click
        Try
            Host.TextFileMenu.SaveText()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' PrintSource must run first because it creates pd and opens streamToPrint. pd.Print runs
    ''' synchronously, so the Finally closes the reader only after printing ends or the dialog is
    ''' cancelled; the next call opens a new one.
    ''' </summary>
    Friend Sub ShowPrintDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_Print.Click
        Try
            PrintSource()
            With Host.PrintDialog1

                .Document = pd
                ' These let the user choose print to file, the selection or a page range; the
                ' range is bounded by the MaximumPage set in PrintSource.
                .AllowPrintToFile = True
                .AllowSelection = True
                .AllowSomePages = True
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    pd.Print()
                End If
            End With
        Catch ex As Exception

        Finally
            If Not streamToPrint Is Nothing Then
                streamToPrint.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the print job for the item selected in Host.lvw_File. Sub-item 6 holds an index, used
    ''' as a number for SelectLink and as text for PathOfSourceFile; the printed file is that path
    ''' plus the extension at slot 2 of Extensions. With nothing selected, SelectedItems(0) throws
    ''' and the outer handler swallows it, so no new job is built.
    ''' </summary>
    Private Sub PrintSource()

        Try
            Dim index As String = Host.lvw_File.SelectedItems(0).SubItems(6).Text
            Host.SourceFiles.Extensions.SelectLink(CInt(index))
            Dim strPath As String = Host.SourceFiles.PathOfSourceFile(index)
            Dim strFilePath As String = strPath & "." & Host.SourceFiles.Extensions.ExtensionName(2)
            If Not strFilePath Is Nothing Then
                Try
                    ' The wrapping below rewrites this temporary copy, not the source. The name is
                    ' the current tick count plus the upper-cased extension, so ticks 12345 and a
                    ' .txt source give Temp\12345.TXT.
                    Dim copyPath As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Now.Ticks.ToString & Path.GetExtension(strFilePath).ToUpper
                    Try
                        ' File.Copy without overwrite throws if the target exists; that, and any
                        ' failure reading or writing the copy, lands in the alert handler below.
                        File.Copy(strFilePath, copyPath)

                        Dim allstring As String = Host.FindWriteIndex.ReadText(copyPath.ToUpper)

                        ' runLength counts characters since the last space, and newlines do not
                        ' reset it. Once it passes 95, copying runs on to the next character outside
                        ' A-Z that is not one of the symbols below, so ABC/DEF=GHI.TXT breaks
                        ' before the dot.
                        Dim maxRunLength As Integer = 95
                        ' Worked example, a 100-letter run then a dot: runLength is 96 after index
                        ' 95, so at index 96 the inner scan copies letters 96 to 99, adds CRLF at
                        ' the dot and sets n4 to it. The outer body then appends the dot, so the
                        ' break character starts the new line and runLength restarts at 1.
                        Dim runLength As Integer = 0
                        Dim wrapped As String = String.Empty
                        For n4 As Integer = 0 To allstring.Length - 1
                            If (runLength > maxRunLength) Then
                                For n6 As Integer = n4 To allstring.Length - 1
                                    ' Anything outside A-Z after upper-casing, digits, spaces and
                                    ' line-break characters included, ends the run unless it is
                                    ' one of the listed symbols, which are copied like letters.
                                    If allstring.Substring(n6, 1).ToUpper < "A" Or allstring.Substring(n6, 1).ToUpper > "Z" Then
                                        Select Case allstring.Substring(n6, 1).ToUpper
                                            Case "@"
                                            Case "~"
                                            Case "|"
                                            Case "!"
                                            Case "§"
                                            Case "$"
                                            Case "%"
                                            Case "&"
                                            Case "/"
                                            Case "="
                                            Case "?"
                                            Case Else : wrapped &= vbCrLf
                                                ' Changing the outer loop variable makes the outer
                                                ' loop resume at the break character, so the
                                                ' characters copied here are not visited twice.
                                                n4 = n6
                                                Exit For
                                        End Select
                                    End If
                                    wrapped &= allstring.Substring(n6, 1)
                                Next
                                ' Without a break the run was copied to the end of the text.
                                If Not wrapped.EndsWith(vbCrLf) Then Exit For
                                runLength = 0
                            End If
                            If allstring.Substring(n4, 1) = " " Then runLength = 0
                            wrapped &= allstring.Substring(n4, 1)
                            runLength += 1
                        Next

                        ' The wrapped text replaces the temporary copy (append False) and
                        ' WriteLine adds a final line break. Closing in Finally releases the file
                        ' before the reader below opens it.
                        Dim sw As StreamWriter = New StreamWriter(copyPath, False)
                        Try
                            sw.WriteLine(wrapped)
                        Catch ex As Exception
                        Finally
                            sw.Close()
                            sw.Dispose()
                        End Try
                    Catch ex As Exception
                        Host.AlertBox.ShowAlert("File would not be copied. Error: ", ex.Message & "'", Alerts.AlertIcon.Critical, -1, -1, True)
                    End Try
                    ' Stays open after this method returns: the print events read from it later
                    ' and the calling dialog method closes it.
                    streamToPrint = New StreamReader(copyPath)
                    Try
                        printFont = New Font("Arial", 10)
                        pd = New PrintDocument()

                        ' Handlers are attached to the new document only; the previous document is
                        ' simply replaced.
                        AddHandler pd.BeginPrint, AddressOf pd_BeginPrint
                        AddHandler pd.PrintPage, AddressOf pd_PrintPage


                        If Not pagesettings Is Nothing Then
                            pd.DefaultPageSettings = pagesettings
                        End If
                        ' Sets the highest page number the print dialog's page range accepts to
                        ' 20.
                        pd.PrinterSettings.MaximumPage = 20
                    Finally
                    End Try
                Catch ex As Exception
                    Host.AlertBox.ShowAlert("File would not be copied. Error: ", ex.Message & "'", Alerts.AlertIcon.Critical, -1, -1, True)
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rewinds streamToPrint at the start of each print run, so a printout after the preview reads
    ''' the text from its first line again.
    ''' </summary>
    Private Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As PrintEventArgs)
        ' Buffered characters must be dropped before the position is reset; otherwise ReadLine
        ' would first return text buffered during the earlier run.
        streamToPrint.DiscardBufferedData()
        streamToPrint.BaseStream.Position = 0
    End Sub

    ''' <summary>
    ''' Called once per page and reads on from where the last page stopped. Another page is
    ''' requested only while lines are left to read.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        Dim linesPerPage As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing

        ' The page is laid out in hundredths of an inch, but a printer's Graphics on Unix draws a
        ' unit as a point (1/72 in) and is kept from page to page: scale it anew on each page.
        If Environment.OSVersion.Platform = PlatformID.Unix AndAlso Not CType(sender, PrintDocument).PrintController.IsPreview Then
            ' 0.72 maps hundredths of an inch to points: a left margin of 100 units is drawn at 72
            ' points, one inch. Preview output is left unscaled.
            ev.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        End If
        ' With a margin height of 900 and a font height of 16 this is 56.25, so the loop draws
        ' lines for count 0 to 56, 57 in all, each 16 units below the last.
        linesPerPage = ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)

        While count < linesPerPage
            line = streamToPrint.ReadLine
            If line Is Nothing Then
                ' End of the text: the page stops early and the Peek check below ends the job.
                Exit While
            End If
            Dim yPos As Single = 0
            Dim stringFormat As StringFormat = New StringFormat
            yPos = topMargin + (count * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, stringFormat)
            stringFormat.Dispose()
            count += 1
        End While
        ' Peek looks ahead without consuming a character, so the next page starts on the first
        ' line that did not fit here.
        If streamToPrint.Peek() <> -1 Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' The preview renders every page through pd_BeginPrint and pd_PrintPage; printing after an OK
    ''' result relies on pd_BeginPrint to rewind the same reader, which the Finally closes once both
    ''' are done.
    ''' </summary>
    Friend Sub ShowPrintPreview(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_PrintPreview.Click
        Try
            PrintSource()
            With Host.PrintPreviewDialog1
                .Document = pd
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    pd.Print()
                End If
            End With
        Catch ex As Exception

        Finally
            If Not streamToPrint Is Nothing Then
                streamToPrint.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected text, or the whole text when nothing is selected, to the clipboard as a
    ''' string, showing a wait cursor meanwhile.
    ''' </summary>
    Friend Sub CopySelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_Copy.Click
        Try


            Host.Cursor = Cursors.WaitCursor

            Dim strCopy As String = Host.RichTextBox1.SelectedText
            If strCopy = String.Empty Then strCopy = Host.RichTextBox1.Text
            Clipboard.SetDataObject(strCopy)
            Host.Cursor = Cursors.Arrow
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ts_text_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_Find.Click
        Try
            ' Opens the search dialog for the host form.
            Host.FindWordDialog.ShowFor(Host)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Searches forward from the caret for the next whole word found in Host.FindWriteIndex.Words,
    ''' comparing case-insensitively by a linear pass over the list, and highlights it yellow on
    ''' black. A match enables FindPrevious; reaching the end without one disables this button until
    ''' FindPrevious finds a word.
    ''' </summary>
    Friend Sub FindNext(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_Findnext.Click
        Try
            If HighlightActive = True Then
                Host.RichTextBox1.SelectionBackColor = AppSettings.TextBackColor
                Host.RichTextBox1.SelectionColor = Color.White
                HighlightActive = False
            End If
            Me.Focus()
            Dim startWord As Integer = -1
            Dim wordLength As Integer = -1
            If SearchPosition = -1 Then
                SearchPosition = 0
            End If
            ' The scan starts at the caret. After a match the selection starts one character
            ' before the word, so the scan starts one past the word's first letter, which keeps the
            ' same word from matching again.
            SearchPosition = Host.RichTextBox1.SelectionStart
            If Host.RichTextBox1.SelectionLength > 0 Then SearchPosition += 2
            Dim foundword As Boolean = False
            Dim upperText As String = Host.RichTextBox1.Text.ToUpper
            For n As Integer = SearchPosition To upperText.Length - 1
                ' A word starts only at the start of the text or after a non-letter, so the rest of
                ' a word the scan starts inside is passed over.
                If n > 0 AndAlso upperText.Substring(n - 1, 1) >= "A" AndAlso upperText.Substring(n - 1, 1) <= "Z" Then Continue For
                Dim separatedword As String = String.Empty
                For n2 As Integer = n To upperText.Length


                    ' Only a run of A-Z ended by a non-letter or by the end of the text becomes a
                    ' word; when n itself is a non-letter the word is empty and n just moves on.
                    If n2 = upperText.Length OrElse (upperText.Substring(n2, 1) < "A" Or upperText.Substring(n2, 1) > "Z") Then
                        separatedword = upperText.Substring(n, n2 - n)
                        startWord = n
                        wordLength = separatedword.Length
                        Exit For
                    End If
                Next
                For i As Integer = 0 To Host.FindWriteIndex.Words.Count - 1
                    If separatedword.ToUpper = Host.FindWriteIndex.Words(i).ToString.ToUpper Then
                        foundword = True
                        Exit For
                    End If
                Next
                If foundword = True Then
                    If lastHighlightStart > -1 Then
                        ' The highlight spans one character on each side of the word: CAT at index
                        ' 10 gives start 9, length 5; at the start of the text it starts on the word.
                        ' The saved start and length rebuild that span to restore the old colours.
                        Host.RichTextBox1.SelectionStart = Math.Max(lastHighlightStart - 1, 0)
                        Host.RichTextBox1.SelectionLength = lastHighlightStart + lastHighlightLength + 1 - Host.RichTextBox1.SelectionStart
                        Host.RichTextBox1.SelectionBackColor = AppSettings.TextBackColor
                        Host.RichTextBox1.SelectionColor = Color.White
                    End If
                    ' The new match gets the same span as the restore above: from the character
                    ' before the word to the character after it.
                    Host.RichTextBox1.SelectionStart = Math.Max(startWord - 1, 0)
                    lastHighlightStart = startWord
                    foundword = True
                    Host.RichTextBox1.SelectionLength = startWord + separatedword.Length + 1 - Host.RichTextBox1.SelectionStart
                    Host.RichTextBox1.SelectionBackColor = Color.Yellow
                    Host.RichTextBox1.SelectionColor = Color.Black
                    ts_text_FindPrev.Enabled = True
                    Host.RichTextBox1.ScrollToCaret()
                    ' The page turner box shows the zero-based line of the match.
                    Host.PageTurner1.txtChange.Text = Host.RichTextBox1.GetLineFromCharIndex(startWord)
                    lastHighlightLength = separatedword.Length
                End If
                If separatedword <> String.Empty Then
                    ' Jump ahead: a 3-letter word at 4 makes n 7, one past its end; with the next
                    ' letter at 9 the scan below sets n to 8, and the loop's Next starts the next
                    ' pass at 9. When the word ends at or after the last index no later word can
                    ' follow, so the button is disabled and the search stops.
                    n = startWord + wordLength
                    If n < upperText.Length - 1 Then
                        For n2 = n + 1 To upperText.Length - 1
                            If upperText.Substring(n2, 1).ToUpper >= "A" And upperText.Substring(n2, 1).ToUpper <= "Z" Then
                                n = n2 - 1
                                SearchPosition = n2 - 1
                                Exit For
                            End If
                        Next
                    Else
                        ts_text_Findnext.Enabled = False
                        Exit For
                    End If
                End If
                If foundword = True Then Exit For
                separatedword = String.Empty
            Next
            If foundword = False Then ts_text_Findnext.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Searches backward from just before the selection. After a FindPrevious match the selection
    ''' starts one before the non-letter preceding the word, so the next scan begins two places
    ''' before that non-letter; at the very start there is nothing to search and the button is
    ''' disabled.
    ''' </summary>
    Friend Sub FindPrevious(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_FindPrev.Click
        Try

            Me.Focus()
            Dim startWord As Integer = -1
            Dim wordLength As Integer = -1
            SearchPosition = Host.RichTextBox1.SelectionStart - 1
            If SearchPosition < 0 Then

                ts_text_FindPrev.Enabled = False
                Exit Sub
            End If
            Dim foundword As Boolean = False
            Dim upperText As String = Host.RichTextBox1.Text.ToUpper
            For n As Integer = SearchPosition To 0 Step -1
                Dim separatedword As String = String.Empty
                ' Each n yields the run from the nearest non-letter at or before n up to n, so a
                ' scan starting inside a word tests only the part up to n. A run with no
                ' non-letter before it yields an empty word and is skipped.
                For n2 As Integer = n To 0 Step -1


                    If upperText.Substring(n2, 1) < "A" Or upperText.Substring(n2, 1) > "Z" Then
                        separatedword = upperText.Substring(n2 + 1, n - n2)
                        ' startWord here is the index of the non-letter before the word, not of
                        ' its first letter.
                        startWord = n2
                        wordLength = separatedword.Length
                        Exit For
                    End If
                Next
                If separatedword = String.Empty Then Continue For
                For i As Integer = 0 To Host.FindWriteIndex.Words.Count - 1
                    If separatedword.ToUpper = Host.FindWriteIndex.Words(i).ToString.ToUpper Then
                        foundword = True
                        Exit For
                    End If
                Next
                If foundword = True Then
                    If lastHighlightStart > -1 Then
                        Host.RichTextBox1.SelectionStart = Math.Max(lastHighlightStart - 1, 0)
                        Host.RichTextBox1.SelectionLength = lastHighlightStart + lastHighlightLength + 1 - Host.RichTextBox1.SelectionStart

                        Host.RichTextBox1.SelectionBackColor = AppSettings.TextBackColor
                        Host.RichTextBox1.SelectionColor = Color.White
                    End If
                    ' The highlight covers the two characters before the word and the word itself:
                    ' with the non-letter at 9 and CAT at 10 it starts at 8 with length 5, and the
                    ' restore above rebuilds the same span from the stored values.
                    Host.RichTextBox1.SelectionStart = startWord - 1
                    lastHighlightStart = startWord
                    Host.RichTextBox1.SelectionLength = separatedword.Length + 2
                    Host.RichTextBox1.SelectionBackColor = Color.Yellow
                    Host.RichTextBox1.SelectionColor = Color.Black
                    ts_text_FindPrev.Enabled = True
                    Host.RichTextBox1.ScrollToCaret()
                    Host.PageTurner1.txtChange.Text = Host.RichTextBox1.GetLineFromCharIndex(startWord)
                    lastHighlightLength = separatedword.Length
                End If
                If separatedword <> String.Empty Then

                    ' Moves past the current word: the forward scan finds the word's first letter
                    ' just after the non-letter, sets n to that non-letter, and Step -1 continues
                    ' before it. With the non-letter at 1 and the word at 2, the next pass starts
                    ' at 0, so each word is tested once.
                    n = startWord - 1

                    If n < upperText.Length - 1 Then
                        For n2 = n + 1 To upperText.Length - 1
                            If upperText.Substring(n2, 1).ToUpper >= "A" And upperText.Substring(n2, 1).ToUpper <= "Z" Then
                                n = n2 - 1
                                SearchPosition = n2 - 1
                                Exit For
                            End If
                            If upperText.Length - 1 = n2 Then
                                ts_text_Findnext.Enabled = False
                                foundword = True
                            End If
                        Next
                    Else
                        ts_text_Findnext.Enabled = False
                        Exit For
                    End If
                End If
                If foundword = True Then
                    ' A match re-enables FindNext, which its own searches may have disabled.
                    ts_text_Findnext.Enabled = True

                    Exit For
                End If
                separatedword = String.Empty
            Next
            If foundword = False Then ts_text_FindPrev.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ts_text_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_text_Open.Click
        Try

            ' Opening a text file is handed to the host's TextFileMenu.
            Host.TextFileMenu.OpenText(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ts.KeyDown
        Try

        Catch ex As Exception
        End Try
    End Sub

End Class
