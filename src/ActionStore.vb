Imports System.IO

''' <summary>
''' The actions a link can be opened with, kept in a file of the data folder. Each record has six
''' fields: 0 number, 1 program, 2 path, 3 arguments, 4 native mark, 5 tick ("1" or empty).
''' </summary>
Friend NotInheritable Class ActionStore

    Friend ReadOnly collActions As ActionCollection

    Public Sub New(ByVal list As ListView)
        collActions = New ActionCollection(list)
    End Sub

    ''' <summary>Reads the records from fileName in the data folder, when it is there.</summary>
    Friend Sub LoadActions(ByVal fileName As String)
        Dim file As String = Path.Combine(AppSettings.DataFolder, fileName)
        If Not IO.File.Exists(file) Then Exit Sub
        For Each action As XElement In XElement.Load(file).<Action>
            collActions.Add(action.<Field>.Select(Function(field) field.Value).ToArray())
        Next
    End Sub

    ''' <summary>Writes the records to fileName in the data folder; keepBackup keeps the file it replaces as fileName.bak.</summary>
    Friend Sub SaveActions(ByVal keepBackup As Boolean, ByVal fileName As String)
        Dim file As String = Path.Combine(AppSettings.DataFolder, fileName)
        If keepBackup AndAlso IO.File.Exists(file) Then IO.File.Copy(file, file & ".bak", True)
        Directory.CreateDirectory(AppSettings.DataFolder)
        Dim actions As XElement = <Actions>
                                      <%= From record In collActions.AllRecords Select
                                          <Action><%= From field In record Select <Field><%= field %></Field> %></Action> %>
                                  </Actions>
        actions.Save(file)
    End Sub

End Class

