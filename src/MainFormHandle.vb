' Wraps a reference to the main form, stored once at construction.
Option Strict On

Friend NotInheritable Class MainFormHandle

    Private mainForm As ScoopTheWeb.frmMain

    Public Sub New(ByVal mainForm As ScoopTheWeb.frmMain)
        Me.mainForm = mainForm
    End Sub

End Class
