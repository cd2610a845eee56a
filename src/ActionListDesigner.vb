' A Windows Forms designer for an image button that gives it one smart-tag action list, built on
' first request.
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Friend NotInheritable Class ActionListDesigner
	Inherits ControlDesigner

	Private ReadOnly Property Button() As ImageButton
		Get
			' CType throws an InvalidCastException if the designed control is not an ImageButton.
			Return CType(Me.Control, ImageButton)
		End Get
	End Property

	Dim _actionLists As DesignerActionListCollection

	Public Overrides ReadOnly Property ActionLists() As System.ComponentModel.Design.DesignerActionListCollection
		Get
			' The list is created once and cached, so later calls return the same collection.
			If (Me._actionLists Is Nothing) Then
				Me._actionLists = New DesignerActionListCollection
				Me._actionLists.Add(New ComponentActions(Component))
			End If

			Return Me._actionLists
		End Get
	End Property

End Class
