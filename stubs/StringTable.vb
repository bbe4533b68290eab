' Stand-in for the program's hidden string table, which is not part of these files. It decodes
' nothing: GetString returns a placeholder that names the offset, such as "[4816]", so that every
' message, title and button text shows which hidden string stands there.
Namespace StringTable
    Friend NotInheritable Class Decoder
        Friend Shared Function GetString(offset As Integer) As String
            Return "[" & offset & "]"
        End Function
    End Class
End Namespace
