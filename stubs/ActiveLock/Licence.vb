' Stand-in for the ActiveLock licensing library, which no package registry serves. It holds
' only the members that FilesLock calls, and it refuses every key: no licence can be had here.
Public Class Licence

    Private ReadOnly softwareName As String

    Public Sub New(ByVal softwareName As String)
        Me.softwareName = softwareName
    End Sub

    ''' <summary>
    ''' Validates a licence key for the software named at construction. This stand-in has no
    ''' licence server and no key list, so it refuses every key by throwing.
    ''' </summary>
    Public Sub Validate(ByVal licenceKey As String)
        Throw New UnauthorizedAccessException("No licence for " & softwareName & ": the stand-in refuses every key.")
    End Sub

End Class
