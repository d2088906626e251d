''' <summary>
''' On load, copies sServer, sProduct, sApplication and sUserName into the form's four text boxes;
''' OK just closes the form.
''' </summary>
Public Class frmSystemInfo

    Private Sub frmSystemInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtServer.Text = sServer
        txtProduct.Text = sProduct
        txtApplication.Text = sApplication
        txtUserName.Text = sUserName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