''' <summary>
''' The action records with a cursor. Records, Table and View name this one collection as the records
''' are edited, as its rows are ordered and repainted, and as the Open With list shows it.
''' </summary>
Friend NotInheritable Class ActionCollection

    Private ReadOnly _records As New List(Of String())
    Private ReadOnly _list As ListView
    Private _current As Integer = -1

    Public Sub New(ByVal list As ListView)
        _list = list
        _list.View = System.Windows.Forms.View.Details
        Dim widths() As Integer = {24, 110, 160, 110, 0, 0}
        For Each width As Integer In widths
            _list.Columns.Add(String.Empty, width)
        Next
    End Sub

    Friend ReadOnly Property Records As ActionCollection
        Get
            Return Me
        End Get
    End Property

    Friend ReadOnly Property Table As ActionCollection
        Get
            Return Me
        End Get
    End Property

    Friend ReadOnly Property View As ActionCollection
        Get
            Return Me
        End Get
    End Property

    Friend ReadOnly Property AllRecords As IEnumerable(Of String())
        Get
            Return _records
        End Get
    End Property

    Friend ReadOnly Property Count As Integer
        Get
            Return _records.Count
        End Get
    End Property

    ''' <summary>The index of the current record; -1 when there is none.</summary>
    Friend ReadOnly Property Current As Integer
        Get
            Return _current
        End Get
    End Property

    Friend Sub MoveTo(ByVal i As Integer)
        _current = If(i >= 0 AndAlso i < _records.Count, i, -1)
    End Sub

    ''' <summary>A field of the current record.</summary>
    Friend Property Item(ByVal field As Integer) As String
        Get
            Return _records(_current)(field)
        End Get
        Set(ByVal value As String)
            _records(_current)(field) = value
        End Set
    End Property

    ''' <summary>Adds a record, its missing fields empty, and makes it the current one.</summary>
    Friend Sub Add(ByVal fields() As String)
        Dim record(5) As String
        For i As Integer = 0 To 5
            record(i) = If(i < fields.Length, fields(i), String.Empty)
        Next
        _records.Add(record)
        _current = _records.Count - 1
    End Sub

    Friend Sub RemoveCurrent()
        _records.RemoveAt(_current)
        MoveTo(_current)
    End Sub

    ''' <summary>Numbers the records from 1 in their order.</summary>
    Friend Sub Renumber()
        For i As Integer = 0 To _records.Count - 1
            _records(i)(0) = CStr(i + 1)
        Next
    End Sub

    ''' <summary>Repaints the list's rows.</summary>
    Friend Sub Refresh()
        _list.Refresh()
    End Sub

    ''' <summary>Repaints the list's rows from first to last, those of them that it has.</summary>
    Friend Sub Refresh(ByVal first As Integer, ByVal last As Integer)
        last = Math.Min(last, _list.Items.Count - 1)
        If first <= last Then _list.RedrawItems(first, last, False)
    End Sub

    ''' <summary>Orders the records by their number.</summary>
    Friend Sub Sort()
        _records.Sort(Function(a, b) Val(a(0)).CompareTo(Val(b(0))))
    End Sub

    ''' <summary>Leaves no record current.</summary>
    Friend Sub Reset()
        _current = -1
    End Sub

    ''' <summary>Refills the list with the records, ticked where field 5 is not empty.</summary>
    Friend Sub Update()
        _list.BeginUpdate()
        _list.Items.Clear()
        For Each record As String() In _records
            _list.Items.Add(New ListViewItem(CType(record.Clone(), String())) With {.Checked = record(5) <> String.Empty})
        Next
        _list.EndUpdate()
    End Sub

End Class

''' <summary>
''' The action dialog of the Open With panel: the program, path and arguments of a new action or of
''' the current one. OK saves the actions and updates the list.
''' </summary>
Friend NotInheritable Class frmChildAddAction
    Inherits Form

    Private ReadOnly frm As ScoopTheWeb.frmMain
    Friend ReadOnly txtProgram As New TextBox With {.Width = 260}
    Friend ReadOnly txtPath As New TextBox With {.Width = 260}
    Friend ReadOnly txtArguments As New TextBox With {.Width = 260}
    Friend ReadOnly cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        Size = New Size(380, 190)
        Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim layout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(6)}
        For Each row In {Tuple.Create("Program:", txtProgram), Tuple.Create("Path:", txtPath), Tuple.Create("Arguments:", txtArguments)}
            layout.Controls.Add(New Label With {.Text = row.Item1, .AutoSize = True, .Anchor = AnchorStyles.Left})
            layout.Controls.Add(row.Item2)
        Next
        layout.Controls.Add(cmdOK)
        layout.Controls.Add(cancel)
        Controls.Add(layout)
        AcceptButton = cmdOK
        CancelButton = cancel
    End Sub

    ''' <summary>Asks for a new action and adds it.</summary>
    Friend Sub _Add()
        Text = "New action"
        If Ask(String.Empty, String.Empty, String.Empty) Then
            frm.Actions.collActions.Add({String.Empty, txtProgram.Text, txtPath.Text, txtArguments.Text})
            frm.Actions.collActions.Records.Renumber()
            Save()
        End If
    End Sub

    ''' <summary>Asks for the current action's program, path and arguments and changes them.</summary>
    Friend Sub _Modify()
        Dim actions As ActionCollection = frm.Actions.collActions
        Text = "Modify action"
        If Ask(actions.Item(1), actions.Item(2), actions.Item(3)) Then
            actions.Item(1) = txtProgram.Text
            actions.Item(2) = txtPath.Text
            actions.Item(3) = txtArguments.Text
            Save()
        End If
    End Sub

    Private Function Ask(ByVal program As String, ByVal path As String, ByVal arguments As String) As Boolean
        txtProgram.Text = program
        txtPath.Text = path
        txtArguments.Text = arguments
        Return ShowDialog(frm) = DialogResult.OK AndAlso txtProgram.Text <> String.Empty
    End Function

    Private Sub Save()
        frm.Actions.SaveActions(False, "Actions.xml")
        frm.Actions.collActions.View.Update()
    End Sub

End Class
