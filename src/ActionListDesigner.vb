Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Friend NotInheritable Class ActionListDesigner
	Inherits ControlDesigner

	Private ReadOnly Property Button() As ImageButton
		Get
			Return CType(Me.Control, ImageButton)
		End Get
	End Property

	Dim _actlists As DesignerActionListCollection

	Public Overrides ReadOnly Property ActionLists() As System.ComponentModel.Design.DesignerActionListCollection
		Get
			' Built on first request and cached, so every later smart-tag request reuses the same
			' action list.
			If (Me._actlists Is Nothing) Then
				Me._actlists = New DesignerActionListCollection
				Me._actlists.Add(New ComponentActions(Component))
			End If

			Return Me._actlists
		End Get
	End Property

End Class
