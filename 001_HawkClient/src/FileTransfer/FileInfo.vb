' Holds the metadata for a file transfer: its path, name, size as display text and in bytes, and
' its packet count. FileTransferType marks the direction as send or receive. FileInfo is a
' serializable implementation of IFileInfo that can be built from raw values or copied from any
' other IFileInfo.
Namespace FileTransfer
Public Enum FileTransferType
    FileSend
    FileReceive
End Enum

''' <summary>
''' IFileInfo Interface for File Information of File to be transfered 
''' </summary>
Public Interface IFileInfo
    Property FileName As String
    Property FileNamePath As String
    ''' <summary>
    ''' Size as text, kept apart from FileSizeBytes; nothing here keeps the two in agreement.
    ''' </summary>
    Property FileSize As String
    ''' <summary>
    ''' Stored exactly as supplied and never derived from FileSizeBytes here.
    ''' </summary>
    Property NoOfPackets() As Integer
    Property FileSizeBytes As Long
End Interface

''' <summary>
''' FileInfo Class Implements IFileInfo Interface.
''' </summary>
<Serializable()> _
Public Class FileInfo
    Implements IFileInfo
    'Implementing File Info Interface
    Public Property FileName As String Implements IFileInfo.FileName
    Public Property FileNamePath As String Implements IFileInfo.FileNamePath
    Public Property FileSize As String Implements IFileInfo.FileSize
    Public Property FileSizeBytes As Long Implements IFileInfo.FileSizeBytes
    Public Property NoOfPackets() As Integer Implements IFileInfo.NoOfPackets
    'Parameterized Constructor
    Public Sub New(FNamePath As String, FName As String, FSize As String, FSizeBytes As Long, Packets As Integer)
        FileName = FName
        FileNamePath = FNamePath
        FileSize = FSize
        FileSizeBytes = FSizeBytes
        NoOfPackets = Packets
    End Sub
    ''' <summary>
    ''' Copies all five values from another IFileInfo, so Finfo must not be Nothing.
    ''' </summary>
    Public Sub New(Finfo As IFileInfo)
        FileName = Finfo.FileName
        FileNamePath = Finfo.FileNamePath
        FileSize = Finfo.FileSize
        FileSizeBytes = Finfo.FileSizeBytes
        NoOfPackets = Finfo.NoOfPackets
    End Sub
    Public Overrides Function ToString() As String
        ' Throws if FileName is Nothing, because ToString is called on it.
        Return String.Format("{0} File Info ", FileName.ToString())
    End Function
End Class
End Namespace
