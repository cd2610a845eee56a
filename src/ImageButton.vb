Imports System.ComponentModel

''' <summary>
''' A picture button. InnerButton fills the control and shows Image; its click is raised as this
''' control's Click, and a form can take it as its AcceptButton or CancelButton.
''' </summary>
<Designer(GetType(ActionListDesigner))>
Friend Class ImageButton
    Inherits UserControl

    Friend WithEvents InnerButton As New Button With {.Dock = DockStyle.Fill, .FlatStyle = FlatStyle.Flat, .BackColor = Color.Transparent}

    Public Sub New()
        InnerButton.FlatAppearance.BorderSize = 0
        Controls.Add(InnerButton)
    End Sub

    Public Property Image() As Image
        Get
            Return InnerButton.Image
        End Get
        Set(ByVal value As Image)
            InnerButton.Image = value
        End Set
    End Property

    ''' <summary>The designer's notes on this button, edited through its smart tag.</summary>
    <DefaultValue("")>
    Public Property Notes() As String = String.Empty

    Private Sub InnerButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InnerButton.Click
        OnClick(e)
    End Sub

End Class
