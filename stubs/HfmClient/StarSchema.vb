Option Strict Off
Option Explicit On

Imports System.Globalization

' Stand-in for the HFM Extended Analytics library: pushes the stored cells of a member selection,
' on a background thread, into the star schema of a DSN, whose fact table is the delimited text
' file <PREFIX>_FACT in the folder that the server file gives the DSN.

Namespace HSVSTARSCHEMAACMLib
    Public Enum HPPROGRESSSTATES
        ST_PS_INQUEUE_WAITING
        ST_PS_INQUEUE_QUEUED
        ST_PS_EXP_INIT
        ST_PS_EXP_META
        ST_PS_EXP_DATA
        ST_PS_COMPLETE
        ST_PS_ERROR
        ST_PS_CANCELLED
    End Enum

    Public Enum SS_PUSH_OPTIONS
        SS_PUSH_ACM
    End Enum

    Public Enum EA_EXTRACT_TYPE_FLAGS
        EA_PUSH_VIEW_ONLY
    End Enum

    Public Class HsvStarSchemaACM
        Private session As HSVSESSIONLib.HsvSession
        Private ReadOnly taskLock As New Object
        Private state As HPPROGRESSSTATES = HPPROGRESSSTATES.ST_PS_INQUEUE_WAITING
        Private numRecords, numCompleted As Double
        Private errorCode As Integer

        Public Sub SetSession(session As HSVSESSIONLib.HsvSession)
            session.EnsureOpen()
            Me.session = session
        End Sub

        ''' <summary>Starts the push of every stored cell inside the selection, once for each view chosen;
        ''' the entity parents name the parent written beside each entity. An unknown DSN is an error here.</summary>
        Public Sub CreateStarSchema(dsn As String, prefix As String, pushType As SS_PUSH_OPTIONS, extractType As EA_EXTRACT_TYPE_FLAGS,
                                    excludeDynamicAccounts As Boolean, scenarios As Object, years As Object, periods As Object,
                                    views As Object, entities As Object, entityParents As Object, values As Object, accounts As Object,
                                    icps As Object, custom1 As Object, custom2 As Object, custom3 As Object, custom4 As Object)
            session.EnsureOpen()
            ' Here the DSN only names a folder taken from server.xml, and the fact table is a
            ' semicolon-delimited text file in that folder. Extended Analytics instead writes the
            ' star schema into tables of the relational database that the ODBC data source points
            ' to.
            Dim file = IO.Path.Combine(Server.DsnFolder(dsn), prefix & "_FACT")
            Dim app = session.App
            Dim selection = {scenarios, years, periods, views, entities, values, accounts, icps, custom1, custom2, custom3, custom4}.Select(
                AddressOf Server.IdList).ToList()
            Dim parents = Server.IdList(entityParents)
            Dim rows = (From c In app.Cells
                        Where Enumerable.Range(0, 12).All(Function(d) d = 3 OrElse selection(d).Contains(c.Ids(d)))
                        From v In selection(3)
                        Let view = app.Label(3, v)
                        Let parent = parents(selection(4).IndexOf(c.Ids(4)))
                        Select String.Join(";", app.Labels(c, view).Concat(
                            {If(parent < 0, "", app.Label(4, parent)), app.ViewAmount(c, view).ToString(CultureInfo.InvariantCulture)}))).ToList()
            SyncLock taskLock
                state = HPPROGRESSSTATES.ST_PS_INQUEUE_QUEUED
                numRecords = 0
                numCompleted = 0
                errorCode = 0
            End SyncLock
            Dim task As New Threading.Thread(Sub() Push(file, rows)) With {.IsBackground = True}
            task.Start()
        End Sub

        Private Sub Push(file As String, rows As List(Of String))
            Try
                If Not MoveTo(HPPROGRESSSTATES.ST_PS_EXP_INIT, 0) OrElse Not MoveTo(HPPROGRESSSTATES.ST_PS_EXP_META, 0) Then Return
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
                Using writer As New IO.StreamWriter(file)
                    writer.WriteLine("Scenario;Year;Period;View;Entity;Value;Account;ICP;Custom1;Custom2;Custom3;Custom4;Parent;Amount")
                    If Not MoveTo(HPPROGRESSSTATES.ST_PS_EXP_DATA, rows.Count) Then Return
                    For Each row In rows
                        writer.WriteLine(row)
                        writer.Flush()
                        SyncLock taskLock
                            If state = HPPROGRESSSTATES.ST_PS_CANCELLED Then Return
                            numCompleted += 1
                        End SyncLock
                        ' This pause of taskStepMs milliseconds per row, like the one in MoveTo,
                        ' exists only in this stub so that a caller polling progress sees
                        ' intermediate counts. The real push has no such fixed delay.
                        Threading.Thread.Sleep(Server.TaskStepMs)
                    Next
                End Using
                MoveTo(HPPROGRESSSTATES.ST_PS_COMPLETE, rows.Count)
            Catch ex As Exception
                SyncLock taskLock
                    state = HPPROGRESSSTATES.ST_PS_ERROR
                    errorCode = ex.HResult
                End SyncLock
            End Try
        End Sub

        ''' <summary>Moves the task on unless it was cancelled, then waits one step; False when cancelled.</summary>
        Private Function MoveTo(nextState As HPPROGRESSSTATES, records As Double) As Boolean
            SyncLock taskLock
                If state = HPPROGRESSSTATES.ST_PS_CANCELLED Then Return False
                state = nextState
                numRecords = records
            End SyncLock
            If nextState <> HPPROGRESSSTATES.ST_PS_COMPLETE Then Threading.Thread.Sleep(Server.TaskStepMs)
            Return True
        End Function

        Public Sub GetAsynchronousTaskStatus(ByRef currentTask As Integer, ByRef numRecords As Double, ByRef numCompletedRecords As Double,
                                             ByRef isRunning As Boolean, ByRef errorCode As Integer)
            SyncLock taskLock
                currentTask = state
                numRecords = Me.numRecords
                numCompletedRecords = numCompleted
                isRunning = state < HPPROGRESSSTATES.ST_PS_COMPLETE
                errorCode = Me.errorCode
            End SyncLock
        End Sub

        ''' <summary>Stops the running task, which then reads cancelled.</summary>
        Public Sub QuitAsynchronousTask()
            SyncLock taskLock
                If state < HPPROGRESSSTATES.ST_PS_COMPLETE Then state = HPPROGRESSSTATES.ST_PS_CANCELLED
            End SyncLock
        End Sub
    End Class
End Namespace
