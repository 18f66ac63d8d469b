Imports System.IO

Namespace History
''' <summary>
''' Chat and status history, kept as DataSet XML in one file in the user's application-data
''' folder, so it survives a restart.
''' </summary>
Public Class DataRepository
    Private Shared ReadOnly HistoryLock As New Object

    Private Shared ReadOnly Property HistoryFile As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Hawk", "History.xml")
        End Get
    End Property

    ''' <summary>
    ''' Records one chat or buzz line.
    ''' </summary>
    Public Sub LogHistory(ByVal SessionID As String, ByVal From As String, ByVal [To] As String, ByVal Message As String, ByVal Time As DateTime)
        AddRow("Conversation", SessionID, From, [To], Message, Time)
    End Sub

    ''' <summary>
    ''' Records a colleague's sign-in, sign-out or status change.
    ''' </summary>
    Public Sub LogStatus(ByVal DisplayName As String, ByVal MachineName As String, ByVal Status As String, ByVal Time As DateTime)
        AddRow("Status", DisplayName, MachineName, Status, Time)
    End Sub

    Public ReadOnly Property ConversationDataSet As DataTable
        Get
            Return Load().Tables("Conversation")
        End Get
    End Property

    Public ReadOnly Property StatusDataSet As DataTable
        Get
            Return Load().Tables("Status")
        End Get
    End Property

    Private Sub AddRow(ByVal Table As String, ByVal ParamArray Values() As Object)
        SyncLock HistoryLock
            Dim History As DataSet = Load()
            History.Tables(Table).Rows.Add(Values)
            Directory.CreateDirectory(Path.GetDirectoryName(HistoryFile))
            History.WriteXml(HistoryFile)
        End SyncLock
    End Sub

    Private Function Load() As DataSet
        Dim History As New DataSet("History")
        With History.Tables.Add("Conversation").Columns
            .Add("SessionID")
            .Add("From")
            .Add("To")
            .Add("Message")
            .Add("Time", GetType(DateTime))
        End With
        With History.Tables.Add("Status").Columns
            .Add("DisplayName")
            .Add("MachineName")
            .Add("Status")
            .Add("Time", GetType(DateTime))
        End With
        SyncLock HistoryLock
            If File.Exists(HistoryFile) Then History.ReadXml(HistoryFile, XmlReadMode.IgnoreSchema)
        End SyncLock
        Return History
    End Function
End Class
End Namespace
