' Shows the progress of an asynchronous export run by frmMain.oStarSchema, polling it twice a
' second for state, record counts and an error code, and showing these in a label, counters and a
' progress bar. The g_bStillRunning flag is set on load and cleared when a tick sees the complete
' or error state. That flag decides whether the button asks to cancel the task or just hides the
' window.
Option Strict Off
Option Explicit On
Friend Class frmProgress
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Read by the close handler to choose between cancel and hide, and by each tick to set the
	''' button caption.
	''' </summary>
	Dim g_bStillRunning As Boolean
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		
		On Error GoTo ErrorHandler
		
		' While running, the timer is stopped before the task is quit, so no later tick polls a
		' task that is being cancelled.
		If g_bStillRunning Then
			If MsgBox("Are you sure that you want to cancel the processing?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				Timer1.Enabled = False
				frmMain.oStarSchema.QuitAsynchronousTask()
				Me.Hide()
			End If
		Else
			Me.Hide()
		End If
		
		Exit Sub
' The window stays visible here, because any error comes before Hide.
ErrorHandler: 
		Dim sErr As String
		sErr = "An error occurred while trying to quit the asynchronous task!" & vbNewLine & vbNewLine
		sErr = sErr & "Error: " & Err.Description & vbNewLine & "Number: " & CStr(Err.Number)
		MsgBox(sErr)
		
	End Sub
	
	Private Sub frmProgress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error GoTo ErrorHandler
		
		' This is set before the timer starts, so the first tick already sees a running task.
		g_bStillRunning = True
		
		'2 times a second
		Timer1.Interval = 500
		Timer1.Enabled = True
		
		Exit Sub
ErrorHandler: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Dim sErr As String
		sErr = "An error occurred while trying to initialize the progress window!" & vbNewLine & vbNewLine
		sErr = sErr & "Error: " & Err.Description & vbNewLine & "Number: " & CStr(Err.Number)
		MsgBox(sErr)
		
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		
		Dim lRecCount As Double
		Dim lCurRecProcessed As Double
		Dim lErrorCode As Integer
		Dim lCurrentState As Integer
		Dim bIsRunning As Boolean
		
		On Error GoTo ErrorHandler
		
		' The five values used below come only from this call, because nothing else assigns them
		' first.
		frmMain.oStarSchema.GetAsynchronousTaskStatus(lCurrentState, lRecCount, lCurRecProcessed, bIsRunning, lErrorCode)
		
		' reset the progress bar
		wndProgress.Min = 0
		' Min and Max are set before Value so the value is applied against the current range. The bar
		' refuses a Max that is not above Min, so with no records yet it keeps its current range.
		If lRecCount > 0 Then wndProgress.Max = lRecCount
		
		wndProgress.Value = lCurRecProcessed
		
		'update task status
		Select Case lCurrentState
			
			Case HPPROGRESSSTATES.ST_PS_CANCELLED
				lblTask.Text = "Export cancelled."
				
			Case HPPROGRESSSTATES.ST_PS_INQUEUE_WAITING
				lblTask.Text = "Waiting to be queued..."
				
			Case HPPROGRESSSTATES.ST_PS_INQUEUE_QUEUED
				lblTask.Text = "Task is queued..."
				
			Case HPPROGRESSSTATES.ST_PS_EXP_INIT
				lblTask.Text = "Initializing..."
				
			Case HPPROGRESSSTATES.ST_PS_EXP_META
				lblTask.Text = "Exporting Metadata..."
				
			Case HPPROGRESSSTATES.ST_PS_EXP_DATA
				lblTask.Text = "Exporting Data..."
				
			Case HPPROGRESSSTATES.ST_PS_COMPLETE
				lblTask.Text = "Export Complete."
				' Forces the bar and counter to the total, e.g. 950 of 1000 becomes 1000 of 1000.
				' Stopping the timer makes this the last update.
				wndProgress.Value = lRecCount
				g_bStillRunning = False
				Timer1.Enabled = False
				lCurRecProcessed = lRecCount
				
			' Ends like completion, but adds the task's error code to the status text.
			Case HPPROGRESSSTATES.ST_PS_ERROR
				lblTask.Text = "Export Completed with Errors." & " Error number: " & CStr(lErrorCode)
				wndProgress.Value = lRecCount
				g_bStillRunning = False
				Timer1.Enabled = False
				lCurRecProcessed = lRecCount
				
			' Unknown states leave the timer running, so polling goes on.
			Case Else
				lblTask.Text = "Unknown Processing State."
		End Select
		
		' Str puts a leading space before non-negative numbers, e.g. 1000 shows as " 1000".
		lblTotalRecords.Text = Str(lRecCount)
		lblCurRecord.Text = Str(lCurRecProcessed)
		
		If g_bStillRunning Then
			cmdClose.Text = "Cancel"
		Else
			cmdClose.Text = "Close"
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Exit Sub
ErrorHandler: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Dim sErr As String
		sErr = "An error occurred during the timer process!" & vbNewLine & vbNewLine
		sErr = sErr & "Error: " & Err.Description & vbNewLine & "Number: " & CStr(Err.Number)
		MsgBox(sErr)
		
	End Sub
End Class
