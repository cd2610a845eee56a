Imports System.Drawing.Printing

''' <summary>The text area and its toolbar.</summary>
Public Class TextAreaTests

    ''' <summary>
    ''' The four lines are joined by line feeds, so they start at offsets 0, 24, 45 and 62; the find
    ''' checks below depend on these offsets.
    ''' </summary>
    Private Const Sample As String = "The cat sat on the mat." & vbLf & "A dog and a cat met." & vbLf & "No animals here." & vbLf & "The last cat line."

    Private Shared Function WithText(ByVal frm As ScoopTheWeb.frmMain) As ScoopTheWeb.frmMain
        frm.RichTextBox1.Text = Sample
        ' The caret goes back to the start so that each find begins from the top.
        frm.RichTextBox1.Select(0, 0)
        Return frm
    End Function

    <Fact>
    Public Sub OpenReadsAFileIntoTheTextAndSaveWritesItBack()
        Using frm = OpenMainWindow()
            Dim source = DataFile("in.txt")
            File.WriteAllText(source, Sample)
            ' The file dialog handler is set up before Open, which blocks on the dialog, and it
            ' types the path into the dialog's editable name box.
            AnswerFile(source)
            frm.EditorToolbar1.ts_text_Open.PerformClick()
            Assert.Equal(Sample, frm.RichTextBox1.Text)
            frm.RichTextBox1.Text &= " More."
            AnswerFile(DataFile("out.txt"))
            frm.EditorToolbar1.ts_text_SaveAsText.PerformClick()
            Assert.Equal(Sample & " More.", File.ReadAllText(DataFile("out.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub CopyTakesTheSelectionOrElseTheWholeText()
        Using frm = WithText(OpenMainWindow())
            ' Offset 4, just after "The ", with length 3 selects "cat".
            frm.RichTextBox1.Select(4, 3)
            frm.EditorToolbar1.CopySelection(Nothing, EventArgs.Empty)
            Assert.Equal("cat", Clipboard.GetText())
            ' With nothing selected, Copy takes the whole text instead.
            frm.RichTextBox1.Select(0, 0)
            frm.EditorToolbar1.CopySelection(Nothing, EventArgs.Empty)
            Assert.Equal(Sample, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub FindWordAddsTheWordAndHighlightsIt()
        Using frm = WithText(OpenMainWindow())
            ' The find dialog gets "cat"; the word is stored, its first hit is selected with the
            ' spaces around it, and the page turner shows 0, the zero-based line of the hit.
            AnswerText("cat")
            frm.EditorToolbar1.ts_text_Find.PerformClick()
            Assert.Equal({"cat"}, frm.FindWriteIndex.Words.Cast(Of String))
            Assert.Equal(" cat ", frm.RichTextBox1.SelectedText)
            Assert.Equal("0", frm.PageTurner1.txtChange.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FindNextAndPrevStepThroughTheWordsAndStopAtTheEnd()
        Using frm = WithText(OpenMainWindow())
            Dim toolbar = frm.EditorToolbar1
            ' Words are matched without regard to case, so "CAT" finds "cat".
            frm.FindWriteIndex.Words.Add("CAT")
            frm.FindWriteIndex.Words.Add("dog")
            Dim lines As New List(Of String)
            For i = 1 To 4
                toolbar.FindNext(Nothing, EventArgs.Empty)
                lines.Add(frm.PageTurner1.txtChange.Text & frm.RichTextBox1.SelectedText.Trim())
            Next
            Assert.Equal({"0cat", "1dog", "1cat", "3cat"}, lines)
            ' A fifth search finds nothing more and disables Find Next.
            toolbar.FindNext(Nothing, EventArgs.Empty)
            Assert.False(toolbar.ts_text_Findnext.Enabled)

            toolbar.FindPrevious(Nothing, EventArgs.Empty)
            Assert.Equal("1", frm.PageTurner1.txtChange.Text)
            Assert.EndsWith("cat", frm.RichTextBox1.SelectedText)
            Assert.True(toolbar.ts_text_Findnext.Enabled)
            ' Ctrl+Shift+N on the toolbar also steps back, from that cat to the dog before it.
            Raise(toolbar, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.N))
            Assert.EndsWith("dog", frm.RichTextBox1.SelectedText)

            ' From the caret at the start the first word is found, and the rest of a found word is
            ' no word of its own.
            frm.FindWriteIndex.Words.Clear()
            frm.FindWriteIndex.Words.AddRange({"the", "he"})
            frm.RichTextBox1.Select(0, 0)
            Dim starts As New List(Of Integer)
            For i = 1 To 3
                toolbar.FindNext(Nothing, EventArgs.Empty)
                starts.Add(frm.RichTextBox1.SelectionStart)
            Next
            ' "The" at 0 comes first and its "he" is skipped; the next hit starts at 14, the space
            ' before "the" at 15; the third starts at 61, the line feed before the last line's
            ' "The" at 62, so the "he" in "here" at 56 is passed over.
            Assert.Equal({0, 14, 61}, starts)
        End Using
    End Sub

    ''' <summary>Prints the selected link through the print dialog into page images; gives back the page count.</summary>
    Private Shared Function PrintPages(ByVal frm As ScoopTheWeb.frmMain) As Integer
        ' The preview controller renders pages into images instead of sending them to a printer,
        ' so their count can be read afterwards.
        Dim controller As New PreviewPrintController()
        Answer(Sub(dialog)
                   ' The controller is set on the dialog's document while the dialog is open, just
                   ' before the dialog is accepted.
                   frm.PrintDialog1.Document.PrintController = controller
                   dialog.AcceptButton.PerformClick()
               End Sub)
        frm.EditorToolbar1.ShowPrintDialog(Nothing, EventArgs.Empty)
        Return controller.GetPreviewPageInfo().Length
    End Function

    Private Shared Function LastPrintCopy() As String
        ' Printing leaves a text copy in the temp folder, and the most recently written *.TXT file
        ' there is taken as the copy of this print.
        Dim copies = New DirectoryInfo(Path.GetTempPath()).GetFiles("*.TXT").OrderBy(Function(f) f.LastWriteTimeUtc)
        Return File.ReadAllText(copies.Last().FullName)
    End Function

    <Fact>
    Public Sub PrintPrintsTheSelectedLinksFilePageAfterPageAndPreviewShowsIt()
        Dim text = String.Join(vbCrLf, Enumerable.Range(1, 150).Select(Function(i) "line " & i))
        Using frm = OpenMainWindow("long.txt=" & text)
            SelectFiles(frm, "long.txt")
            Dim pages = PrintPages(frm)
            ' 150 lines need more than one page.
            Assert.True(pages > 1)
            Assert.Equal(text, LastPrintCopy().TrimEnd())
            Dim previewed = False
            Dim printed As New PreviewPrintController()
            Answer(Sub(dialog)
                       previewed = dialog Is frm.PrintPreviewDialog1
                       ' The preview's Print, as on Windows, prints its document once more.
                       frm.PrintPreviewDialog1.Document.PrintController = printed
                       ' Printing the preview's document through a second preview controller
                       ' counts its pages again, and that count must match the first print.
                       frm.PrintPreviewDialog1.Document.Print()
                       dialog.Close()
                   End Sub)
            frm.EditorToolbar1.ShowPrintPreview(Nothing, EventArgs.Empty)
            Assert.True(previewed)
            Assert.Equal(pages, printed.GetPreviewPageInfo().Length)
        End Using
    End Sub

    <Fact>
    Public Sub APrintedPageHoldsEveryLineItLaysOut()
        Dim text = String.Join(vbCrLf, Enumerable.Range(1, 200).Select(Function(i) "line " & i))
        Dim ps = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".PS")
        Using frm = OpenMainWindow("long.txt=" & text)
            SelectFiles(frm, "long.txt")
            Answer(Sub(dialog)
                       ' Print to file is ticked, and the file dialog that opens on accepting gets
                       ' the .PS path, which is why the handler is nested.
                       FindControls(Of CheckBox)(dialog).First(Function(c) c.Text.Replace("&", "") = "Print to file").Checked = True
                       AnswerFile(ps)
                       dialog.AcceptButton.PerformClick()
                   End Sub)
            frm.EditorToolbar1.ShowPrintDialog(Nothing, EventArgs.Empty)
        End Using
        ' Ghostscript gives back the text that lies on the pages.
        Dim gs = Process.Start(New ProcessStartInfo("gs", "-q -sDEVICE=txtwrite -o - " & ps) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Empty lines are dropped and each line is trimmed, so the comparison checks that all 200
        ' lines land on the pages in order and that none is lost between pages.
        Dim printed = gs.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim())
        Assert.Equal(text.Split({vbCrLf}, StringSplitOptions.None), printed)
    End Sub

    <Fact>
    Public Sub PrintingWrapsLongRunsAtTheirFirstBreakAfterNinetyFiveCharacters()
        ' 200 characters with a dash every fifth character, and 160 characters with a slash every
        ' fourth.
        Dim dashed = String.Concat(Enumerable.Repeat("abcd-", 40))
        Dim slashed = String.Concat(Enumerable.Repeat("abc/", 40))
        Using frm = OpenMainWindow("wrap.txt=" & dashed & vbLf & slashed)
            SelectFiles(frm, "wrap.txt")
            PrintPages(frm)
            Dim lines = LastPrintCopy().TrimEnd().Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Assert.True(lines.Length > 2)
            ' Every printed line holds 1 to 101 characters, except the slashed line, which is
            ' never broken and so may run to its full 160.
            Assert.All(lines, Sub(l) Assert.InRange(l.Length, 1, If(l.Contains("/"), slashed.Length, 101)))
            ' The dashed run comes back whole when its pieces are joined, so wrapping drops no
            ' characters, and more than two lines shows that it was split.
            Assert.Equal(dashed, String.Concat(lines.Take(lines.Length - 1)))
            Assert.Equal(slashed, lines.Last())
        End Using
    End Sub

    <Fact>
    Public Sub AClickOnTheToolbarGivesTheTextTheFocus()
        Using frm = OpenMainWindow()
            frm.lvw_File.Focus()
            ' A click on the toolbar strip moves the focus from the file list to the text box.
            Raise(frm.EditorToolbar1.ts, "OnClick", EventArgs.Empty)
            Assert.True(frm.RichTextBox1.Focused)
        End Using
    End Sub

End Class
