Imports System.ComponentModel
Imports System.ComponentModel.Design

''' <summary>ImageButton's smart tag in a forms designer.</summary>
Public Class DesignerTests

    <Fact>
    Public Sub TheSmartTagListsNotesAndSetsItOnTheButtonAsARecordedChange()
        ' A design surface with a Form as its root gives the designer services the smart tag uses.
        Using surface As New DesignSurface(GetType(Form))
            Dim host = CType(surface.GetService(GetType(IDesignerHost)), IDesignerHost)
            Dim changed As New List(Of String)
            ' Records the member named in each change notification, so the test can see that the
            ' set went through the change service.
            AddHandler CType(surface.GetService(GetType(IComponentChangeService)), IComponentChangeService).ComponentChanged, Sub(s, e) changed.Add(e.Member.Name)
            Dim button = CType(host.CreateComponent(GetType(ImageButton)), ImageButton)
            Dim designer = CType(host.GetDesigner(button), ActionListDesigner)
            Dim list = designer.ActionLists.Cast(Of DesignerActionList).Single()
            Assert.Same(list, designer.ActionLists(0))
            Dim items = list.GetSortedActionItems().Cast(Of DesignerActionItem).ToArray()
            Assert.IsType(Of DesignerActionHeaderItem)(items(0))
            Assert.Equal("Notes", CType(items(1), DesignerActionPropertyItem).MemberName)
            ' Setting Notes through the list's property descriptor reaches the button and records
            ' exactly one change for Notes.
            TypeDescriptor.GetProperties(list)("Notes").SetValue(list, "Opens the page")
            Assert.Equal("Opens the page", button.Notes)
            Assert.Equal({"Notes"}, changed)
        End Using
    End Sub

End Class
