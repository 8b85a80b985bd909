Option Explicit On 
Option Strict On

Imports System.Xml.Serialization
Imports System.IO
Public Class SerializableData

    Public Sub New()

    End Sub

    ' Save to an XML file
    Public Function Save(ByVal filename As String) As Object

        ' Temporary filename
        Dim tmpfilename As String = filename & ".tmp"

        ' Delete existing temp file
        Dim file As New FileInfo(tmpfilename)
        If file.Exists Then file.Delete()

        ' Save to temp file
        Dim stream As New FileStream(tmpfilename, FileMode.Create)
        Try
            Me.Save(stream)
        Finally
            stream.Close()
        End Try

        ' Copy temp file to target file
        file.CopyTo(filename, True) 'True = overwrite existing file
        ' FileInfo still points at the temp file, so this removes the temp copy. The target is
        ' only overwritten after serialization has finished.
        file.Delete()

        Return Nothing

    End Function

    ' Save to a stream
    Public Function Save(ByVal stream As System.IO.Stream) As Object

        ' The runtime type is used, so a derived class's public members are written. XmlSerializer
        ' needs the public parameterless constructor.
        Dim serializer As New XmlSerializer(Me.GetType)
        serializer.Serialize(stream, Me)

        Return Nothing

    End Function

    ' Load from XML file
    Public Shared Function Load(ByVal filename As String, ByVal newType As System.Type) As Object

        Dim file As New FileInfo(filename)

        ' If the file doesn't exist, simply return a newly 
        ' created object of newType
        If Not file.Exists() Then
            ' A missing file gives a default-constructed object instead of an error.
            Return Activator.CreateInstance(newType)
        End If

        Dim stream As New FileStream(filename, FileMode.Open)
        Dim result As Object
        Try
            result = Load(stream, newType)
        Finally
            stream.Close()
        End Try

        Return result

    End Function
    Public Shared Function Load(ByVal stream As System.IO.Stream, ByVal newType As System.Type) As Object
        Dim serializer As New XmlSerializer(newType)
        Dim obj As Object
        obj = serializer.Deserialize(stream)
        Return obj
    End Function

End Class
