Option Strict Off
Option Explicit On

' Stand-in for the HFM session of an opened application and the objects it hands on: system info
' (user names and ending sessions), security and the application's metadata labels.

Namespace HSVSESSIONLib
    Public Class HsvSession
        Friend ReadOnly App As ServerApp
        Friend ReadOnly User As ServerUser
        Friend ReadOnly Id As Integer
        Friend Ended As Boolean

        Friend Sub New(app As ServerApp, user As ServerUser)
            Me.App = app
            Me.User = user
            SyncLock Server.Sessions
                Id = Server.Sessions.Count + 1
                Server.Sessions.Add(Me)
            End SyncLock
        End Sub

        ''' <summary>An ended session refuses every further call.</summary>
        Friend Sub EnsureOpen()
            If Ended Then Throw New InvalidOperationException("The session has been ended on the server.")
        End Sub

        Public ReadOnly Property SystemInfo As HSVSYSTEMINFOLib.HsvSystemInfo
            Get
                EnsureOpen()
                Return New HSVSYSTEMINFOLib.HsvSystemInfo(Me)
            End Get
        End Property

        Public ReadOnly Property Security As HSVSECURITYACCESSLib.HsvSecurityAccess
            Get
                EnsureOpen()
                Return New HSVSECURITYACCESSLib.HsvSecurityAccess(Me)
            End Get
        End Property

        Public ReadOnly Property Metadata As HSVMETADATALib.HsvMetadata
            Get
                EnsureOpen()
                Return New HSVMETADATALib.HsvMetadata(App)
            End Get
        End Property

        ''' <summary>A new object of the class of this library that the ProgID's last part names, or Nothing.</summary>
        Public Function CreateObject(progId As String) As Object
            EnsureOpen()
            ' This stub matches only the ProgID's last dot-separated part against public classes
            ' of its own assembly that have a parameterless constructor, and gives Nothing when
            ' none matches. The real session instead creates the registered COM object that the
            ' full ProgID names.
            Dim objectType = GetType(HsvSession).Assembly.GetExportedTypes().FirstOrDefault(
                Function(t) t.Name = progId.Split("."c).Last() AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing)
            If objectType Is Nothing Then Return Nothing
            Return Activator.CreateInstance(objectType)
        End Function
    End Class
End Namespace

Namespace HSVSYSTEMINFOLib
    Public Class HsvSystemInfo
        Private ReadOnly session As HSVSESSIONLib.HsvSession

        Friend Sub New(session As HSVSESSIONLib.HsvSession)
            Me.session = session
        End Sub

        Public Sub GetUserName(ByRef userName As String)
            session.EnsureOpen()
            userName = session.User.Name
        End Sub

        Public Sub GetActivityUserID(userName As String, ByRef activityUserID As Integer)
            session.EnsureOpen()
            activityUserID = Server.Users.First(Function(u) u.Name = userName).Id
        End Sub

        ''' <summary>Ends every session that is on the server (or on all servers), of the user (or of all
        ''' users) and that is the session given (or all sessions).</summary>
        Public Sub KillUsers(allServers As Boolean, serverName As String, allUsers As Boolean, activityUserID As Integer,
                             allSessions As Boolean, activitySessionID As Integer)
            session.EnsureOpen()
            SyncLock Server.Sessions
                For Each s In Server.Sessions
                    If (allServers OrElse serverName = Server.Name) AndAlso (allUsers OrElse s.User.Id = activityUserID) AndAlso
                       (allSessions OrElse s.Id = activitySessionID) Then s.Ended = True
                Next
            End SyncLock
        End Sub
    End Class
End Namespace

Namespace HSVSECURITYACCESSLib
    Public Class HsvSecurityAccess
        Private ReadOnly session As HSVSESSIONLib.HsvSession

        Friend Sub New(session As HSVSESSIONLib.HsvSession)
            Me.session = session
        End Sub

        Public Sub IsApplicationAdministrator(ByRef isAdmin As Boolean)
            session.EnsureOpen()
            isAdmin = session.User.Admin
        End Sub
    End Class
End Namespace

Namespace HSVMETADATALib
    Public Class HsvMetadata
        Private ReadOnly app As ServerApp

        Friend Sub New(app As ServerApp)
            Me.app = app
        End Sub

        Public ReadOnly Property Scenarios As HsvTreeInfo
            Get
                Return New HsvTreeInfo(app, 0)
            End Get
        End Property

        Public ReadOnly Property Years As HsvTreeInfo
            Get
                Return New HsvTreeInfo(app, 1)
            End Get
        End Property
    End Class

    ''' <summary>The members of one dimension.</summary>
    Public Class HsvTreeInfo
        Private ReadOnly app As ServerApp
        Private ReadOnly dimension As Integer

        Friend Sub New(app As ServerApp, dimension As Integer)
            Me.app = app
            Me.dimension = dimension
        End Sub

        Public Sub GetLabel(id As Integer, ByRef label As String)
            label = app.Label(dimension, id)
        End Sub
    End Class
End Namespace
