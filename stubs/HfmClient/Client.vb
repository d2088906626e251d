Option Strict Off
Option Explicit On

' Stand-in for the HFM client libraries' logon and application opening: the client, its logon and
' open-application dialogs, and the server object they hand on.

Namespace HSXCLIENTLib
    Public Class HsxClient
        Friend User As ServerUser
    End Class
End Namespace

Namespace HSXSERVERLib
    Public Class HsxServer
        ''' <summary>The names of the DSNs registered on the server.</summary>
        Public Function EnumRegisteredDSNs() As Object
            Return Server.Dsns.Keys.ToArray()
        End Function
    End Class
End Namespace

Namespace HSXCLIENTUILib
    Public Class HsxClientUI
        Private client As HSXCLIENTLib.HsxClient

        Public Sub Initialize(client As HSXCLIENTLib.HsxClient)
            Me.client = client
        End Sub

        ''' <summary>True logs on the operating system's user with no dialog; False asks for a user name and
        ''' password that the server lists. Cancel or a wrong pair returns False.</summary>
        Public Function Logon(useWindowsUser As Boolean) As Boolean
            If useWindowsUser Then
                client.User = Server.Users.FirstOrDefault(Function(u) u.Name = Environment.UserName)
                If client.User Is Nothing Then
                    client.User = New ServerUser With {.Id = Server.Users.Count + 1, .Name = Environment.UserName}
                    Server.Users.Add(client.User)
                End If
                Return True
            End If
            Dim txtUserName As New TextBox With {.Name = "txtUserName"}
            Dim txtPassword As New TextBox With {.Name = "txtPassword", .UseSystemPasswordChar = True}
            If Ask("Logon", New Label With {.Text = "User Name"}, txtUserName, New Label With {.Text = "Password"}, txtPassword) Then
                client.User = Server.Users.FirstOrDefault(Function(u) u.Name = txtUserName.Text AndAlso u.Password = txtPassword.Text)
            End If
            Return client.User IsNot Nothing
        End Function

        ''' <summary>Lists the server's applications; OK opens the chosen one for the logged-on user and fills
        ''' all five arguments. Cancel, or no logon before it, returns False.</summary>
        Public Function OpenApplication(ByRef server As HSXSERVERLib.HsxServer, ByRef session As HSVSESSIONLib.HsvSession,
                                        ByRef serverName As String, ByRef product As String, ByRef appName As String) As Boolean
            If client Is Nothing OrElse client.User Is Nothing Then Return False
            Dim lstApplications As New ListBox With {.Name = "lstApplications", .Height = 80}
            lstApplications.Items.AddRange(Global.Server.Apps.Select(Function(a) a.Name).ToArray())
            lstApplications.SelectedIndex = 0
            If Not Ask("Open Application", New Label With {.Text = "Application on " & Global.Server.Name}, lstApplications) Then Return False
            server = New HSXSERVERLib.HsxServer
            session = New HSVSESSIONLib.HsvSession(Global.Server.Apps(lstApplications.SelectedIndex), client.User)
            serverName = Global.Server.Name
            product = Global.Server.Product
            appName = session.App.Name
            Return True
        End Function

        ''' <summary>Shows the controls one under the other above OK and Cancel; True when OK was clicked.</summary>
        Private Shared Function Ask(title As String, ParamArray controls() As Control) As Boolean
            Using dialog As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False,
                                           .MinimizeBox = False, .StartPosition = FormStartPosition.CenterScreen}
                Dim top As Integer = 10
                For Each control In controls
                    control.SetBounds(10, top, 240, control.Height)
                    dialog.Controls.Add(control)
                    top += control.Height + 4
                Next
                Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK, .Location = New Drawing.Point(94, top + 6)}
                Dim btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Drawing.Point(175, top + 6)}
                dialog.Controls.AddRange({btnOK, btnCancel})
                dialog.AcceptButton = btnOK
                dialog.CancelButton = btnCancel
                dialog.ClientSize = New Drawing.Size(260, top + 40)
                Return dialog.ShowDialog() = DialogResult.OK
            End Using
        End Function
    End Class
End Namespace
