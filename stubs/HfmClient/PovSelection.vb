Option Strict Off
Option Explicit On

' Stand-in for the HFM member picker control: one tab for each enabled dimension, listing that
' dimension's members in the session's application, with check boxes where they are asked for.

Namespace AxHSVPOVSELECTIONLib
    Public Class AxHsvPOVSelection
        Inherits UserControl
        Implements ComponentModel.ISupportInitialize

        Private ReadOnly tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private ReadOnly enabledDimensions(11), checkBoxes(11) As Boolean
        Private app As ServerApp

        Public Sub New()
            Controls.Add(tabs)
        End Sub

        ''' <summary>The saved state of the control; this one keeps none.</summary>
        Public Property OcxState As AxHost.State

        Public Sub EnableDimension(dimension As Integer, enable As Boolean)
            enabledDimensions(dimension) = enable
            Fill()
        End Sub

        Public Sub ShowCheckBoxes(dimension As Integer, show As Boolean)
            checkBoxes(dimension) = show
            Fill()
        End Sub

        Public Sub Initialize(session As HSVSESSIONLib.HsvSession)
            session.EnsureOpen()
            app = session.App
            Fill()
        End Sub

        Public Sub SelectDimension(dimension As Integer)
            tabs.SelectedTab = tabs.TabPages(CStr(dimension))
        End Sub

        ''' <summary>The ids of the checked members and, for the Entity dimension, their parents' ids (-1 for
        ''' none); both are left as they were when no member is checked.</summary>
        Public Sub GetCheckedItems(dimension As Integer, ByRef ids As Object, ByRef parents As Object)
            Dim members = CType(tabs.TabPages(CStr(dimension)).Controls(0), ListView).CheckedItems.Cast(Of ListViewItem)().Select(
                Function(i) CType(i.Tag, ServerMember)).ToArray()
            If members.Length = 0 Then Return
            ids = members.Select(Function(m) m.Id).ToArray()
            If dimension = 4 Then parents = members.Select(Function(m) m.ParentId).ToArray()
        End Sub

        Private Sub Fill()
            If app Is Nothing Then Return
            tabs.TabPages.Clear()
            For dimension = 0 To 11
                If Not enabledDimensions(dimension) Then Continue For
                Dim members = app.Dimensions(dimension).Members
                Dim list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .CheckBoxes = checkBoxes(dimension),
                                               .HeaderStyle = ColumnHeaderStyle.None, .FullRowSelect = True}
                list.Columns.Add("Member", 300)
                For Each m In members
                    list.Items.Add(New ListViewItem(If(m.ParentId < 0, "", members(m.ParentId).Label & ".") & m.Label) With {.Tag = m})
                Next
                Dim page As New TabPage(app.Dimensions(dimension).Name) With {.Name = CStr(dimension)}
                page.Controls.Add(list)
                tabs.TabPages.Add(page)
            Next
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
