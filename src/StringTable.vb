''' <summary>
''' Names of the program's resources. The code asks for each name by its number, and every resource
''' is named by that number's text.
''' </summary>
Friend NotInheritable Class StringTable

    Friend Shared Function bxo(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
