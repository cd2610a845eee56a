''' <summary>
''' Opens the main window as the start does, on a data folder of its own, and answers the dialogs
''' that it shows.
''' </summary>
Friend Module Support

    ''' <summary>The main window over a new data folder whose Favorites hold files "name" or "name=text".</summary>
    Friend Function OpenMainWindow(ByVal ParamArray files() As String) As ScoopTheWeb.frmMain
        AppSettings.DataFolder = Path.Combine(Path.GetTempPath(), "scoop-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(AppSettings.DataFolder, "Favorites"))
        For Each file As String In files
            Dim parts() As String = file.Split("="c)
            IO.File.WriteAllText(Path.Combine(AppSettings.DataFolder, "Favorites", parts(0)), parts.Last())
        Next
        Dim frm As New ScoopTheWeb.frmMain()
        frm.library.Load()
        frm.Actions.LoadActions("Actions.xml")
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Friend Function DataFile(ByVal ParamArray parts() As String) As String
        Return Path.Combine({AppSettings.DataFolder}.Concat(parts).ToArray())
    End Function

    ''' <summary>Runs answer on the next modal dialog once it is open.</summary>
    Friend Sub Answer(ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Exit Sub
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next dialog by typing text into its text box and choosing its accept button.</summary>
    Friend Sub AnswerText(ByVal text As String)
        Answer(Sub(dialog)
                   FindControl(Of TextBox)(dialog).Text = text
                   dialog.AcceptButton.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Answers the next file dialog with that path.</summary>
    Friend Sub AnswerFile(ByVal path As String)
        Answer(Sub(dialog)
                   Dim name = FindControls(Of ComboBox)(dialog).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   name.Text = path
                   dialog.AcceptButton.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Answers the next alert with its accept button, and gives back its text.</summary>
    Friend Function AnswerAlert() As Func(Of String)
        Dim text As String = Nothing
        Answer(Sub(dialog)
                   text = CType(dialog, AlertDialog).MessageLabel.Text
                   dialog.AcceptButton.PerformClick()
               End Sub)
        Return Function() text
    End Function

    Friend Function FindControl(Of T As Control)(ByVal parent As Control) As T
        Return FindControls(Of T)(parent).FirstOrDefault()
    End Function

    Friend Function FindControls(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Dim children = parent.Controls.Cast(Of Control)()
        Return children.OfType(Of T)().Concat(children.SelectMany(Function(c) FindControls(Of T)(c)))
    End Function

    ''' <summary>Raises a control's event as its own code would, through its On method.</summary>
    Friend Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Clicks at a point of a control as a hand does, through the X server, and lets the window answer.</summary>
    Friend Sub ClickAt(ByVal target As Control, ByVal point As Point)
        Dim screen = target.PointToScreen(point)
        Process.Start("xdotool", String.Format("mousemove {0} {1} sleep 0.3 click 1", screen.X, screen.Y)).WaitForExit()
        Dim answered = DateTime.Now.AddSeconds(1)
        While DateTime.Now < answered
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>A point inside an item of a list, as a hand would click it.</summary>
    Friend Function InsideItem(ByVal item As ListViewItem) As Point
        Return New Point(item.Bounds.Left + 10, item.Bounds.Top + item.Bounds.Height \ 2)
    End Function

    Friend Function SelectFiles(ByVal frm As ScoopTheWeb.frmMain, ByVal ParamArray names() As String) As ListView
        For Each item As ListViewItem In frm.lvw_File.Items
            item.Selected = names.Contains(item.Text)
        Next
        Return frm.lvw_File
    End Function

End Module
