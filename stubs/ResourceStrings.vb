' Stand-in for Helpers.ResourceStrings, the module that reads the program's hidden strings.
' It decodes nothing and holds no text: it gives back the number it is asked for, as text.
Namespace Helpers
    Public Module ResourceStrings
        Public Function ReadEncodedString(ByVal number As Integer) As String
            Return number.ToString()
        End Function
    End Module
End Namespace
