Public Class Key
    Inherits SerializableData

    ' This class holds one licence, as shown in the form

    Public ProgramName As String
    Public VersionNumber As String
    Public LicenceNumber As String
    Public ActivatingDate As String
    Public ProductKey As String

End Class
