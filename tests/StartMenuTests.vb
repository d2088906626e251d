Option Strict Off
Option Explicit On

Imports HFMClientv2

''' <summary>
''' Each test gets a new start menu, closed in Dispose. The tests press its V1 and V2 handlers one
''' at a time and answer every dialog through Ui.
''' </summary>
Public Class StartMenuTests
    Implements IDisposable

    Private ReadOnly menu As New frmStartMenu

    Public Sub New()
        menu.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        menu.Close()
    End Sub

    ''' <summary>Logs on with the V2 button and opens the Comma application with the V2 button.</summary>
    Private Sub ConnectV2(user As String)
        Click(menu, "btnLogonV2_Click", Logon(user, user), OK)
        Click(menu, "btnOpenAppV2_Click", Pick("Comma"))
    End Sub

    <Fact>
    Public Sub LogOnAcceptsAListedUserAndReportsCancel()
        ' Seen records the logon dialog's title first and then the message box's text.
        Click(menu, "btnLogon_Click", Logon("admin", "admin"), OK)
        Assert.Equal({"Logon", "User clicked Logon"}, Seen)
        ' Cancelling the logon dialog leads to the aborted message instead.
        Click(menu, "btnLogon_Click", Answer(DialogResult.Cancel), OK)
        Assert.Equal({"Logon", "User Logon Aborted."}, Seen)
    End Sub

    <Fact>
    Public Sub OpenAppNamesTheApplicationAndServerAndLogoffEndsTheSession()
        ' Core holds client state shared across tests. Clearing it makes Open fail before any
        ' picker is shown.
        Core.oClientUI = Nothing
        Click(menu, "btnOpenApp_Click", OK)
        Assert.Equal("Application failed to open", Seen.Single())
        Click(menu, "btnLogon_Click", Logon("admin", "admin"), OK)
        Click(menu, "btnOpenApp_Click", Pick("Comma"), OK)
        Assert.Equal("Application : Comma opened on server CONSOL01!", Seen.Last())
        ' The session is kept so that after logoff it can be shown to throw on use, not merely to
        ' have been dropped from Core.
        Dim session = Core.oSession
        Click(menu, "btnLogoff_Click")
        Assert.Null(Core.oSession)
        Assert.Throws(Of InvalidOperationException)(Function() session.SystemInfo)
        ' A second logoff with no session open must neither throw nor open a window.
        Click(menu, "btnLogoff_Click")
        ' After logoff the picker still appears, and cancelling it reports failure.
        Click(menu, "btnOpenApp_Click", Answer(DialogResult.Cancel), OK)
        Assert.Equal("Application failed to open", Seen.Last())
    End Sub

    <Fact>
    Public Sub OpenAppV2ShowsTheAdminButtonsOnlyToAnAdmin()
        Core.oClientUI = Nothing
        Click(menu, "btnOpenAppV2_Click", OK)
        Assert.Equal("Application failed to open", Seen.Single())
        ConnectV2("admin")
        ' The title becomes server\application followed by more text.
        Assert.StartsWith("CONSOL01\Comma - ", menu.Text)
        Assert.Equal("Connected User : admin [App Admin]", menu.tsLabelUserName.Text)
        Assert.True(menu.btnServerInfo.Visible AndAlso menu.btnDataMultiExtract.Visible)
        ' Reconnecting as a non-admin drops the admin tag and hides both admin-only buttons.
        ConnectV2("analyst")
        Assert.Equal("Connected User : analyst", menu.tsLabelUserName.Text)
        Assert.False(menu.btnServerInfo.Visible OrElse menu.btnDataMultiExtract.Visible)
    End Sub

    <Fact>
    Public Sub LogOnV2AsTheWindowsUserAsksNothing()
        menu.mnuWindowsUser.Checked = True
        ' With the Windows user ticked, no logon dialog appears, only the closing message.
        Click(menu, "btnLogonV2_Click", OK)
        Assert.Equal({"User clicked Logon"}, Seen)
        Click(menu, "btnOpenAppV2_Click", Pick("Fission"))
        Assert.Equal("Connected User : " & Environment.UserName, menu.tsLabelUserName.Text)
    End Sub

    <Fact>
    Public Sub LogoffV2PutsTheFormBackToDisconnected()
        ' The title is kept from before connecting, to check that logoff restores it.
        Dim title = menu.Text
        ConnectV2("admin")
        Dim session = Core.oSession
        Click(menu, "btnLogoffV2_Click")
        Assert.Equal(title, menu.Text)
        Assert.Equal("Disconnected", menu.tsLabelUserName.Text)
        Assert.False(menu.btnServerInfo.Visible OrElse menu.btnDataMultiExtract.Visible)
        Assert.Throws(Of InvalidOperationException)(Function() session.Security)
        ConnectV2("admin")
        ' V1 logoff runs first, so V2 logoff finds no session and must still reset the form.
        Click(menu, "btnLogoff_Click")
        Click(menu, "btnLogoffV2_Click")
        Assert.Equal("Disconnected", menu.tsLabelUserName.Text)
        Assert.False(menu.btnServerInfo.Visible OrElse menu.btnDataMultiExtract.Visible)
    End Sub

    <Fact>
    Public Sub ServerInfoShowsTheConnection()
        ConnectV2("admin")
        Dim shown As String() = Nothing
        Click(menu, "btnServerInfo_Click",
              Sub(window)
                  ' The text boxes are read inside the reply, while the dialog is still open, and
                  ' then OK closes it.
                  shown = {"txtServer", "txtProduct", "txtApplication", "txtUserName"}.Select(Function(n) Find(Of TextBox)(window, n).Text).ToArray()
                  Find(Of Button)(window, "btnOK").PerformClick()
              End Sub)
        Assert.Equal({"CONSOL01", "Financial Consolidation", "Comma", "admin"}, shown)
    End Sub

    <Fact>
    Public Sub HelpAndExtractMetadataV2AnswerWithTheirMessages()
        ' Help's message is answered but not checked. Each Run clears Seen, so only the V2 message
        ' is asserted.
        Click(menu, "HelpToolStripMenuItem_Click", OK)
        Click(menu, "btnExtractMetadataV2_Click", OK)
        Assert.Equal("This has not been implemented yet, check my blog for updates!", Seen.Single())
    End Sub
End Class
