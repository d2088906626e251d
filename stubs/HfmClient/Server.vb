Option Strict Off
Option Explicit On

' Stand-in for the HFM server that the client libraries reach: it is the data file server.xml in
' the program's folder (users, registered DSNs, applications with their 12 dimensions, metadata
' lists and stored data cells), read once per process, and the sessions opened on it.

Friend Class ServerUser
    Public Id As Integer
    Public Name As String
    Public Password As String
    Public Admin As Boolean
End Class

Friend Class ServerMember
    Public Id As Integer
    Public Label As String
    Public ParentId As Integer = -1
    Public DefaultView As String
End Class

Friend Class ServerDimension
    Public Name As String
    Public Members As New List(Of ServerMember)
End Class

Friend Class ServerCell
    ' One member id for each dimension id 0 to 11; the View slot (3) is unused, since cells are periodic.
    Public Ids(11) As Integer
    Public Amount As Double
    Public Calculated As Boolean
End Class

Friend Class ServerApp
    Public Name As String
    Public Dimensions(11) As ServerDimension
    Public Lists As New Dictionary(Of String, List(Of String))
    Public Cells As New List(Of ServerCell)

    Public Function Label(dimension As Integer, id As Integer) As String
        Return Dimensions(dimension).Members(id).Label
    End Function

    ''' <summary>The labels of a cell's members in dimension order, with the view given in the View slot.</summary>
    Public Function Labels(cell As ServerCell, view As String) As IEnumerable(Of String)
        Return Enumerable.Range(0, 12).Select(Function(d) If(d = 3, view, Label(d, cell.Ids(d))))
    End Function

    ''' <summary>The amount of a stored cell in a view: "YTD" sums the cell's periodic amounts from the
    ''' first period to its own, "Periodic" is the stored amount, anything else takes the scenario's default view.</summary>
    Public Function ViewAmount(cell As ServerCell, view As String) As Double
        If view <> "YTD" AndAlso view <> "Periodic" Then view = Dimensions(0).Members(cell.Ids(0)).DefaultView
        If view = "Periodic" Then Return cell.Amount
        Return Cells.Where(Function(c) c.Ids(2) <= cell.Ids(2) AndAlso
                               Enumerable.Range(0, 12).All(Function(d) d = 2 OrElse c.Ids(d) = cell.Ids(d))).Sum(Function(c) c.Amount)
    End Function
End Class

Friend Module Server
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Name As String
    Public Product As String
    Public TaskStepMs As Integer
    Public Users As New List(Of ServerUser)
    Public Dsns As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Apps As New List(Of ServerApp)
    Public Sessions As New List(Of HSVSESSIONLib.HsvSession)

    Sub New()
        Dim root = XDocument.Load(IO.Path.Combine(Folder, "server.xml")).Root
        Name = root.@name
        Product = root.@product
        TaskStepMs = CInt(root.@taskStepMs)
        For Each u In root.<user>
            Users.Add(New ServerUser With {.Id = Users.Count + 1, .Name = u.@name, .Password = u.@password, .Admin = u.@admin = "true"})
        Next
        For Each d In root.<dsn>
            Dsns(d.@name) = IO.Path.Combine(Folder, d.@folder)
        Next
        For Each a In root.<application>
            Dim app As New ServerApp With {.Name = a.@name}
            Dim i As Integer = 0
            For Each d In a.<dimension>
                app.Dimensions(i) = New ServerDimension With {.Name = d.@name}
                For Each m In d.<member>
                    Dim member As New ServerMember With {.Id = app.Dimensions(i).Members.Count, .Label = m.@label, .DefaultView = m.@defaultView}
                    If m.@parent IsNot Nothing Then member.ParentId = MemberId(app, i, m.@parent)
                    app.Dimensions(i).Members.Add(member)
                Next
                i += 1
            Next
            For Each l In a.<list>
                app.Lists(l.@name) = l.<item>.Select(Function(x) x.Value).ToList()
            Next
            For Each c In a.<cell>
                Dim cell As New ServerCell With {.Amount = Val(c.@amount), .Calculated = c.@calculated = "true"}
                For d = 0 To 11
                    Dim label = c.Attribute(app.Dimensions(d).Name)
                    If label IsNot Nothing Then cell.Ids(d) = MemberId(app, d, label.Value)
                Next
                app.Cells.Add(cell)
            Next
            Apps.Add(app)
        Next
    End Sub

    Private Function MemberId(app As ServerApp, dimension As Integer, label As String) As Integer
        Return app.Dimensions(dimension).Members.First(Function(m) m.Label = label).Id
    End Function

    ''' <summary>The member ids of an array that a caller passes.</summary>
    Public Function IdList(ids As Object) As List(Of Integer)
        Return CType(ids, IEnumerable).Cast(Of Object)().Select(Function(x) CInt(x)).ToList()
    End Function

    Public Function DsnFolder(dsn As String) As String
        If Not Dsns.ContainsKey(dsn) Then Throw New ArgumentException("The DSN '" & dsn & "' is not registered on server " & Name & ".")
        Return Dsns(dsn)
    End Function
End Module
