Imports System.IO

''' <summary>
''' Opens a text file into the text area, or saves the text area to a file, through the file dialogs.
''' </summary>
Friend NotInheritable Class TextFileMenu

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Friend Sub OpenText(ByVal sender As Object, ByVal e As EventArgs)
        Using dialog As New OpenFileDialog With {.Filter = "Text and web pages|*.txt;*.htm;*.html|All files|*.*"}
            If dialog.ShowDialog(frm) = DialogResult.OK Then frm.RichTextBox1.Text = File.ReadAllText(dialog.FileName)
        End Using
    End Sub

    Friend Sub SaveText()
        Using dialog As New SaveFileDialog With {.Filter = "Text|*.txt|All files|*.*", .DefaultExt = "txt"}
            If dialog.ShowDialog(frm) = DialogResult.OK Then File.WriteAllText(dialog.FileName, frm.RichTextBox1.Text)
        End Using
    End Sub

End Class

''' <summary>
''' The text toolbar's own clicks: a click on its free space gives the text area the focus.
''' </summary>
Friend NotInheritable Class ToolbarActions

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    Friend Sub OnToolbarClick()
        frm.RichTextBox1.Focus()
    End Sub

End Class

''' <summary>
''' Find Word: asks for a word, adds it to the words that Find Next and Find Prev step through, and
''' finds it.
''' </summary>
Friend NotInheritable Class FindWordDialog

    Friend Sub ShowFor(ByVal frm As ScoopTheWeb.frmMain)
        Dim word As String = InputBox("Word to find:", "Find Word")
        If word = String.Empty Then Exit Sub
        frm.FindWriteIndex.Words.Add(word)
        frm.EditorToolbar1.ts_text_Findnext.Enabled = True
        frm.EditorToolbar1.FindNext(Nothing, Nothing)
    End Sub

End Class

''' <summary>
''' The words that Find Next and Find Prev step through, and the reading of the files to print.
''' </summary>
Friend NotInheritable Class FindWriteIndex

    Friend ReadOnly Words As New ArrayList()

    ''' <summary>The text of the file.</summary>
    Friend Function ReadText(ByVal path As String) As String
        Return File.ReadAllText(path)
    End Function

End Class

''' <summary>
''' Finds the source file of a link, for printing: its folder path and file name without the
''' extension, which Extensions gives.
''' </summary>
Friend NotInheritable Class SourceFileLocator

    Private ReadOnly _library As LinkLibrary
    Friend ReadOnly Extensions As LinkExtensions

    Public Sub New(ByVal library As LinkLibrary)
        _library = library
        Extensions = New LinkExtensions(library)
    End Sub

    ''' <summary>The link's folder path and file name, without the extension; index is its row key.</summary>
    Friend Function PathOfSourceFile(ByVal index As String) As String
        _library.links.GoToRow(CInt(index))
        Return Path.Combine(_library.GetFolderPath(_library.links.GetParentId()), Path.GetFileNameWithoutExtension(_library.links.GetField(2)))
    End Function

End Class

''' <summary>
''' The extensions of a link's file names.
''' </summary>
Friend NotInheritable Class LinkExtensions

    Private ReadOnly _library As LinkLibrary
    Private _row As Integer

    Public Sub New(ByVal library As LinkLibrary)
        _library = library
    End Sub

    ''' <summary>Takes the link with that row key for ExtensionName.</summary>
    Friend Sub SelectLink(ByVal row As Integer)
        _row = row
    End Sub

    ''' <summary>The extension, without its dot, of the file name in that field of the link.</summary>
    Friend Function ExtensionName(ByVal field As Integer) As String
        _library.links.GoToRow(_row)
        Return Path.GetExtension(_library.links.GetField(field)).TrimStart("."c)
    End Function

End Class
