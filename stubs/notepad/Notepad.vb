Option Strict Off
Option Explicit On

Imports System.Windows.Forms

' Stand-in for Notepad, the host program that the View buttons start: shows a file's text in a window.
Module Notepad
    <STAThread()>
    Sub Main(ByVal args() As String)
        Dim window As New Form With {.Text = IO.Path.GetFileName(args(0)) & " - Notepad", .ClientSize = New Drawing.Size(640, 480)}
        window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both,
                                              .Dock = DockStyle.Fill, .Text = IO.File.ReadAllText(args(0))})
        Application.Run(window)
    End Sub
End Module
