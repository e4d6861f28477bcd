' Stand-in for the NDde library (DDE is Windows-only and NDde is not served by NuGet).
' A DDE server is played by a text file named after its service (RSS.txt) in the folder that
' DDE_SERVER_DIR names (the program's folder when unset): one line a value, topic TAB item TAB value.
Imports System.ComponentModel
Imports System.IO
Imports System.Text

Namespace NDde
    Public Class DdeException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace

Namespace NDde.Client
    Public Class DdeAdviseEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As String
        Public ReadOnly Property Data As Byte()
        Public Sub New(item As String, data As Byte())
            Me.Item = item
            Me.Data = data
        End Sub
    End Class

    Public Class DdeClient
        Implements IDisposable

        Private ReadOnly service As String
        Private ReadOnly synchronizingObject As ISynchronizeInvoke
        Private ReadOnly advised As New Dictionary(Of String, String)
        Private watcher As Threading.Timer

        Public ReadOnly Property Topic As String
        Public Event Advise As EventHandler(Of DdeAdviseEventArgs)

        Public Sub New(service As String, topic As String)
            Me.New(service, topic, Nothing)
        End Sub

        Public Sub New(service As String, topic As String, synchronizingObject As ISynchronizeInvoke)
            Me.service = service
            Me.Topic = topic
            Me.synchronizingObject = synchronizingObject
        End Sub

        Private ReadOnly Property ServerFile As String
            Get
                Dim folder = Environment.GetEnvironmentVariable("DDE_SERVER_DIR")
                If String.IsNullOrEmpty(folder) Then folder = AppDomain.CurrentDomain.BaseDirectory
                Return Path.Combine(folder, service & ".txt")
            End Get
        End Property

        Public Sub Connect()
            If Not File.Exists(ServerFile) Then
                Throw New DdeException("The client failed to connect to """ & service & "|" & Topic & """. Make sure the server application is running and that it supports the specified service name and topic name pair.")
            End If
        End Sub

        ' The server's current value of an item of this topic, or Nothing when it holds none.
        Private Function Lookup(item As String) As String
            Dim lines As String()
            Try
                lines = File.ReadAllLines(ServerFile, Encoding.UTF8)
            Catch ex As IOException
                Return Nothing
            End Try
            For Each line In lines
                Dim fields = line.Split(ControlChars.Tab)
                If fields.Length >= 3 AndAlso fields(0) = Topic AndAlso fields(1) = item Then Return fields(2)
            Next
            Return Nothing
        End Function

        Private Shared Function AsText(value As String) As Byte()
            Return Encoding.Default.GetBytes(value & ControlChars.NullChar)
        End Function

        ''' <summary>
        ''' Format and timeout are ignored and the value always comes back as null-terminated text,
        ''' where NDde throws a DdeException when the server does not answer within the timeout.
        ''' </summary>
        Public Function Request(item As String, format As Integer, timeout As Integer) As Byte()
            Connect()
            Dim value = Lookup(item)
            If value Is Nothing Then Throw New DdeException("The client failed to request """ & Topic & "|" & item & """.")
            Return AsText(value)
        End Function

        ''' <summary>
        ''' Hot, format and timeout are ignored, and changes are found by reading the file once a
        ''' second, where a DDE server sends them itself as they happen.
        ''' </summary>
        Public Sub StartAdvise(item As String, format As Integer, hot As Boolean, timeout As Integer)
            Connect()
            Dim value = Lookup(item)
            SyncLock advised
                advised(item) = value
            End SyncLock
            If value IsNot Nothing Then OnAdvise(item, value)
            If watcher Is Nothing Then watcher = New Threading.Timer(AddressOf Watch, Nothing, 1000, 1000)
        End Sub

        ' Delivers each advised item again whenever its value in the server file changes.
        Private Sub Watch(state As Object)
            Dim changed As New List(Of KeyValuePair(Of String, String))
            SyncLock advised
                For Each item In advised.Keys.ToList()
                    Dim value = Lookup(item)
                    If value IsNot Nothing AndAlso value <> advised(item) Then
                        advised(item) = value
                        changed.Add(New KeyValuePair(Of String, String)(item, value))
                    End If
                Next
            End SyncLock
            For Each change In changed
                If synchronizingObject Is Nothing Then
                    OnAdvise(change.Key, change.Value)
                Else
                    Try
                        synchronizingObject.BeginInvoke(New Action(Of String, String)(AddressOf OnAdvise), New Object() {change.Key, change.Value})
                    Catch ex As InvalidOperationException
                        ' The synchronizing object is gone (a closed window): nobody is left to tell.
                    End Try
                End If
            Next
        End Sub

        Private Sub OnAdvise(item As String, value As String)
            RaiseEvent Advise(Me, New DdeAdviseEventArgs(item, AsText(value)))
        End Sub

        ''' <summary>
        ''' Only stops the timer, unlike NDde's Dispose, which also ends the conversation with the
        ''' server.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If watcher IsNot Nothing Then watcher.Dispose()
            watcher = Nothing
        End Sub
    End Class
End Namespace
