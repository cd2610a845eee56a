' Gives a component a designer smart-tag panel with one editable Notes entry, which the designer
' binds to the Notes property below; that property reads and writes through the component's
' property descriptor.
Imports System.ComponentModel
Imports System.ComponentModel.Design

Friend NotInheritable Class ComponentActions
    Inherits DesignerActionList

    Private uiService As DesignerActionUIService = Nothing

    Public Sub New(ByVal component As IComponent)
        MyBase.New(component)

        ' Designer Notification begin

        uiService = CType(GetService(GetType(DesignerActionUIService)), DesignerActionUIService)

        ' Designer Notification end
    End Sub

    ''' <summary>
    ''' The button's Notes, read and written through its property descriptor, so the designer records
    ''' the change.
    ''' </summary>
    Public Property Notes() As String
        Get
            ' The descriptor is looked up by name, so a component with no Notes property yields
            ' Nothing here and the call fails.
            Return CStr(TypeDescriptor.GetProperties(Component)("Notes").GetValue(Component))
        End Get
        Set(ByVal value As String)
            TypeDescriptor.GetProperties(Component)("Notes").SetValue(Component, value)
        End Set
    End Property

    Public Overrides Function GetSortedActionItems() As DesignerActionItemCollection
        Dim returnValue As DesignerActionItemCollection = New DesignerActionItemCollection()

        returnValue.Add(New DesignerActionHeaderItem(""))
        ' The first argument must equal this class's property name, because the designer locates
        ' the Notes property above by that name.
        returnValue.Add(New DesignerActionPropertyItem( _
            "Notes", "Notes", "", ""))

        Return returnValue

    End Function
End Class
