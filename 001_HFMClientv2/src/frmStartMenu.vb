Imports HSXCLIENTLib
Imports HSXCLIENTUILib
Imports HSXSERVERLib
Imports HSVSYSTEMINFOLib

Public Class frmStartMenu
    Dim sDSNs As String
    Dim i As Integer

    Private Sub btnLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogon.Click
        ' Each logon replaces the shared client and client UI objects.
        oClient = New HsxClient
        'Setup the Client UI
        oClientUI = New HsxClientUI
        'Initialize the Client UI and pass to it the API Client
        With oClientUI
            .Initialize(oClient)
            If .Logon(False) Then
                MsgBox("User clicked Logon")
            Else
                MsgBox("User Logon Aborted.")
            End If
        End With
    End Sub

    Private Sub btnOpenApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenApp.Click
        If oClientUI IsNot Nothing AndAlso oClientUI.OpenApplication(oServer, oSession, sServer, sProduct, sApplication) Then
            MsgBox("Application : " & sApplication & " opened on server " & sServer & "!")
        Else
            MsgBox("Application failed to open")
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without an opened application, because oSession comes from OpenApplication.
    ''' </summary>
    Private Sub btnLogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoff.Click
        If oSession Is Nothing Then Exit Sub
        'Grab a system info object from the session.
        oSystemInfo = oSession.SystemInfo
        oSystemInfo.GetUserName(sUserName)
        Dim iUserID As Integer
        ' The activity user ID is looked up from the session's user name and then passed to
        ' KillUsers.
        oSystemInfo.GetActivityUserID(sUserName, iUserID)
        oSystemInfo.KillUsers(1, "", 0, iUserID, 1, 0)
        'clean up memory objects we used
        oSystemInfo = Nothing
        oSession = Nothing
        oServer = Nothing
    End Sub

    Private Sub btnExtractMetadata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtractMetadata.Click
        Dim myfrmExtractMeta As New frmExtractMetadata
        myfrmExtractMeta.ShowDialog()
        myfrmExtractMeta = Nothing
    End Sub


    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        MsgBox("You don't need help..... yet!")
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub btnLogonV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogonV2.Click
        oClient = New HsxClient
        'Setup the Client UI
        oClientUI = New HsxClientUI
        'Initialize the Client UI and pass to it the API Client
        With oClientUI
            .Initialize(oClient)
            ' The checked state of Options > Use Windows User decides the logon mode here. The
            ' original Log On always passes False.
            If .Logon(mnuWindowsUser.Checked) Then
                MsgBox("User clicked Logon")
            Else
                MsgBox("User Logon Aborted.")
            End If
        End With
    End Sub

    Private Sub btnOpenAppV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAppV2.Click
        ' Fails without a prior Log On, since oClientUI is only assigned in the logon handlers. On
        ' success oServer, oSession, sServer, sProduct and sApplication are filled by reference.
        If oClientUI IsNot Nothing AndAlso oClientUI.OpenApplication(oServer, oSession, sServer, sProduct, sApplication) Then
            ' For example, server "SRV1" and application "Comma" give "SRV1\Comma - Oracle
            ' Hyperion Financial Management, Fission Edition".
            Me.Text = sServer & "\" & sApplication & " - Oracle Hyperion Financial Management, Fission Edition"

            oSystemInfo = oSession.SystemInfo
            oSystemInfo.GetUserName(sUserName)
            oSecurity = oSession.Security
            oSecurity.IsApplicationAdministrator(boolIsAppAdmin)
            tsLabelUserName.Text = "Connected User : " & sUserName
            ' The Else branch matters: opening a second application as a non-admin must hide
            ' buttons that an earlier admin session showed.
            If boolIsAppAdmin Then
                tsLabelUserName.Text += " [App Admin]"
                btnServerInfo.Visible = True
                btnDataMultiExtract.Visible = True
            Else
                btnServerInfo.Visible = False
                btnDataMultiExtract.Visible = False
            End If
        Else
            MsgBox("Application failed to open")
        End If
    End Sub

    ''' <summary>
    ''' Besides ending the session, this puts the form back to its disconnected state. The
    ''' admin-only buttons are hidden here so they don't stay visible after logoff.
    ''' </summary>
    Private Sub btnLogoffV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoffV2.Click
        ' Without an opened application there is no session to end, only the form to reset.
        If oSession IsNot Nothing Then
            'Grab a system info object from the session.
            oSystemInfo = oSession.SystemInfo
            oSystemInfo.GetUserName(sUserName)
            Dim iUserID As Integer
            oSystemInfo.GetActivityUserID(sUserName, iUserID)
            oSystemInfo.KillUsers(True, "", False, iUserID, True, 0)
        End If
        'clean up memory objects we used
        oSystemInfo = Nothing
        oSession = Nothing
        oServer = Nothing
        Me.Text = "Oracle Hyperion Financial Management, Fission Edition"
        tsLabelUserName.Text = "Disconnected"
        btnServerInfo.Visible = False
        btnDataMultiExtract.Visible = False
    End Sub

    Private Sub sstripBottom_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles sstripBottom.ItemClicked

    End Sub

    Private Sub btnExtractMetadataV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtractMetadataV2.Click
        MsgBox("This has not been implemented yet, check my blog for updates!")
    End Sub

    Private Sub btnServerInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServerInfo.Click
        Dim oSystemInfoForm As New frmSystemInfo
        oSystemInfoForm.ShowDialog()
        oSystemInfoForm = Nothing

    End Sub


    Private Sub btnDataMultiExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataMultiExtract.Click
        Dim frmADVEx As New frmAdvExport
        frmADVEx.ShowDialog()
        frmADVEx = Nothing
    End Sub

End Class
