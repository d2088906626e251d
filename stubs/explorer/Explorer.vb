Option Strict Off
Option Explicit On

Imports System.Windows.Forms

' Stand-in for Explorer, the host program that the View button starts: lists a folder's files and
' folders in a window.
Module Explorer
    <STAThread()>
    Sub Main(ByVal args() As String)
        Dim window As New Form With {.Text = args(0), .ClientSize = New Drawing.Size(640, 480)}
        Dim entries As New ListBox With {.Dock = DockStyle.Fill}
        For Each entry In IO.Directory.GetFileSystemEntries(args(0))
            entries.Items.Add(IO.Path.GetFileName(entry))
        Next
        window.Controls.Add(entries)
        Application.Run(window)
    End Sub
End Module
