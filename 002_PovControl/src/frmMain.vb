Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmMain
	Inherits System.Windows.Forms.Form

	' HSX Client UI object
	Private oClientUI As HSXCLIENTUILib.HsxClientUI
	' HSX Client object
	Private oClient As New HSXCLIENTLib.HsxClient
	' HSX session object
	Public oSession As HSVSESSIONLib.HsvSession
	' HSX server object 
	Public oServer As HSXSERVERLib.HsxServer
	' The STAR Schema Utilty ACM
	Public oStarSchema As HSVSTARSCHEMAACMLib.HsvStarSchemaACM

	''' <summary>
	''' End stops the process at once, without the usual form closing events.
	''' </summary>
	Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click

		'End the script
		End

	End Sub


	Private Sub cmdGo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGo.Click

		On Error GoTo cmdGoErr

		Dim lCount As Integer
		' Only slots 0 to 11 are filled here and passed on, one for each dimension enabled in
		' frmMain_Load.
		Dim vPOV(12) As Object
		Dim vEntityParents As Object
		Dim dbName As String

		Dim vParents As Object

		' Retrieve the selected dimension member values
		vEntityParents = Nothing
		vParents = Nothing

		lCount = 0

        Do

            oFormPOV.SelectDimension(lCount)
            If lCount = 4 Then
                ' Only dimension 4 keeps its third output, as vEntityParents, which is passed to
                ' CreateStarSchema straight after vPOV(4); for the other dimensions that output
                ' goes into vParents.
                oFormPOV.GetCheckedItems(lCount, vPOV(lCount), vEntityParents)
            Else
                oFormPOV.GetCheckedItems(lCount, vPOV(lCount), vParents)
            End If

            ' A dimension with no checked members leaves its slot as Nothing, so the extract stops
            ' before the DSN and prefix are looked at.
            If IsNothing(vPOV(lCount)) Then
                MsgBox("You must select at least one member from each dimension!")
                Exit Sub
            End If

            lCount = lCount + 1

        Loop While lCount <= 11
        dbName = cboDSNs.Text
		' The combo box allows typing, so any non-empty text is accepted as the DSN name.
		If Len(dbName) < 1 Then
			MsgBox("You must select a valid DSN to store the extract in!")
			Exit Sub
        End If
        ' Check to see that a Data Table Prefix was chosen
        If Len(txtPrefix.Text) < 1 Then
            ' Only an empty prefix is rejected at this point.
            MsgBox("You must enter a valid Data Table Prefix that cannot be longer than 10 characters and must start with an ASCII character!")
            Exit Sub
        End If


        oStarSchema.CreateStarSchema(dbName, txtPrefix.Text, HSVSTARSCHEMAACMLib.SS_PUSH_OPTIONS.SS_PUSH_ACM, HSVSTARSCHEMAACMLib.EA_EXTRACT_TYPE_FLAGS.EA_PUSH_VIEW_ONLY, True, vPOV(0), vPOV(1), vPOV(2), vPOV(3), vPOV(4), vEntityParents, vPOV(5), vPOV(6), vPOV(7), vPOV(8), vPOV(9), vPOV(10), vPOV(11))

		' The progress form opens only after CreateStarSchema returns; if it raises an error,
		' control jumps to cmdGoErr instead.
		frmProgress.Show()

		Exit Sub

cmdGoErr:

		Dim strError As String

		strError = "An error occurred while trying to start the HFM Extended Analytics Extract!" & vbCrLf & vbCrLf & "Error: " & Err.Description & vbCrLf & "Number: " & Err.Number

		MsgBox(strError)


	End Sub

	''' <summary>
	''' Logon failure, a failed open and any error all end the process.
	''' </summary>
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


		On Error GoTo frmMainErr

		Dim lDim As Integer

		' server, product and application that OpenApplication opens
		Dim strServer As String = Nothing
		Dim strProduct As String = Nothing
		Dim strApplication As String = Nothing
		' results of calls
		Dim bResult As Boolean
		Dim vName As Object
		Dim lUbound, lLbound As Integer
		Dim strError As String

		' Show wait cursor, Blocking HSX events starts
		System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
		' create the client, assign UI and session
		oClient = New HSXCLIENTLib.HsxClient
		oClientUI = New HSXCLIENTUILib.HsxClientUI
		oClientUI.Initialize(oClient)

        ' Display logon screen
        If (oClientUI.Logon(False)) Then
            Refresh()

            ' user cancelled out of the login screen otherwise we proceed
            ' open the application
            bResult = oClientUI.OpenApplication(oServer, oSession, strServer, strProduct, strApplication)
            If (bResult) Then
                ' initialize the form POV
                For lDim = 0 To 11
                    oFormPOV.EnableDimension(lDim, True)
                    oFormPOV.ShowCheckBoxes(lDim, True)
                Next


                oFormPOV.Initialize(oSession)

                Refresh()

                ' Create the Star Schema Utility ACM
                oStarSchema = oSession.CreateObject("Hyperion.HsvStarSchemaACM")


                If (oStarSchema Is Nothing) Then
                    MsgBox("Unable to create the Extended Analytics Interface!")
                    ' no recovery
                    End
                End If

                ' set the Session we'll be using right now
                oStarSchema.SetSession(oSession)

                ' Set the Default Schema Prefix Name 
                txtPrefix.Text = strApplication

                ' Get a list of the DSNs 
                vName = oServer.EnumRegisteredDSNs()
                ' The DSN array's bounds are read rather than assumed to start at 0.
                lLbound = LBound(vName)
                lUbound = UBound(vName)
                For lDim = lLbound To lUbound
                    cboDSNs.Items.Add(vName(lDim))
                Next lDim

                ' Place the first DSN name in the combo box
                If cboDSNs.Items.Count > 0 Then
                    cboDSNs.Text = VB6.GetItemString(cboDSNs, 0)
                End If

                ' show normal cursor, Blocking HSX events ends
                System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Else
                MsgBox("Could not open the application")
                End
            End If
        Else
            MsgBox("Logon failed")
            End
        End If

        ' This line runs only on the success path; the error handler resets the cursor itself
        ' before ending.
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

        Exit Sub

frmMainErr:


        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        strError = "An error occurred while trying to connect to the HFM Application!" & vbCrLf & vbCrLf & "Error: " & Err.Description & vbCrLf & "Number: " & Err.Number

        MsgBox(strError)

        End

    End Sub

End Class
