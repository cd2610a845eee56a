Imports System.Xml.Linq

''' <summary>The Open With panel: list, add, modify, delete and tick actions.</summary>
Public Class OpenWithTests

    ''' <summary>Actions.xml of records given as "program|path|arguments|native|tick".</summary>
    Private Shared Function ActionsFile(ByVal ParamArray records() As String) As String
        ' Each record becomes an Action whose first field is its 1-based position, followed by the
        ' split parts; "Editor|/bin/editor|||" in second place gives 2, Editor, /bin/editor and
        ' three empty fields, six in all.
        Dim actions = records.Select(Function(r, i) "<Action><Field>" & (i + 1) & "</Field><Field>" & r.Replace("|", "</Field><Field>") & "</Field></Action>")
        ' The "../" prefix puts Actions.xml in the data folder itself, one level above Favorites,
        ' where OpenMainWindow writes each file.
        Return "../Actions.xml=<Actions>" & String.Concat(actions) & "</Actions>"
    End Function

    Private Shared Function Saved() As String()()
        ' Reads the saved file back as one string array of field values per action, in file order.
        Return XElement.Load(DataFile("Actions.xml")).Elements("Action").Select(Function(a) a.Elements("Field").Select(Function(f) f.Value).ToArray()).ToArray()
    End Function

    Private Shared Function Rows(ByVal frm As ScoopTheWeb.frmMain) As String()
        ' Each row reads as its program name, with "+" added when the row is ticked.
        Return frm.OpenWithPanel1.lvw_OpenWith.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & If(i.Checked, "+", "")).ToArray()
    End Function

    Private Shared Sub AnswerAction(ByVal program As String, ByVal path As String, ByVal arguments As String)
        ' The handler has to be set up before the click that opens the dialog, because the modal
        ' dialog keeps that click from returning until it closes.
        Answer(Sub(d)
                   Dim dialog = CType(d, frmChildAddAction)
                   dialog.txtProgram.Text = program
                   dialog.txtPath.Text = path
                   dialog.txtArguments.Text = arguments
                   dialog.cmdOK.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePanelListsTheSavedActionsWithTheirTicks()
        ' Only the first record has "1" in its last field, so only it is ticked, and its arguments
        ' show in cell 3.
        Using frm = OpenMainWindow(ActionsFile("Viewer|/bin/viewer|-a||1", "Editor|/bin/editor|||"))
            Assert.Equal({"Viewer+", "Editor"}, Rows(frm))
            Assert.Equal("-a", frm.OpenWithPanel1.lvw_OpenWith.Items(0).SubItems(3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewAddsAnActionThatIsThereAfterARestart()
        Using frm = OpenMainWindow(ActionsFile("Viewer|/bin/viewer|||"))
            AnswerAction("Editor", "/bin/editor", "-n")
            frm.OpenWithPanel1.cmd_New.InnerButton.PerformClick()
            Assert.Equal({"Viewer", "Editor"}, Rows(frm))
        End Using
        ' A new window over the same data folder reads Actions.xml from disk, so the added action
        ' must have been saved and not only listed.
        Using again As New ScoopTheWeb.frmMain()
            again.Actions.LoadActions("Actions.xml")
            again.Actions.collActions.View.Update()
            Assert.Equal({"Viewer", "Editor"}, Rows(again))
            ' The new action was numbered 2 and saved with its native and tick fields empty.
            Assert.Equal({"2", "Editor", "/bin/editor", "-n", "", ""}, Saved()(1))
        End Using
    End Sub

    <Fact>
    Public Sub ModifyAndADoubleClickChangeTheAction()
        Using frm = OpenMainWindow(ActionsFile("Viewer|/bin/viewer|||", "Editor|/bin/editor|||"))
            Dim list = frm.OpenWithPanel1.lvw_OpenWith
            list.Items(1).Selected = True
            AnswerAction("Editor", "/usr/bin/editor", "-x")
            frm.OpenWithPanel1.cmd_Modify.InnerButton.PerformClick()
            ' Modify rewrites the selected record in place and keeps its number 2.
            Assert.Equal({"2", "Editor", "/usr/bin/editor", "-x", "", ""}, Saved()(1))

            list.Items(0).Selected = True
            AnswerAction("Viewer 2", "/bin/viewer", "")
            ' A double-click opens the same dialog for the selected row and saves its changes.
            Raise(list, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("Viewer 2", Saved()(0)(1))
            Assert.Equal({"Viewer 2", "Editor"}, Rows(frm))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteAsksRemovesAndRenumbersButRefusesANativeAction()
        ' The middle record has "1" in its fourth field, which marks it native.
        Using frm = OpenMainWindow(ActionsFile("Viewer|/bin/viewer|||", "Native|/bin/native||1|", "Editor|/bin/editor|||"))
            Dim list = frm.OpenWithPanel1.lvw_OpenWith
            list.Items(1).Selected = True
            ' Deleting the native action shows an alert instead of a question, and the list keeps
            ' all three rows.
            Dim alert = AnswerAlert()
            frm.OpenWithPanel1.cmd_Delete.InnerButton.PerformClick()
            Assert.Equal("Information", alert())
            Assert.Equal(3, Rows(frm).Length)

            list.Items(0).Selected = True
            ' Answering No to the question leaves every row in place.
            Answer(Sub(d) CType(d, AlertDialog).NoButton.PerformClick())
            frm.OpenWithPanel1.cmd_Delete.InnerButton.PerformClick()
            Assert.Equal(3, Rows(frm).Length)

            list.Items(0).Selected = True
            Answer(Sub(d) CType(d, AlertDialog).YesButton.PerformClick())
            frm.OpenWithPanel1.cmd_Delete.InnerButton.PerformClick()
            Assert.Equal({"Native", "Editor"}, Rows(frm))
            ' After Yes removes the first action, the two that are left are renumbered from 1.
            Assert.Equal({"1", "2"}, Saved().Select(Function(r) r(0)))
            Assert.Equal({"Native", "Editor"}, Saved().Select(Function(r) r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub ATickIsSavedByTheDoubleClickThatFollowsIt()
        Using frm = OpenMainWindow(ActionsFile("Viewer|/bin/viewer|||"))
            Dim item = frm.OpenWithPanel1.lvw_OpenWith.Items(0)
            item.Selected = True
            item.Checked = True
            ' The double-click's own toggle, which the panel takes back.
            item.Checked = False
            ' Cancelling the dialog still leaves the tick in place and saves it as "1" in the
            ' sixth field.
            Answer(Sub(d) d.CancelButton.PerformClick())
            Raise(frm.OpenWithPanel1.lvw_OpenWith, "OnDoubleClick", EventArgs.Empty)
            Assert.True(item.Checked)
            Assert.Equal("1", Saved()(0)(5))
        End Using
    End Sub

End Class
