Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms

''' <summary>
''' Does a forms designer's part for ImageButton's smart tag with the framework's DesignSurface: puts
''' an ImageButton on a design surface, asks the host for its designer, lists the smart tag's items,
''' then sets and reads Notes through them.
''' </summary>
Module Program

    Sub Main()
        Using surface As New DesignSurface(GetType(Form))
            Dim host = CType(surface.GetService(GetType(IDesignerHost)), IDesignerHost)
            Dim changes = CType(surface.GetService(GetType(IComponentChangeService)), IComponentChangeService)
            AddHandler changes.ComponentChanged, Sub(sender, e) Console.WriteLine("The designer recorded a change of " & e.Member.Name)

            Dim button = host.CreateComponent(Type.GetType("ImageButton, ScoopTheWeb", True), "ImageButton1")
            Dim designer = CType(host.GetDesigner(button), ComponentDesigner)
            Console.WriteLine("Designer: " & designer.GetType().Name)
            For Each list As DesignerActionList In designer.ActionLists
                For Each item As DesignerActionItem In list.GetSortedActionItems()
                    Console.WriteLine(item.GetType().Name & ": """ & item.DisplayName & """")
                Next
                Dim notes = TypeDescriptor.GetProperties(list)("Notes")
                notes.SetValue(list, "Opens the saved page")
                Console.WriteLine("Notes: " & CStr(notes.GetValue(list)))
            Next
        End Using
    End Sub

End Module
