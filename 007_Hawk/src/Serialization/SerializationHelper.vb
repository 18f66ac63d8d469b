Imports System.Runtime.Serialization.Formatters.Binary
Namespace Serialization
Public Class SerializationHelper
    ''' <summary>
    ''' Serialize an object into an IO stream
    ''' </summary>
    ''' <returns>Array of bytes containing the serialized object</returns>
    ''' <example>All object must be tagged "serializable"</example>
    Public Shared Function Serialize(ByVal item As Object) As Byte()
        Dim stream As New IO.MemoryStream
        Dim formatter As New BinaryFormatter
        formatter.Serialize(stream, item)
        stream.Flush()
        Return stream.ToArray
    End Function

    ''' <summary>
    ''' Deserialize a byte array to an object
    ''' </summary>
    Public Shared Function DeSerialize(ByVal data() As Byte) As Object
        Dim stream As New IO.MemoryStream(data)
        Dim formatter As New BinaryFormatter
        stream.Position = 0
        Return formatter.Deserialize(stream)
    End Function
End Class
End Namespace
